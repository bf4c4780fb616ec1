<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class autostart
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
        Me.chk_autostart = New System.Windows.Forms.CheckBox()
        Me.chk_hidden = New System.Windows.Forms.CheckBox()
        Me.lbl_state = New System.Windows.Forms.Label()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chk_autostart
        '
        Me.chk_autostart.AutoSize = True
        Me.chk_autostart.Location = New System.Drawing.Point(12, 12)
        Me.chk_autostart.Name = "chk_autostart"
        Me.chk_autostart.Size = New System.Drawing.Size(243, 17)
        Me.chk_autostart.TabIndex = 0
        Me.chk_autostart.Text = "Snipping Tool Plus mit Windows &starten"
        Me.chk_autostart.UseVisualStyleBackColor = True
        '
        'chk_hidden
        '
        Me.chk_hidden.AutoSize = True
        Me.chk_hidden.Enabled = False
        Me.chk_hidden.Location = New System.Drawing.Point(30, 35)
        Me.chk_hidden.Name = "chk_hidden"
        Me.chk_hidden.Size = New System.Drawing.Size(211, 17)
        Me.chk_hidden.TabIndex = 1
        Me.chk_hidden.Text = "&Versteckt starten (ohne Startfenster)"
        Me.chk_hidden.UseVisualStyleBackColor = True
        '
        'lbl_state
        '
        Me.lbl_state.Location = New System.Drawing.Point(12, 62)
        Me.lbl_state.Name = "lbl_state"
        Me.lbl_state.Size = New System.Drawing.Size(336, 30)
        Me.lbl_state.TabIndex = 2
        Me.lbl_state.Text = "Kein Autostart eingetragen"
        '
        'btn_ok
        '
        Me.btn_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ok.Location = New System.Drawing.Point(188, 99)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(74, 26)
        Me.btn_ok.TabIndex = 3
        Me.btn_ok.Text = "&OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancel.Location = New System.Drawing.Point(268, 99)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(80, 26)
        Me.btn_cancel.TabIndex = 4
        Me.btn_cancel.Text = "&Abbrechen"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'autostart
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_cancel
        Me.ClientSize = New System.Drawing.Size(360, 137)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.lbl_state)
        Me.Controls.Add(Me.chk_hidden)
        Me.Controls.Add(Me.chk_autostart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "autostart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Autostart-Optionen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_autostart As System.Windows.Forms.CheckBox
    Friend WithEvents chk_hidden As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_state As System.Windows.Forms.Label
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
