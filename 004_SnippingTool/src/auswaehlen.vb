''' <summary>
''' Serves as the capture toolbar and tray icon. It starts a capture through rechteck, freihand or
''' fenster, or through vollbild for all screens, and it opens the helper dialogs. A close by the
''' user normally only hides the toolbar into the tray; the exit menu item sets schließen first so
''' that FormClosing lets the close go through. On Load, verupdate reads the version fields of up
''' and picks a message and a mode. showver and hidever then drive tm_ver, which grows the form from
''' 80 to 105 pixels to reveal lbl_ver or shrinks it back. A click on lbl_ver acts on whatever mode
''' holds at that moment.
''' </summary>
Public Class auswählen
    Dim loaded As Boolean
    Public schließen, openrect, showabout, startvisible As Boolean
    Public screensize, primscreen As Size
    Public upperleft As Point
    Public up As update
    ''' <summary>
    ''' Closes both selection forms before capturing, so they are not in the image. The toolbar is
    ''' moved far off-screen during the capture so the grab of the whole desktop area (upperleft
    ''' plus screensize) does not include it. Its old location is kept in p and restored after the
    ''' hide, so it reappears in the same place.
    ''' </summary>
    Sub vollbild()
        rechteck.Close()
        freihand.Close()
        rechteck.ende = True
        Dim p As Point = Location
        Me.Location = New Point(100000, 100000)
        rechteck.screenshot(upperleft.X, upperleft.Y, screensize.Width, screensize.Height, False)
        Me.Hide()
        Me.Location = p
    End Sub

    Private Sub auswählen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any close not started by the user, such as application exit or system shutdown, is
        ' allowed to proceed; only the tray icon is hidden.
        If e.CloseReason <> CloseReason.UserClosing Then
            auswählenni.Visible = False
        Else
            ' schließen is set only by ProgrammSchließenToolStripMenuItem_Click, so only that path
            ' closes the toolbar for real when the user closes it.
            If schließen Then
                auswählenni.Visible = False
            Else
                ' In the cases tested here, the close is cancelled: the open forms are closed and
                ' the toolbar is hidden, leaving the tray icon as the way back. If none of these
                ' conditions holds, the close goes ahead.
                If rechteck.lockpoint = New Point(1000000, 1000000) Or Not rechteck.Visible Or Not freihand.Visible Or freihand.path.Count = 0 Then
                    freihand.Close()
                    rechteck.Close()
                    optionen.Close()
                    Me.Hide()
                    e.Cancel = True
                End If
            End If

        End If

    End Sub
    Dim mode As Integer
    Dim ch_txt As String
    Private Sub auswählen_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' The keyboard hook is on when either print-key setting is above zero.
        KeyHookEnable = My.Settings.printbutton > 0 Or My.Settings.sprintbutton > 0
        Text = "Snipping Tool Plus" & IIf(My.Settings.online, "", " [Offline-Modus]")
        btn_arr.Size = New Size(13, 18)
        btn_arr.Location = New Point(47, 36)
        btn_vollbild.Size = New Size(60, 54)
        btn_vollbild.Location = New Point(0, 0)
        If Visible Then
            ' A show is undone at once while the start form does not allow it.
            If Not start.canshowstart Then
                Me.Hide()
                Exit Sub
            End If
            ' On the first show after a start with a start function set, that function runs
            ' instead of the default capture. Otherwise openrect chooses between rechteck and
            ' freihand.
            If startvisible And start.startf.Length > 0 Then
                doFunction(start.startf)
            Else
                If openrect Then
                    rechteck.Show()
                Else
                    freihand.Show()
                End If
            End If

            If snipptool.Visible Then snipptool.Close()
            ' The progress bar values are only touched while the start form is still in use,
            ' meaning startvisible is set.
            If startvisible Then start.ProgressBar1.Value = 95
            auswählenni.Visible = True
            If Not ShowInTaskbar Then ShowInTaskbar = True
            If startvisible Then start.ProgressBar1.Value = 100
            ' showabout is a one-shot flag, so About opens on a single show only.
            If showabout Then
                About.Show()
                showabout = False
            End If
            ' startvisible is cleared here, so the progress and start-function steps above run on
            ' the first visible change only; after that, the start form's hide timer takes over.
            If startvisible Then
                startvisible = False
                start.TimerHide.Start()
            End If
        Else
            ' A hidden toolbar leaves only the tray icon. A hidden form has no taskbar entry; changing
            ' ShowInTaskbar here would make the window anew (under Mono shown again).
        End If
    End Sub
    Private Sub auswählen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '##########################Versionscheck##########################
        If My.Settings.online Then verupdate()
        '########################Ende des Versionschecks##################

        Dim tmp As Boolean = My.Settings.fenster
        FensterToolStripMenuItem.Checked = tmp
        VollbildToolStripMenuItem.Checked = Not tmp
        ' The ampersand marks the access key, which is Alt+N for window mode or Alt+V for full
        ' screen. The same mode text is used in ToolStripMenuItem_Click.
        btn_vollbild.Text = IIf(tmp, "Fe&nster  ", "&Vollbild  ")
        GanzerBildschirmToolStripMenuItem.Text = IIf(tmp, "Fenster", "Vollbild")
        ' Setting loaded last lets ToolStripMenuItem_Click ignore clicks until the form has
        ' finished loading.
        loaded = True
    End Sub
    Public Sub verupdate()
        ' anzeigen stays False only when one of the branches below has already shown a message.
        ' When it is True, the first-start message is offered instead.
        Dim anzeigen As Boolean = False

        If IsNothing(up) Then
            anzeigen = True
        Else
            Dim act As String = My.Application.Info.Version.ToString

            If up.version = "0.0.0.0" Then 'Versionsdatei konnte nicht heruntergeladen werden
                ' mode is not assigned in this branch, so a click is handled by the value mode
                ' already holds. On the load-time call, that is the initial 0, which is the error
                ' case in lbl_ver_LinkClicked.
                If My.Settings.versionerror Then
                    showver("Fehler beim Laden der Versionsdatei! (Klicken zum ausblenden)", Color.FromArgb(255, 100, 100))
                Else
                    anzeigen = True
                End If
            ElseIf up.version <> act And up.version <> My.Settings.nomsgver Then ' Version geändert
                ' A changed value of -1 marks the running build as a beta, and this flag is saved
                ' at once.
                If up.changed = -1 Then
                    My.Settings.isbeta = True
                    My.Settings.Save()
                    mode = 2
                    showver("Sie benutzen eine Beta-Version! (Klicken zum Ausblenden)", Color.FromArgb(0, 200, 0))
                Else
                    mode = 1
                    ' changed must lie between 0 and 3. It is mapped backwards to an index: for
                    ' example, changed = 1 gives 3 - 1 = 2, which picks "groß" and the third,
                    ' redder color, while changed = 3 gives index 0, "sehr klein".
                    Dim cols() As Color = {Color.FromArgb(235, 175, 105), Color.FromArgb(245, 150, 100), Color.FromArgb(255, 110, 90), Color.FromArgb(255, 60, 70)}
                    Dim chs() As String = {"sehr klein", "klein", "groß", "sehr groß"}
                    ch_txt = "Neue Version erhältlich:" & vbCrLf & up.version & " (Aktuelle Version: " & act & ")" & vbCrLf & vbCrLf & "Änderungen (" & chs(3 - up.changed) & "):" & vbCrLf
                    For Each l As String In up.changes
                        ch_txt &= l & vbCrLf
                    Next
                    showver("Neue Version erhältlich (" & chs(3 - up.changed) & "e Änderung)! (Klicken zum Download)", cols(3 - up.changed))
                End If
            ElseIf up.version = act Then 'Nächster Release erreicht 
                If My.Settings.isbeta Then
                    mode = 1
                    ch_txt = "Neue stabile Version erhältlich:" & vbCrLf & up.version & " (Aktuelle Version: " & act & "beta)" & vbCrLf & vbCrLf & "Der beta-Status der aktuellen Version wurde aufgehoben. Bitte downloaden Sie die stabile Version!"
                    showver("Neue stabile Version erhältlich! (Klicken zum Download)", Color.FromArgb(0, 200, 0))
                Else
                    anzeigen = True
                End If
            Else
                anzeigen = True
            End If
        End If
        If anzeigen Then
            If My.Settings.firststartmessage Then
                mode = 3
                showver("Vielen Dank für den Download! (Klicken zum Ausblenden)", Color.Green)
            End If
        End If
    End Sub
    Public Sub showver(ByVal txt As String, ByVal col As Color)
        lbl_ver.LinkColor = col
        lbl_ver.VisitedLinkColor = col
        lbl_ver.Text = txt
        ' hde set to False makes tm_ver_Tick grow the form to 105 pixels so that lbl_ver becomes
        ' visible.
        hde = False
        tm_ver.Enabled = True
    End Sub
    Public Sub hidever()
        hde = True
        tm_ver.Enabled = True
    End Sub
    Dim hde As Boolean
    Dim iv As Integer
    Dim start_tc As Integer
    Dim p As Single
    ''' <summary>
    ''' Ticks 1 and 2 only set the pace. The first tick waits 250 ms before the animation. The
    ''' second records start_tc and switches to 19 ms steps. From tick 3 on, p = elapsed ms / 17,
    ''' clamped to 0..25: after 170 ms, p = 10 gives a height of 90 when growing or 95 when
    ''' shrinking. The end is reached after about 425 ms. iv is reset to 0 at either end, so the
    ''' next run again begins with the delay.
    ''' </summary>
    Private Sub tm_ver_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm_ver.Tick

        iv += 1
        If iv = 1 Then tm_ver.Interval = 250 : Exit Sub
        If iv = 2 Then tm_ver.Interval = 19 : start_tc = Environment.TickCount : Exit Sub

        p = ((Environment.TickCount - start_tc) / 17)

        ' The clamp keeps the height within 80..105 even if TickCount wraps or the timer fires
        ' late.
        If p < 0 Then
            p = 0
        ElseIf p > 25 Then
            p = 25
        End If
        If hde Then
            Me.Height = 105 - p
            If Me.Height <= 80 Then
                Me.Height = 80
                tm_ver.Enabled = False
                iv = 0
                ' Once the version message has been hidden, the first-start message follows, if
                ' the setting asks for it. Checking mode 3 stops that message from reopening
                ' itself after it has been hidden.
                If Not mode = 3 And My.Settings.firststartmessage Then
                    mode = 3
                    showver("Vielen Dank für den Download! (Klicken zum Ausblenden)", Color.Green)
                End If

            End If
        Else
            Me.Height = 80 + p
            If Me.Height >= 105 Then
                Me.Height = 105
                tm_ver.Enabled = False
                iv = 0
            End If

        End If
    End Sub

    Private Sub lbl_ver_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_ver.LinkClicked
        ' Each case below matches a mode set in verupdate or tm_ver_Tick. Afterwards the label is
        ' always collapsed through hidever.
        lbl_ver.LinkVisited = True
        Select Case mode
            Case 0
                If MsgBox("Die Versionsdatei konnte nicht heruntergeladen werden (keine Internetverbindung?)!" & vbCrLf & vbCrLf & "Soll diese Fehlermeldung weiterhin angezeigt werden?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Fehler!") = MsgBoxResult.No Then
                    My.Settings.versionerror = False
                End If
            Case 1
                MsgBox(ch_txt, MsgBoxStyle.Information)
                If MsgBox("Die neue Version ist auf meiner Homepage immer vorher als auf download.chip.eu und auf chip.de!" & vbCrLf & "Soll die Downloadseite geöffnet werden?" & vbCrLf & "(http://www.downloads.example/index.php?p=stp)", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Download") = MsgBoxResult.Yes Then
                    Process.Start("http://www.downloads.example/index.php?p=stp")
                Else
                    ' Answering No stores this version in nomsgver, so verupdate stays silent for
                    ' it from then on.
                    If MsgBox("Soll die Meldung für die Version " & up.version & " weiterhin angezeigt werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Weiterhin anzeigen?") = MsgBoxResult.No Then
                        My.Settings.nomsgver = up.version
                        My.Settings.Save()
                    End If
                End If
            Case 2
                If MsgBox("Sie besitzen eine Beta-Version vom Snipping Tool Plus!" & vbCrLf & "(Version " & My.Application.Info.Version.ToString & "beta)" & vbCrLf & "Letzte stabile Version: v" & up.version & vbCrLf & vbCrLf & "Soll dieser Hinweis weiterhin angezeigt werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Beta-Version!") = MsgBoxResult.No Then
                    ' Clearing isbeta and storing the version silences the beta notice on later
                    ' starts.
                    My.Settings.isbeta = False
                    My.Settings.nomsgver = up.version
                    My.Settings.Save()
                End If
            Case 3
                ' The selection forms are closed before FirstStart opens, so that they do not
                ' cover it.
                If rechteck.Visible Then
                    rechteck.Close()
                End If
                If freihand.Visible Then
                    freihand.Close()
                End If
                FirstStart.Show()
        End Select
        hidever()
    End Sub

    Private Sub auswählen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Key events reach the toolbar when it has focus, so they are passed on to rechteck while
        ' it is visible. This lets its keys work either way.
        If rechteck.Visible Then rechteck.rechteck_KeyDown(sender, e)
        If e.KeyCode = Keys.I Then
            MsgBox("Bildschirmgröße:" & vbCrLf & vbCrLf & "Alle Bildschirme:" & vbCrLf & "   Breite:" & vbTab & screensize.Width & vbCrLf & "   Höhe:" & vbTab & screensize.Height & vbCrLf & "   Obere linke Ecke X-Koordinate:  " & upperleft.X & vbCrLf & "   Obere linke Ecke Y-Koordinate:  " & upperleft.Y & vbCrLf & "Hauptbilschirm:" & vbCrLf & "   Breite:" & vbTab & primscreen.Width & vbCrLf & "   Höhe:" & vbTab & primscreen.Height)
        End If
    End Sub
    Private Sub auswählen_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If rechteck.Visible Then rechteck.rechteck_KeyUp(sender, e)
    End Sub

    Private Sub btn_vollbild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_vollbild.Click
        ' The fenster setting decides whether the main button captures a window or all screens.
        ' The choice is made by ToolStripMenuItem_Click.
        If My.Settings.fenster Then
            fenster.Show()
        Else
            vollbild()
        End If

    End Sub

    Private Sub btn_rechteck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_rechteck.Click
        rechteck.Show()
    End Sub

    Private Sub btn_freihand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_freihand.Click
        freihand.Show()
    End Sub

    Private Sub btn_abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_abbrechen.Click
        freihand.Close()
        rechteck.Close()
    End Sub

    Private Sub btn_erweitert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_erweitert.Click
        freihand.Close()
        rechteck.Close()
        erweitert.Show()
    End Sub

    Private Sub btn_optionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_optionen.Click
        freihand.Close()
        rechteck.Close()
        optionen.Show()
    End Sub

    Private Sub btn_arr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_arr.Click
        come_full.Show(sender, New Point(1, 2))
    End Sub

    Private Sub auswählenni_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles auswählenni.MouseClick
        ' Only a left click restores the toolbar. Both it and snipptool get their taskbar entries
        ' back.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Show()
            ShowInTaskbar = True
            snipptool.ShowInTaskbar = True
        End If
    End Sub

    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Me.Show()
        ShowInTaskbar = True
        snipptool.ShowInTaskbar = True
        If openrect Then
            rechteck.Show()
        Else
            freihand.Show()
        End If
    End Sub

    Private Sub RechteckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RechteckToolStripMenuItem.Click
        Me.Show()
        ShowInTaskbar = True
        snipptool.ShowInTaskbar = True
        rechteck.Show()
    End Sub

    Private Sub FreihandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreihandToolStripMenuItem.Click
        Me.Show()
        ShowInTaskbar = True
        snipptool.ShowInTaskbar = True
        freihand.Show()
    End Sub

    Private Sub GanzerBildschirmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GanzerBildschirmToolStripMenuItem.Click
        ShowInTaskbar = True
        snipptool.ShowInTaskbar = True
        If My.Settings.fenster Then
            fenster.Show()
        Else
            vollbild()
        End If
    End Sub

    Private Sub VollbildToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VollbildToolStripMenuItem1.Click
        vollbild()
    End Sub

    Private Sub FensterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterToolStripMenuItem1.Click
        fenster.Show()
    End Sub

    Private Sub ErweitertToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErweitertToolStripMenuItem.Click
        erweitert.Show()
    End Sub

    Private Sub OptionenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionenToolStripMenuItem.Click
        optionen.Show()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub ProgrammSchließenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammSchließenToolStripMenuItem.Click
        ' Must be set before Me.Close at the end, or FormClosing would cancel the close and only
        ' hide the toolbar.
        schließen = True
        ' After a hidden start the toolbar was never shown, so its FormClosing does not run: the
        ' tray icon is hidden here, or it would linger after exit.
        auswählenni.Visible = False
        freihand.Close()
        rechteck.Close()
        optionen.Close()
        About.Close()
        Farbewählen.Close()
        snipptool.Close()
        erweitert.Close()
        start.Close()
        unkenntlich.Close()
        groesseaendern.Close()
        ImportExport.Close()
        Stempel.Close()
        autostart.Close()
        Me.Close()
    End Sub

    Private Sub btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_help.Click
        About.Show()
    End Sub

    Private Sub ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterToolStripMenuItem.Click, VollbildToolStripMenuItem.Click
        If Not loaded Then Exit Sub
        ' The item is found by the sender's control name through a late-bound call. Any other
        ' sender counts as the full-screen item.
        If sender.name = "FensterToolStripMenuItem" Then
            FensterToolStripMenuItem.Checked = True
            VollbildToolStripMenuItem.Checked = False
            btn_vollbild.Text = "Fe&nster  "
            GanzerBildschirmToolStripMenuItem.Text = "Fenster"
        Else
            FensterToolStripMenuItem.Checked = False
            VollbildToolStripMenuItem.Checked = True
            btn_vollbild.Text = "&Vollbild  "
            GanzerBildschirmToolStripMenuItem.Text = "Vollbild"
        End If
        ' Only the in-memory setting is changed here. btn_vollbild_Click and
        ' GanzerBildschirmToolStripMenuItem_Click read it on their next click.
        My.Settings.fenster = FensterToolStripMenuItem.Checked
    End Sub
End Class
