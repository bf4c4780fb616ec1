<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class freihand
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
        'freihand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1, 1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "freihand"
        Me.ShowInTaskbar = False
        Me.Text = "Snipping Tool - Ausschnitt"
        Me.TransparencyKey = System.Drawing.Color.DarkGray
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tm As System.Windows.Forms.Timer
    Friend WithEvents tm_load As System.Windows.Forms.Timer
End Class
