<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class optionen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.nud_waittime = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.chk_copyclipboard = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lbl_aktualisieren = New System.Windows.Forms.LinkLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cb_printbutton = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.pnl_fhbackground = New System.Windows.Forms.Panel
        Me.Label22 = New System.Windows.Forms.Label
        Me.nud_fhrand = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.chk_fhshowrand = New System.Windows.Forms.CheckBox
        Me.chk_fhglatt = New System.Windows.Forms.CheckBox
        Me.chk_fhvorschau = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chk_notask = New System.Windows.Forms.CheckBox
        Me.txt_fld = New System.Windows.Forms.TextBox
        Me.cb_endung = New System.Windows.Forms.ComboBox
        Me.txt_danach = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_davor = New System.Windows.Forms.TextBox
        Me.chk_autosave = New System.Windows.Forms.CheckBox
        Me.cb_fileformat = New System.Windows.Forms.ComboBox
        Me.cb_rubberquality = New System.Windows.Forms.ComboBox
        Me.chk_datetime = New System.Windows.Forms.CheckBox
        Me.nud_malglatt = New System.Windows.Forms.NumericUpDown
        Me.btn_more = New System.Windows.Forms.Button
        Me.txt_version = New System.Windows.Forms.MaskedTextBox
        Me.rb_ul = New System.Windows.Forms.RadioButton
        Me.rb_ur = New System.Windows.Forms.RadioButton
        Me.rb_dl = New System.Windows.Forms.RadioButton
        Me.rb_dr = New System.Windows.Forms.RadioButton
        Me.rb_vari = New System.Windows.Forms.RadioButton
        Me.cb_dateformat = New System.Windows.Forms.ComboBox
        Me.cb_viewmode = New System.Windows.Forms.ComboBox
        Me.txt_varmsg = New System.Windows.Forms.TextBox
        Me.chk_onescreen = New System.Windows.Forms.CheckBox
        Me.chk_zoomsmall = New System.Windows.Forms.CheckBox
        Me.cb_prevmode = New System.Windows.Forms.ComboBox
        Me.nud_datetransp = New System.Windows.Forms.NumericUpDown
        Me.chk_standarddir = New System.Windows.Forms.CheckBox
        Me.txt_standarddir = New System.Windows.Forms.TextBox
        Me.lbl_standard = New System.Windows.Forms.LinkLabel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.chk_showmglass = New System.Windows.Forms.CheckBox
        Me.chk_strgglass = New System.Windows.Forms.CheckBox
        Me.cb_showsize = New System.Windows.Forms.ComboBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.pnl_auto = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn_save = New System.Windows.Forms.Button
        Me.btn_importexport = New System.Windows.Forms.Button
        Me.btn_online = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.chk_updaterror = New System.Windows.Forms.CheckBox
        Me.chk_helperror = New System.Windows.Forms.CheckBox
        Me.tm_more = New System.Windows.Forms.Timer(Me.components)
        Me.gb_datetime = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.pnl_datecol1 = New System.Windows.Forms.Panel
        Me.lbl_datecol1 = New System.Windows.Forms.LinkLabel
        Me.pnl_datecol2 = New System.Windows.Forms.Panel
        Me.lbl_datecol2 = New System.Windows.Forms.LinkLabel
        Me.cd = New System.Windows.Forms.ColorDialog
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.cb_sprintbutton = New System.Windows.Forms.ComboBox
        CType(Me.nud_waittime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nud_fhrand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_malglatt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_datetransp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.pnl_auto.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gb_datetime.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnl_datecol1.SuspendLayout()
        Me.pnl_datecol2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Verzögerung (empfohlen: 100ms):"
        '
        'nud_waittime
        '
        Me.nud_waittime.Location = New System.Drawing.Point(177, 14)
        Me.nud_waittime.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nud_waittime.Name = "nud_waittime"
        Me.nud_waittime.Size = New System.Drawing.Size(47, 20)
        Me.nud_waittime.TabIndex = 1
        Me.nud_waittime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nud_waittime, "Bestimmt die Verzögerung des Bildschirmfotos nach dem auswählen des Bereiches")
        Me.nud_waittime.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(224, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ms"
        '
        'chk_copyclipboard
        '
        Me.chk_copyclipboard.AutoSize = True
        Me.chk_copyclipboard.Checked = True
        Me.chk_copyclipboard.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_copyclipboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_copyclipboard.Location = New System.Drawing.Point(9, 32)
        Me.chk_copyclipboard.Name = "chk_copyclipboard"
        Me.chk_copyclipboard.Size = New System.Drawing.Size(165, 30)
        Me.chk_copyclipboard.TabIndex = 3
        Me.chk_copyclipboard.Text = "Ausschnitt automatisch in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die Zwischenablage kopieren"
        Me.ToolTip1.SetToolTip(Me.chk_copyclipboard, "Bildschirmausschnitt automatisch in die Zwischenablage kopieren")
        Me.chk_copyclipboard.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(844, 34)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 25)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.Button1, "Änderungen speichern")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(6, 34)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 25)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "&Abbrechen"
        Me.ToolTip1.SetToolTip(Me.Button2, "Änderungen verwerfen")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'lbl_aktualisieren
        '
        Me.lbl_aktualisieren.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_aktualisieren.AutoSize = True
        Me.lbl_aktualisieren.Location = New System.Drawing.Point(418, 46)
        Me.lbl_aktualisieren.Name = "lbl_aktualisieren"
        Me.lbl_aktualisieren.Size = New System.Drawing.Size(90, 13)
        Me.lbl_aktualisieren.TabIndex = 7
        Me.lbl_aktualisieren.TabStop = True
        Me.lbl_aktualisieren.Text = "Hilfe aktualisieren"
        Me.lbl_aktualisieren.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbl_aktualisieren, "Nach neuer Hilfedatei suchen")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.cb_sprintbutton)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.cb_printbutton)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.nud_waittime)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chk_copyclipboard)
        Me.GroupBox1.Location = New System.Drawing.Point(266, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(253, 117)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Allgemeine Einstellungen"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 66)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 13)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Bei Druck-Taste:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_printbutton
        '
        Me.cb_printbutton.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_printbutton.FormattingEnabled = True
        Me.cb_printbutton.Items.AddRange(New Object() {"Nichts", "ganzer Bildschirm", "aktuelles Fenster", "Rechteck-Auswahl", "Freihand-Auswahl"})
        Me.cb_printbutton.Location = New System.Drawing.Point(99, 63)
        Me.cb_printbutton.Name = "cb_printbutton"
        Me.cb_printbutton.Size = New System.Drawing.Size(148, 21)
        Me.cb_printbutton.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.pnl_fhbackground)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.nud_fhrand)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.chk_fhshowrand)
        Me.GroupBox2.Controls.Add(Me.chk_fhglatt)
        Me.GroupBox2.Controls.Add(Me.chk_fhvorschau)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 248)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(253, 94)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Freihand Einstellungen"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(124, 64)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 24)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "(Auf das Quadrat" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "klicken zum ändern)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnl_fhbackground
        '
        Me.pnl_fhbackground.BackColor = System.Drawing.Color.White
        Me.pnl_fhbackground.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_fhbackground.Location = New System.Drawing.Point(212, 53)
        Me.pnl_fhbackground.Name = "pnl_fhbackground"
        Me.pnl_fhbackground.Size = New System.Drawing.Size(35, 35)
        Me.pnl_fhbackground.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.pnl_fhbackground, "Gibt die Farbe des Hintergrundes an (der Bereich außerhalb der Auswahl)")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(122, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 13)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Hintergrundfarbe:"
        Me.ToolTip1.SetToolTip(Me.Label22, "Gibt die Farbe des Hintergrundes an (der Bereich außerhalb der Auswahl)")
        '
        'nud_fhrand
        '
        Me.nud_fhrand.Location = New System.Drawing.Point(69, 66)
        Me.nud_fhrand.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nud_fhrand.Name = "nud_fhrand"
        Me.nud_fhrand.Size = New System.Drawing.Size(44, 20)
        Me.nud_fhrand.TabIndex = 8
        Me.nud_fhrand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nud_fhrand, "Gibt an, wie viel weißer Rand um den Randausschnitt sein soll")
        Me.nud_fhrand.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Randbreite:"
        '
        'chk_fhshowrand
        '
        Me.chk_fhshowrand.AutoSize = True
        Me.chk_fhshowrand.Checked = True
        Me.chk_fhshowrand.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_fhshowrand.Location = New System.Drawing.Point(9, 50)
        Me.chk_fhshowrand.Name = "chk_fhshowrand"
        Me.chk_fhshowrand.Size = New System.Drawing.Size(98, 17)
        Me.chk_fhshowrand.TabIndex = 6
        Me.chk_fhshowrand.Text = "Rand anzeigen"
        Me.ToolTip1.SetToolTip(Me.chk_fhshowrand, "Gibt an, ob der rechteckige Ausschnitbereich durch einen Rahmen dargestellt werden" & _
                " soll")
        Me.chk_fhshowrand.UseVisualStyleBackColor = True
        '
        'chk_fhglatt
        '
        Me.chk_fhglatt.AutoSize = True
        Me.chk_fhglatt.Checked = True
        Me.chk_fhglatt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_fhglatt.Location = New System.Drawing.Point(9, 33)
        Me.chk_fhglatt.Name = "chk_fhglatt"
        Me.chk_fhglatt.Size = New System.Drawing.Size(98, 17)
        Me.chk_fhglatt.TabIndex = 5
        Me.chk_fhglatt.Text = "Kantenglättung"
        Me.ToolTip1.SetToolTip(Me.chk_fhglatt, "Der ausgewählte Bereich wird geglättet")
        Me.chk_fhglatt.UseVisualStyleBackColor = True
        '
        'chk_fhvorschau
        '
        Me.chk_fhvorschau.AutoSize = True
        Me.chk_fhvorschau.Checked = True
        Me.chk_fhvorschau.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_fhvorschau.Location = New System.Drawing.Point(9, 16)
        Me.chk_fhvorschau.Name = "chk_fhvorschau"
        Me.chk_fhvorschau.Size = New System.Drawing.Size(195, 17)
        Me.chk_fhvorschau.TabIndex = 4
        Me.chk_fhvorschau.Text = "Ausgewählten Bereich hervorheben"
        Me.ToolTip1.SetToolTip(Me.chk_fhvorschau, "Der ausgewählte Bereich wird beim auswählen hervorgehoben")
        Me.chk_fhvorschau.UseVisualStyleBackColor = True
        '
        'chk_notask
        '
        Me.chk_notask.AutoSize = True
        Me.chk_notask.Location = New System.Drawing.Point(9, 72)
        Me.chk_notask.Name = "chk_notask"
        Me.chk_notask.Size = New System.Drawing.Size(219, 30)
        Me.chk_notask.TabIndex = 14
        Me.chk_notask.Text = "Nicht nach Speicherort fragen beim Klick" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "auf den Button ""Speichern"""
        Me.ToolTip1.SetToolTip(Me.chk_notask, "Beim Klick auf ""Speichern"" wird das Bild automatisch im unten stehenden Ordner ge" & _
                "speichert")
        Me.chk_notask.UseVisualStyleBackColor = True
        '
        'txt_fld
        '
        Me.txt_fld.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.txt_fld.Location = New System.Drawing.Point(9, 18)
        Me.txt_fld.Name = "txt_fld"
        Me.txt_fld.ReadOnly = True
        Me.txt_fld.Size = New System.Drawing.Size(226, 20)
        Me.txt_fld.TabIndex = 17
        Me.txt_fld.Text = "C:\"
        Me.ToolTip1.SetToolTip(Me.txt_fld, "Ordnerpfad (klicken zum ändern)")
        '
        'cb_endung
        '
        Me.cb_endung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_endung.FormattingEnabled = True
        Me.cb_endung.Items.AddRange(New Object() {".bmp", ".jpg", ".jpeg", ".tif", ".tiff", ".gif", ".png"})
        Me.cb_endung.Location = New System.Drawing.Point(178, 58)
        Me.cb_endung.Name = "cb_endung"
        Me.cb_endung.Size = New System.Drawing.Size(57, 21)
        Me.cb_endung.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.cb_endung, "Dateiformat")
        '
        'txt_danach
        '
        Me.txt_danach.Location = New System.Drawing.Point(124, 59)
        Me.txt_danach.Name = "txt_danach"
        Me.txt_danach.Size = New System.Drawing.Size(51, 20)
        Me.txt_danach.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.txt_danach, "Suffix")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(77, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "[Bild-Nr.]"
        Me.ToolTip1.SetToolTip(Me.Label6, "Bild-Nummerierung")
        '
        'txt_davor
        '
        Me.txt_davor.Location = New System.Drawing.Point(9, 59)
        Me.txt_davor.Name = "txt_davor"
        Me.txt_davor.Size = New System.Drawing.Size(68, 20)
        Me.txt_davor.TabIndex = 12
        Me.txt_davor.Text = "img_"
        Me.txt_davor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txt_davor, "Präfix")
        '
        'chk_autosave
        '
        Me.chk_autosave.AutoSize = True
        Me.chk_autosave.Location = New System.Drawing.Point(9, 41)
        Me.chk_autosave.Name = "chk_autosave"
        Me.chk_autosave.Size = New System.Drawing.Size(214, 30)
        Me.chk_autosave.TabIndex = 6
        Me.chk_autosave.Text = "Automatisches Speichern beim Erstellen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eines neuen Bildausschnittes"
        Me.ToolTip1.SetToolTip(Me.chk_autosave, "Speichern beim erstellen eines neuen Bildschirmausschnittes")
        Me.chk_autosave.UseVisualStyleBackColor = True
        '
        'cb_fileformat
        '
        Me.cb_fileformat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_fileformat.FormattingEnabled = True
        Me.cb_fileformat.Items.AddRange(New Object() {"BMP", "JPG", "TIFF", "PNG", "GIF"})
        Me.cb_fileformat.Location = New System.Drawing.Point(138, 18)
        Me.cb_fileformat.Name = "cb_fileformat"
        Me.cb_fileformat.Size = New System.Drawing.Size(109, 21)
        Me.cb_fileformat.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cb_fileformat, "Das vorausgewählte Dateiformat beim Speichern eines Bildes")
        '
        'cb_rubberquality
        '
        Me.cb_rubberquality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_rubberquality.FormattingEnabled = True
        Me.cb_rubberquality.Items.AddRange(New Object() {"Exzellent (Standard)", "Sehr Gut", "Gut", "Mittel", "Ausreichend", "Schlecht", "Sehr Schlecht"})
        Me.cb_rubberquality.Location = New System.Drawing.Point(125, 81)
        Me.cb_rubberquality.Name = "cb_rubberquality"
        Me.cb_rubberquality.Size = New System.Drawing.Size(122, 21)
        Me.cb_rubberquality.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.cb_rubberquality, "Gibt die Qualität beim Radieren an (wenn beim Radieren Fehler auftreten, Qualität " & _
                "verringern)")
        '
        'chk_datetime
        '
        Me.chk_datetime.AutoSize = True
        Me.chk_datetime.Location = New System.Drawing.Point(9, 63)
        Me.chk_datetime.Name = "chk_datetime"
        Me.chk_datetime.Size = New System.Drawing.Size(221, 17)
        Me.chk_datetime.TabIndex = 4
        Me.chk_datetime.Text = "Datum und Uhrzeit auf dem Bild anzeigen"
        Me.ToolTip1.SetToolTip(Me.chk_datetime, "Fügt Datum und Uhrzeit im Bild ein")
        Me.chk_datetime.UseVisualStyleBackColor = True
        '
        'nud_malglatt
        '
        Me.nud_malglatt.Location = New System.Drawing.Point(162, 16)
        Me.nud_malglatt.Name = "nud_malglatt"
        Me.nud_malglatt.Size = New System.Drawing.Size(85, 20)
        Me.nud_malglatt.TabIndex = 1
        Me.nud_malglatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nud_malglatt, "Rundet die Zeichnungen ab")
        Me.nud_malglatt.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'btn_more
        '
        Me.btn_more.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_more.Location = New System.Drawing.Point(6, 3)
        Me.btn_more.Name = "btn_more"
        Me.btn_more.Size = New System.Drawing.Size(75, 25)
        Me.btn_more.TabIndex = 12
        Me.btn_more.Text = "Mehr »"
        Me.ToolTip1.SetToolTip(Me.btn_more, "Mehr Optionen anzeigen")
        Me.btn_more.UseVisualStyleBackColor = True
        '
        'txt_version
        '
        Me.txt_version.Location = New System.Drawing.Point(295, 79)
        Me.txt_version.Mask = "0,0,0,0"
        Me.txt_version.Name = "txt_version"
        Me.txt_version.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txt_version.Size = New System.Drawing.Size(41, 20)
        Me.txt_version.TabIndex = 7
        Me.txt_version.Text = "1000"
        Me.ToolTip1.SetToolTip(Me.txt_version, "Zum deaktivieren auf 0.0.0.0 setzen")
        '
        'rb_ul
        '
        Me.rb_ul.AutoSize = True
        Me.rb_ul.Location = New System.Drawing.Point(3, 2)
        Me.rb_ul.Name = "rb_ul"
        Me.rb_ul.Size = New System.Drawing.Size(14, 13)
        Me.rb_ul.TabIndex = 0
        Me.rb_ul.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb_ul, "obere linke Ecke")
        Me.rb_ul.UseVisualStyleBackColor = True
        '
        'rb_ur
        '
        Me.rb_ur.AutoSize = True
        Me.rb_ur.Location = New System.Drawing.Point(134, 2)
        Me.rb_ur.Name = "rb_ur"
        Me.rb_ur.Size = New System.Drawing.Size(14, 13)
        Me.rb_ur.TabIndex = 1
        Me.rb_ur.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb_ur, "obere rechre Ecke")
        Me.rb_ur.UseVisualStyleBackColor = True
        '
        'rb_dl
        '
        Me.rb_dl.AutoSize = True
        Me.rb_dl.Location = New System.Drawing.Point(3, 32)
        Me.rb_dl.Name = "rb_dl"
        Me.rb_dl.Size = New System.Drawing.Size(14, 13)
        Me.rb_dl.TabIndex = 2
        Me.rb_dl.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb_dl, "untere linke Ecke")
        Me.rb_dl.UseVisualStyleBackColor = True
        '
        'rb_dr
        '
        Me.rb_dr.AutoSize = True
        Me.rb_dr.Location = New System.Drawing.Point(134, 32)
        Me.rb_dr.Name = "rb_dr"
        Me.rb_dr.Size = New System.Drawing.Size(14, 13)
        Me.rb_dr.TabIndex = 3
        Me.rb_dr.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rb_dr, "untere rechte Ecke")
        Me.rb_dr.UseVisualStyleBackColor = True
        '
        'rb_vari
        '
        Me.rb_vari.AutoSize = True
        Me.rb_vari.ForeColor = System.Drawing.Color.White
        Me.rb_vari.Location = New System.Drawing.Point(44, 15)
        Me.rb_vari.Name = "rb_vari"
        Me.rb_vari.Size = New System.Drawing.Size(63, 17)
        Me.rb_vari.TabIndex = 4
        Me.rb_vari.TabStop = True
        Me.rb_vari.Text = "Variabel"
        Me.ToolTip1.SetToolTip(Me.rb_vari, "Jedes Mal neu auswählen")
        Me.rb_vari.UseVisualStyleBackColor = True
        '
        'cb_dateformat
        '
        Me.cb_dateformat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_dateformat.FormattingEnabled = True
        Me.cb_dateformat.Items.AddRange(New Object() {"Datum (lang)", "Datum (kurz)", "Datum (lang) - Uhrzeit", "Datum (kurz) - Uhrzeit", "1. Januar 2001", "1. Jan. 2001"})
        Me.cb_dateformat.Location = New System.Drawing.Point(6, 152)
        Me.cb_dateformat.Name = "cb_dateformat"
        Me.cb_dateformat.Size = New System.Drawing.Size(151, 21)
        Me.cb_dateformat.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cb_dateformat, "Datumsformat")
        '
        'cb_viewmode
        '
        Me.cb_viewmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_viewmode.FormattingEnabled = True
        Me.cb_viewmode.Items.AddRange(New Object() {"getrennt", "wenn Fenster zu klein getrennt", "in einer Zeile"})
        Me.cb_viewmode.Location = New System.Drawing.Point(9, 36)
        Me.cb_viewmode.Name = "cb_viewmode"
        Me.cb_viewmode.Size = New System.Drawing.Size(214, 21)
        Me.cb_viewmode.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cb_viewmode, "Buttons zum Bild bearbeiten und die anderen Buttons getrennt oder in einer Zeile " & _
                "darstellen")
        '
        'txt_varmsg
        '
        Me.txt_varmsg.Location = New System.Drawing.Point(277, 58)
        Me.txt_varmsg.Name = "txt_varmsg"
        Me.txt_varmsg.Size = New System.Drawing.Size(59, 20)
        Me.txt_varmsg.TabIndex = 9
        Me.txt_varmsg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txt_varmsg, "0 um alle Meldungen anzuzeigen")
        '
        'chk_onescreen
        '
        Me.chk_onescreen.AutoSize = True
        Me.chk_onescreen.Location = New System.Drawing.Point(9, 61)
        Me.chk_onescreen.Name = "chk_onescreen"
        Me.chk_onescreen.Size = New System.Drawing.Size(151, 30)
        Me.chk_onescreen.TabIndex = 11
        Me.chk_onescreen.Text = "Bearbeiten-Fenster nur auf" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "einem Bildschirm anzeigen"
        Me.ToolTip1.SetToolTip(Me.chk_onescreen, "Nur bei mehreren Bildschirmen")
        Me.chk_onescreen.UseVisualStyleBackColor = True
        '
        'chk_zoomsmall
        '
        Me.chk_zoomsmall.AutoSize = True
        Me.chk_zoomsmall.Location = New System.Drawing.Point(9, 95)
        Me.chk_zoomsmall.Name = "chk_zoomsmall"
        Me.chk_zoomsmall.Size = New System.Drawing.Size(214, 17)
        Me.chk_zoomsmall.TabIndex = 12
        Me.chk_zoomsmall.Text = "Wenn Bild zu groß, verkleinert anzeigen"
        Me.ToolTip1.SetToolTip(Me.chk_zoomsmall, "Wenn das Bild zu groß ist, so weit herunterzoomen, dass keine Scrollbars nötig si" & _
                "nd.")
        Me.chk_zoomsmall.UseVisualStyleBackColor = True
        '
        'cb_prevmode
        '
        Me.cb_prevmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_prevmode.FormattingEnabled = True
        Me.cb_prevmode.Items.AddRange(New Object() {"Ungeglättet", "Geglättet", "Geschlossen"})
        Me.cb_prevmode.Location = New System.Drawing.Point(98, 39)
        Me.cb_prevmode.Name = "cb_prevmode"
        Me.cb_prevmode.Size = New System.Drawing.Size(149, 21)
        Me.cb_prevmode.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.cb_prevmode, "Bestimmt, wie die Vorschau beim zeichnen einer Freihandlinie aussehen soll.")
        '
        'nud_datetransp
        '
        Me.nud_datetransp.Location = New System.Drawing.Point(78, 61)
        Me.nud_datetransp.Name = "nud_datetransp"
        Me.nud_datetransp.Size = New System.Drawing.Size(63, 20)
        Me.nud_datetransp.TabIndex = 1
        Me.nud_datetransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nud_datetransp, "Transparenz des Hintergrundes")
        '
        'chk_standarddir
        '
        Me.chk_standarddir.AutoSize = True
        Me.chk_standarddir.Location = New System.Drawing.Point(9, 191)
        Me.chk_standarddir.Name = "chk_standarddir"
        Me.chk_standarddir.Size = New System.Drawing.Size(129, 17)
        Me.chk_standarddir.TabIndex = 15
        Me.chk_standarddir.Text = "Standard-Speicherort:"
        Me.ToolTip1.SetToolTip(Me.chk_standarddir, "Vorausgewählter Ordner im ""Speichern""-Dialog")
        Me.chk_standarddir.UseVisualStyleBackColor = True
        '
        'txt_standarddir
        '
        Me.txt_standarddir.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.txt_standarddir.Enabled = False
        Me.txt_standarddir.Location = New System.Drawing.Point(9, 209)
        Me.txt_standarddir.Name = "txt_standarddir"
        Me.txt_standarddir.ReadOnly = True
        Me.txt_standarddir.Size = New System.Drawing.Size(238, 20)
        Me.txt_standarddir.TabIndex = 18
        Me.txt_standarddir.Text = "C:\"
        Me.ToolTip1.SetToolTip(Me.txt_standarddir, "Ordnerpfad (klicken zum ändern)")
        '
        'lbl_standard
        '
        Me.lbl_standard.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_standard.AutoSize = True
        Me.lbl_standard.Location = New System.Drawing.Point(399, 9)
        Me.lbl_standard.Name = "lbl_standard"
        Me.lbl_standard.Size = New System.Drawing.Size(129, 13)
        Me.lbl_standard.TabIndex = 22
        Me.lbl_standard.TabStop = True
        Me.lbl_standard.Text = "Standard wiederherstellen"
        Me.lbl_standard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lbl_standard, "Stellt die Standard-Einstellungen wieder her.")
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(524, 313)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(164, 23)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "Autostart-Optionen"
        Me.ToolTip1.SetToolTip(Me.Button3, "Klicken um den Autostart zu konfigurieren")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(523, 299)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(166, 12)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Snipping Tool Plus mit Windows starten"
        Me.ToolTip1.SetToolTip(Me.Label17, "Snipping Tool Plus beim Start des Computers laden (ohne das das Programm direkt g" & _
                "estartet wird und ohne das der Startbildschirm angezeig wird)")
        '
        'chk_showmglass
        '
        Me.chk_showmglass.AutoSize = True
        Me.chk_showmglass.Checked = True
        Me.chk_showmglass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_showmglass.Location = New System.Drawing.Point(6, 16)
        Me.chk_showmglass.Name = "chk_showmglass"
        Me.chk_showmglass.Size = New System.Drawing.Size(139, 17)
        Me.chk_showmglass.TabIndex = 0
        Me.chk_showmglass.Text = "Bildschirmlupe anzeigen"
        Me.ToolTip1.SetToolTip(Me.chk_showmglass, "Bestimmt, ob beim rechteckigen Ausschneiden eine Bildschirmlupe angezeigt wird")
        Me.chk_showmglass.UseVisualStyleBackColor = True
        '
        'chk_strgglass
        '
        Me.chk_strgglass.AutoSize = True
        Me.chk_strgglass.Checked = True
        Me.chk_strgglass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_strgglass.Location = New System.Drawing.Point(25, 33)
        Me.chk_strgglass.Name = "chk_strgglass"
        Me.chk_strgglass.Size = New System.Drawing.Size(185, 17)
        Me.chk_strgglass.TabIndex = 2
        Me.chk_strgglass.Text = "Funktion mit Strg-Taste umkehren"
        Me.ToolTip1.SetToolTip(Me.chk_strgglass, "Bestimmt, ob beim Drücken der Strg-Taste die Bildschirmlupe ein-/ausgeblendet wir" & _
                "d")
        Me.chk_strgglass.UseVisualStyleBackColor = True
        '
        'cb_showsize
        '
        Me.cb_showsize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_showsize.FormattingEnabled = True
        Me.cb_showsize.Items.AddRange(New Object() {"In Pixeln", "In Zentimetern", "Gar nicht"})
        Me.cb_showsize.Location = New System.Drawing.Point(6, 69)
        Me.cb_showsize.Name = "cb_showsize"
        Me.cb_showsize.Size = New System.Drawing.Size(241, 21)
        Me.cb_showsize.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cb_showsize, "Gibt die Qualität beim Radieren an (wenn beim Radieren Fehler auftreten, Qualität " & _
                "verringern)")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(426, 31)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(74, 13)
        Me.LinkLabel1.TabIndex = 21
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Hilfe anzeigen"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_standarddir)
        Me.GroupBox3.Controls.Add(Me.chk_standarddir)
        Me.GroupBox3.Controls.Add(Me.chk_notask)
        Me.GroupBox3.Controls.Add(Me.pnl_auto)
        Me.GroupBox3.Controls.Add(Me.chk_autosave)
        Me.GroupBox3.Controls.Add(Me.cb_fileformat)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(253, 235)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Speicher-Optionen"
        '
        'pnl_auto
        '
        Me.pnl_auto.Controls.Add(Me.txt_fld)
        Me.pnl_auto.Controls.Add(Me.Label7)
        Me.pnl_auto.Controls.Add(Me.cb_endung)
        Me.pnl_auto.Controls.Add(Me.txt_danach)
        Me.pnl_auto.Controls.Add(Me.Label6)
        Me.pnl_auto.Controls.Add(Me.Label5)
        Me.pnl_auto.Controls.Add(Me.txt_davor)
        Me.pnl_auto.Enabled = False
        Me.pnl_auto.Location = New System.Drawing.Point(9, 104)
        Me.pnl_auto.Name = "pnl_auto"
        Me.pnl_auto.Size = New System.Drawing.Size(238, 83)
        Me.pnl_auto.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Ordner:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Dateiname:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Bevorzugtes Dateiformat:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.cb_prevmode)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.cb_rubberquality)
        Me.GroupBox4.Controls.Add(Me.chk_datetime)
        Me.GroupBox4.Controls.Add(Me.nud_malglatt)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Location = New System.Drawing.Point(266, 130)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(253, 109)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Mal-Optionen"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Vorschaumodus:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Standardradierqualität:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Kantenglättungsgrad (0 - 100):"
        '
        'fbd
        '
        Me.fbd.SelectedPath = "C:\"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.lbl_standard)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.btn_save)
        Me.Panel1.Controls.Add(Me.btn_importexport)
        Me.Panel1.Controls.Add(Me.btn_online)
        Me.Panel1.Controls.Add(Me.btn_more)
        Me.Panel1.Controls.Add(Me.lbl_aktualisieren)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(0, 346)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(930, 66)
        Me.Panel1.TabIndex = 13
        '
        'btn_save
        '
        Me.btn_save.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btn_save.Enabled = False
        Me.btn_save.Location = New System.Drawing.Point(511, 34)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(128, 25)
        Me.btn_save.TabIndex = 20
        Me.btn_save.Text = "Übernehmen"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_importexport
        '
        Me.btn_importexport.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btn_importexport.Location = New System.Drawing.Point(287, 34)
        Me.btn_importexport.Name = "btn_importexport"
        Me.btn_importexport.Size = New System.Drawing.Size(128, 25)
        Me.btn_importexport.TabIndex = 19
        Me.btn_importexport.Text = "Importieren/Exportieren"
        Me.btn_importexport.UseVisualStyleBackColor = True
        '
        'btn_online
        '
        Me.btn_online.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_online.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_online.Location = New System.Drawing.Point(844, 3)
        Me.btn_online.Name = "btn_online"
        Me.btn_online.Size = New System.Drawing.Size(75, 25)
        Me.btn_online.TabIndex = 13
        Me.btn_online.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_online.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.txt_varmsg)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.txt_version)
        Me.GroupBox5.Controls.Add(Me.chk_updaterror)
        Me.GroupBox5.Controls.Add(Me.chk_helperror)
        Me.GroupBox5.Location = New System.Drawing.Point(525, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(399, 105)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fehlermeldungen"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(265, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Die wichtige Mitteilung mit folgender ID nicht anzeigen:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(283, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Keine Update-Mitteilungen bei folgender Version anzeigen:"
        '
        'chk_updaterror
        '
        Me.chk_updaterror.AutoSize = True
        Me.chk_updaterror.Location = New System.Drawing.Point(6, 39)
        Me.chk_updaterror.Name = "chk_updaterror"
        Me.chk_updaterror.Size = New System.Drawing.Size(319, 17)
        Me.chk_updaterror.TabIndex = 6
        Me.chk_updaterror.Text = "Fehler anzeigen, wenn Suche nach neuer Version fehlschlägt."
        Me.chk_updaterror.UseVisualStyleBackColor = True
        '
        'chk_helperror
        '
        Me.chk_helperror.AutoSize = True
        Me.chk_helperror.Location = New System.Drawing.Point(6, 18)
        Me.chk_helperror.Name = "chk_helperror"
        Me.chk_helperror.Size = New System.Drawing.Size(306, 17)
        Me.chk_helperror.TabIndex = 5
        Me.chk_helperror.Text = "Fehler anzeigen, wenn Download der Hilfedatei fehlschlägt."
        Me.chk_helperror.UseVisualStyleBackColor = True
        '
        'tm_more
        '
        Me.tm_more.Interval = 5
        '
        'gb_datetime
        '
        Me.gb_datetime.Controls.Add(Me.Label15)
        Me.gb_datetime.Controls.Add(Me.nud_datetransp)
        Me.gb_datetime.Controls.Add(Me.cb_dateformat)
        Me.gb_datetime.Controls.Add(Me.Label12)
        Me.gb_datetime.Controls.Add(Me.Panel2)
        Me.gb_datetime.Controls.Add(Me.Label11)
        Me.gb_datetime.Controls.Add(Me.Label10)
        Me.gb_datetime.Controls.Add(Me.pnl_datecol1)
        Me.gb_datetime.Enabled = False
        Me.gb_datetime.Location = New System.Drawing.Point(525, 118)
        Me.gb_datetime.Name = "gb_datetime"
        Me.gb_datetime.Size = New System.Drawing.Size(163, 180)
        Me.gb_datetime.TabIndex = 17
        Me.gb_datetime.TabStop = False
        Me.gb_datetime.Text = "Datum und Uhrzeit Optionen"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(142, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "%"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Position:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel2.Controls.Add(Me.rb_vari)
        Me.Panel2.Controls.Add(Me.rb_dr)
        Me.Panel2.Controls.Add(Me.rb_dl)
        Me.Panel2.Controls.Add(Me.rb_ur)
        Me.Panel2.Controls.Add(Me.rb_ul)
        Me.Panel2.Location = New System.Drawing.Point(6, 99)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(151, 49)
        Me.Panel2.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Transparenz:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(112, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 13)
        Me.Label10.TabIndex = 2
        '
        'pnl_datecol1
        '
        Me.pnl_datecol1.BackColor = System.Drawing.Color.Yellow
        Me.pnl_datecol1.Controls.Add(Me.lbl_datecol1)
        Me.pnl_datecol1.Controls.Add(Me.pnl_datecol2)
        Me.pnl_datecol1.Location = New System.Drawing.Point(6, 17)
        Me.pnl_datecol1.Name = "pnl_datecol1"
        Me.pnl_datecol1.Size = New System.Drawing.Size(151, 40)
        Me.pnl_datecol1.TabIndex = 0
        '
        'lbl_datecol1
        '
        Me.lbl_datecol1.ActiveLinkColor = System.Drawing.Color.Black
        Me.lbl_datecol1.AutoSize = True
        Me.lbl_datecol1.BackColor = System.Drawing.Color.White
        Me.lbl_datecol1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_datecol1.ForeColor = System.Drawing.Color.Black
        Me.lbl_datecol1.LinkColor = System.Drawing.Color.Black
        Me.lbl_datecol1.Location = New System.Drawing.Point(3, 3)
        Me.lbl_datecol1.Name = "lbl_datecol1"
        Me.lbl_datecol1.Size = New System.Drawing.Size(86, 13)
        Me.lbl_datecol1.TabIndex = 2
        Me.lbl_datecol1.TabStop = True
        Me.lbl_datecol1.Text = "Hintergrundfarbe"
        Me.lbl_datecol1.VisitedLinkColor = System.Drawing.Color.Black
        '
        'pnl_datecol2
        '
        Me.pnl_datecol2.BackColor = System.Drawing.Color.Blue
        Me.pnl_datecol2.Controls.Add(Me.lbl_datecol2)
        Me.pnl_datecol2.Location = New System.Drawing.Point(3, 18)
        Me.pnl_datecol2.Name = "pnl_datecol2"
        Me.pnl_datecol2.Size = New System.Drawing.Size(143, 18)
        Me.pnl_datecol2.TabIndex = 1
        '
        'lbl_datecol2
        '
        Me.lbl_datecol2.ActiveLinkColor = System.Drawing.Color.Black
        Me.lbl_datecol2.AutoSize = True
        Me.lbl_datecol2.BackColor = System.Drawing.Color.White
        Me.lbl_datecol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_datecol2.ForeColor = System.Drawing.Color.Black
        Me.lbl_datecol2.LinkColor = System.Drawing.Color.Black
        Me.lbl_datecol2.Location = New System.Drawing.Point(3, 3)
        Me.lbl_datecol2.Name = "lbl_datecol2"
        Me.lbl_datecol2.Size = New System.Drawing.Size(61, 13)
        Me.lbl_datecol2.TabIndex = 3
        Me.lbl_datecol2.TabStop = True
        Me.lbl_datecol2.Text = "Schriftfarbe"
        Me.lbl_datecol2.VisitedLinkColor = System.Drawing.Color.Black
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chk_zoomsmall)
        Me.GroupBox6.Controls.Add(Me.chk_onescreen)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.cb_viewmode)
        Me.GroupBox6.Location = New System.Drawing.Point(694, 118)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(230, 116)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = """Bild bearbeiten""-Fenster"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Anzeigemodus Bild bearbeiten:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cb_showsize)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.chk_strgglass)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.chk_showmglass)
        Me.GroupBox7.Location = New System.Drawing.Point(266, 245)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(253, 97)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Rechteckiger Ausschnitt"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 52)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(168, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Größe des Ausschnittes anzeigen:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "->"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(18, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 26)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "Bei Umschalt+" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Druck-Taste:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_sprintbutton
        '
        Me.cb_sprintbutton.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_sprintbutton.FormattingEnabled = True
        Me.cb_sprintbutton.Items.AddRange(New Object() {"Nichts", "ganzer Bildschirm", "aktuelles Fenster", "Rechteck-Auswahl", "Freihand-Auswahl"})
        Me.cb_sprintbutton.Location = New System.Drawing.Point(99, 88)
        Me.cb_sprintbutton.Name = "cb_sprintbutton"
        Me.cb_sprintbutton.Size = New System.Drawing.Size(148, 21)
        Me.cb_sprintbutton.TabIndex = 6
        '
        'optionen
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(930, 412)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gb_datetime)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = My.Resources.Resources.options2
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "optionen"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Optionen & Einstellungen"
        CType(Me.nud_waittime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nud_fhrand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_malglatt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_datetransp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnl_auto.ResumeLayout(False)
        Me.pnl_auto.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.gb_datetime.ResumeLayout(False)
        Me.gb_datetime.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnl_datecol1.ResumeLayout(False)
        Me.pnl_datecol1.PerformLayout()
        Me.pnl_datecol2.ResumeLayout(False)
        Me.pnl_datecol2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nud_waittime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk_copyclipboard As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lbl_aktualisieren As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_fhglatt As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chk_fhvorschau As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_fileformat As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents nud_malglatt As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnl_auto As System.Windows.Forms.Panel
    Friend WithEvents cb_endung As System.Windows.Forms.ComboBox
    Friend WithEvents txt_danach As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_davor As System.Windows.Forms.TextBox
    Friend WithEvents chk_autosave As System.Windows.Forms.CheckBox
    Friend WithEvents txt_fld As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chk_notask As System.Windows.Forms.CheckBox
    Friend WithEvents chk_datetime As System.Windows.Forms.CheckBox
    Friend WithEvents btn_more As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_helperror As System.Windows.Forms.CheckBox
    Friend WithEvents txt_version As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chk_updaterror As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tm_more As System.Windows.Forms.Timer
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cb_rubberquality As System.Windows.Forms.ComboBox
    Friend WithEvents btn_online As System.Windows.Forms.Button
    Friend WithEvents gb_datetime As System.Windows.Forms.GroupBox
    Friend WithEvents pnl_datecol1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_datecol1 As System.Windows.Forms.LinkLabel
    Friend WithEvents pnl_datecol2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_datecol2 As System.Windows.Forms.LinkLabel
    Friend WithEvents cd As System.Windows.Forms.ColorDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nud_datetransp As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rb_dr As System.Windows.Forms.RadioButton
    Friend WithEvents rb_dl As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ur As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ul As System.Windows.Forms.RadioButton
    Friend WithEvents rb_vari As System.Windows.Forms.RadioButton
    Friend WithEvents cb_dateformat As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cb_viewmode As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_varmsg As System.Windows.Forms.TextBox
    Friend WithEvents chk_onescreen As System.Windows.Forms.CheckBox
    Friend WithEvents chk_zoomsmall As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cb_prevmode As System.Windows.Forms.ComboBox
    Friend WithEvents txt_standarddir As System.Windows.Forms.TextBox
    Friend WithEvents chk_standarddir As System.Windows.Forms.CheckBox
    Friend WithEvents btn_importexport As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl_standard As System.Windows.Forms.LinkLabel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cb_printbutton As System.Windows.Forms.ComboBox
    Friend WithEvents chk_fhshowrand As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents nud_fhrand As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chk_strgglass As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chk_showmglass As System.Windows.Forms.CheckBox
    Friend WithEvents cb_showsize As System.Windows.Forms.ComboBox
    Friend WithEvents pnl_fhbackground As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cb_sprintbutton As System.Windows.Forms.ComboBox
End Class
