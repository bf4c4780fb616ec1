<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class snipptool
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(snipptool))
        Me.pnl_pic = New System.Windows.Forms.Panel
        Me.pb_1 = New System.Windows.Forms.PictureBox
        Me.lbl_saveinfo = New System.Windows.Forms.Label
        Me.lbl_zoom = New System.Windows.Forms.Label
        Me.cm_zoom = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.btn_save = New System.Windows.Forms.Button
        Me.cm_saveas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btn_neu = New System.Windows.Forms.Button
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.btn_about = New System.Windows.Forms.Button
        Me.lbl_hp = New System.Windows.Forms.LinkLabel
        Me.print_dialog = New System.Windows.Forms.PrintDialog
        Me.print_document = New System.Drawing.Printing.PrintDocument
        Me.btn_print = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lbl_help = New System.Windows.Forms.LinkLabel
        Me.pagesetup_dialog = New System.Windows.Forms.PageSetupDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.rb_stamp = New System.Windows.Forms.RadioButton
        Me.rb_pen = New System.Windows.Forms.RadioButton
        Me.rb_rubber = New System.Windows.Forms.RadioButton
        Me.btn_delete = New System.Windows.Forms.Button
        Me.btn_undo = New System.Windows.Forms.Button
        Me.tm_hide = New System.Windows.Forms.Timer(Me.components)
        Me.rb_pixelate = New System.Windows.Forms.RadioButton
        Me.chk_edit = New System.Windows.Forms.CheckBox
        Me.pnl_1 = New System.Windows.Forms.Panel
        Me.chk_email = New System.Windows.Forms.CheckBox
        Me.cm_email = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tmi_PNG = New System.Windows.Forms.ToolStripMenuItem
        Me.tmi_JPG = New System.Windows.Forms.ToolStripMenuItem
        Me.tmi_GIF = New System.Windows.Forms.ToolStripMenuItem
        Me.tmi_BMP = New System.Windows.Forms.ToolStripMenuItem
        Me.tmi_TIF = New System.Windows.Forms.ToolStripMenuItem
        Me.chk_saveas = New System.Windows.Forms.CheckBox
        Me.btn_email = New System.Windows.Forms.Button
        Me.pnl_2 = New System.Windows.Forms.Panel
        Me.rb_resize = New System.Windows.Forms.RadioButton
        Me.rb_cut = New System.Windows.Forms.RadioButton
        Me.pnl_size = New System.Windows.Forms.Panel
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.pb_clipboard = New System.Windows.Forms.PictureBox
        Me.tmi_JPEGquality = New System.Windows.Forms.ToolStripMenuItem
        Me.pnl_pic.SuspendLayout()
        CType(Me.pb_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cm_zoom.SuspendLayout()
        Me.cm_saveas.SuspendLayout()
        Me.pnl_1.SuspendLayout()
        Me.cm_email.SuspendLayout()
        Me.pnl_2.SuspendLayout()
        CType(Me.pb_clipboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnl_pic
        '
        Me.pnl_pic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnl_pic.AutoScroll = True
        Me.pnl_pic.BackColor = System.Drawing.Color.Gainsboro
        Me.pnl_pic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_pic.Controls.Add(Me.pb_1)
        Me.pnl_pic.Location = New System.Drawing.Point(12, 73)
        Me.pnl_pic.Name = "pnl_pic"
        Me.pnl_pic.Size = New System.Drawing.Size(578, 285)
        Me.pnl_pic.TabIndex = 2
        '
        'pb_1
        '
        Me.pb_1.BackColor = System.Drawing.Color.Gainsboro
        Me.pb_1.Location = New System.Drawing.Point(0, 0)
        Me.pb_1.Name = "pb_1"
        Me.pb_1.Size = New System.Drawing.Size(10, 10)
        Me.pb_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_1.TabIndex = 1
        Me.pb_1.TabStop = False
        '
        'lbl_saveinfo
        '
        Me.lbl_saveinfo.AutoSize = True
        Me.lbl_saveinfo.BackColor = System.Drawing.Color.White
        Me.lbl_saveinfo.Location = New System.Drawing.Point(13, 74)
        Me.lbl_saveinfo.Name = "lbl_saveinfo"
        Me.lbl_saveinfo.Padding = New System.Windows.Forms.Padding(2)
        Me.lbl_saveinfo.Size = New System.Drawing.Size(4, 17)
        Me.lbl_saveinfo.TabIndex = 2
        Me.lbl_saveinfo.Visible = False
        '
        'lbl_zoom
        '
        Me.lbl_zoom.AutoSize = True
        Me.lbl_zoom.BackColor = System.Drawing.Color.White
        Me.lbl_zoom.ContextMenuStrip = Me.cm_zoom
        Me.lbl_zoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zoom.Location = New System.Drawing.Point(13, 74)
        Me.lbl_zoom.Name = "lbl_zoom"
        Me.lbl_zoom.Padding = New System.Windows.Forms.Padding(2)
        Me.lbl_zoom.Size = New System.Drawing.Size(28, 13)
        Me.lbl_zoom.TabIndex = 3
        Me.lbl_zoom.Text = "100%"
        '
        'cm_zoom
        '
        Me.cm_zoom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem5, Me.ToolStripMenuItem7, Me.ToolStripMenuItem4, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem3})
        Me.cm_zoom.Name = "cm_zoom"
        Me.cm_zoom.ShowImageMargin = False
        Me.cm_zoom.Size = New System.Drawing.Size(78, 202)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem2.Text = "10%"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem5.Text = "25%"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem7.Text = "50%"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem4.Text = "75%"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem10.Text = "100%"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem11.Text = "125%"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem12.Text = "150%"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem13.Text = "175%"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripMenuItem3.Text = "200%"
        '
        'btn_save
        '
        Me.btn_save.ContextMenuStrip = Me.cm_saveas
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.btn_save.Image = My.Resources.Resources.save
        Me.btn_save.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_save.Location = New System.Drawing.Point(0, 0)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(60, 56)
        Me.btn_save.TabIndex = 0
        Me.btn_save.Text = "&Speichern"
        Me.btn_save.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.btn_save, "Bild speichern")
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'cm_saveas
        '
        Me.cm_saveas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpeichernUnterToolStripMenuItem, Me.tmi_JPEGquality})
        Me.cm_saveas.Name = "ContextMenuStrip1"
        Me.cm_saveas.ShowImageMargin = False
        Me.cm_saveas.Size = New System.Drawing.Size(168, 70)
        '
        'SpeichernUnterToolStripMenuItem
        '
        Me.SpeichernUnterToolStripMenuItem.Name = "SpeichernUnterToolStripMenuItem"
        Me.SpeichernUnterToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SpeichernUnterToolStripMenuItem.Text = "Speichern &unter..."
        '
        'btn_neu
        '
        Me.btn_neu.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.btn_neu.Image = My.Resources.Resources.Icon
        Me.btn_neu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_neu.Location = New System.Drawing.Point(75, 0)
        Me.btn_neu.Name = "btn_neu"
        Me.btn_neu.Size = New System.Drawing.Size(66, 56)
        Me.btn_neu.TabIndex = 2
        Me.btn_neu.Text = "&Neu"
        Me.btn_neu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.btn_neu, "Neuen Bildausschnitt")
        Me.btn_neu.UseVisualStyleBackColor = True
        '
        'SaveDialog
        '
        Me.SaveDialog.AddExtension = False
        Me.SaveDialog.Filter = "BMP|*.bmp|JPG|*.jpg; *.jpeg; *.jpe|TIFF|*.tif; *.tiff|PNG|*.png|GIF|*.gif|Alle Bil" & _
            "ddateien|*.bmp; *.jpg; *.jpeg; *.jpe; *.gif; *.png; *.tif; *.tiff"
        Me.SaveDialog.Title = "Bild Speichern"
        '
        'btn_about
        '
        Me.btn_about.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.btn_about.Image = My.Resources.Resources.Info
        Me.btn_about.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_about.Location = New System.Drawing.Point(288, 0)
        Me.btn_about.Name = "btn_about"
        Me.btn_about.Size = New System.Drawing.Size(70, 56)
        Me.btn_about.TabIndex = 6
        Me.btn_about.Text = "&About"
        Me.btn_about.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.btn_about, "Produktinformationen")
        Me.btn_about.UseVisualStyleBackColor = True
        '
        'lbl_hp
        '
        Me.lbl_hp.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_hp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_hp.AutoSize = True
        Me.lbl_hp.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.lbl_hp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_hp.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lbl_hp.Location = New System.Drawing.Point(388, 362)
        Me.lbl_hp.Name = "lbl_hp"
        Me.lbl_hp.Size = New System.Drawing.Size(202, 13)
        Me.lbl_hp.TabIndex = 15
        Me.lbl_hp.TabStop = True
        Me.lbl_hp.Text = "© 2011 Max Mustermann www.autor-homepage.example"
        Me.lbl_hp.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer))
        '
        'print_dialog
        '
        Me.print_dialog.Document = Me.print_document
        Me.print_dialog.UseEXDialog = True
        '
        'print_document
        '
        Me.print_document.DocumentName = "Snipping Tool Ausschnitt"
        '
        'btn_print
        '
        Me.btn_print.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.btn_print.Image = My.Resources.Resources.printer
        Me.btn_print.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_print.Location = New System.Drawing.Point(142, 0)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(70, 56)
        Me.btn_print.TabIndex = 3
        Me.btn_print.Text = "&Drucken"
        Me.btn_print.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.btn_print, "Bild drucken")
        Me.btn_print.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'lbl_help
        '
        Me.lbl_help.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_help.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_help.AutoSize = True
        Me.lbl_help.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.lbl_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_help.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.lbl_help.Location = New System.Drawing.Point(29, 362)
        Me.lbl_help.Name = "lbl_help"
        Me.lbl_help.Size = New System.Drawing.Size(48, 13)
        Me.lbl_help.TabIndex = 14
        Me.lbl_help.TabStop = True
        Me.lbl_help.Text = "H i l f e"
        Me.lbl_help.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(50, Byte), Integer))
        '
        'pagesetup_dialog
        '
        Me.pagesetup_dialog.Document = Me.print_document
        Me.pagesetup_dialog.EnableMetric = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.print_document
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.Visible = False
        '
        'rb_stamp
        '
        Me.rb_stamp.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_stamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.rb_stamp.Image = My.Resources.Resources.Stempel
        Me.rb_stamp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rb_stamp.Location = New System.Drawing.Point(213, 0)
        Me.rb_stamp.Name = "rb_stamp"
        Me.rb_stamp.Size = New System.Drawing.Size(70, 56)
        Me.rb_stamp.TabIndex = 9
        Me.rb_stamp.Text = "&Bildstempel"
        Me.rb_stamp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.rb_stamp, "Stempelt ein beliebiges Bild auf das Bild")
        Me.rb_stamp.UseVisualStyleBackColor = True
        '
        'rb_pen
        '
        Me.rb_pen.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_pen.Checked = True
        Me.rb_pen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.rb_pen.Image = My.Resources.Resources.PenBlue
        Me.rb_pen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rb_pen.Location = New System.Drawing.Point(284, 0)
        Me.rb_pen.Name = "rb_pen"
        Me.rb_pen.Size = New System.Drawing.Size(70, 56)
        Me.rb_pen.TabIndex = 10
        Me.rb_pen.TabStop = True
        Me.rb_pen.Text = "&Stift"
        Me.rb_pen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.rb_pen, "Auf dem Bild malen/schreiben")
        Me.rb_pen.UseVisualStyleBackColor = True
        '
        'rb_rubber
        '
        Me.rb_rubber.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_rubber.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.rb_rubber.Image = My.Resources.Resources.Eraser
        Me.rb_rubber.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rb_rubber.Location = New System.Drawing.Point(354, 0)
        Me.rb_rubber.Name = "rb_rubber"
        Me.rb_rubber.Size = New System.Drawing.Size(70, 56)
        Me.rb_rubber.TabIndex = 11
        Me.rb_rubber.TabStop = True
        Me.rb_rubber.Text = "R&adieren"
        Me.rb_rubber.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.rb_rubber, "Gemaltes löschen")
        Me.rb_rubber.UseVisualStyleBackColor = True
        '
        'btn_delete
        '
        Me.btn_delete.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Location = New System.Drawing.Point(425, 29)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(70, 27)
        Me.btn_delete.TabIndex = 13
        Me.btn_delete.Text = "Alles &löschen"
        Me.tt.SetToolTip(Me.btn_delete, "Das Originalbild wiederherstellen")
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'btn_undo
        '
        Me.btn_undo.FlatAppearance.BorderColor = System.Drawing.Color.Gainsboro
        Me.btn_undo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_undo.Location = New System.Drawing.Point(425, 0)
        Me.btn_undo.Name = "btn_undo"
        Me.btn_undo.Size = New System.Drawing.Size(70, 27)
        Me.btn_undo.TabIndex = 12
        Me.btn_undo.Text = "&Rückgängig"
        Me.tt.SetToolTip(Me.btn_undo, "Einen Schritt zurück")
        Me.btn_undo.UseVisualStyleBackColor = True
        '
        'tm_hide
        '
        Me.tm_hide.Interval = 5
        '
        'rb_pixelate
        '
        Me.rb_pixelate.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_pixelate.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.rb_pixelate.Image = My.Resources.Resources.pixelate
        Me.rb_pixelate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rb_pixelate.Location = New System.Drawing.Point(142, 0)
        Me.rb_pixelate.Name = "rb_pixelate"
        Me.rb_pixelate.Size = New System.Drawing.Size(70, 56)
        Me.rb_pixelate.TabIndex = 8
        Me.rb_pixelate.Text = "&Unkenntlich"
        Me.rb_pixelate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.rb_pixelate, "Verpixelt einen Bildausschnitt")
        Me.rb_pixelate.UseVisualStyleBackColor = True
        '
        'chk_edit
        '
        Me.chk_edit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_edit.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.chk_edit.Image = My.Resources.Resources.edit
        Me.chk_edit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chk_edit.Location = New System.Drawing.Point(515, 12)
        Me.chk_edit.Name = "chk_edit"
        Me.chk_edit.Size = New System.Drawing.Size(75, 56)
        Me.chk_edit.TabIndex = 7
        Me.chk_edit.Text = "&Bild bearbeiten"
        Me.chk_edit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.chk_edit, "In den Bildbearbeitungsmodus wechseln/Zurück")
        Me.chk_edit.UseVisualStyleBackColor = True
        '
        'pnl_1
        '
        Me.pnl_1.Controls.Add(Me.chk_email)
        Me.pnl_1.Controls.Add(Me.chk_saveas)
        Me.pnl_1.Controls.Add(Me.btn_about)
        Me.pnl_1.Controls.Add(Me.btn_save)
        Me.pnl_1.Controls.Add(Me.btn_neu)
        Me.pnl_1.Controls.Add(Me.btn_print)
        Me.pnl_1.Controls.Add(Me.btn_email)
        Me.pnl_1.Location = New System.Drawing.Point(12, 12)
        Me.pnl_1.Name = "pnl_1"
        Me.pnl_1.Size = New System.Drawing.Size(358, 56)
        Me.pnl_1.TabIndex = 0
        '
        'chk_email
        '
        Me.chk_email.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_email.AutoCheck = False
        Me.chk_email.ContextMenuStrip = Me.cm_email
        Me.chk_email.Image = My.Resources.Resources.arrow
        Me.chk_email.Location = New System.Drawing.Point(272, 0)
        Me.chk_email.Name = "chk_email"
        Me.chk_email.Size = New System.Drawing.Size(15, 56)
        Me.chk_email.TabIndex = 5
        Me.chk_email.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tt.SetToolTip(Me.chk_email, "Dateiformat auswählen")
        Me.chk_email.UseVisualStyleBackColor = True
        '
        'cm_email
        '
        Me.cm_email.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tmi_PNG, Me.tmi_JPG, Me.tmi_GIF, Me.tmi_BMP, Me.tmi_TIF})
        Me.cm_email.Name = "ContextMenuStrip1"
        Me.cm_email.Size = New System.Drawing.Size(100, 114)
        '
        'tmi_PNG
        '
        Me.tmi_PNG.Checked = True
        Me.tmi_PNG.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tmi_PNG.Name = "tmi_PNG"
        Me.tmi_PNG.Size = New System.Drawing.Size(99, 22)
        Me.tmi_PNG.Text = "&PNG"
        '
        'tmi_JPG
        '
        Me.tmi_JPG.Name = "tmi_JPG"
        Me.tmi_JPG.Size = New System.Drawing.Size(99, 22)
        Me.tmi_JPG.Text = "&JPG"
        '
        'tmi_GIF
        '
        Me.tmi_GIF.Name = "tmi_GIF"
        Me.tmi_GIF.Size = New System.Drawing.Size(99, 22)
        Me.tmi_GIF.Text = "&GIF"
        '
        'tmi_BMP
        '
        Me.tmi_BMP.Name = "tmi_BMP"
        Me.tmi_BMP.Size = New System.Drawing.Size(99, 22)
        Me.tmi_BMP.Text = "&BMP"
        '
        'tmi_TIF
        '
        Me.tmi_TIF.Name = "tmi_TIF"
        Me.tmi_TIF.Size = New System.Drawing.Size(99, 22)
        Me.tmi_TIF.Text = "&TIF"
        '
        'chk_saveas
        '
        Me.chk_saveas.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_saveas.AutoCheck = False
        Me.chk_saveas.ContextMenuStrip = Me.cm_saveas
        Me.chk_saveas.Image = My.Resources.Resources.arrow
        Me.chk_saveas.Location = New System.Drawing.Point(59, 0)
        Me.chk_saveas.Name = "chk_saveas"
        Me.chk_saveas.Size = New System.Drawing.Size(15, 56)
        Me.chk_saveas.TabIndex = 1
        Me.chk_saveas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tt.SetToolTip(Me.chk_saveas, "Bild speichern unter")
        Me.chk_saveas.UseVisualStyleBackColor = True
        Me.chk_saveas.Visible = False
        '
        'btn_email
        '
        Me.btn_email.ContextMenuStrip = Me.cm_email
        Me.btn_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.btn_email.Image = My.Resources.Resources.email
        Me.btn_email.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_email.Location = New System.Drawing.Point(213, 0)
        Me.btn_email.Name = "btn_email"
        Me.btn_email.Size = New System.Drawing.Size(60, 56)
        Me.btn_email.TabIndex = 4
        Me.btn_email.Text = "&E-Mail"
        Me.btn_email.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.btn_email, "Bild als E-Mail versenden")
        Me.btn_email.UseVisualStyleBackColor = True
        '
        'pnl_2
        '
        Me.pnl_2.Controls.Add(Me.rb_resize)
        Me.pnl_2.Controls.Add(Me.rb_cut)
        Me.pnl_2.Controls.Add(Me.btn_delete)
        Me.pnl_2.Controls.Add(Me.btn_undo)
        Me.pnl_2.Controls.Add(Me.rb_pen)
        Me.pnl_2.Controls.Add(Me.rb_pixelate)
        Me.pnl_2.Controls.Add(Me.rb_stamp)
        Me.pnl_2.Controls.Add(Me.rb_rubber)
        Me.pnl_2.Location = New System.Drawing.Point(12, 12)
        Me.pnl_2.Name = "pnl_2"
        Me.pnl_2.Size = New System.Drawing.Size(495, 56)
        Me.pnl_2.TabIndex = 14
        '
        'rb_resize
        '
        Me.rb_resize.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_resize.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.rb_resize.Image = My.Resources.Resources.resize
        Me.rb_resize.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rb_resize.Location = New System.Drawing.Point(0, 0)
        Me.rb_resize.Name = "rb_resize"
        Me.rb_resize.Size = New System.Drawing.Size(70, 56)
        Me.rb_resize.TabIndex = 15
        Me.rb_resize.Text = "&Größe ändern"
        Me.rb_resize.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.rb_resize, "Bild verkleinern/vergrößern")
        Me.rb_resize.UseVisualStyleBackColor = True
        '
        'rb_cut
        '
        Me.rb_cut.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_cut.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.rb_cut.Image = My.Resources.Resources.text
        Me.rb_cut.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.rb_cut.Location = New System.Drawing.Point(71, 0)
        Me.rb_cut.Name = "rb_cut"
        Me.rb_cut.Size = New System.Drawing.Size(70, 56)
        Me.rb_cut.TabIndex = 14
        Me.rb_cut.Text = "&Ausschnitt"
        Me.rb_cut.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tt.SetToolTip(Me.rb_cut, "Schneidet einen Bildausschnitt aus (Aktion kann nicht rückgängig gemacht werden!" & _
                ")")
        Me.rb_cut.UseVisualStyleBackColor = True
        '
        'pnl_size
        '
        Me.pnl_size.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_size.Location = New System.Drawing.Point(0, 0)
        Me.pnl_size.Name = "pnl_size"
        Me.pnl_size.Size = New System.Drawing.Size(602, 10)
        Me.pnl_size.TabIndex = 15
        '
        'pb_clipboard
        '
        Me.pb_clipboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pb_clipboard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pb_clipboard.Image = My.Resources.Resources.ClipboardLoading
        Me.pb_clipboard.InitialImage = Nothing
        Me.pb_clipboard.Location = New System.Drawing.Point(12, 362)
        Me.pb_clipboard.Name = "pb_clipboard"
        Me.pb_clipboard.Size = New System.Drawing.Size(11, 13)
        Me.pb_clipboard.TabIndex = 16
        Me.pb_clipboard.TabStop = False
        Me.pb_clipboard.Tag = "1"
        Me.tt.SetToolTip(Me.pb_clipboard, "Zwischenablagenstatus wird geladen...")
        '
        'tmi_JPEGquality
        '
        Me.tmi_JPEGquality.Name = "tmi_JPEGquality"
        Me.tmi_JPEGquality.Size = New System.Drawing.Size(167, 22)
        Me.tmi_JPEGquality.Text = "JPEG-Bildqualität: 75%"
        '
        'snipptool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 383)
        Me.Controls.Add(Me.lbl_saveinfo)
        Me.Controls.Add(Me.lbl_zoom)
        Me.Controls.Add(Me.pnl_pic)
        Me.Controls.Add(Me.chk_edit)
        Me.Controls.Add(Me.pb_clipboard)
        Me.Controls.Add(Me.pnl_1)
        Me.Controls.Add(Me.pnl_size)
        Me.Controls.Add(Me.pnl_2)
        Me.Controls.Add(Me.lbl_hp)
        Me.Controls.Add(Me.lbl_help)
        Me.Icon = My.Resources.Resources.Icon2
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(16, 209)
        Me.Name = "snipptool"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Snipping Tool Plus"
        Me.pnl_pic.ResumeLayout(False)
        CType(Me.pb_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cm_zoom.ResumeLayout(False)
        Me.cm_saveas.ResumeLayout(False)
        Me.pnl_1.ResumeLayout(False)
        Me.cm_email.ResumeLayout(False)
        Me.pnl_2.ResumeLayout(False)
        CType(Me.pb_clipboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_neu As System.Windows.Forms.Button
    Friend WithEvents pb_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_pic As System.Windows.Forms.Panel
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btn_about As System.Windows.Forms.Button
    Friend WithEvents lbl_hp As System.Windows.Forms.LinkLabel
    Friend WithEvents print_dialog As System.Windows.Forms.PrintDialog
    Friend WithEvents print_document As System.Drawing.Printing.PrintDocument
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lbl_help As System.Windows.Forms.LinkLabel
    Friend WithEvents pagesetup_dialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents rb_stamp As System.Windows.Forms.RadioButton
    Friend WithEvents rb_pen As System.Windows.Forms.RadioButton
    Friend WithEvents rb_rubber As System.Windows.Forms.RadioButton
    Friend WithEvents btn_delete As System.Windows.Forms.Button
    Friend WithEvents btn_undo As System.Windows.Forms.Button
    Friend WithEvents lbl_saveinfo As System.Windows.Forms.Label
    Friend WithEvents tm_hide As System.Windows.Forms.Timer
    Friend WithEvents cm_saveas As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SpeichernUnterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rb_pixelate As System.Windows.Forms.RadioButton
    Friend WithEvents chk_edit As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_1 As System.Windows.Forms.Panel
    Friend WithEvents pnl_2 As System.Windows.Forms.Panel
    Friend WithEvents chk_saveas As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_size As System.Windows.Forms.Panel
    Friend WithEvents chk_email As System.Windows.Forms.CheckBox
    Friend WithEvents btn_email As System.Windows.Forms.Button
    Friend WithEvents cm_email As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tmi_PNG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmi_JPG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmi_GIF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmi_BMP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmi_TIF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_zoom As System.Windows.Forms.Label
    Friend WithEvents cm_zoom As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rb_cut As System.Windows.Forms.RadioButton
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents rb_resize As System.Windows.Forms.RadioButton
    Friend WithEvents pb_clipboard As System.Windows.Forms.PictureBox
    Friend WithEvents tmi_JPEGquality As System.Windows.Forms.ToolStripMenuItem

End Class
