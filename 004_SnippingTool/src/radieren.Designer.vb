<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class radieren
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
        Me.tb_size = New System.Windows.Forms.TrackBar()
        Me.nud_size = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_quality = New System.Windows.Forms.ComboBox()
        Me.btn_ok = New System.Windows.Forms.Button()
        CType(Me.tb_size, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_size, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Größe:"
        '
        'tb_size
        '
        Me.tb_size.AutoSize = False
        Me.tb_size.LargeChange = 10
        Me.tb_size.Location = New System.Drawing.Point(60, 8)
        Me.tb_size.Maximum = 250
        Me.tb_size.Minimum = 2
        Me.tb_size.Name = "tb_size"
        Me.tb_size.Size = New System.Drawing.Size(130, 28)
        Me.tb_size.TabIndex = 1
        Me.tb_size.TickFrequency = 25
        Me.tb_size.Value = 16
        '
        'nud_size
        '
        Me.nud_size.Location = New System.Drawing.Point(196, 12)
        Me.nud_size.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nud_size.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nud_size.Name = "nud_size"
        Me.nud_size.Size = New System.Drawing.Size(45, 20)
        Me.nud_size.TabIndex = 2
        Me.nud_size.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_size.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Qualität:"
        '
        'cb_quality
        '
        Me.cb_quality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_quality.FormattingEnabled = True
        Me.cb_quality.Items.AddRange(New Object() {"Exzellent", "Sehr Gut", "Gut", "Mittel", "Ausreichend", "Schlecht", "Sehr Schlecht"})
        Me.cb_quality.Location = New System.Drawing.Point(60, 44)
        Me.cb_quality.Name = "cb_quality"
        Me.cb_quality.Size = New System.Drawing.Size(130, 21)
        Me.cb_quality.TabIndex = 3
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(196, 43)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(45, 23)
        Me.btn_ok.TabIndex = 4
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'radieren
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(253, 77)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.cb_quality)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nud_size)
        Me.Controls.Add(Me.tb_size)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "radieren"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Radiergummi"
        CType(Me.tb_size, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_size, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_size As System.Windows.Forms.TrackBar
    Friend WithEvents nud_size As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_quality As System.Windows.Forms.ComboBox
    Friend WithEvents btn_ok As System.Windows.Forms.Button
End Class
