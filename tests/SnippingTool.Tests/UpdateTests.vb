Imports Snipping_Tool.My

''' <summary>
''' downloadmodule against the update server stand-in (stubs/updateserver), serving a temp folder that
''' each test fills; the tests' app.config points the setting "updateserver" at it.
''' </summary>
<Collection("UI")>
Public Class UpdateTests
    Shared ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "stp-updatetests")).FullName
    Shared ReadOnly srv As New UpdateServer.Server(dir, "http://127.0.0.1:8742/")
    Shared ReadOnly act As String = MyProject.Application.Info.Version.ToString
    Shared ReadOnly newer As String = New Version(MyProject.Application.Info.Version.Major + 1, 0, 0, 0).ToString

    Sub New()
        For Each f As String In Directory.GetFiles(dir) : File.Delete(f) : Next
    End Sub

    Private Shared Sub serve(name As String, content As String)
        If content IsNot Nothing Then File.WriteAllText(Path.Combine(dir, name), content.Replace("ACT", act).Replace("NEW", newer))
    End Sub

    <Theory>
    <InlineData("NEW" & vbCrLf & "1" & vbCrLf & "eins" & vbCrLf & "zwei" & vbCrLf, "NEW", 1, 2)>
    <InlineData("0.0.0.1" & vbLf & "2", "0.0.0.1", -1, 0)>
    <InlineData("kaputt" & vbLf & "1", "0.0.0.0", 0, 0)>
    <InlineData(Nothing, "0.0.0.0", 0, 0)>
    Sub CompareversionReadsTheVersionFile(file As String, version As String, changed As Integer, changes As Integer)
        serve("version.txt", file)
        Dim up As update = compareversion()
        Assert.Equal(version.Replace("NEW", newer), up.version)
        Assert.Equal(changed, up.changed)
        Assert.Equal(changes, up.changes.Count)
    End Sub

    <Theory>
    <InlineData("7" & vbLf & "Hallo Welt" & vbLf & "Zeile 2", "7", "Hallo Welt" & vbCrLf & "Zeile 2")>
    <InlineData(Nothing, "", "")>
    Sub MessageIsIdThenText(file As String, id As String, text As String)
        serve("message.txt", file)
        Assert.Equal(id, msgfunc())
        Assert.Equal(text, msgtxt())
    End Sub

    <Theory>
    <InlineData("NEW" & vbLf & "3" & vbLf & "neu", "1.0.0.0", "Neue Version erhältlich:" & vbCrLf & "NEW (Aktuelle Version: ACT)" & vbCrLf & vbCrLf & "Änderungen (sehr klein):" & vbCrLf & "neu" & vbCrLf)>
    <InlineData("NEW" & vbLf & "3", "NEW", Nothing)>
    <InlineData("ACT" & vbLf & "3", "1.0.0.0", Nothing)>
    <InlineData("0.0.0.1" & vbLf & "3", "1.0.0.0", Nothing)>
    <InlineData(Nothing, "1.0.0.0", "FEHLER!")>
    Sub VerchAnswers(file As String, nomsgver As String, expected As String)
        serve("version.txt", file)
        Dim old As String = MySettings.Default.nomsgver
        MySettings.Default.nomsgver = nomsgver.Replace("NEW", newer)
        Try
            Assert.Equal(If(expected, "").Replace("ACT", act).Replace("NEW", newer), If(verch(), ""))
        Finally
            MySettings.Default.nomsgver = old
        End Try
    End Sub

    <Theory>
    <InlineData("NEW" & vbLf & "0", False, "Neue Version erhältlich (sehr große Änderung)! (Klicken zum Download)", 255, 60, 70)>
    <InlineData("0.0.0.1" & vbLf & "1", False, "Sie benutzen eine Beta-Version! (Klicken zum Ausblenden)", 0, 200, 0)>
    <InlineData("ACT" & vbLf & "1", True, "Neue stabile Version erhältlich! (Klicken zum Download)", 0, 200, 0)>
    <InlineData("ACT" & vbLf & "1", False, "Vielen Dank für den Download! (Klicken zum Ausblenden)", 0, 128, 0)>
    <InlineData(Nothing, False, "Fehler beim Laden der Versionsdatei! (Klicken zum ausblenden)", 255, 100, 100)>
    Sub VerupdateShowsTheBanner(file As String, isbeta As Boolean, text As String, r As Integer, g As Integer, b As Integer)
        serve("version.txt", file)
        Dim s As MySettings = MySettings.Default
        Dim old() As Object = {s.isbeta, s.nomsgver, s.versionerror, s.firststartmessage}
        s.isbeta = isbeta : s.nomsgver = "1.0.0.0" : s.versionerror = True : s.firststartmessage = "True"
        Dim f As New auswählen
        Try
            f.up = compareversion()
            f.verupdate()
            Assert.Equal(text, f.lbl_ver.Text)
            Assert.Equal(Color.FromArgb(r, g, b).ToArgb(), f.lbl_ver.LinkColor.ToArgb())
            Assert.Equal(isbeta Or If(file, "").StartsWith("0.0.0.1"), s.isbeta)
        Finally
            f.Dispose()
            s.isbeta = old(0) : s.nomsgver = old(1) : s.versionerror = old(2) : s.firststartmessage = old(3)
            s.Save()
        End Try
    End Sub

    <Theory>
    <InlineData(True, True)>
    <InlineData(False, False)>
    Sub HilfeladenDownloadsOrFails(onServer As Boolean, expected As Boolean)
        Dim old As String = downloadmodule.helpfile
        downloadmodule.helpfile = Path.Combine(Path.GetTempPath(), "stp-hilfe.chm")
        File.WriteAllText(downloadmodule.helpfile, "alt")
        serve("SnippingToolHilfe.chm", If(onServer, "neu", Nothing))
        Try
            Assert.Equal(expected, hilfeladen(True))
            Assert.Equal(If(onServer, "neu", "alt"), File.ReadAllText(downloadmodule.helpfile))
        Finally
            File.Delete(downloadmodule.helpfile)
            downloadmodule.helpfile = old
        End Try
    End Sub
End Class
