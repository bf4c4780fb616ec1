' Shows the user settings in the controls of an options form, tracks unsaved edits and writes them
' back. loadsettings fills the controls while loaded is False, so the change events it sets off do
' not count as edits. After that, the handled change events call something_changed, which sets
' saved to False and enables btn_save until save or allesverwerfen clears it again. Closing,
' import/export and reset each check saved first. A timer animates the form width between a
' collapsed width and the designer width to hide or show the extra options.
Imports System.IO

Public Class optionen

    ''' <summary>
    ''' True while the controls match the stored settings; closing and import/export ask about
    ''' unsaved edits only when this is False.
    ''' </summary>
    Dim saved As Boolean = True
    ''' <summary>
    ''' Gate for something_changed and the auto-expand in chk_datetime_CheckedChanged, so control
    ''' assignments made during loadsettings are not treated as user edits.
    ''' </summary>
    Dim loaded As Boolean = False
    ''' <summary>
    ''' Online state shown by btn_online; it is written to My.Settings.online only by save.
    ''' </summary>
    Dim onl As Boolean
    ''' <summary>
    ''' Location of auswählen before this form moved it to (10,10), restored when the form closes.
    ''' </summary>
    Dim pos As Point
    ''' <summary>
    ''' Collapsed width; maxw holds the designer width, and tm_more_Tick animates the form between
    ''' the two.
    ''' </summary>
    Dim minw As Integer
    Dim maxw As Integer
    ''' <summary>
    ''' Direction of the current animation: True widens towards maxw, False narrows towards minw.
    ''' </summary>
    Dim down As Boolean = True
    ''' <summary>
    ''' iv counts elapsed 5 ms units since the animation started and is -1 on the finishing tick; hd
    ''' is the pixel step for the current tick.
    ''' </summary>
    Dim iv, hd As Integer
    ''' <summary>
    ''' tic holds the TickCount of the previous tick, so each tick can measure the time since the
    ''' last one.
    ''' </summary>
    Dim tc, tic As Integer

    Private Sub optionen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens collapsed at minw, and maxw keeps the width set in the designer for the
        ' expanded state.
        minw = 531
        maxw = Me.Width
        Me.Width = minw
        If auswählen.Visible Then
            pos = auswählen.Location
            auswählen.Location = New Point(10, 10)
        End If
        HelpProvider1.HelpNamespace = downloadmodule.helpfile
        loadsettings()
    End Sub

    Sub loadsettings()
        ' Cleared first, so that reloading through allesverwerfen also keeps the assignments below
        ' from marking the form as changed.
        loaded = False
        With My.Settings
            nud_waittime.Value = .waittime
            chk_copyclipboard.Checked = .copyclipboard
            chk_fhglatt.Checked = .fhglatt
            chk_fhvorschau.Checked = .fhvorschau
            ' fileformat is stored 1-based while the combo index is 0-based; standardrubberq uses
            ' the same offset.
            cb_fileformat.SelectedIndex = .fileformat - 1
            nud_malglatt.Value = .malglatt
            chk_autosave.Checked = .autosave
            ' Splits autofile into folder, prefix, suffix and extension. For C:\Test\img_XXX.png:
            ' a = C:\Test\, b = png, which sits at index 5 of endungen, so the combo gets index 6.
            ' An extension not in the list gives -1 + 1 = 0. Any exception skips the remaining
            ' steps and leaves those controls as they were.
            Try
                Dim dat As String = .autofile 'C:\Test\img_XXX.detztens
                Dim a As String = dat.Substring(0, dat.LastIndexOf("\") + 1) 'C:\Test\
                Dim b As String = dat.Substring(dat.LastIndexOf(".") + 1) 'detztens
                Dim endungen() = {"jpg", "jpeg", "tif", "tiff", "gif", "png"}
                txt_fld.Text = a
                cb_endung.SelectedIndex = System.Array.IndexOf(Of String)(endungen, b) + 1
                ' For the example, mdat is img_XXX. and xxxi is 4, so txt_davor gets img_ and
                ' txt_danach gets the trailing dot, which txt_da_TextChanged then strips.
                Dim mdat As String = dat.Substring(a.Length).Replace("." & b, ".") 'img_XXX.
                Dim xxxi As Integer = mdat.IndexOf("XXX") 'img_
                If xxxi = -1 Then
                    xxxi = 0
                End If
                txt_davor.Text = mdat.Substring(0, xxxi)
                txt_danach.Text = mdat.Substring(xxxi + 3)
            Catch
            End Try
            chk_notask.Checked = .notask
            chk_datetime.Checked = .showdt
            pnl_datecol1.BackColor = .datecol1
            pnl_datecol2.BackColor = .datecol2
            nud_datetransp.Value = .datetransp
            ' datepos 0 to 3 select one of the four corner buttons; any other stored value leaves
            ' rb_vari checked. save maps them back, using 4 when no corner is checked.
            Dim x As RadioButton = rb_vari
            Select Case .datepos
                Case 0 : x = rb_ul
                Case 1 : x = rb_ur
                Case 2 : x = rb_dl
                Case 3 : x = rb_dr
            End Select
            x.Checked = True
            cb_dateformat.SelectedIndex = .dateformat
            chk_helperror.Checked = .showerror
            chk_updaterror.Checked = .versionerror
            txt_version.Text = .nomsgver
            cb_rubberquality.SelectedIndex = .standardrubberq - 1
            txt_varmsg.Text = .varmsg
            ' setonlineicon calls something_changed, which has no effect here because loaded is
            ' still False.
            setonlineicon(.online)
            cb_viewmode.SelectedIndex = .viewmode
            cb_printbutton.SelectedIndex = .printbutton
            cb_sprintbutton.SelectedIndex = .sprintbutton
            chk_onescreen.Checked = .onescreen
            ' The single-screen option only makes sense with more than one monitor, so it stays
            ' disabled otherwise.
            chk_onescreen.Enabled = Screen.AllScreens.Length > 1
            chk_zoomsmall.Checked = .zoomsmall
            cb_prevmode.SelectedIndex = .prevmode
            Dim sd As String = .standarddir
            ' The string 0 marks that no default folder is set; save writes 0 back when the box is
            ' unchecked.
            chk_standarddir.Checked = sd <> "0"
            txt_standarddir.Text = IIf(sd = "0", "Kein Ordner ausgewählt", sd)
            chk_showmglass.Checked = .showmglass
            chk_fhshowrand.Checked = .fhshowrand
            nud_fhrand.Value = .fhrand
            chk_strgglass.Checked = .strgglass
            cb_showsize.SelectedIndex = .showsize
            pnl_fhbackground.BackColor = .fhbackground
        End With
        loaded = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        save()
        Close()
    End Sub

    Sub setonlineicon(ByVal online As Boolean)
        something_changed()
        If online Then
            btn_online.Image = My.Resources.online
            btn_online.Text = "Online   "
            onl = True
            ToolTip1.SetToolTip(btn_online, "Snipping Tool Plus befindet sich im Online-Modus")
        Else
            btn_online.Image = My.Resources.offline
            btn_online.Text = "Offline   "
            onl = False
            ToolTip1.SetToolTip(btn_online, "Snipping Tool Plus befindet sich im Offline-Modus")
        End If
    End Sub

    Sub save()
        With My.Settings
            .copyclipboard = chk_copyclipboard.Checked
            .waittime = nud_waittime.Value
            .fhvorschau = chk_fhvorschau.Checked
            .fhglatt = chk_fhglatt.Checked
            .fileformat = cb_fileformat.SelectedIndex + 1
            .malglatt = nud_malglatt.Value
            .autosave = chk_autosave.Checked
            ' Rebuilt in the same shape that loadsettings splits: folder, prefix, the XXX
            ' placeholder, suffix, then the selected extension item.
            .autofile = txt_fld.Text + txt_davor.Text + "XXX" + txt_danach.Text + cb_endung.SelectedItem.ToString
            .notask = chk_notask.Checked
            .showdt = chk_datetime.Checked
            .versionerror = chk_updaterror.Checked
            .showerror = chk_helperror.Checked
            ' The version is stored only if it is exactly 7 characters after commas become dots,
            ' for example 1,2,3,4 becomes 1.2.3.4. Any other length keeps the previous stored
            ' value.
            Dim v As String = txt_version.Text.Replace(",", ".")
            If v.Length = 7 Then
                .nomsgver = v
            End If
            .standardrubberq = cb_rubberquality.SelectedIndex + 1
            .varmsg = txt_varmsg.Text
            .online = onl
            .datecol1 = pnl_datecol1.BackColor
            .datecol2 = pnl_datecol2.BackColor
            .datetransp = nud_datetransp.Value
            .datepos = If(rb_ul.Checked, 0, If(rb_ur.Checked, 1, If(rb_dl.Checked, 2, If(rb_dr.Checked, 3, 4))))
            .dateformat = cb_dateformat.SelectedIndex
            .viewmode = cb_viewmode.SelectedIndex
            .printbutton = cb_printbutton.SelectedIndex
            .sprintbutton = cb_sprintbutton.SelectedIndex
            ' The key hook is switched on as soon as either print-key combo is set above index 0,
            ' and takes effect at once instead of waiting for a restart.
            hotkey.KeyHookEnable = cb_printbutton.SelectedIndex > 0 Or cb_sprintbutton.SelectedIndex > 0
            .zoomsmall = chk_zoomsmall.Checked
            .onescreen = chk_onescreen.Checked
            .prevmode = cb_prevmode.SelectedIndex
            .standarddir = IIf(chk_standarddir.Checked, txt_standarddir.Text, "0")
            .showmglass = chk_showmglass.Checked
            .fhshowrand = chk_fhshowrand.Checked
            .fhrand = nud_fhrand.Value
            .strgglass = chk_strgglass.Checked
            .showsize = cb_showsize.SelectedIndex
            .fhbackground = pnl_fhbackground.BackColor
            ' Persists everything assigned above; until this call the new values exist only in
            ' memory.
            .Save()
        End With
        saved = True
        btn_save.Enabled = False
    End Sub

    Sub allesverwerfen()
        ' Reloading from My.Settings puts every control back to the stored values, so the form
        ' counts as saved again.
        loadsettings()
        btn_save.Enabled = False
        saved = True
    End Sub

    Private Sub something_changed() Handles nud_waittime.ValueChanged, chk_copyclipboard.CheckedChanged, chk_fhglatt.CheckedChanged, chk_fhvorschau.CheckedChanged, cb_fileformat.SelectedIndexChanged, nud_malglatt.ValueChanged, cb_endung.SelectedIndexChanged, txt_fld.TextChanged, chk_helperror.CheckedChanged, txt_version.TextChanged, chk_updaterror.CheckedChanged, cb_rubberquality.SelectedIndexChanged, nud_datetransp.ValueChanged, rb_dr.CheckedChanged, rb_dl.CheckedChanged, rb_ur.CheckedChanged, rb_ul.CheckedChanged, rb_vari.CheckedChanged, cb_dateformat.SelectedIndexChanged, cb_viewmode.SelectedIndexChanged, txt_varmsg.TextChanged, chk_onescreen.CheckedChanged, chk_zoomsmall.CheckedChanged, cb_prevmode.SelectedIndexChanged, txt_standarddir.TextChanged, cb_printbutton.SelectedIndexChanged, chk_fhshowrand.CheckedChanged, nud_fhrand.ValueChanged, chk_strgglass.CheckedChanged, chk_strgglass.CheckedChanged, chk_showmglass.CheckedChanged, chk_showmglass.CheckedChanged, cb_showsize.SelectedIndexChanged, cb_sprintbutton.SelectedIndexChanged
        ' Ignored while loadsettings is running, so only edits made after loading enable btn_save.
        If loaded Then
            saved = False
            btn_save.Enabled = True
        End If
    End Sub

    Private Sub optionen_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not saved Then
            ' The question asks whether to discard: Yes closes without saving, No saves and then
            ' closes, and Cancel keeps the form open.
            Select Case MsgBox("Sie haben nicht gespeicherte Änderungen." + vbNewLine + "Wollen Sie wirklich alle Änderungen verwerfen?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Änderungen verwerfen?")
                Case MsgBoxResult.Yes
                Case MsgBoxResult.No : save()
                Case Else : e.Cancel = True
            End Select
        End If
        ' auswählen is moved back only if the close goes ahead, and its title is updated from the
        ' online setting as it now stands in My.Settings.
        If Not e.Cancel And auswählen.Visible Then
            auswählen.Location = pos
            auswählen.Text = "Snipping Tool Plus" & IIf(My.Settings.online, "", " [Offline-Modus]")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel1.LinkClicked
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub lbl_aktualisieren_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_aktualisieren.LinkClicked
        If Not onl Then
            If MsgBox("Sie befinden sich im Offline-Modus." + vbNewLine + "Wollen Sie wirklich eine Verbindung zum Internet herstellen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Verbindung zum Internet") <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        lbl_aktualisieren.Text = "Bitte warten..."
        lbl_aktualisieren.Refresh()
        auswählen.TopMost = False
        ' The current help file is renamed to a copy with 2 before .chm, so it can be restored if
        ' the download fails. Replace changes every .chm in the path, not only the extension.
        Dim tf As String = downloadmodule.helpfile.Replace(".chm", "2.chm")
        Try
            Dim fi As New IO.FileInfo(downloadmodule.helpfile)
            Dim oldlength As Long = fi.Length
            IO.File.Move(downloadmodule.helpfile, tf)
            ' After a successful download, only the file lengths are compared, so a changed file
            ' of equal length is reported as up to date. On failure the renamed copy is moved
            ' back.
            If downloadmodule.hilfeladen(True) Then
                Dim fi2 As New IO.FileInfo(downloadmodule.helpfile)
                Dim newlength As Long = fi2.Length
                IO.File.Delete(tf)
                MsgBox("Hilfedatei erfolgreich heruntergeladen!" + vbNewLine + If(oldlength = newlength, "Hilfedatei war aktuell.", "Hilfedatei wurde aktualisiert."), MsgBoxStyle.Information)
            Else
                IO.File.Move(tf, downloadmodule.helpfile)
                MsgBox("Fehler beim Laden der Hilfedatei (Keine Internetverbindung?).", MsgBoxStyle.Critical)
            End If
            MsgBox("Die Hilfedatei befindet sich hier:" + vbNewLine + downloadmodule.helpfile, MsgBoxStyle.Information)
        Catch
            MsgBox("Unerwarteter Fehler!", MsgBoxStyle.Critical)
            If IO.File.Exists(downloadmodule.helpfile) Then
                MsgBox("Die aktuelle Hilfedatei befindet sich hier:" + vbNewLine + downloadmodule.helpfile, MsgBoxStyle.Information)
            Else
                MsgBox("Es konnte keine Hilfedatei gefunden werden!", MsgBoxStyle.Exclamation)
            End If
        End Try
        HelpProvider1.HelpNamespace = downloadmodule.helpfile
        lbl_aktualisieren.Text = "Hilfe aktualisieren"
        auswählen.TopMost = True
    End Sub

    Private Sub chk_autosave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_autosave.CheckedChanged, chk_notask.CheckedChanged
        ' The panel with the file-name fields stays usable while either auto-save or the notask
        ' option is checked.
        pnl_auto.Enabled = chk_autosave.Checked Or chk_notask.Checked()
        something_changed()
    End Sub

    Private Sub txt_fld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_fld.Click
        If fbd.ShowDialog() = DialogResult.OK Then
            ' Ensures a trailing backslash, because save joins the folder and file-name parts
            ' without adding a separator.
            txt_fld.Text = fbd.SelectedPath & IIf(fbd.SelectedPath.EndsWith("\"), "", "\")
            ' A default folder that is enabled but still shows the placeholder text takes the
            ' newly chosen folder as well.
            If txt_standarddir.Enabled And txt_standarddir.Text = "Kein Ordner ausgewählt" Then
                txt_standarddir.Text = txt_fld.Text
            End If
        End If
    End Sub

    Private Sub txt_da_TextChanged(ByVal sender As System.Windows.Forms.TextBox, ByVal e As System.EventArgs) Handles txt_davor.TextChanged, txt_danach.TextChanged
        ' Dots are removed and an upper-case XXX becomes xxx, so the prefix and suffix cannot add
        ' their own dot or another placeholder to autofile. For example, aXXXb becomes axxxb.
        sender.Text = sender.Text.Replace(".", "").Replace("XXX", "xxx").Replace("xxxx", "xxx")
        something_changed()
    End Sub

    Private Sub tm_more_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_more.Tick
        Dim ticks As Integer
        ' The step grows with elapsed time: 1 px below 20 units, 2 below 30, 3 below 45, then 4.
        ' On the first tick (iv = 0), the direction is chosen: widen if the form is narrower than
        ' minw + 30.
        Select Case iv
            Case 0
                down = Me.Width < minw + 30
                tic = Environment.TickCount
                hd = 1
            Case Is < 20
                hd = 1
            Case Is < 30
                hd = 2
            Case Is < 45
                hd = 3
            Case Else
                hd = 4
        End Select
        If down Then
            ' Within 50 px of the target the step is shrunk to ease out. With maxw 700, Width 660
            ' and hd 4: 44 gives CInt(2.93) = 3, so hd becomes 3. At Width 699: 5 gives CInt(0.33)
            ' = 0, so hd drops to 0 and is raised to 1.
            If maxw - Width + hd <= 50 Then
                hd -= 4 - CInt((maxw - Width + hd) / 15)
                If hd = 0 Then
                    hd = 1
                End If
            End If
            ' The final step snaps to the exact width, stops the timer and sets iv to -1, so the
            ' block below resets it to 0 for the next run.
            If Width + hd >= maxw Then
                tm_more.Enabled = False
                Width = maxw
                iv = -1
                btn_more.Text = "Weniger «"
            Else
                Width += hd
            End If
        Else
            ' Same easing for collapsing, measured as the distance still left above minw.
            If Width - hd - minw <= 50 Then
                hd -= 4 - CInt((Width - hd - minw) / 15)
                If hd = 0 Then
                    hd = 1
                End If
            End If
            If Width - hd <= minw Then
                tm_more.Enabled = False
                Width = minw
                iv = -1
                btn_more.Text = "Mehr »"
            Else
                Width -= hd
            End If
        End If
        ' Elapsed milliseconds are converted to 5 ms units with rounding; 23 ms gives 4.6, stored
        ' as 5. At least 1 is added, so iv always advances even on very fast ticks.
        ticks = (Environment.TickCount - tic) / 5
        If ticks <= 0 Then
            ticks = 1
        End If
        If iv = -1 Then
            iv = 0
        Else
            iv += ticks
        End If
        tic = Environment.TickCount
    End Sub

    Private Sub btn_more_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_more.Click
        tm_more.Enabled = True
    End Sub

    Private Sub btn_online_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_online.Click
        ' Only the switch to offline asks for confirmation; switching back to online happens at
        ' once.
        If onl Then
            If MsgBox("Im Offline-Modus wird keine automatische Verbindung zum Internet hergestellt." _
                      & vbNewLine + "Somit erscheint keine Meldung zu evtl. verfügbaren Programmupdates." + vbNewLine + vbNewLine _
                      & "Wollen Sie Snipping Tool Plus wirklich im Offline-Modus betreiben?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Offline-Modus") <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        setonlineicon(Not onl)
    End Sub

    Private Sub chk_datetime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_datetime.CheckedChanged
        something_changed()
        If chk_datetime.Checked Then
            gb_datetime.Enabled = True
            ' Turning on the date overlay while collapsed expands the form so gb_datetime is
            ' visible. Checking loaded keeps this from happening during loadsettings.
            If Me.Width = minw And loaded Then
                btn_more.PerformClick()
            End If
        Else
            gb_datetime.Enabled = False
        End If
    End Sub

    Private Sub lbl_datecol_LinkClicked(ByVal sender As System.Windows.Forms.LinkLabel, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_datecol1.LinkClicked, lbl_datecol2.LinkClicked
        ' The panel is chosen by the name of the link label that was clicked, and the form counts
        ' as changed only when a different colour is picked.
        Dim p As Panel = IIf(sender.Name = "lbl_datecol1", pnl_datecol1, pnl_datecol2)
        cd.Color = p.BackColor
        If cd.ShowDialog = DialogResult.OK AndAlso cd.Color <> p.BackColor Then
            something_changed()
            p.BackColor = cd.Color
        End If
    End Sub

    Private Sub chk_standarddir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_standarddir.CheckedChanged
        something_changed()
        txt_standarddir.Enabled = chk_standarddir.Checked
        With txt_standarddir
            If Not chk_standarddir.Checked Then
                ' Unchecking keeps the current path in Tag, and checking again shows it again. An
                ' unset Tag counts as empty.
                .Tag = .Text
                .Text = "Kein Ordner ausgewählt"
            ElseIf .Tag <> "" Then
                .Text = .Tag
            Else
                .Text = "Kein Ordner ausgewählt"
            End If
        End With
    End Sub

    Private Sub txt_standarddir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_standarddir.Click
        If fbd.ShowDialog() = DialogResult.OK Then
            txt_standarddir.Text = fbd.SelectedPath & IIf(fbd.SelectedPath.EndsWith("\"), "", "\")
        End If
    End Sub

    Private Sub btn_importexport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_importexport.Click
        If Not saved Then
            ' Import/export works on the stored settings, so pending edits must be saved or
            ' discarded first; Cancel aborts.
            Select Case MsgBox("Sie haben nicht gespeicherte Änderungen." + vbNewLine + "Wollen Sie alle Einstellungen jetzt speichern?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Änderungen speichern?")
                Case MsgBoxResult.Yes : save()
                Case MsgBoxResult.No : allesverwerfen()
                Case Else : Exit Sub
            End Select
        End If
        ImportExport.Show()
        Me.Enabled = False
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        save()
    End Sub

    Private Sub lbl_standard_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_standard.LinkClicked
        If MsgBox("Wollen Sie wirklich die Standard-Einstellungen wiederherstellen?" + vbNewLine + "Ihre jetzigen Einstellungen gehen unwiederruflich verloren!", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Standard wiederherstellen?") = MsgBoxResult.Yes Then
            My.Settings.Reset()
            ' A middle click keeps the default values of firststartmessage and firststart after
            ' the reset; any other button sets both to False.
            If e.Button <> Windows.Forms.MouseButtons.Middle Then
                My.Settings.firststartmessage = False
                My.Settings.firststart = False
            End If
            My.Settings.Save()
            ' Reloads the controls from the reset settings and clears the unsaved state.
            allesverwerfen()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        autostart.Show()
    End Sub

    Private Sub pnl_fhbackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnl_fhbackground.Click
        cd.Color = pnl_fhbackground.BackColor
        ' Unlike the date colours, confirming the dialog marks the form as changed even if the
        ' same colour was picked.
        If cd.ShowDialog = DialogResult.OK Then
            pnl_fhbackground.BackColor = cd.Color
            something_changed()
        End If
    End Sub

    ''' <summary>
    ''' This overload handles the same events as the parameterless one above, and its body is empty,
    ''' so marking the form as changed comes from that one.
    ''' </summary>
    Private Sub something_changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_waittime.ValueChanged, chk_copyclipboard.CheckedChanged, chk_fhglatt.CheckedChanged, chk_fhvorschau.CheckedChanged, cb_fileformat.SelectedIndexChanged, nud_malglatt.ValueChanged, cb_endung.SelectedIndexChanged, txt_fld.TextChanged, chk_helperror.CheckedChanged, txt_version.TextChanged, chk_updaterror.CheckedChanged, cb_rubberquality.SelectedIndexChanged, nud_datetransp.ValueChanged, rb_dr.CheckedChanged, rb_dl.CheckedChanged, rb_ur.CheckedChanged, rb_ul.CheckedChanged, rb_vari.CheckedChanged, cb_dateformat.SelectedIndexChanged, cb_viewmode.SelectedIndexChanged, txt_varmsg.TextChanged, chk_onescreen.CheckedChanged, chk_zoomsmall.CheckedChanged, cb_prevmode.SelectedIndexChanged, txt_standarddir.TextChanged, cb_printbutton.SelectedIndexChanged, chk_fhshowrand.CheckedChanged, nud_fhrand.ValueChanged, chk_strgglass.CheckedChanged, chk_showmglass.CheckedChanged, cb_showsize.SelectedIndexChanged
    End Sub

End Class
