<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class start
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
        Me.components = New System.ComponentModel.Container()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Copyright = New System.Windows.Forms.Label()
        Me.lbl_ApplicationTitle = New System.Windows.Forms.Label()
        Me.lbl_version = New System.Windows.Forms.Label()
        Me.lbl_about = New System.Windows.Forms.LinkLabel()
        Me.TimerShowStart = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbl_do = New System.Windows.Forms.Label()
        Me.TimerHide = New System.Windows.Forms.Timer(Me.components)
        Me.pb_online = New System.Windows.Forms.PictureBox()
        Me.lbl_abort = New System.Windows.Forms.LinkLabel()
        Me.tm_download = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_online, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.sniptool
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(502, 302)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Copyright
        '
        Me.Copyright.AutoSize = True
        Me.Copyright.Location = New System.Drawing.Point(342, 286)
        Me.Copyright.MinimumSize = New System.Drawing.Size(154, 13)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(154, 13)
        Me.Copyright.TabIndex = 1
        Me.Copyright.Text = "Copyright © Max Mustermann 2011"
        Me.Copyright.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ApplicationTitle
        '
        Me.lbl_ApplicationTitle.AutoSize = True
        Me.lbl_ApplicationTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ApplicationTitle.Location = New System.Drawing.Point(50, 40)
        Me.lbl_ApplicationTitle.Name = "lbl_ApplicationTitle"
        Me.lbl_ApplicationTitle.Size = New System.Drawing.Size(194, 25)
        Me.lbl_ApplicationTitle.TabIndex = 2
        Me.lbl_ApplicationTitle.Text = "Snipping Tool Plus"
        '
        'lbl_version
        '
        Me.lbl_version.AutoSize = True
        Me.lbl_version.Location = New System.Drawing.Point(52, 69)
        Me.lbl_version.Name = "lbl_version"
        Me.lbl_version.Size = New System.Drawing.Size(82, 13)
        Me.lbl_version.TabIndex = 3
        Me.lbl_version.Text = "Version X.X.X.X"
        '
        'lbl_about
        '
        Me.lbl_about.AutoSize = True
        Me.lbl_about.Location = New System.Drawing.Point(3, 286)
        Me.lbl_about.Name = "lbl_about"
        Me.lbl_about.Size = New System.Drawing.Size(35, 13)
        Me.lbl_about.TabIndex = 4
        Me.lbl_about.TabStop = True
        Me.lbl_about.Text = "About"
        '
        'TimerShowStart
        '
        Me.TimerShowStart.Enabled = True
        Me.TimerShowStart.Interval = 500
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(144, 286)
        Me.ProgressBar1.MarqueeAnimationSpeed = 1
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(192, 13)
        Me.ProgressBar1.Step = 18
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 5
        '
        'lbl_do
        '
        Me.lbl_do.AutoSize = True
        Me.lbl_do.Location = New System.Drawing.Point(141, 270)
        Me.lbl_do.Name = "lbl_do"
        Me.lbl_do.Size = New System.Drawing.Size(106, 13)
        Me.lbl_do.TabIndex = 6
        Me.lbl_do.Text = "Lade Einstellungen..."
        '
        'TimerHide
        '
        Me.TimerHide.Interval = 20
        '
        'pb_online
        '
        Me.pb_online.BackColor = System.Drawing.Color.Transparent
        Me.pb_online.Location = New System.Drawing.Point(476, 5)
        Me.pb_online.Name = "pb_online"
        Me.pb_online.Size = New System.Drawing.Size(20, 20)
        Me.pb_online.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pb_online.TabIndex = 7
        Me.pb_online.TabStop = False
        '
        'lbl_abort
        '
        Me.lbl_abort.AutoSize = True
        Me.lbl_abort.Location = New System.Drawing.Point(415, 9)
        Me.lbl_abort.Name = "lbl_abort"
        Me.lbl_abort.Size = New System.Drawing.Size(59, 13)
        Me.lbl_abort.TabIndex = 8
        Me.lbl_abort.TabStop = True
        Me.lbl_abort.Text = "Abbrechen"
        Me.lbl_abort.Visible = False
        '
        'tm_download
        '
        Me.tm_download.Interval = 500
        '
        'start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(504, 304)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_abort)
        Me.Controls.Add(Me.pb_online)
        Me.Controls.Add(Me.lbl_do)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lbl_about)
        Me.Controls.Add(Me.lbl_version)
        Me.Controls.Add(Me.lbl_ApplicationTitle)
        Me.Controls.Add(Me.Copyright)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "start"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_online, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Copyright As System.Windows.Forms.Label
    Friend WithEvents lbl_ApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents lbl_version As System.Windows.Forms.Label
    Friend WithEvents lbl_about As System.Windows.Forms.LinkLabel
    Friend WithEvents TimerShowStart As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_do As System.Windows.Forms.Label
    Friend WithEvents TimerHide As System.Windows.Forms.Timer
    Friend WithEvents pb_online As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_abort As System.Windows.Forms.LinkLabel
    Friend WithEvents tm_download As System.Windows.Forms.Timer

End Class
