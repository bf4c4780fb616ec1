<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class drucken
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_small = New System.Windows.Forms.RadioButton()
        Me.rb_tiles = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_printer = New System.Windows.Forms.Label()
        Me.btn_printer = New System.Windows.Forms.Button()
        Me.btn_pagesetup = New System.Windows.Forms.Button()
        Me.btn_preview = New System.Windows.Forms.Button()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_small)
        Me.GroupBox1.Controls.Add(Me.rb_tiles)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(290, 70)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Größe"
        '
        'rb_small
        '
        Me.rb_small.AutoSize = True
        Me.rb_small.Location = New System.Drawing.Point(10, 19)
        Me.rb_small.Name = "rb_small"
        Me.rb_small.Size = New System.Drawing.Size(171, 17)
        Me.rb_small.TabIndex = 0
        Me.rb_small.TabStop = True
        Me.rb_small.Text = "Auf eine Seite einpassen"
        Me.rb_small.UseVisualStyleBackColor = True
        '
        'rb_tiles
        '
        Me.rb_tiles.AutoSize = True
        Me.rb_tiles.Location = New System.Drawing.Point(10, 42)
        Me.rb_tiles.Name = "rb_tiles"
        Me.rb_tiles.Size = New System.Drawing.Size(260, 17)
        Me.rb_tiles.TabIndex = 1
        Me.rb_tiles.Text = "Originalgröße (auf mehrere Seiten verteilt)"
        Me.rb_tiles.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Drucker:"
        '
        'lbl_printer
        '
        Me.lbl_printer.AutoEllipsis = True
        Me.lbl_printer.Location = New System.Drawing.Point(62, 95)
        Me.lbl_printer.Name = "lbl_printer"
        Me.lbl_printer.Size = New System.Drawing.Size(240, 13)
        Me.lbl_printer.TabIndex = 0
        '
        'btn_printer
        '
        Me.btn_printer.Location = New System.Drawing.Point(12, 118)
        Me.btn_printer.Name = "btn_printer"
        Me.btn_printer.Size = New System.Drawing.Size(90, 23)
        Me.btn_printer.TabIndex = 1
        Me.btn_printer.Text = "Drucker..."
        Me.btn_printer.UseVisualStyleBackColor = True
        '
        'btn_pagesetup
        '
        Me.btn_pagesetup.Location = New System.Drawing.Point(112, 118)
        Me.btn_pagesetup.Name = "btn_pagesetup"
        Me.btn_pagesetup.Size = New System.Drawing.Size(90, 23)
        Me.btn_pagesetup.TabIndex = 2
        Me.btn_pagesetup.Text = "Seite einrichten..."
        Me.btn_pagesetup.UseVisualStyleBackColor = True
        '
        'btn_preview
        '
        Me.btn_preview.Location = New System.Drawing.Point(212, 118)
        Me.btn_preview.Name = "btn_preview"
        Me.btn_preview.Size = New System.Drawing.Size(90, 23)
        Me.btn_preview.TabIndex = 3
        Me.btn_preview.Text = "Vorschau..."
        Me.btn_preview.UseVisualStyleBackColor = True
        '
        'btn_print
        '
        Me.btn_print.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_print.Location = New System.Drawing.Point(146, 156)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(75, 23)
        Me.btn_print.TabIndex = 4
        Me.btn_print.Text = "Drucken"
        Me.btn_print.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancel.Location = New System.Drawing.Point(227, 156)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_cancel.TabIndex = 5
        Me.btn_cancel.Text = "Abbrechen"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'drucken
        '
        Me.AcceptButton = Me.btn_print
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_cancel
        Me.ClientSize = New System.Drawing.Size(314, 191)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_print)
        Me.Controls.Add(Me.btn_preview)
        Me.Controls.Add(Me.btn_pagesetup)
        Me.Controls.Add(Me.btn_printer)
        Me.Controls.Add(Me.lbl_printer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "drucken"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Drucken"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_small As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tiles As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_printer As System.Windows.Forms.Label
    Friend WithEvents btn_printer As System.Windows.Forms.Button
    Friend WithEvents btn_pagesetup As System.Windows.Forms.Button
    Friend WithEvents btn_preview As System.Windows.Forms.Button
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
