Imports System.IO
Imports System.Net
''' <summary>
''' Everything the program loads from its server (help file, version file, message) and the folders it
''' keeps its own data in. The server's address is the setting "updateserver" of the app.config.
''' </summary>
Module downloadmodule
    ''' <summary>
    ''' Address of the server, ending with "/". Files: SnippingToolHilfe.chm, version.txt, message.txt.
    ''' </summary>
    Private ReadOnly server As String = If(System.Configuration.ConfigurationManager.AppSettings("updateserver"), "http://www.snipping-help.example/")
    Public helpfile As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "SnippingToolHilfe.chm")
    ''' <summary>
    ''' The program's data folder and its fallback, both created when missing.
    ''' </summary>
    Public prodata As String = ordner(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Snipping Tool Plus"))
    Public prodata2 As String = ordner(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Snipping Tool Plus"))

    Private Function ordner(ByVal pth As String) As String
        Try
            Directory.CreateDirectory(pth)
        Catch
        End Try
        Return pth
    End Function

    ''' <summary>
    ''' Lines of a text file on the server; a missing file or server throws.
    ''' </summary>
    Private Function lade(ByVal datei As String) As String()
        Using wc As New WebClient
            wc.Encoding = Text.Encoding.UTF8
            Return wc.DownloadString(server & datei).Replace(vbCr, "").Split(New Char() {vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ''' <summary>
    ''' Downloads the help file when it is missing, or always when force is set. False on any failure;
    ''' an old file is then left as it was.
    ''' </summary>
    Function hilfeladen(ByVal force As Boolean) As Boolean
        Try
            If force Or Not File.Exists(helpfile) Then
                Using wc As New WebClient
                    File.WriteAllBytes(helpfile, wc.DownloadData(server & "SnippingToolHilfe.chm"))
                End Using
            End If
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the version file: version, size of the change, then the changes. A published version
    ''' below the running one marks the running build as a beta (changed = -1).
    ''' </summary>
    Function compareversion() As update
        Dim up As New update
        Try
            Dim zeilen() As String = lade("version.txt")
            Dim ver As New Version(zeilen(0).Trim)
            up.changed = CInt(zeilen(1).Trim)
            If ver < My.Application.Info.Version Then up.changed = -1
            For i As Integer = 2 To zeilen.Length - 1
                up.changes.Add(zeilen(i))
            Next
            up.version = ver.ToString
        Catch
            Return New update
        End Try
        Return up
    End Function

    ''' <summary>
    ''' Text of the server's message (the lines after its id); "" when it could not be had.
    ''' </summary>
    Function msgtxt() As String
        Try
            Return String.Join(vbCrLf, lade("message.txt").Skip(1))
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Id of the server's message (its first line); "" when it could not be had.
    ''' </summary>
    Function msgfunc() As String
        Try
            Return lade("message.txt")(0).Trim
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' About's check: Nothing when there is no newer version (or it is the one in nomsgver),
    ''' "FEHLER!" when the version file could not be had, else the notice of the new version.
    ''' </summary>
    Function verch() As String
        Dim up As update = compareversion()
        Dim act As String = My.Application.Info.Version.ToString
        If up.version = "0.0.0.0" Then Return "FEHLER!"
        If up.changed = -1 Or up.version = act Or up.version = My.Settings.nomsgver Then Return Nothing
        Dim chs() As String = {"sehr klein", "klein", "groß", "sehr groß"}
        Dim txt As String = "Neue Version erhältlich:" & vbCrLf & up.version & " (Aktuelle Version: " & act & ")" & vbCrLf & vbCrLf & "Änderungen (" & chs(3 - up.changed) & "):" & vbCrLf
        For Each l As String In up.changes
            txt &= l & vbCrLf
        Next
        Return txt
    End Function

    ''' <summary>
    ''' The two folders of stamp presets: the program's data folder, or with second its fallback.
    ''' Created when missing.
    ''' </summary>
    Function getdir(ByVal second As Boolean) As String
        Dim pth As String = Path.Combine(If(second, prodata2, prodata), "Stempel")
        Directory.CreateDirectory(pth)
        Return pth
    End Function
End Module
