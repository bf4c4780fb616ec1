' Start-up splash form that reads the command line, then lets TimerShowStart walk a five-stage
' sequence, one stage per tick. Stage 1 loads settings and may import an STPsettings.xml beside
' the executable. Stage 2 measures the combined screen area. Stages 3 and 4 start the help-file
' and version checks on thread t when online. Stage 5 saves settings and shows the main window.
' Each worker pauses the timer through startstoptimer and, when it finishes, marshals back with
' Invoke to restart the timer and reset the icon, so the stages never overlap.
Imports System.Threading
Imports System.IO
Public Class start
    Public Delegate Sub Dele()
    Dim runned As Boolean = False
    Dim i As Integer = 0
    Dim onl As Boolean = My.Settings.online
    Dim t As Thread
    Dim goonline As Boolean = False
    Public hiddenstart As Boolean = False
    Public canshowstart As Boolean = False
    Public startf As String = ""
    ''' <summary>
    ''' This is a toggle, not a stop, so every call that pauses the timer must be matched by one
    ''' that restarts it.
    ''' </summary>
    Public Sub startstoptimer()
        TimerShowStart.Enabled = Not TimerShowStart.Enabled
    End Sub
    Private Sub start_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each cmd As String In Environment.GetCommandLineArgs
            ' This takes the last character of each argument, or "" for an empty one. For example,
            ' "-h" gives "h", and the executable path ending in ".exe" gives "e", which falls to
            ' Case Else.
            Dim endstr As String = cmd.Substring(Math.Max(cmd.Length - 1, 0))
            Select Case endstr
                Case "h"
                    hiddenstart = True
                ' "r" or "f" wins over "h" and ends the scan. With "-h -r" the start is not
                ' hidden, while with "-r -h" the "h" is never read.
                Case "r", "f"
                    startf = endstr : hiddenstart = False : Exit For
                Case Else
            End Select
        Next
        auswählen.startvisible = True
        lbl_version.Text = String.Format("Version {0}", My.Application.Info.Version.ToString())
        pb_online.Image = IIf(onl, My.Resources.online, My.Resources.offline)
        If hiddenstart Then
            ' Shrinking the form and moving it far off-screen keeps it out of sight even if
            ' something shows it again while the timer runs.
            Me.Size = New Size(0, 0) : Me.Location = New Point(10000, 10000) : Me.Hide()
        End If
    End Sub
    Public Delegate Sub Dele2(ByVal up As update)
    ''' <summary>
    ''' This runs on thread t. The version result is handed to savedata on the UI thread. The
    ''' message is shown only when it is longer than 5 characters and its key differs from varmsg,
    ''' and answering No stores the key so it stays hidden on later starts.
    ''' </summary>
    Public Sub holedaten()
        Try
            Me.Invoke(New Dele2(AddressOf savedata), compareversion())
            Dim msg As String = msgtxt()
            Dim funcn As String = msgfunc()
            If Not My.Settings.varmsg = funcn AndAlso msg.Length > 5 Then
                MsgBox(msg, MsgBoxStyle.Information, IIf(hiddenstart, "Snipping Tool Plus: ", "") & "Wichtige Meldung")
                If MsgBox("Soll diese Meldung weiterhin angezeigt werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Weiterhin anzeigen?") = MsgBoxResult.No Then
                    My.Settings.varmsg = funcn
                End If
            End If
            ' This restarts the timer that vermsg paused, so stage 5 waits until this work is
            ' done.
            Me.Invoke(New Dele(AddressOf startstoptimer))
            Me.Invoke(New Dele(AddressOf pbimg))
            Return
        Catch
        End Try
    End Sub

    Public Sub savedata(ByVal up As update)
        auswählen.up = up
    End Sub
    Public Sub vermsg()
        startstoptimer()
        ' The timer is paused before the thread starts, so the next stage cannot tick in
        ' meanwhile.
        t = New Thread(AddressOf holedaten) : t.Start()
    End Sub

    Public Sub ladehilfe()
        Try
            ' A failed help load sets goonline, which makes stage 5 store online = True.
            If Not hilfeladen(False) Then
                goonline = True
                If My.Settings.showerror Then
                    MsgBox(IIf(hiddenstart, "Snipping Tool Plus: " & vbCrLf, "") & "Fehler beim Laden der Hilfedatei!" & vbCrLf & "(Mögliche Ursachen: Keine Internetverbindung/Kein " & "Schreibzugriff auf den unten genannten Ordner)" & vbCrLf & vbCrLf & "Bitte downloaden Sie die Datei" & vbCrLf & "http://www.snipping-help.example/SnippingToolHilfe.chm" & vbCrLf & "und speichern Sie sie in diesem Verzeichnis:" & vbCrLf & Path.GetDirectoryName(Application.ExecutablePath) & vbCrLf & vbCrLf & "Danach muss das Programm neu gestartet werden." & vbCrLf, MsgBoxStyle.Critical, "Fehler!")
                    ' Any answer other than Yes turns the error dialog off for later starts.
                    If MsgBox("Soll diese Fehlermeldung weiterhin angezeigt werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Fehlermeldung anzeigen?") = MsgBoxResult.Yes Then
                    Else : My.Settings.showerror = False
                    End If
                End If
            End If
            Me.Invoke(New Dele(AddressOf startstoptimer)) : Me.Invoke(New Dele(AddressOf pbimg))
            Return
        Catch
        End Try
    End Sub

    Public Sub laden()
        startstoptimer()
        t = New Thread(AddressOf ladehilfe) : t.Start()
    End Sub
    Public Sub searchSettings()
        Try
            Dim plusSettingsFilePath As String = Path.GetDirectoryName(Application.ExecutablePath) & "\STPsettings.xml"
            If File.Exists(plusSettingsFilePath) Then
                startstoptimer()
                pb_online.Image = My.Resources.loadSettings : pb_online.Refresh()
                ' The timestamps are compared as strings, so a file that has not changed since the
                ' last import is skipped.
                If Not File.GetLastWriteTimeUtc(plusSettingsFilePath).ToString = My.Settings.loadedSettingFile.ToString Then
                    Dim content As String = File.ReadAllText(plusSettingsFilePath)
                    ' Index 2 is the third line after splitting on LF (a file written here ends its lines
                    ' with LF alone, one written on Windows with CR LF).
                    Dim firstLine As String = content.Split(vbLf)(2)
                    ' The flags are read only from the third line of the file, and nothing is
                    ' imported without autoLoad="True".
                    If firstLine.Contains("autoLoad=""True""") Then
                        importSettings(content, False)
                        If firstLine.Contains("deleteFileAfter=""True""") Then
                            Try : File.Delete(plusSettingsFilePath) : Catch : End Try
                        End If
                        ' loadEveryStart stores a fixed sentinel date instead of the file's time,
                        ' so the next comparison differs and the file is imported again.
                        My.Settings.loadedSettingFile = If(firstLine.Contains("loadEveryStart=""True"""), New Date(2011, 1, 1), File.GetLastWriteTimeUtc(plusSettingsFilePath))
                    End If
                End If
                pb_online.Image = If(onl, My.Resources.online, My.Resources.offline) : pb_online.Refresh()
                startstoptimer()
            Else : My.Settings.loadedSettingFile = New Date(2011, 1, 1)
            End If
        Catch
            ' The file is passed over; the icon and the timer stopped above are restored.
            pb_online.Image = If(onl, My.Resources.online, My.Resources.offline) : startstoptimer()
        End Try
    End Sub
    Private Sub TimerShowStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShowStart.Tick
        ' After stage 5 sets runned, any stray tick does nothing.
        If runned Then Exit Sub
        Dim ra As New Random() : Dim interval As Integer = 250
        For waitL As Integer = Rnd(10) To ra.Next(15, 20) : ra.Next(100, 1000) : Next
        ' i selects the stage, so each tick advances exactly one step of the Select.
        i = i + 1 : ProgressBar1.PerformStep()
        Select Case i
            Case 1 'Einstellungen laden
                lbl("Lade Einstellungen...")
                auswählen.openrect = My.Settings.showrect
                Me.Icon = My.Resources.Icon2 : auswählen.auswählenni.Icon = My.Resources.Icon2
                setSettingNames() : searchSettings()
            Case 2 'Bildschirmgröße überprüfen
                lbl("Überprüfe Bildschirmgröße...")
                ' Widths are summed, while height is the tallest screen and upperleft the smallest
                ' X and Y. Starting from zero, screens of 1920x1080 at (0,0) and 1280x1024 at
                ' (-1280,0) give a size of 3200x1080 and an upperleft X of -1280.
                For screenIndex As Integer = 0 To Screen.AllScreens.Length - 1
                    auswählen.screensize.Width += Screen.AllScreens(screenIndex).Bounds.Width
                    If Screen.AllScreens(screenIndex).Bounds.Height > auswählen.screensize.Height Then auswählen.screensize.Height = Screen.AllScreens(screenIndex).Bounds.Height
                    If Screen.AllScreens(screenIndex).Bounds.X < auswählen.upperleft.X Then auswählen.upperleft.X = Screen.AllScreens(screenIndex).Bounds.X
                    If Screen.AllScreens(screenIndex).Bounds.Y < auswählen.upperleft.Y Then auswählen.upperleft.Y = Screen.AllScreens(screenIndex).Bounds.Y
                Next
                auswählen.primscreen = Screen.PrimaryScreen.Bounds.Size
            Case 3 'Hilfedatei laden, wenn übergeordnetes Setting = TRUE
                If onl Then
                    ' laden pauses the timer, so stage 4 begins only after ladehilfe invokes
                    ' startstoptimer back.
                    pbimg(True) : lbl("Überprüfe Hilfedatei...") : laden()
                Else
                    lbl("Lade...") : interval = 200
                End If
            Case 4 'Version abrufen, wenn übergeordnetes Setting = TRUE
                If onl Then
                    pbimg(True) : lbl("Suche nach neuer Version...") : vermsg() : interval = 200
                Else
                    lbl("Lade...") : interval = 150
                End If
            Case 5 'Hauptfenster laden
                runned = True : canshowstart = True
                ' goonline comes from a failed help load or from the online icon being clicked.
                If goonline Then
                    My.Settings.online = True
                Else : My.Settings.firststart = False
                End If : My.Settings.Save()
                auswählen.HelpProvider1.HelpNamespace = helpfile
                lbl("Lade Hauptfenster...")
                TimerShowStart.Enabled = False
                ' The keyboard hook is needed only when either print-key setting is assigned.
                hotkey.KeyHookEnable = (My.Settings.printbutton > 0 Or My.Settings.sprintbutton > 0)
                If Not hiddenstart Then auswählen.Show()
        End Select
        ' The next tick is random within ±50 of interval. With the default 250, Next(200, 300) yields
        ' 200 to 299 ms.
        TimerShowStart.Interval = ra.Next(interval - 50, interval + 50)
    End Sub
    Public Sub lbl(ByVal txt As String)
        lbl_do.Text = txt : lbl_do.Refresh()
    End Sub
    ''' <summary>
    ''' boo = True shows the busy icon and starts tm_download, which reveals the abort link if the
    ''' work is still running after that timer's interval.
    ''' </summary>
    Public Sub pbimg(Optional boo As Boolean = False)
        If Not onl Then
            pb_online.Image = My.Resources.offline : lbl_abort.Visible = False
        Else
            If boo Then
                pb_online.Image = My.Resources.online2 : tm_download.Enabled = True
            Else
                pb_online.Image = My.Resources.online : tm_download.Enabled = False : lbl_abort.Visible = False
            End If
        End If : pb_online.Refresh()
    End Sub
    Private Sub lbl_about_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_about.LinkClicked
        ' Stopping the timer here halts the start-up stages while the main window shows the about
        ' view.
        TimerShowStart.Enabled = False : ProgressBar1.Value = 85 : auswählen.showabout = True : auswählen.Show()
    End Sub
    Private start_tc As Integer = 0
    Private Sub TimerHide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerHide.Tick
        ' Zero marks that no fade is running, so the first tick records the start time.
        If start_tc = 0 Then
            start_tc = Environment.TickCount
        End If
        ' Opacity falls linearly over 600 ms. For example, after 300 ms it is 1 - 300/600 = 0.5.
        Dim newVal As Double = 1.0 - ((Environment.TickCount - start_tc) / 600.0)
        If newVal <= 0.0 Then
            TimerHide.Enabled = False
            start_tc = 0
            Me.Hide()
        End If
        Me.Opacity = newVal
    End Sub

    Private Sub pb_online_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_online.Click, lbl_abort.LinkClicked
        My.Settings.online = Not onl
        ' Going offline aborts the worker, whose own Invoke would have restarted the timer, so the
        ' timer is re-enabled here directly.
        If onl Then
            If Not IsNothing(t) Then t.Abort()
            TimerShowStart.Enabled = True : goonline = True
        End If
        onl = Not onl : pbimg()
    End Sub

    Private Sub tm_download_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_download.Tick
        ' This is a one-shot timer that only reveals the abort link, which is handled by
        ' pb_online_Click.
        tm_download.Enabled = False : lbl_abort.Visible = True
    End Sub

End Class
