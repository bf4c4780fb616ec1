<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class erweitert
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
  'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
  'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(erweitert))
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.rb_uhrzeit = New System.Windows.Forms.RadioButton()
    Me.rb_zeitspanne = New System.Windows.Forms.RadioButton()
    Me.pnl_uhrzeit = New System.Windows.Forms.Panel()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.txt_sekunde = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txt_minute = New System.Windows.Forms.TextBox()
    Me.lbl_dpp = New System.Windows.Forms.Label()
    Me.txt_stunde = New System.Windows.Forms.TextBox()
    Me.btn_ok_uhrzeit = New System.Windows.Forms.Button()
    Me.pnl_zeitspanne = New System.Windows.Forms.Panel()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.nud_times = New System.Windows.Forms.NumericUpDown()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.nud_seconds = New System.Windows.Forms.NumericUpDown()
    Me.nud_minutes = New System.Windows.Forms.NumericUpDown()
    Me.nud_hours = New System.Windows.Forms.NumericUpDown()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.btn_ok_zeitspanne = New System.Windows.Forms.Button()
    Me.tm = New System.Windows.Forms.Timer(Me.components)
    Me.lbl_head = New System.Windows.Forms.Label()
    Me.rb_ganzerbildschirm = New System.Windows.Forms.RadioButton()
    Me.rb_bereich = New System.Windows.Forms.RadioButton()
    Me.nud_x = New System.Windows.Forms.NumericUpDown()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.nud_y = New System.Windows.Forms.NumericUpDown()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.cb_endung = New System.Windows.Forms.ComboBox()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.txt_filename = New System.Windows.Forms.TextBox()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.txt_folder = New System.Windows.Forms.TextBox()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.rb_speichern = New System.Windows.Forms.RadioButton()
    Me.rb_fenster = New System.Windows.Forms.RadioButton()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.btn_assistent = New System.Windows.Forms.Button()
    Me.nud_w = New System.Windows.Forms.NumericUpDown()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.nud_h = New System.Windows.Forms.NumericUpDown()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.setfolder = New System.Windows.Forms.FolderBrowserDialog()
    Me.btn_hide = New System.Windows.Forms.Button()
    Me.btn_abort = New System.Windows.Forms.Button()
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
    Me.btn_help = New System.Windows.Forms.Button()
    Me.GroupBox1.SuspendLayout()
    Me.pnl_uhrzeit.SuspendLayout()
    Me.pnl_zeitspanne.SuspendLayout()
    CType(Me.nud_times, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nud_seconds, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nud_minutes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nud_hours, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nud_x, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nud_y, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox2.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.Panel1.SuspendLayout()
    CType(Me.nud_w, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nud_h, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.Label6)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.rb_uhrzeit)
    Me.GroupBox1.Controls.Add(Me.rb_zeitspanne)
    Me.GroupBox1.Controls.Add(Me.pnl_uhrzeit)
    Me.GroupBox1.Controls.Add(Me.pnl_zeitspanne)
    Me.GroupBox1.Location = New System.Drawing.Point(338, 12)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(272, 202)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Zeitsteuerung"
    '
    'Label6
    '
    Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(109, 128)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(161, 13)
    Me.Label6.TabIndex = 4
    Me.Label6.Text = "Wird ausgelöst um hh:mm:ss Uhr"
    '
    'Label5
    '
    Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(87, 104)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(183, 13)
    Me.Label5.TabIndex = 1
    Me.Label5.Text = "Wird x mal ausgelöst alle x Sekunden"
    '
    'rb_uhrzeit
    '
    Me.rb_uhrzeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.rb_uhrzeit.AutoSize = True
    Me.rb_uhrzeit.Location = New System.Drawing.Point(3, 126)
    Me.rb_uhrzeit.Name = "rb_uhrzeit"
    Me.rb_uhrzeit.Size = New System.Drawing.Size(58, 17)
    Me.rb_uhrzeit.TabIndex = 3
    Me.rb_uhrzeit.Text = "Uhrzeit"
    Me.rb_uhrzeit.UseVisualStyleBackColor = True
    '
    'rb_zeitspanne
    '
    Me.rb_zeitspanne.AutoSize = True
    Me.rb_zeitspanne.Checked = True
    Me.rb_zeitspanne.Location = New System.Drawing.Point(3, 101)
    Me.rb_zeitspanne.Name = "rb_zeitspanne"
    Me.rb_zeitspanne.Size = New System.Drawing.Size(78, 17)
    Me.rb_zeitspanne.TabIndex = 2
    Me.rb_zeitspanne.TabStop = True
    Me.rb_zeitspanne.Text = "Zeitspanne"
    Me.rb_zeitspanne.UseVisualStyleBackColor = True
    '
    'pnl_uhrzeit
    '
    Me.pnl_uhrzeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnl_uhrzeit.Controls.Add(Me.Label2)
    Me.pnl_uhrzeit.Controls.Add(Me.txt_sekunde)
    Me.pnl_uhrzeit.Controls.Add(Me.Label1)
    Me.pnl_uhrzeit.Controls.Add(Me.txt_minute)
    Me.pnl_uhrzeit.Controls.Add(Me.lbl_dpp)
    Me.pnl_uhrzeit.Controls.Add(Me.txt_stunde)
    Me.pnl_uhrzeit.Controls.Add(Me.btn_ok_uhrzeit)
    Me.pnl_uhrzeit.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.pnl_uhrzeit.Location = New System.Drawing.Point(3, 143)
    Me.pnl_uhrzeit.Name = "pnl_uhrzeit"
    Me.pnl_uhrzeit.Size = New System.Drawing.Size(266, 56)
    Me.pnl_uhrzeit.TabIndex = 1
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(3, 3)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(252, 13)
    Me.Label2.TabIndex = 6
    Me.Label2.Text = "Gib hier die Uhrzeit ein. (Stunde : Minute : Sekunde)"
    '
    'txt_sekunde
    '
    Me.txt_sekunde.Location = New System.Drawing.Point(93, 31)
    Me.txt_sekunde.MaxLength = 2
    Me.txt_sekunde.Name = "txt_sekunde"
    Me.txt_sekunde.Size = New System.Drawing.Size(35, 20)
    Me.txt_sekunde.TabIndex = 5
    Me.txt_sekunde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(83, 34)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(10, 13)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = ":"
    '
    'txt_minute
    '
    Me.txt_minute.Location = New System.Drawing.Point(48, 31)
    Me.txt_minute.MaxLength = 2
    Me.txt_minute.Name = "txt_minute"
    Me.txt_minute.Size = New System.Drawing.Size(35, 20)
    Me.txt_minute.TabIndex = 3
    Me.txt_minute.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'lbl_dpp
    '
    Me.lbl_dpp.AutoSize = True
    Me.lbl_dpp.Location = New System.Drawing.Point(38, 34)
    Me.lbl_dpp.Name = "lbl_dpp"
    Me.lbl_dpp.Size = New System.Drawing.Size(10, 13)
    Me.lbl_dpp.TabIndex = 2
    Me.lbl_dpp.Text = ":"
    '
    'txt_stunde
    '
    Me.txt_stunde.Location = New System.Drawing.Point(3, 31)
    Me.txt_stunde.MaxLength = 2
    Me.txt_stunde.Name = "txt_stunde"
    Me.txt_stunde.Size = New System.Drawing.Size(35, 20)
    Me.txt_stunde.TabIndex = 1
    Me.txt_stunde.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'btn_ok_uhrzeit
    '
    Me.btn_ok_uhrzeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btn_ok_uhrzeit.Location = New System.Drawing.Point(168, 29)
    Me.btn_ok_uhrzeit.Name = "btn_ok_uhrzeit"
    Me.btn_ok_uhrzeit.Size = New System.Drawing.Size(93, 22)
    Me.btn_ok_uhrzeit.TabIndex = 1
    Me.btn_ok_uhrzeit.Text = "OK"
    Me.btn_ok_uhrzeit.UseVisualStyleBackColor = True
    '
    'pnl_zeitspanne
    '
    Me.pnl_zeitspanne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pnl_zeitspanne.Controls.Add(Me.Label19)
    Me.pnl_zeitspanne.Controls.Add(Me.nud_times)
    Me.pnl_zeitspanne.Controls.Add(Me.Label18)
    Me.pnl_zeitspanne.Controls.Add(Me.Label17)
    Me.pnl_zeitspanne.Controls.Add(Me.Label16)
    Me.pnl_zeitspanne.Controls.Add(Me.nud_seconds)
    Me.pnl_zeitspanne.Controls.Add(Me.nud_minutes)
    Me.pnl_zeitspanne.Controls.Add(Me.nud_hours)
    Me.pnl_zeitspanne.Controls.Add(Me.Label4)
    Me.pnl_zeitspanne.Controls.Add(Me.Label3)
    Me.pnl_zeitspanne.Controls.Add(Me.btn_ok_zeitspanne)
    Me.pnl_zeitspanne.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnl_zeitspanne.Location = New System.Drawing.Point(3, 16)
    Me.pnl_zeitspanne.Name = "pnl_zeitspanne"
    Me.pnl_zeitspanne.Size = New System.Drawing.Size(266, 84)
    Me.pnl_zeitspanne.TabIndex = 0
    '
    'Label19
    '
    Me.Label19.AutoSize = True
    Me.Label19.Location = New System.Drawing.Point(40, 60)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(23, 13)
    Me.Label19.TabIndex = 19
    Me.Label19.Text = "mal"
    '
    'nud_times
    '
    Me.nud_times.Location = New System.Drawing.Point(3, 58)
    Me.nud_times.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
    Me.nud_times.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.nud_times.Name = "nud_times"
    Me.nud_times.Size = New System.Drawing.Size(36, 20)
    Me.nud_times.TabIndex = 18
    Me.nud_times.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.nud_times.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Location = New System.Drawing.Point(65, 29)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(59, 13)
    Me.Label18.TabIndex = 17
    Me.Label18.Text = "Sekunden."
    '
    'Label17
    '
    Me.Label17.AutoSize = True
    Me.Label17.Location = New System.Drawing.Point(2, 29)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(25, 13)
    Me.Label17.TabIndex = 16
    Me.Label17.Text = "und"
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.Location = New System.Drawing.Point(64, 8)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(50, 13)
    Me.Label16.TabIndex = 15
    Me.Label16.Text = "Stunden,"
    '
    'nud_seconds
    '
    Me.nud_seconds.Location = New System.Drawing.Point(28, 27)
    Me.nud_seconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
    Me.nud_seconds.Name = "nud_seconds"
    Me.nud_seconds.Size = New System.Drawing.Size(36, 20)
    Me.nud_seconds.TabIndex = 14
    Me.nud_seconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.nud_seconds.Value = New Decimal(New Integer() {10, 0, 0, 0})
    '
    'nud_minutes
    '
    Me.nud_minutes.Location = New System.Drawing.Point(115, 6)
    Me.nud_minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
    Me.nud_minutes.Name = "nud_minutes"
    Me.nud_minutes.Size = New System.Drawing.Size(36, 20)
    Me.nud_minutes.TabIndex = 13
    Me.nud_minutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'nud_hours
    '
    Me.nud_hours.Location = New System.Drawing.Point(28, 6)
    Me.nud_hours.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
    Me.nud_hours.Name = "nud_hours"
    Me.nud_hours.Size = New System.Drawing.Size(36, 20)
    Me.nud_hours.TabIndex = 12
    Me.nud_hours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(152, 8)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(45, 13)
    Me.Label4.TabIndex = 8
    Me.Label4.Text = "Minuten"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(3, 8)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(24, 13)
    Me.Label3.TabIndex = 1
    Me.Label3.Text = "Alle"
    '
    'btn_ok_zeitspanne
    '
    Me.btn_ok_zeitspanne.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btn_ok_zeitspanne.Location = New System.Drawing.Point(168, 56)
    Me.btn_ok_zeitspanne.Name = "btn_ok_zeitspanne"
    Me.btn_ok_zeitspanne.Size = New System.Drawing.Size(93, 23)
    Me.btn_ok_zeitspanne.TabIndex = 0
    Me.btn_ok_zeitspanne.Text = "OK"
    Me.btn_ok_zeitspanne.UseVisualStyleBackColor = True
    '
    'tm
    '
    '
    'lbl_head
    '
    Me.lbl_head.AutoSize = True
    Me.lbl_head.Location = New System.Drawing.Point(6, 9)
    Me.lbl_head.Name = "lbl_head"
    Me.lbl_head.Size = New System.Drawing.Size(318, 26)
    Me.lbl_head.TabIndex = 1
    Me.lbl_head.Text = "Hier kann eingestellt werden, wann automatisch ein Bildschirmfoto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "erstellt werden soll. Zuerst hier e" & _
        "in paar allgemeine Einstellungen:"
    '
    'rb_ganzerbildschirm
    '
    Me.rb_ganzerbildschirm.AutoSize = True
    Me.rb_ganzerbildschirm.Checked = True
    Me.rb_ganzerbildschirm.Location = New System.Drawing.Point(0, 0)
    Me.rb_ganzerbildschirm.Name = "rb_ganzerbildschirm"
    Me.rb_ganzerbildschirm.Size = New System.Drawing.Size(109, 17)
    Me.rb_ganzerbildschirm.TabIndex = 2
    Me.rb_ganzerbildschirm.TabStop = True
    Me.rb_ganzerbildschirm.Text = "Ganzer Bildschirm"
    Me.rb_ganzerbildschirm.UseVisualStyleBackColor = True
    '
    'rb_bereich
    '
    Me.rb_bereich.AutoSize = True
    Me.rb_bereich.Location = New System.Drawing.Point(0, 20)
    Me.rb_bereich.Name = "rb_bereich"
    Me.rb_bereich.Size = New System.Drawing.Size(64, 17)
    Me.rb_bereich.TabIndex = 3
    Me.rb_bereich.Text = "Bereich:"
    Me.rb_bereich.UseVisualStyleBackColor = True
    '
    'nud_x
    '
    Me.nud_x.Enabled = False
    Me.nud_x.Location = New System.Drawing.Point(86, 38)
    Me.nud_x.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
    Me.nud_x.Name = "nud_x"
    Me.nud_x.Size = New System.Drawing.Size(51, 20)
    Me.nud_x.TabIndex = 4
    Me.nud_x.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(70, 22)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(183, 13)
    Me.Label8.TabIndex = 5
    Me.Label8.Text = "Koordinaten der oberen, linken Ecke:"
    '
    'nud_y
    '
    Me.nud_y.Enabled = False
    Me.nud_y.Location = New System.Drawing.Point(197, 38)
    Me.nud_y.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
    Me.nud_y.Name = "nud_y"
    Me.nud_y.Size = New System.Drawing.Size(51, 20)
    Me.nud_y.TabIndex = 6
    Me.nud_y.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(70, 40)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(15, 13)
    Me.Label9.TabIndex = 7
    Me.Label9.Text = "x:"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(181, 40)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(15, 13)
    Me.Label10.TabIndex = 8
    Me.Label10.Text = "y:"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.Panel2)
    Me.GroupBox2.Controls.Add(Me.Panel1)
    Me.GroupBox2.Location = New System.Drawing.Point(12, 40)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(307, 238)
    Me.GroupBox2.TabIndex = 9
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Allgemeine Einstellungen"
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.cb_endung)
    Me.Panel2.Controls.Add(Me.Label15)
    Me.Panel2.Controls.Add(Me.txt_filename)
    Me.Panel2.Controls.Add(Me.Label14)
    Me.Panel2.Controls.Add(Me.txt_folder)
    Me.Panel2.Controls.Add(Me.Label13)
    Me.Panel2.Controls.Add(Me.rb_speichern)
    Me.Panel2.Controls.Add(Me.rb_fenster)
    Me.Panel2.Location = New System.Drawing.Point(3, 122)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(298, 110)
    Me.Panel2.TabIndex = 10
    '
    'cb_endung
    '
    Me.cb_endung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cb_endung.FormattingEnabled = True
    Me.cb_endung.Items.AddRange(New Object() {".bmp", ".jpg", ".jpeg", ".tif", ".tiff", ".gif", ".png"})
    Me.cb_endung.Location = New System.Drawing.Point(245, 84)
    Me.cb_endung.Name = "cb_endung"
    Me.cb_endung.Size = New System.Drawing.Size(48, 21)
    Me.cb_endung.TabIndex = 7
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.Location = New System.Drawing.Point(161, 87)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(86, 13)
    Me.Label15.TabIndex = 6
    Me.Label15.Text = "[BILDNUMMER]"
    '
    'txt_filename
    '
    Me.txt_filename.BackColor = System.Drawing.Color.White
    Me.txt_filename.Location = New System.Drawing.Point(86, 84)
    Me.txt_filename.Name = "txt_filename"
    Me.txt_filename.Size = New System.Drawing.Size(75, 20)
    Me.txt_filename.TabIndex = 5
    Me.txt_filename.Text = "img_"
    Me.txt_filename.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Location = New System.Drawing.Point(19, 87)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(61, 13)
    Me.Label14.TabIndex = 4
    Me.Label14.Text = "Dateiname:"
    '
    'txt_folder
    '
    Me.txt_folder.BackColor = System.Drawing.Color.White
    Me.txt_folder.Location = New System.Drawing.Point(67, 58)
    Me.txt_folder.Name = "txt_folder"
    Me.txt_folder.ReadOnly = True
    Me.txt_folder.Size = New System.Drawing.Size(228, 20)
    Me.txt_folder.TabIndex = 3
    Me.txt_folder.Text = "C:\"
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Location = New System.Drawing.Point(19, 61)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(42, 13)
    Me.Label13.TabIndex = 2
    Me.Label13.Text = "Ordner:"
    '
    'rb_speichern
    '
    Me.rb_speichern.AutoSize = True
    Me.rb_speichern.Checked = True
    Me.rb_speichern.Location = New System.Drawing.Point(0, 35)
    Me.rb_speichern.Name = "rb_speichern"
    Me.rb_speichern.Size = New System.Drawing.Size(169, 17)
    Me.rb_speichern.TabIndex = 1
    Me.rb_speichern.TabStop = True
    Me.rb_speichern.Text = "Bild(er) automatisch speichern:"
    Me.rb_speichern.UseVisualStyleBackColor = True
    '
    'rb_fenster
    '
    Me.rb_fenster.AutoSize = True
    Me.rb_fenster.Location = New System.Drawing.Point(0, 12)
    Me.rb_fenster.Name = "rb_fenster"
    Me.rb_fenster.Size = New System.Drawing.Size(208, 17)
    Me.rb_fenster.TabIndex = 0
    Me.rb_fenster.Text = "Normales Snipping Tool-Fenster öffnen"
    Me.rb_fenster.UseVisualStyleBackColor = True
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.btn_assistent)
    Me.Panel1.Controls.Add(Me.nud_w)
    Me.Panel1.Controls.Add(Me.Label12)
    Me.Panel1.Controls.Add(Me.nud_h)
    Me.Panel1.Controls.Add(Me.Label11)
    Me.Panel1.Controls.Add(Me.rb_ganzerbildschirm)
    Me.Panel1.Controls.Add(Me.Label10)
    Me.Panel1.Controls.Add(Me.rb_bereich)
    Me.Panel1.Controls.Add(Me.Label9)
    Me.Panel1.Controls.Add(Me.nud_x)
    Me.Panel1.Controls.Add(Me.nud_y)
    Me.Panel1.Controls.Add(Me.Label8)
    Me.Panel1.Location = New System.Drawing.Point(3, 19)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(298, 97)
    Me.Panel1.TabIndex = 9
    '
    'btn_assistent
    '
    Me.btn_assistent.Enabled = False
    Me.btn_assistent.Location = New System.Drawing.Point(3, 41)
    Me.btn_assistent.Name = "btn_assistent"
    Me.btn_assistent.Size = New System.Drawing.Size(61, 45)
    Me.btn_assistent.TabIndex = 10
    Me.btn_assistent.Text = "Assistent" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "öffnen"
    Me.btn_assistent.UseVisualStyleBackColor = True
    '
    'nud_w
    '
    Me.nud_w.Enabled = False
    Me.nud_w.Location = New System.Drawing.Point(104, 64)
    Me.nud_w.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.nud_w.Name = "nud_w"
    Me.nud_w.Size = New System.Drawing.Size(51, 20)
    Me.nud_w.TabIndex = 12
    Me.nud_w.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.nud_w.Value = New Decimal(New Integer() {100, 0, 0, 0})
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.Location = New System.Drawing.Point(71, 67)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(32, 12)
    Me.Label12.TabIndex = 11
    Me.Label12.Text = "Breite:"
    '
    'nud_h
    '
    Me.nud_h.Enabled = False
    Me.nud_h.Location = New System.Drawing.Point(197, 64)
    Me.nud_h.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.nud_h.Name = "nud_h"
    Me.nud_h.Size = New System.Drawing.Size(51, 20)
    Me.nud_h.TabIndex = 10
    Me.nud_h.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.nud_h.Value = New Decimal(New Integer() {100, 0, 0, 0})
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(166, 67)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(30, 12)
    Me.Label11.TabIndex = 9
    Me.Label11.Text = "Höhe:"
    '
    'btn_hide
    '
    Me.btn_hide.Location = New System.Drawing.Point(497, 246)
    Me.btn_hide.Name = "btn_hide"
    Me.btn_hide.Size = New System.Drawing.Size(113, 32)
    Me.btn_hide.TabIndex = 10
    Me.btn_hide.Text = "Fenster verstecken"
    Me.btn_hide.UseVisualStyleBackColor = True
    '
    'btn_abort
    '
    Me.btn_abort.Location = New System.Drawing.Point(341, 246)
    Me.btn_abort.Name = "btn_abort"
    Me.btn_abort.Size = New System.Drawing.Size(78, 32)
    Me.btn_abort.TabIndex = 11
    Me.btn_abort.Text = "Abbrechen"
    Me.btn_abort.UseVisualStyleBackColor = True
    Me.btn_abort.Visible = False
    '
    'btn_help
    '
    Me.btn_help.Location = New System.Drawing.Point(425, 246)
    Me.btn_help.Name = "btn_help"
    Me.btn_help.Size = New System.Drawing.Size(68, 32)
    Me.btn_help.TabIndex = 12
    Me.btn_help.Text = "Hilfe"
    Me.btn_help.UseVisualStyleBackColor = True
    '
    'erweitert
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(622, 290)
    Me.Controls.Add(Me.btn_help)
    Me.Controls.Add(Me.btn_abort)
    Me.Controls.Add(Me.btn_hide)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.lbl_head)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = Global.Snipping_Tool.My.Resources.Resources.Icon2
    Me.MaximizeBox = False
    Me.Name = "erweitert"
    Me.Text = "Erweitert"
    Me.TopMost = True
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.pnl_uhrzeit.ResumeLayout(False)
    Me.pnl_uhrzeit.PerformLayout()
    Me.pnl_zeitspanne.ResumeLayout(False)
    Me.pnl_zeitspanne.PerformLayout()
    CType(Me.nud_times, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nud_seconds, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nud_minutes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nud_hours, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nud_x, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nud_y, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox2.ResumeLayout(False)
    Me.Panel2.ResumeLayout(False)
    Me.Panel2.PerformLayout()
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    CType(Me.nud_w, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nud_h, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents pnl_zeitspanne As System.Windows.Forms.Panel
  Friend WithEvents pnl_uhrzeit As System.Windows.Forms.Panel
  Friend WithEvents rb_uhrzeit As System.Windows.Forms.RadioButton
  Friend WithEvents rb_zeitspanne As System.Windows.Forms.RadioButton
  Friend WithEvents btn_ok_uhrzeit As System.Windows.Forms.Button
  Friend WithEvents btn_ok_zeitspanne As System.Windows.Forms.Button
  Friend WithEvents txt_minute As System.Windows.Forms.TextBox
  Friend WithEvents lbl_dpp As System.Windows.Forms.Label
  Friend WithEvents txt_stunde As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txt_sekunde As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents tm As System.Windows.Forms.Timer
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents lbl_head As System.Windows.Forms.Label
  Friend WithEvents rb_ganzerbildschirm As System.Windows.Forms.RadioButton
  Friend WithEvents rb_bereich As System.Windows.Forms.RadioButton
  Friend WithEvents nud_x As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents nud_y As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents nud_h As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents nud_w As System.Windows.Forms.NumericUpDown
  Friend WithEvents btn_assistent As System.Windows.Forms.Button
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents rb_speichern As System.Windows.Forms.RadioButton
  Friend WithEvents rb_fenster As System.Windows.Forms.RadioButton
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents setfolder As System.Windows.Forms.FolderBrowserDialog
  Friend WithEvents txt_folder As System.Windows.Forms.TextBox
  Friend WithEvents txt_filename As System.Windows.Forms.TextBox
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents cb_endung As System.Windows.Forms.ComboBox
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents nud_seconds As System.Windows.Forms.NumericUpDown
  Friend WithEvents nud_minutes As System.Windows.Forms.NumericUpDown
  Friend WithEvents nud_hours As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents nud_times As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents btn_hide As System.Windows.Forms.Button
  Friend WithEvents btn_abort As System.Windows.Forms.Button
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
  Friend WithEvents btn_help As System.Windows.Forms.Button
End Class
