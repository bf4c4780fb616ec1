<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Farbewählen
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.nud_width = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nud_transp = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnl_color = New System.Windows.Forms.Panel
        Me.cc = New System.Windows.Forms.ColorDialog
        Me.btn_ok = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.rb_pen = New System.Windows.Forms.RadioButton
        Me.rb_txt = New System.Windows.Forms.RadioButton
        Me.fd = New System.Windows.Forms.FontDialog
        Me.btn_font = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.rb_arrow = New System.Windows.Forms.RadioButton
        Me.pb_line = New System.Windows.Forms.PictureBox
        Me.rb_fill = New System.Windows.Forms.RadioButton
        Me.rb_nofill = New System.Windows.Forms.RadioButton
        Me.rb_line = New System.Windows.Forms.RadioButton
        Me.pnl_line = New System.Windows.Forms.Panel
        Me.pnl_arrsize = New System.Windows.Forms.Panel
        Me.nud_arrsize = New System.Windows.Forms.NumericUpDown
        Me.lbl_arrsize = New System.Windows.Forms.Label
        Me.txt_wrtxt = New System.Windows.Forms.TextBox
        Me.rb_border = New System.Windows.Forms.RadioButton
        CType(Me.nud_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_transp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_line, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_line.SuspendLayout()
        Me.pnl_arrsize.SuspendLayout()
        CType(Me.nud_arrsize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dicke:"
        '
        'nud_width
        '
        Me.nud_width.Location = New System.Drawing.Point(55, 12)
        Me.nud_width.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nud_width.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_width.Name = "nud_width"
        Me.nud_width.Size = New System.Drawing.Size(40, 20)
        Me.nud_width.TabIndex = 0
        Me.nud_width.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_width.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(133, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Transparenz:"
        '
        'nud_transp
        '
        Me.nud_transp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nud_transp.Location = New System.Drawing.Point(208, 12)
        Me.nud_transp.Name = "nud_transp"
        Me.nud_transp.Size = New System.Drawing.Size(41, 20)
        Me.nud_transp.TabIndex = 1
        Me.nud_transp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(250, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "%"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Farbe:"
        '
        'pnl_color
        '
        Me.pnl_color.BackColor = System.Drawing.Color.Red
        Me.pnl_color.Location = New System.Drawing.Point(55, 38)
        Me.pnl_color.Name = "pnl_color"
        Me.pnl_color.Size = New System.Drawing.Size(40, 35)
        Me.pnl_color.TabIndex = 2
        '
        'cc
        '
        Me.cc.Color = System.Drawing.Color.Red
        '
        'btn_ok
        '
        Me.btn_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ok.Location = New System.Drawing.Point(160, 189)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(105, 24)
        Me.btn_ok.TabIndex = 12
        Me.btn_ok.Text = "&OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(-3, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(415, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "____________________________________________________________________"
        '
        'rb_pen
        '
        Me.rb_pen.AutoSize = True
        Me.rb_pen.Location = New System.Drawing.Point(15, 115)
        Me.rb_pen.Name = "rb_pen"
        Me.rb_pen.Size = New System.Drawing.Size(93, 17)
        Me.rb_pen.TabIndex = 7
        Me.rb_pen.TabStop = True
        Me.rb_pen.Text = "Stift (Freihand)"
        Me.rb_pen.UseVisualStyleBackColor = True
        '
        'rb_txt
        '
        Me.rb_txt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rb_txt.AutoSize = True
        Me.rb_txt.Location = New System.Drawing.Point(219, 138)
        Me.rb_txt.Name = "rb_txt"
        Me.rb_txt.Size = New System.Drawing.Size(46, 17)
        Me.rb_txt.TabIndex = 10
        Me.rb_txt.TabStop = True
        Me.rb_txt.Text = "Text"
        Me.rb_txt.UseVisualStyleBackColor = True
        '
        'fd
        '
        Me.fd.ShowColor = True
        '
        'btn_font
        '
        Me.btn_font.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_font.Location = New System.Drawing.Point(160, 159)
        Me.btn_font.Name = "btn_font"
        Me.btn_font.Size = New System.Drawing.Size(105, 24)
        Me.btn_font.TabIndex = 11
        Me.btn_font.Text = "Schrift ändern"
        Me.btn_font.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'rb_arrow
        '
        Me.rb_arrow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rb_arrow.AutoSize = True
        Me.rb_arrow.Location = New System.Drawing.Point(193, 115)
        Me.rb_arrow.Name = "rb_arrow"
        Me.rb_arrow.Size = New System.Drawing.Size(72, 17)
        Me.rb_arrow.TabIndex = 8
        Me.rb_arrow.TabStop = True
        Me.rb_arrow.Text = "Linie/Pfeil"
        Me.rb_arrow.UseVisualStyleBackColor = True
        '
        'pb_line
        '
        Me.pb_line.Image = My.Resources.Resources.line
        Me.pb_line.Location = New System.Drawing.Point(9, 5)
        Me.pb_line.Name = "pb_line"
        Me.pb_line.Size = New System.Drawing.Size(129, 29)
        Me.pb_line.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_line.TabIndex = 16
        Me.pb_line.TabStop = False
        '
        'rb_fill
        '
        Me.rb_fill.AutoSize = True
        Me.rb_fill.Location = New System.Drawing.Point(20, 36)
        Me.rb_fill.Name = "rb_fill"
        Me.rb_fill.Size = New System.Drawing.Size(14, 13)
        Me.rb_fill.TabIndex = 3
        Me.rb_fill.TabStop = True
        Me.rb_fill.Tag = "0"
        Me.rb_fill.UseVisualStyleBackColor = True
        '
        'rb_nofill
        '
        Me.rb_nofill.AutoSize = True
        Me.rb_nofill.Location = New System.Drawing.Point(62, 36)
        Me.rb_nofill.Name = "rb_nofill"
        Me.rb_nofill.Size = New System.Drawing.Size(14, 13)
        Me.rb_nofill.TabIndex = 4
        Me.rb_nofill.TabStop = True
        Me.rb_nofill.Tag = "1"
        Me.rb_nofill.UseVisualStyleBackColor = True
        '
        'rb_line
        '
        Me.rb_line.AutoSize = True
        Me.rb_line.Location = New System.Drawing.Point(108, 36)
        Me.rb_line.Name = "rb_line"
        Me.rb_line.Size = New System.Drawing.Size(14, 13)
        Me.rb_line.TabIndex = 5
        Me.rb_line.TabStop = True
        Me.rb_line.Tag = "2"
        Me.rb_line.UseVisualStyleBackColor = True
        '
        'pnl_line
        '
        Me.pnl_line.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_line.Controls.Add(Me.pnl_arrsize)
        Me.pnl_line.Controls.Add(Me.rb_line)
        Me.pnl_line.Controls.Add(Me.rb_nofill)
        Me.pnl_line.Controls.Add(Me.rb_fill)
        Me.pnl_line.Controls.Add(Me.pb_line)
        Me.pnl_line.Location = New System.Drawing.Point(127, 33)
        Me.pnl_line.Name = "pnl_line"
        Me.pnl_line.Size = New System.Drawing.Size(143, 79)
        Me.pnl_line.TabIndex = 20
        '
        'pnl_arrsize
        '
        Me.pnl_arrsize.Controls.Add(Me.nud_arrsize)
        Me.pnl_arrsize.Controls.Add(Me.lbl_arrsize)
        Me.pnl_arrsize.Location = New System.Drawing.Point(0, 51)
        Me.pnl_arrsize.Name = "pnl_arrsize"
        Me.pnl_arrsize.Size = New System.Drawing.Size(137, 27)
        Me.pnl_arrsize.TabIndex = 22
        '
        'nud_arrsize
        '
        Me.nud_arrsize.Location = New System.Drawing.Point(99, 3)
        Me.nud_arrsize.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_arrsize.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nud_arrsize.Name = "nud_arrsize"
        Me.nud_arrsize.Size = New System.Drawing.Size(35, 20)
        Me.nud_arrsize.TabIndex = 6
        Me.nud_arrsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_arrsize.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lbl_arrsize
        '
        Me.lbl_arrsize.AutoSize = True
        Me.lbl_arrsize.Location = New System.Drawing.Point(6, 5)
        Me.lbl_arrsize.Name = "lbl_arrsize"
        Me.lbl_arrsize.Size = New System.Drawing.Size(87, 13)
        Me.lbl_arrsize.TabIndex = 0
        Me.lbl_arrsize.Text = "Größe des Pfeils:"
        '
        'txt_wrtxt
        '
        Me.txt_wrtxt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_wrtxt.BackColor = System.Drawing.SystemColors.Control
        Me.txt_wrtxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_wrtxt.Location = New System.Drawing.Point(15, 138)
        Me.txt_wrtxt.Multiline = True
        Me.txt_wrtxt.Name = "txt_wrtxt"
        Me.txt_wrtxt.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_wrtxt.Size = New System.Drawing.Size(139, 75)
        Me.txt_wrtxt.TabIndex = 9
        Me.txt_wrtxt.Text = "Hier Text eingeben"
        Me.txt_wrtxt.WordWrap = False
        '
        'rb_border
        '
        Me.rb_border.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rb_border.AutoSize = True
        Me.rb_border.Location = New System.Drawing.Point(118, 115)
        Me.rb_border.Name = "rb_border"
        Me.rb_border.Size = New System.Drawing.Size(65, 17)
        Me.rb_border.TabIndex = 22
        Me.rb_border.TabStop = True
        Me.rb_border.Text = "Rahmen"
        Me.rb_border.UseVisualStyleBackColor = True
        '
        'Farbewählen
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(277, 222)
        Me.Controls.Add(Me.rb_border)
        Me.Controls.Add(Me.txt_wrtxt)
        Me.Controls.Add(Me.pnl_line)
        Me.Controls.Add(Me.rb_arrow)
        Me.Controls.Add(Me.btn_font)
        Me.Controls.Add(Me.rb_txt)
        Me.Controls.Add(Me.rb_pen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.pnl_color)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nud_transp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nud_width)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximumSize = New System.Drawing.Size(410, 352)
        Me.MinimumSize = New System.Drawing.Size(293, 256)
        Me.Name = "Farbewählen"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zeichenstift wählen"
        CType(Me.nud_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_transp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_line, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_line.ResumeLayout(False)
        Me.pnl_line.PerformLayout()
        Me.pnl_arrsize.ResumeLayout(False)
        Me.pnl_arrsize.PerformLayout()
        CType(Me.nud_arrsize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nud_width As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nud_transp As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnl_color As System.Windows.Forms.Panel
    Friend WithEvents cc As System.Windows.Forms.ColorDialog
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rb_pen As System.Windows.Forms.RadioButton
    Friend WithEvents rb_txt As System.Windows.Forms.RadioButton
    Friend WithEvents fd As System.Windows.Forms.FontDialog
    Friend WithEvents btn_font As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents rb_arrow As System.Windows.Forms.RadioButton
    Friend WithEvents pb_line As System.Windows.Forms.PictureBox
    Friend WithEvents rb_fill As System.Windows.Forms.RadioButton
    Friend WithEvents rb_nofill As System.Windows.Forms.RadioButton
    Friend WithEvents rb_line As System.Windows.Forms.RadioButton
    Friend WithEvents pnl_line As System.Windows.Forms.Panel
    Friend WithEvents nud_arrsize As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_arrsize As System.Windows.Forms.Label
    Friend WithEvents pnl_arrsize As System.Windows.Forms.Panel
    Friend WithEvents txt_wrtxt As System.Windows.Forms.TextBox
    Friend WithEvents rb_border As System.Windows.Forms.RadioButton
End Class
