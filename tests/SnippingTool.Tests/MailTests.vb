Imports System.Drawing.Imaging
Imports Microsoft.Win32

<Collection("UI")>
Public Class MailTests
    Implements IDisposable

    ' Under Mono the program's "folder\file" paths name files beside the folder, so all lies under root.
    ReadOnly root As String = Path.Combine(Path.GetTempPath(), "mailtests" & Guid.NewGuid().ToString("N"))
    ReadOnly dir As String = Path.Combine(root, "data")
    ReadOnly mailfile As String = Path.Combine(dir, "mail.txt")
    ReadOnly form As snipptool

    Sub New()
        Directory.CreateDirectory(dir)
        Environment.SetEnvironmentVariable("MAPI32_MAILFILE", mailfile)
        downloadmodule.prodata = dir
        downloadmodule.prodata2 = dir
        Dim S As My.MySettings = My.MySettings.Default
        S.onescreen = False : S.showdt = False : S.autosave = False : S.copyclipboard = False
        My.MyProject.Forms.auswählen.screensize = Screen.PrimaryScreen.Bounds.Size
        form = My.MyProject.Forms.snipptool
        form.newImage(New Bitmap(40, 30))
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("MAPI32_MAILFILE", Nothing)
        Directory.Delete(root, True)
    End Sub

    ' The attachment the mail program was handed, from the stand-in's file.
    Function Attachment() As String
        Return File.ReadAllLines(mailfile).Single(Function(l) l.StartsWith("Attachment: ")).Substring(12)
    End Function

    <Theory>
    <InlineData("tmi_PNG", "png")>
    <InlineData("tmi_JPG", "jpg")>
    <InlineData("tmi_GIF", "gif")>
    <InlineData("tmi_BMP", "bmp")>
    <InlineData("tmi_TIF", "tif")>
    Sub EmailButtonSendsImageInChosenFormat(item As String, ext As String)
        form.cm_email.Items(item).PerformClick()
        form.btn_email.PerformClick()
        Assert.Equal("E-Mail erfolgreich verschickt!", form.lbl_saveinfo.Text)
        Assert.StartsWith("Subject: Snipping Tool Plus Bild", File.ReadAllText(mailfile))
        Assert.Equal(dir & "\SnipToolPlusImg." & ext, Attachment())
        Dim expected As ImageFormat = {ImageFormat.Png, ImageFormat.Jpeg, ImageFormat.Gif, ImageFormat.Bmp, ImageFormat.Tiff}(My.MySettings.Default.emailformat)
        Using img As New Bitmap(Attachment())
            Assert.Equal(expected.Guid, img.RawFormat.Guid)
        End Using
    End Sub

    <Fact>
    Sub SendmailFallsBackToProdata2()
        Dim second As String = Path.Combine(dir, "second")
        Directory.CreateDirectory(second)
        downloadmodule.prodata = Path.Combine(dir, "missing", "x")
        downloadmodule.prodata2 = second
        form.sendmail(0)
        Assert.Equal(second & "\SnipToolPlusImg.png", Attachment())
    End Sub

    <Fact>
    Sub SendmailShowsMailProgramError()
        Environment.SetEnvironmentVariable("MAPI32_MAILFILE", Path.Combine(dir, "missing", "mail.txt"))
        form.sendmail(0)
        Assert.Equal("Konnte E-Mail nicht öffnen! (Fehler Nr. 2)", form.lbl_saveinfo.Text)
    End Sub
End Class

<Collection("UI")>
Public Class AutostartTests
    <Fact>
    Sub AutostartIsWrittenFoundAgainAndRemoved()
        Dim dlg As autostart = My.MyProject.Forms.autostart
        dlg.Show()
        dlg.chk_autostart.Checked = True
        dlg.chk_hidden.Checked = True
        dlg.btn_ok.PerformClick()
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            Assert.EndsWith(""" h", CStr(key.GetValue("Snipping Tool Plus")))
        End Using
        dlg = My.MyProject.Forms.autostart
        dlg.Show()
        Assert.True(dlg.chk_autostart.Checked AndAlso dlg.chk_hidden.Checked)
        dlg.chk_autostart.Checked = False
        dlg.btn_ok.PerformClick()
        dlg = My.MyProject.Forms.autostart
        dlg.Show()
        Assert.False(dlg.chk_autostart.Checked)
        dlg.Close()
    End Sub
End Class
