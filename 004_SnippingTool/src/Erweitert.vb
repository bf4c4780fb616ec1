' Schedules one or more screen captures, of the whole screen or of a chosen area, either at a
' clock time today or after a time span that repeats a given number of times. The two start
' buttons turn their input into milliseconds and pass it to los, which stores the interval and the
' capture count in the form's fields, starts the timer tm and hides the form. Each tm_Tick takes
' one capture and either opens it in snipptool or saves it as a numbered file in the chosen
' folder. It then re-arms the timer or, after the last capture, calls ende to restore the form.
' The area assistant borrows rechteck and gets its rectangle back through the Selected event.
Imports System.IO

Public Class erweitert
  Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
  ''' <summary>
  ''' Captures still to take; tm_Tick lowers it before each capture.
  ''' </summary>
  Dim verbleibend As Integer = 0
  ''' <summary>
  ''' Captures requested for the current series; with verbleibend it gives the 1-based index of the
  ''' current capture.
  ''' </summary>
  Dim gesamt As Integer = 0
  ''' <summary>
  ''' Environment.TickCount at the start of the latest tick, used to subtract the tick's own
  ''' duration from the next wait.
  ''' </summary>
  Dim tc As Integer = 0
  ''' <summary>
  ''' Requested wait between captures in milliseconds, kept so every re-arm starts from the same
  ''' value.
  ''' </summary>
  Dim iv As Integer = 0
  ''' <summary>
  ''' Form position before the assistant moves the form off screen, restored in changeCoords.
  ''' </summary>
  Dim oldpos As Point
  Private Sub RadioButtons_CheckedChanged(sender As Object, e As System.EventArgs) Handles rb_uhrzeit.CheckedChanged, rb_zeitspanne.CheckedChanged
    ' Exactly one of the two panels is usable, matching the selected mode.
    pnl_uhrzeit.Enabled = rb_uhrzeit.Checked
    pnl_zeitspanne.Enabled = rb_zeitspanne.Checked
  End Sub

  Private Sub erweitert_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
    HelpProvider1.HelpNamespace = helpfile
    Me.Icon = My.Resources.Icon2
    cb_endung.SelectedIndex = 0
    txt_minute.Text = Now.Minute
    txt_stunde.Text = Now.Hour
    txt_sekunde.Text = Now.Second
    ' The area cannot extend beyond the screen size reported by auswählen.
    nud_x.Maximum = auswählen.screensize.Width
    nud_y.Maximum = auswählen.screensize.Height
    nud_w.Maximum = auswählen.screensize.Width
    nud_h.Maximum = auswählen.screensize.Height
    ' Applies the width and height limits for the starting x and y once, because ValueChanged does
    ' not fire for the initial values.
    nud_xy_ValueChanged(nud_x, New System.EventArgs)
  End Sub

  Private Sub btn_ok_uhrzeit_Click(sender As System.Object, e As System.EventArgs) Handles btn_ok_uhrzeit.Click
    ' The boxes hold at most two digits or nothing, so an empty box and the upper bounds need checking.
    If txt_stunde.Text = "" OrElse txt_minute.Text = "" OrElse txt_sekunde.Text = "" OrElse CDbl(txt_stunde.Text) > 23 OrElse CDbl(txt_minute.Text) > 59 OrElse CDbl(txt_sekunde.Text) > 59 Then
      MsgBox("Fehler. Ungültige Uhrzeit!")
      Exit Sub
    End If
    ' The date is always today, so a time that has already passed is rejected rather than moved to
    ' tomorrow; at 14:00, entering 13:00:00 fails.
    Dim termin As Date = New Date(Now.Year, Now.Month, Now.Day, CInt(txt_stunde.Text), CInt(txt_minute.Text), CInt(txt_sekunde.Text))
    If termin < Now Then MsgBox("Fehler. Zeitpunkt darf nicht in der Vergangenheit liegen.") : Exit Sub
    ' A wait of at most one day (86,400,000 ms) fits in an Integer.
    Dim zeitspanne As Integer = CInt((termin - Now).TotalMilliseconds)
    los(zeitspanne)
  End Sub
  ''' <summary>
  ''' Returns True for an empty string, because the loop never runs.
  ''' </summary>
  Function istzahl(ByVal str As String) As Boolean

        Dim allDigits As Boolean = True
        For Each c As Char In str
            If Not Char.IsDigit(c) Then
                allDigits = False
            End If
        Next c
        Return allDigits

    End Function
  Private Sub txt_TextChanged(ByVal sender As TextBox, ByVal e As EventArgs) Handles txt_sekunde.TextChanged, txt_stunde.TextChanged, txt_minute.TextChanged
    ' Only the characters that are not digits are removed; setting Text raises TextChanged again,
    ' which then finds only digits.
    If sender.Text <> Nothing And Not istzahl(sender.Text) Then
            sender.Text = New String(sender.Text.Where(AddressOf Char.IsDigit).ToArray())
      ' Moves the caret to the end after the filtered text replaces the old text.
      sender.SelectionStart = sender.Text.Length
    End If
    End Sub

  ''' <summary>
  ''' span is the wait in milliseconds before each capture, and times is the number of captures. If
  ''' saving is selected and the folder is missing, nothing starts.
  ''' </summary>
  Sub los(ByVal span As Integer, Optional ByVal times As Integer = 1)
    If Not IO.Directory.Exists(txt_folder.Text) And rb_speichern.Checked Then
      MsgBox("Fehler. Der angegebene Speicherort existiert nicht!")
      Exit Sub
    End If
    iv = span
    verbleibend = times
    gesamt = times
    tm.Interval = span
    lbl_head.Enabled = False
    GroupBox1.Enabled = False
    GroupBox2.Enabled = False
    btn_abort.Show()
    tm.Enabled = True
    läuft = True
    ' The word "Foto" takes an "s" for every count other than 1.
    auswählen.notifiycontext1.Items(2).Text = "Erweitert (Noch " & verbleibend & " Foto" & IIf(verbleibend = 1, "", "s") & ")"
    Me.Hide()
  End Sub
  Private Sub tm_Tick(sender As System.Object, e As System.EventArgs) Handles tm.Tick
    ' Decrementing first makes gesamt - verbleibend the 1-based capture number; with gesamt 3, the
    ' first tick gives 1.
    verbleibend -= 1
    tc = Environment.TickCount
    ' The timer stays off while capturing and saving, so a slow save cannot overlap the next tick.
    tm.Enabled = False
    Dim ort As Point
    Dim groesse As Size
    If rb_ganzerbildschirm.Checked Then
      ort = New Point(0, 0)
      groesse = New Size(auswählen.screensize.Width, auswählen.screensize.Height)
    Else
      ort = New Point(nud_x.Value, nud_y.Value)
      groesse = New Size(nud_w.Value, nud_h.Value)
    End If
    Dim bm As New Bitmap(groesse.Width, groesse.Height)
    Dim gr As Graphics = Graphics.FromImage(bm)
    ' Copies the screen region that starts at ort into the bitmap's top-left corner.
    gr.CopyFromScreen(ort, New Point(), groesse)
    gr.Dispose()
    If rb_fenster.Checked Then
      ' As in rechteck and freihand, the editor lays itself out on the screen of the capture.
      snipptool.scrn = Screen.FromRectangle(New Rectangle(ort, groesse)).Bounds
      snipptool.pb_1.Image = bm
      snipptool.imda = True
      snipptool.Show()
      ' The editor's button icon shows whether the capture covered the whole screen.
      If groesse.Width = auswählen.screensize.Width And groesse.Height = auswählen.screensize.Height Then
        snipptool.btn_neu.Image = My.Resources.Desktop
      Else
        snipptool.btn_neu.Image = My.Resources.text
      End If
      snipptool.pb_1.Size = New Size(groesse.Width, groesse.Height)
      If My.Settings.copyclipboard = True Then
        Clipboard.SetDataObject(bm, True)
      End If
      Dim picscaX As Single
      Dim picscaY As Single
      ' A capture smaller than the panel is centred in it. A panel 800 wide and a capture 600 wide
      ' give x = 100. A larger capture starts at 0.
      If snipptool.pnl_pic.Width < groesse.Width Then
        picscaX = 0
      Else
        picscaX = snipptool.pnl_pic.Width / 2 - groesse.Width / 2
      End If
      If snipptool.pnl_pic.Height < groesse.Height Then
        picscaY = 0
      Else
        picscaY = snipptool.pnl_pic.Height / 2 - groesse.Height / 2
      End If
      snipptool.pb_1.Location = New Point(CInt(picscaX), CInt(picscaY))
      ' As for every capture, newImage resets zoom, undo steps and first picture to this image.
      snipptool.newImage(bm)
      SetForegroundWindow(snipptool.Handle)
    Else
      Try
        ' Index 0, and any index not listed below, saves as BMP.
        Dim f As Imaging.ImageFormat = System.Drawing.Imaging.ImageFormat.Bmp
        Dim ext As String = ".bmp"
        Select Case cb_endung.SelectedIndex
          Case 1, 2
            f = System.Drawing.Imaging.ImageFormat.Jpeg
            ext = IIf(cb_endung.SelectedIndex = 1, ".jpg", ".jpeg")
          Case 3, 4
            f = System.Drawing.Imaging.ImageFormat.Tiff
            ext = IIf(cb_endung.SelectedIndex = 3, ".tif", ".tiff")
          Case 5
            f = System.Drawing.Imaging.ImageFormat.Gif
            ext = ".gif"
          Case 6
            f = System.Drawing.Imaging.ImageFormat.Png
            ext = ".png"
        End Select
        ' Numbering starts at the capture number and moves up past existing files, so files from
        ' earlier series are not overwritten. With "shot" and ".png", if shot002.png exists,
        ' capture 2 is saved as shot003.png.
        Dim nummer As Integer = gesamt - verbleibend
        Do Until Not File.Exists(txt_folder.Text & "\" & txt_filename.Text & Format(nummer, "000") & ext)
          nummer += 1
        Loop
        bm.Save(Path.Combine(txt_folder.Text, txt_filename.Text & Format(nummer, "000") & ext), f)
      Catch ex As Exception
        MsgBox("Fehler beim erstellen der Datei:" & vbNewLine & ex.Message)
      End Try
      ' Only the saving branch disposes the bitmap; in the editor branch the bitmap stays with
      ' snipptool.
      bm.Dispose()
    End If
    auswählen.notifiycontext1.Items(2).Text = "Erweitert (Noch " & verbleibend & " Foto" & IIf(verbleibend > 1, "s", "") & ")"
    ' After the last capture, the form reappears with its controls enabled again.
    If verbleibend < 1 Then
      ende()
      Me.ShowInTaskbar = True
      Me.Show()
    Else
      ' Subtracts the time this tick took from the interval. With iv 5000 and 300 ms spent, the
      ' next wait is 4700 ms.
      Dim span As Integer = iv - Environment.TickCount + tc
      ' The wait is never less than 1 ms, because a timer interval must be positive.
      If span < 1 Then span = 1
      tm.Interval = span
      tm.Enabled = True
    End If
  End Sub

  Private Sub btn_ok_zeitspanne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok_zeitspanne.Click
    If nud_seconds.Value = 0 And nud_minutes.Value = 0 And nud_hours.Value = 0 Then
      MsgBox("Fehler. Du hast keine Zeitspanne eingegeben!")
      Exit Sub
    End If
    ' Converts the inputs to milliseconds; 1 minute 30 seconds gives 90,000.
    Dim zeitspanne As Integer = nud_seconds.Value * 1000 + nud_minutes.Value * 60 * 1000 + nud_hours.Value * 60 * 60 * 1000
    los(zeitspanne, nud_times.Value)
  End Sub
  Private Sub btn_assistent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_assistent.Click
    oldpos = Me.Location
    ' Moves the form far off screen so it cannot cover the area being selected.
    Me.Location = New Point(20000, 20000)
    rechteck.showLayerWithEvent()
    ' The handler is attached for a single selection; changeCoords detaches it, so repeated
    ' assistant use does not stack handlers.
    AddHandler rechteck.Selected, AddressOf changeCoords
  End Sub
  Sub changeCoords(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
    ' x and y are set first, so their ValueChanged handler has already narrowed the width and
    ' height limits before w and h are assigned.
    nud_x.Value = x
    nud_y.Value = y
    nud_w.Value = w
    nud_h.Value = h
    RemoveHandler rechteck.Selected, AddressOf changeCoords
    rechteck.Close()
    Me.Location = oldpos
  End Sub
  Private Sub nud_xy_ValueChanged(sender As Object, e As System.EventArgs) Handles nud_y.ValueChanged, nud_x.ValueChanged
    ' Keeps the area inside the screen; a screen 1920 wide with x = 1500 allows a width of at most
    ' 420.
    nud_w.Maximum = nud_x.Maximum - nud_x.Value
    nud_h.Maximum = nud_y.Maximum - nud_y.Value
  End Sub
  Private Sub rb_bereich_CheckedChanged(sender As Object, e As EventArgs) Handles rb_bereich.CheckedChanged
    Dim c As Boolean = rb_bereich.Checked
    btn_assistent.Enabled = c
    nud_y.Enabled = c
    nud_x.Enabled = c
    nud_w.Enabled = c
    nud_h.Enabled = c
  End Sub

  Private Sub erweitert_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    Dim pnt As System.Drawing.Graphics = e.Graphics
    ' Draws a vertical divider 10 pixels left of GroupBox1 across the full form height.
    pnt.DrawLine(Pens.Black, GroupBox1.Location.X - 10, 0, GroupBox1.Location.X - 10, Me.Height)
  End Sub

  Private Sub txt_folder_Click(sender As System.Object, e As System.EventArgs) Handles txt_folder.Click
    setfolder.ShowDialog()
    txt_folder.Text = setfolder.SelectedPath
    txt_folder.SelectionStart = txt_folder.Text.Length
  End Sub

  Private Sub rb_speichern_CheckedChanged(sender As Object, e As EventArgs) Handles rb_speichern.CheckedChanged
    Dim c As Boolean = rb_speichern.Checked
    txt_folder.Enabled = c
    txt_filename.Enabled = c
    cb_endung.Enabled = c
  End Sub

  Private Sub btn_hide_Click(sender As Object, e As EventArgs) Handles btn_hide.Click
    Me.Hide()
  End Sub

  Private Sub btn_abort_Click(sender As Object, e As EventArgs) Handles btn_abort.Click
    ende()
  End Sub
  ''' <summary>
  ''' Called on abort and after the last capture. It stops the timer, clears läuft and restores the
  ''' tray text and controls.
  ''' </summary>
  Public Sub ende()
    auswählen.notifiycontext1.Items(2).Text = "Erweitert"
    lbl_head.Enabled = True
    GroupBox1.Enabled = True
    GroupBox2.Enabled = True
    btn_abort.Hide()
    tm.Enabled = False
    läuft = False
  End Sub

  Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
    Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
  End Sub
  ''' <summary>
  ''' True from los until ende.
  ''' </summary>
  Public läuft As Boolean = False
End Class
