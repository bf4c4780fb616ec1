<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class unkenntlich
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nud_width = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nud_height = New System.Windows.Forms.NumericUpDown()
        Me.btn_ok = New System.Windows.Forms.Button()
        CType(Me.nud_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_height, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Größe der Pixel-Blöcke:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Breite:"
        '
        'nud_width
        '
        Me.nud_width.Location = New System.Drawing.Point(60, 33)
        Me.nud_width.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nud_width.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_width.Name = "nud_width"
        Me.nud_width.Size = New System.Drawing.Size(50, 20)
        Me.nud_width.TabIndex = 1
        Me.nud_width.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_width.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Höhe:"
        '
        'nud_height
        '
        Me.nud_height.Location = New System.Drawing.Point(60, 59)
        Me.nud_height.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nud_height.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_height.Name = "nud_height"
        Me.nud_height.Size = New System.Drawing.Size(50, 20)
        Me.nud_height.TabIndex = 2
        Me.nud_height.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_height.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(125, 57)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(50, 23)
        Me.btn_ok.TabIndex = 3
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'unkenntlich
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(187, 92)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.nud_height)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nud_width)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "unkenntlich"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unkenntlich machen"
        CType(Me.nud_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_height, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nud_width As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nud_height As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_ok As System.Windows.Forms.Button
End Class
