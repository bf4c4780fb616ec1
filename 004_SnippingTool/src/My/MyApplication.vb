' Handles a second launch of the single-instance application and any unhandled exception. A new
' launch reads a function letter and a hide flag from its arguments, closes the listed forms,
' hides or shows auswählen, and passes the letter to hotkey.doFunction. An unhandled exception is
' shown, then offered as copyable text built by Compress.
Imports System.IO
Imports System.IO.Compression

Namespace My

    Partial Friend Class MyApplication
        Private Sub MyApplication_StartupNextInstance(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            Dim CmdFunction As String = ""
            Dim CmdMin As Boolean = False
            For Each arg As String In e.CommandLine
                ' Only the last character counts, so "/r" and "-r" both give "r"; Math.Max keeps
                ' an empty argument from throwing.
                Dim argument As String = arg.Substring(Math.Max(arg.Length - 1, 0))
                ' "h" only sets the hide flag and scanning goes on; the first r, f, s or w ends
                ' the loop and overrides any earlier "h".
                Select Case argument
                    Case "h"
                        CmdMin = True
                    Case "r", "f"
                        CmdFunction = argument
                        CmdMin = False
                        Exit For
                    Case "s", "w"
                        CmdFunction = argument
                        CmdMin = True
                        Exit For
                End Select
            Next

            About.Close()
            erweitert.Close()
            Farbewählen.Close()
            unkenntlich.Close()
            groesseaendern.Close()
            optionen.Close()
            snipptool.Close()
            ImportExport.Close()
            autostart.Close()

            If CmdMin Then
                auswählen.Hide()
            Else
                auswählen.Show()
                e.BringToForeground = True
            End If

            If CmdFunction.Length > 0 Then
                hotkey.doFunction(CmdFunction)
            End If
        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MsgBox("Es ist ein unerwarteter Fehler aufgetreten: " & vbCrLf & e.Exception.Message & vbCrLf & vbCrLf & "Wenn dieser Fehler mehrmals auftritt, kontaktieren Sie mich:" & vbCrLf & "http://www.kontakt-seite.example/index.php?p=kontakt", MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.Critical, "Unbehandelte Ausnahme")
            ' The input box's default text holds the compressed trace, so the user can copy it.
            InputBox("Wenn dieser Fehler mehrmals auftritt, kontaktieren Sie mich:" & vbCrLf & "http://www.kontakt-seite.example/index.php?p=kontakt" & vbCrLf & vbCrLf & "Bitte senden Sie folgenden Fehlercode mit:", "Unbehandelte Ausnahme", Compress(e.Exception.ToString))

        End Sub
        Function Compress(text As String) As String
            Dim buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(text)
            Dim stream As MemoryStream = New MemoryStream()
            ' Leaving the MemoryStream open lets it be read after the GZipStream is disposed,
            ' which flushes the last compressed bytes.
            Using gzStream As GZipStream = New GZipStream(stream, CompressionMode.Compress, True)
                gzStream.Write(buffer, 0, buffer.Length)
            End Using
            stream.Position = 0
            Dim compressedData As Byte() = New Byte(CInt(stream.Length - 1)) {}
            stream.Read(compressedData, 0, compressedData.Length)
            ' Upper bound Length + 3 adds four bytes: 10 compressed bytes give a 14-byte buffer,
            ' data at indexes 4 to 13.
            Dim gzBuffer As Byte() = New Byte(compressedData.Length + 3) {}
            System.Buffer.BlockCopy(compressedData, 0, gzBuffer, 4, compressedData.Length)
            ' The first four bytes hold the uncompressed UTF-8 length in the machine's byte order.
            System.Buffer.BlockCopy(System.BitConverter.GetBytes(buffer.Length), 0, gzBuffer, 0, 4)
            Return System.Convert.ToBase64String(gzBuffer)
        End Function
    End Class
End Namespace
