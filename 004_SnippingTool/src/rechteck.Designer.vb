<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rechteck
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tm = New System.Windows.Forms.Timer(Me.components)
        Me.tm_load = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tm
        '
        Me.tm.Interval = 1
        '
        'tm_load
        '
        Me.tm_load.Interval = 1
        '
        'rechteck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1, 1)
        Me.Cursor = System.Windows.Forms.Cursors.Cross
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "rechteck"
        Me.ShowInTaskbar = False
        Me.Text = "Snipping Tool - Ausschnitt"
        Me.TransparencyKey = System.Drawing.Color.DarkGray
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tm As System.Windows.Forms.Timer
    Friend WithEvents tm_load As System.Windows.Forms.Timer
End Class
