<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class groesseaendern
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
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.tm = New System.Windows.Forms.Timer(Me.components)
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_abort = New System.Windows.Forms.Button()
        Me.pnl_img = New System.Windows.Forms.Panel()
        Me.pb_img = New System.Windows.Forms.PictureBox()
        Me.gb_pixel = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nud_height_px = New System.Windows.Forms.NumericUpDown()
        Me.nud_width_px = New System.Windows.Forms.NumericUpDown()
        Me.gb_percent = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nud_height_perc = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nud_width_perc = New System.Windows.Forms.NumericUpDown()
        Me.rb_pixel = New System.Windows.Forms.RadioButton()
        Me.rb_percent = New System.Windows.Forms.RadioButton()
        Me.chk_seitenverhaeltnis = New System.Windows.Forms.CheckBox()
        Me.gb_cm = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.nud_height_cm = New System.Windows.Forms.NumericUpDown()
        Me.nud_width_cm = New System.Windows.Forms.NumericUpDown()
        Me.rb_cm = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.nud_resolution_h = New System.Windows.Forms.NumericUpDown()
        Me.nud_resolution_v = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lbl_dpi = New System.Windows.Forms.Label()
        Me.pnl_img.SuspendLayout()
        CType(Me.pb_img, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_pixel.SuspendLayout()
        CType(Me.nud_height_px, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_width_px, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_percent.SuspendLayout()
        CType(Me.nud_height_perc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_width_perc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_cm.SuspendLayout()
        CType(Me.nud_height_cm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_width_cm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_resolution_h, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_resolution_v, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ofd
        '
        Me.ofd.Filter = "Bilder|*.bmp; *.jpg; *.jpeg; *.jpe; *.gif; *.png; *.tif; *.tiff"
        '
        'tm
        '
        Me.tm.Interval = 325
        '
        'btn_ok
        '
        Me.btn_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ok.Location = New System.Drawing.Point(359, 341)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(75, 23)
        Me.btn_ok.TabIndex = 0
        Me.btn_ok.Text = "&OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'btn_abort
        '
        Me.btn_abort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_abort.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_abort.Location = New System.Drawing.Point(12, 341)
        Me.btn_abort.Name = "btn_abort"
        Me.btn_abort.Size = New System.Drawing.Size(75, 23)
        Me.btn_abort.TabIndex = 1
        Me.btn_abort.Text = "&Abbrechen"
        Me.btn_abort.UseVisualStyleBackColor = True
        '
        'pnl_img
        '
        Me.pnl_img.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or ((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))), System.Windows.Forms.AnchorStyles)
        Me.pnl_img.AutoScroll = True
        Me.pnl_img.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnl_img.Controls.Add(Me.pb_img)
        Me.pnl_img.Location = New System.Drawing.Point(12, 12)
        Me.pnl_img.Name = "pnl_img"
        Me.pnl_img.Size = New System.Drawing.Size(422, 150)
        Me.pnl_img.TabIndex = 2
        '
        'pb_img
        '
        Me.pb_img.BackColor = System.Drawing.SystemColors.Control
        Me.pb_img.Location = New System.Drawing.Point(0, 0)
        Me.pb_img.Name = "pb_img"
        Me.pb_img.Size = New System.Drawing.Size(23, 25)
        Me.pb_img.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_img.TabIndex = 0
        Me.pb_img.TabStop = False
        '
        'gb_pixel
        '
        Me.gb_pixel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb_pixel.Controls.Add(Me.Label4)
        Me.gb_pixel.Controls.Add(Me.Label3)
        Me.gb_pixel.Controls.Add(Me.Label2)
        Me.gb_pixel.Controls.Add(Me.Label1)
        Me.gb_pixel.Controls.Add(Me.nud_height_px)
        Me.gb_pixel.Controls.Add(Me.nud_width_px)
        Me.gb_pixel.Location = New System.Drawing.Point(12, 191)
        Me.gb_pixel.Name = "gb_pixel"
        Me.gb_pixel.Size = New System.Drawing.Size(120, 80)
        Me.gb_pixel.TabIndex = 3
        Me.gb_pixel.TabStop = False
        Me.gb_pixel.Text = "Pixel"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(101, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "px"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(101, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "px"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Höhe:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Breite:"
        '
        'nud_height_px
        '
        Me.nud_height_px.Location = New System.Drawing.Point(49, 47)
        Me.nud_height_px.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nud_height_px.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_height_px.Name = "nud_height_px"
        Me.nud_height_px.Size = New System.Drawing.Size(51, 20)
        Me.nud_height_px.TabIndex = 1
        Me.nud_height_px.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_height_px.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nud_width_px
        '
        Me.nud_width_px.Location = New System.Drawing.Point(49, 20)
        Me.nud_width_px.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nud_width_px.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_width_px.Name = "nud_width_px"
        Me.nud_width_px.Size = New System.Drawing.Size(51, 20)
        Me.nud_width_px.TabIndex = 0
        Me.nud_width_px.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_width_px.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gb_percent
        '
        Me.gb_percent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb_percent.Controls.Add(Me.Label8)
        Me.gb_percent.Controls.Add(Me.Label7)
        Me.gb_percent.Controls.Add(Me.Label5)
        Me.gb_percent.Controls.Add(Me.nud_height_perc)
        Me.gb_percent.Controls.Add(Me.Label6)
        Me.gb_percent.Controls.Add(Me.nud_width_perc)
        Me.gb_percent.Location = New System.Drawing.Point(314, 191)
        Me.gb_percent.Name = "gb_percent"
        Me.gb_percent.Size = New System.Drawing.Size(120, 80)
        Me.gb_percent.TabIndex = 4
        Me.gb_percent.TabStop = False
        Me.gb_percent.Text = "Prozent"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(101, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(101, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "%"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Höhe:"
        '
        'nud_height_perc
        '
        Me.nud_height_perc.Location = New System.Drawing.Point(49, 47)
        Me.nud_height_perc.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nud_height_perc.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_height_perc.Name = "nud_height_perc"
        Me.nud_height_perc.Size = New System.Drawing.Size(51, 20)
        Me.nud_height_perc.TabIndex = 3
        Me.nud_height_perc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_height_perc.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Breite:"
        '
        'nud_width_perc
        '
        Me.nud_width_perc.Location = New System.Drawing.Point(49, 20)
        Me.nud_width_perc.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nud_width_perc.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_width_perc.Name = "nud_width_perc"
        Me.nud_width_perc.Size = New System.Drawing.Size(51, 20)
        Me.nud_width_perc.TabIndex = 2
        Me.nud_width_perc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_width_perc.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rb_pixel
        '
        Me.rb_pixel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rb_pixel.AutoSize = True
        Me.rb_pixel.Checked = True
        Me.rb_pixel.Location = New System.Drawing.Point(7, 191)
        Me.rb_pixel.Name = "rb_pixel"
        Me.rb_pixel.Size = New System.Drawing.Size(14, 13)
        Me.rb_pixel.TabIndex = 0
        Me.rb_pixel.TabStop = True
        Me.rb_pixel.UseVisualStyleBackColor = True
        '
        'rb_percent
        '
        Me.rb_percent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rb_percent.AutoSize = True
        Me.rb_percent.Location = New System.Drawing.Point(309, 191)
        Me.rb_percent.Name = "rb_percent"
        Me.rb_percent.Size = New System.Drawing.Size(14, 13)
        Me.rb_percent.TabIndex = 5
        Me.rb_percent.TabStop = True
        Me.rb_percent.UseVisualStyleBackColor = True
        '
        'chk_seitenverhaeltnis
        '
        Me.chk_seitenverhaeltnis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk_seitenverhaeltnis.AutoSize = True
        Me.chk_seitenverhaeltnis.Checked = True
        Me.chk_seitenverhaeltnis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_seitenverhaeltnis.Location = New System.Drawing.Point(7, 168)
        Me.chk_seitenverhaeltnis.Name = "chk_seitenverhaeltnis"
        Me.chk_seitenverhaeltnis.Size = New System.Drawing.Size(159, 17)
        Me.chk_seitenverhaeltnis.TabIndex = 6
        Me.chk_seitenverhaeltnis.Text = "Seitenverhältnis beibehalten"
        Me.chk_seitenverhaeltnis.UseVisualStyleBackColor = True
        '
        'gb_cm
        '
        Me.gb_cm.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.gb_cm.Controls.Add(Me.Label9)
        Me.gb_cm.Controls.Add(Me.Label10)
        Me.gb_cm.Controls.Add(Me.Label11)
        Me.gb_cm.Controls.Add(Me.Label12)
        Me.gb_cm.Controls.Add(Me.nud_height_cm)
        Me.gb_cm.Controls.Add(Me.nud_width_cm)
        Me.gb_cm.Location = New System.Drawing.Point(154, 191)
        Me.gb_cm.Name = "gb_cm"
        Me.gb_cm.Size = New System.Drawing.Size(138, 80)
        Me.gb_cm.TabIndex = 8
        Me.gb_cm.TabStop = False
        Me.gb_cm.Text = "Zentimeter*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(109, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "cm"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(109, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "cm"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Höhe:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Breite:"
        '
        'nud_height_cm
        '
        Me.nud_height_cm.DecimalPlaces = 2
        Me.nud_height_cm.Location = New System.Drawing.Point(49, 47)
        Me.nud_height_cm.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nud_height_cm.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nud_height_cm.Name = "nud_height_cm"
        Me.nud_height_cm.Size = New System.Drawing.Size(59, 20)
        Me.nud_height_cm.TabIndex = 1
        Me.nud_height_cm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_height_cm.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nud_width_cm
        '
        Me.nud_width_cm.DecimalPlaces = 2
        Me.nud_width_cm.Location = New System.Drawing.Point(49, 20)
        Me.nud_width_cm.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nud_width_cm.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nud_width_cm.Name = "nud_width_cm"
        Me.nud_width_cm.Size = New System.Drawing.Size(59, 20)
        Me.nud_width_cm.TabIndex = 0
        Me.nud_width_cm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_width_cm.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rb_cm
        '
        Me.rb_cm.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.rb_cm.AutoSize = True
        Me.rb_cm.Location = New System.Drawing.Point(149, 191)
        Me.rb_cm.Name = "rb_cm"
        Me.rb_cm.Size = New System.Drawing.Size(14, 13)
        Me.rb_cm.TabIndex = 9
        Me.rb_cm.TabStop = True
        Me.rb_cm.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(93, 341)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(260, 26)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "*Die tatsächlich auf dem Monitor angezeigte Größe kann abweichen! Die Angaben sti" & _
            "mmen beim Drucken aber überein."
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 274)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Auflösung:"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 292)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Horizontal:"
        Me.Label15.UseMnemonic = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 318)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Vertikal:"
        Me.Label16.UseMnemonic = False
        '
        'nud_resolution_h
        '
        Me.nud_resolution_h.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nud_resolution_h.Location = New System.Drawing.Point(72, 290)
        Me.nud_resolution_h.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nud_resolution_h.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_resolution_h.Name = "nud_resolution_h"
        Me.nud_resolution_h.Size = New System.Drawing.Size(60, 20)
        Me.nud_resolution_h.TabIndex = 8
        Me.nud_resolution_h.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_resolution_h.Value = New Decimal(New Integer() {96, 0, 0, 0})
        '
        'nud_resolution_v
        '
        Me.nud_resolution_v.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nud_resolution_v.Location = New System.Drawing.Point(72, 316)
        Me.nud_resolution_v.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nud_resolution_v.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_resolution_v.Name = "nud_resolution_v"
        Me.nud_resolution_v.Size = New System.Drawing.Size(60, 20)
        Me.nud_resolution_v.TabIndex = 14
        Me.nud_resolution_v.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_resolution_v.Value = New Decimal(New Integer() {96, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(132, 292)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "dpi"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(132, 318)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 13)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "dpi"
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(154, 292)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(170, 13)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "(dpi = dots per inch = Pixel pro Zoll)"
        '
        'lbl_dpi
        '
        Me.lbl_dpi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_dpi.AutoSize = True
        Me.lbl_dpi.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_dpi.Location = New System.Drawing.Point(154, 318)
        Me.lbl_dpi.Name = "lbl_dpi"
        Me.lbl_dpi.Size = New System.Drawing.Size(86, 13)
        Me.lbl_dpi.TabIndex = 18
        Me.lbl_dpi.Text = "System-DPI: ???"
        '
        'groesseaendern
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_abort
        Me.ClientSize = New System.Drawing.Size(446, 376)
        Me.Controls.Add(Me.lbl_dpi)
        Me.Controls.Add(Me.rb_cm)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.nud_resolution_v)
        Me.Controls.Add(Me.nud_resolution_h)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.gb_cm)
        Me.Controls.Add(Me.chk_seitenverhaeltnis)
        Me.Controls.Add(Me.rb_percent)
        Me.Controls.Add(Me.rb_pixel)
        Me.Controls.Add(Me.gb_percent)
        Me.Controls.Add(Me.gb_pixel)
        Me.Controls.Add(Me.pnl_img)
        Me.Controls.Add(Me.btn_abort)
        Me.Controls.Add(Me.btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(462, 410)
        Me.Name = "groesseaendern"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Größe ändern"
        Me.pnl_img.ResumeLayout(False)
        CType(Me.pb_img, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_pixel.ResumeLayout(False)
        Me.gb_pixel.PerformLayout()
        CType(Me.nud_height_px, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_width_px, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_percent.ResumeLayout(False)
        Me.gb_percent.PerformLayout()
        CType(Me.nud_height_perc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_width_perc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_cm.ResumeLayout(False)
        Me.gb_cm.PerformLayout()
        CType(Me.nud_height_cm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_width_cm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_resolution_h, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_resolution_v, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tm As System.Windows.Forms.Timer
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents btn_abort As System.Windows.Forms.Button
    Friend WithEvents pnl_img As System.Windows.Forms.Panel
    Friend WithEvents pb_img As System.Windows.Forms.PictureBox
    Friend WithEvents gb_pixel As System.Windows.Forms.GroupBox
    Friend WithEvents gb_percent As System.Windows.Forms.GroupBox
    Friend WithEvents rb_pixel As System.Windows.Forms.RadioButton
    Friend WithEvents rb_percent As System.Windows.Forms.RadioButton
    Friend WithEvents chk_seitenverhaeltnis As System.Windows.Forms.CheckBox
    Friend WithEvents nud_width_px As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_height_px As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_height_perc As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_width_perc As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents gb_cm As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents nud_height_cm As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_width_cm As System.Windows.Forms.NumericUpDown
    Friend WithEvents rb_cm As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nud_resolution_h As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud_resolution_v As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbl_dpi As System.Windows.Forms.Label
End Class
