Imports System.Runtime.InteropServices

Namespace SendFileTo
    ''' <summary>
    ''' Hands files to the user's mail program through Simple MAPI (MAPISendMail of MAPI32.DLL).
    ''' </summary>
    Public Class MAPI
        Private Const MAPI_LOGON_UI As Integer = &H1
        Private Const MAPI_DIALOG As Integer = &H8

        Private ReadOnly m_attachments As New List(Of String)

        Private Declare Ansi Function MAPISendMail Lib "MAPI32.DLL" (ByVal lhSession As IntPtr, ByVal ulUIParam As IntPtr, ByVal lpMessage As MapiMessage, ByVal flFlags As Integer, ByVal ulReserved As Integer) As Integer

        Public Sub AddAttachment(ByVal strAttachmentFileName As String)
            m_attachments.Add(strAttachmentFileName)
        End Sub

        ''' <summary>
        ''' Opens the mail program's dialog with the message; returns 0 on success, else the MAPI error number.
        ''' </summary>
        Public Function SendMailPopup(ByVal strSubject As String, ByVal strBody As String) As Integer
            Dim msg As New MapiMessage()
            msg.subject = strSubject
            msg.noteText = strBody
            msg.files = GetAttachments(msg.fileCount)
            Try
                Return MAPISendMail(IntPtr.Zero, IntPtr.Zero, msg, MAPI_LOGON_UI Or MAPI_DIALOG, 0)
            Finally
                FreeAttachments(msg)
            End Try
        End Function

        Private Function GetAttachments(ByRef fileCount As Integer) As IntPtr
            fileCount = m_attachments.Count
            If fileCount = 0 Then Return IntPtr.Zero
            Dim size As Integer = Marshal.SizeOf(GetType(MapiFileDesc))
            Dim ptra As IntPtr = Marshal.AllocHGlobal(fileCount * size)
            Dim ptr As IntPtr = ptra
            For Each strAttachment As String In m_attachments
                Dim mfd As New MapiFileDesc()
                mfd.position = -1
                mfd.path = strAttachment
                mfd.name = IO.Path.GetFileName(strAttachment.Replace("\", "/"))
                Marshal.StructureToPtr(mfd, ptr, False)
                ptr = IntPtr.Add(ptr, size)
            Next
            Return ptra
        End Function

        Private Sub FreeAttachments(ByVal msg As MapiMessage)
            If msg.files = IntPtr.Zero Then Return
            Dim size As Integer = Marshal.SizeOf(GetType(MapiFileDesc))
            For i As Integer = 0 To msg.fileCount - 1
                Marshal.DestroyStructure(IntPtr.Add(msg.files, i * size), GetType(MapiFileDesc))
            Next
            Marshal.FreeHGlobal(msg.files)
        End Sub
    End Class

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Public Class MapiMessage
        Public reserved As Integer
        Public subject As String
        Public noteText As String
        Public messageType As String
        Public dateReceived As String
        Public conversationID As String
        Public flags As Integer
        Public originator As IntPtr
        Public recipCount As Integer
        Public recips As IntPtr
        Public fileCount As Integer
        Public files As IntPtr
    End Class

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> _
    Public Class MapiFileDesc
        Public reserved As Integer
        Public flags As Integer
        Public position As Integer
        Public path As String
        Public name As String
        Public type As IntPtr
    End Class
End Namespace
