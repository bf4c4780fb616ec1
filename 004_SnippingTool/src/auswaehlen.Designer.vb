<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class auswählen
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
        Me.btn_abbrechen = New System.Windows.Forms.Button
        Me.btn_rechteck = New System.Windows.Forms.Button
        Me.btn_vollbild = New System.Windows.Forms.Button
        Me.btn_optionen = New System.Windows.Forms.Button
        Me.auswählenni = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.notifiycontext1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RechteckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FreihandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GanzerBildschirmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FensterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.VollbildToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ErweitertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgrammSchließenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btn_help = New System.Windows.Forms.Button
        Me.btn_erweitert = New System.Windows.Forms.Button
        Me.btn_freihand = New System.Windows.Forms.Button
        Me.tm_ver = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_ver = New System.Windows.Forms.LinkLabel
        Me.btn_arr = New System.Windows.Forms.Button
        Me.come_full = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FensterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VollbildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.notifiycontext1.SuspendLayout()
        Me.come_full.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_abbrechen
        '
        Me.btn_abbrechen.AutoSize = True
        Me.btn_abbrechen.BackColor = System.Drawing.Color.Transparent
        Me.btn_abbrechen.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_abbrechen.FlatAppearance.BorderSize = 0
        Me.btn_abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_abbrechen.Image = My.Resources.Resources.Stoppen
        Me.btn_abbrechen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_abbrechen.Location = New System.Drawing.Point(175, 0)
        Me.btn_abbrechen.Name = "btn_abbrechen"
        Me.btn_abbrechen.Size = New System.Drawing.Size(69, 54)
        Me.btn_abbrechen.TabIndex = 4
        Me.btn_abbrechen.Text = "&Abbrechen"
        Me.btn_abbrechen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_abbrechen.UseVisualStyleBackColor = False
        '
        'btn_rechteck
        '
        Me.btn_rechteck.AutoSize = True
        Me.btn_rechteck.BackColor = System.Drawing.Color.Transparent
        Me.btn_rechteck.Enabled = False
        Me.btn_rechteck.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_rechteck.FlatAppearance.BorderSize = 0
        Me.btn_rechteck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_rechteck.Image = My.Resources.Resources.text
        Me.btn_rechteck.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_rechteck.Location = New System.Drawing.Point(60, 0)
        Me.btn_rechteck.Name = "btn_rechteck"
        Me.btn_rechteck.Size = New System.Drawing.Size(64, 54)
        Me.btn_rechteck.TabIndex = 2
        Me.btn_rechteck.Text = "&Rechteck"
        Me.btn_rechteck.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_rechteck.UseVisualStyleBackColor = False
        '
        'btn_vollbild
        '
        Me.btn_vollbild.BackColor = System.Drawing.Color.Transparent
        Me.btn_vollbild.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_vollbild.FlatAppearance.BorderSize = 0
        Me.btn_vollbild.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_vollbild.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_vollbild.Image = My.Resources.Resources.Desktop
        Me.btn_vollbild.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_vollbild.Location = New System.Drawing.Point(0, 0)
        Me.btn_vollbild.Name = "btn_vollbild"
        Me.btn_vollbild.Size = New System.Drawing.Size(60, 54)
        Me.btn_vollbild.TabIndex = 0
        Me.btn_vollbild.Text = "&Vollbild"
        Me.btn_vollbild.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_vollbild.UseVisualStyleBackColor = False
        '
        'btn_optionen
        '
        Me.btn_optionen.AutoSize = True
        Me.btn_optionen.BackColor = System.Drawing.Color.Transparent
        Me.btn_optionen.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_optionen.FlatAppearance.BorderSize = 0
        Me.btn_optionen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HelpProvider1.SetHelpKeyword(Me.btn_optionen, "Optionen")
        Me.HelpProvider1.SetHelpNavigator(Me.btn_optionen, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.HelpProvider1.SetHelpString(Me.btn_optionen, "Optionen")
        Me.btn_optionen.Image = My.Resources.Resources.options
        Me.btn_optionen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_optionen.Location = New System.Drawing.Point(293, 0)
        Me.btn_optionen.Name = "btn_optionen"
        Me.HelpProvider1.SetShowHelp(Me.btn_optionen, True)
        Me.btn_optionen.Size = New System.Drawing.Size(60, 54)
        Me.btn_optionen.TabIndex = 6
        Me.btn_optionen.Text = "&Optionen"
        Me.btn_optionen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_optionen.UseVisualStyleBackColor = False
        '
        'auswählenni
        '
        Me.auswählenni.ContextMenuStrip = Me.notifiycontext1
        Me.auswählenni.Icon = My.Resources.Resources.Icon2
        Me.auswählenni.Text = "Snipping Tool Plus"
        Me.auswählenni.Visible = True
        '
        'notifiycontext1
        '
        Me.notifiycontext1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.GanzerBildschirmToolStripMenuItem, Me.ErweitertToolStripMenuItem, Me.OptionenToolStripMenuItem, Me.HilfeToolStripMenuItem, Me.ProgrammSchließenToolStripMenuItem})
        Me.notifiycontext1.Name = "notifiycontext1"
        Me.notifiycontext1.Size = New System.Drawing.Size(192, 136)
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RechteckToolStripMenuItem, Me.FreihandToolStripMenuItem})
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'RechteckToolStripMenuItem
        '
        Me.RechteckToolStripMenuItem.Name = "RechteckToolStripMenuItem"
        Me.RechteckToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.RechteckToolStripMenuItem.Text = "Rechteck"
        '
        'FreihandToolStripMenuItem
        '
        Me.FreihandToolStripMenuItem.Name = "FreihandToolStripMenuItem"
        Me.FreihandToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.FreihandToolStripMenuItem.Text = "Freihand"
        '
        'GanzerBildschirmToolStripMenuItem
        '
        Me.GanzerBildschirmToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FensterToolStripMenuItem1, Me.VollbildToolStripMenuItem1})
        Me.GanzerBildschirmToolStripMenuItem.Name = "GanzerBildschirmToolStripMenuItem"
        Me.GanzerBildschirmToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.GanzerBildschirmToolStripMenuItem.Text = "Vollbild"
        '
        'FensterToolStripMenuItem1
        '
        Me.FensterToolStripMenuItem1.Name = "FensterToolStripMenuItem1"
        Me.FensterToolStripMenuItem1.Size = New System.Drawing.Size(114, 22)
        Me.FensterToolStripMenuItem1.Text = "Fenster"
        '
        'VollbildToolStripMenuItem1
        '
        Me.VollbildToolStripMenuItem1.Name = "VollbildToolStripMenuItem1"
        Me.VollbildToolStripMenuItem1.Size = New System.Drawing.Size(114, 22)
        Me.VollbildToolStripMenuItem1.Text = "Vollbild"
        '
        'ErweitertToolStripMenuItem
        '
        Me.ErweitertToolStripMenuItem.Name = "ErweitertToolStripMenuItem"
        Me.ErweitertToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ErweitertToolStripMenuItem.Text = "Erweitert"
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.OptionenToolStripMenuItem.Text = "Optionen"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'ProgrammSchließenToolStripMenuItem
        '
        Me.ProgrammSchließenToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ProgrammSchließenToolStripMenuItem.Name = "ProgrammSchließenToolStripMenuItem"
        Me.ProgrammSchließenToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ProgrammSchließenToolStripMenuItem.Text = "Programm Schließen"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'btn_help
        '
        Me.btn_help.AutoSize = True
        Me.btn_help.BackColor = System.Drawing.Color.Transparent
        Me.btn_help.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_help.FlatAppearance.BorderSize = 0
        Me.btn_help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HelpProvider1.SetHelpKeyword(Me.btn_help, "Optionen")
        Me.HelpProvider1.SetHelpNavigator(Me.btn_help, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.HelpProvider1.SetHelpString(Me.btn_help, "Optionen")
        Me.btn_help.Image = My.Resources.Resources.Info
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_help.Location = New System.Drawing.Point(349, 0)
        Me.btn_help.Name = "btn_help"
        Me.HelpProvider1.SetShowHelp(Me.btn_help, True)
        Me.btn_help.Size = New System.Drawing.Size(71, 54)
        Me.btn_help.TabIndex = 7
        Me.btn_help.Text = "&Hilfe/About"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_help.UseVisualStyleBackColor = False
        '
        'btn_erweitert
        '
        Me.btn_erweitert.AutoSize = True
        Me.btn_erweitert.BackColor = System.Drawing.Color.Transparent
        Me.btn_erweitert.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_erweitert.FlatAppearance.BorderSize = 0
        Me.btn_erweitert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_erweitert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_erweitert.Image = My.Resources.Resources.settings
        Me.btn_erweitert.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_erweitert.Location = New System.Drawing.Point(239, 0)
        Me.btn_erweitert.Name = "btn_erweitert"
        Me.btn_erweitert.Size = New System.Drawing.Size(58, 54)
        Me.btn_erweitert.TabIndex = 5
        Me.btn_erweitert.Text = "&Erweitert"
        Me.btn_erweitert.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_erweitert.UseVisualStyleBackColor = False
        '
        'btn_freihand
        '
        Me.btn_freihand.AutoSize = True
        Me.btn_freihand.BackColor = System.Drawing.Color.Transparent
        Me.btn_freihand.Enabled = False
        Me.btn_freihand.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_freihand.FlatAppearance.BorderSize = 0
        Me.btn_freihand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_freihand.Image = My.Resources.Resources.Icon
        Me.btn_freihand.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_freihand.Location = New System.Drawing.Point(120, 0)
        Me.btn_freihand.Name = "btn_freihand"
        Me.btn_freihand.Size = New System.Drawing.Size(58, 54)
        Me.btn_freihand.TabIndex = 3
        Me.btn_freihand.Text = "&Freihand"
        Me.btn_freihand.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_freihand.UseVisualStyleBackColor = False
        '
        'tm_ver
        '
        Me.tm_ver.Interval = 1
        '
        'lbl_ver
        '
        Me.lbl_ver.ActiveLinkColor = System.Drawing.Color.DimGray
        Me.lbl_ver.AutoSize = True
        Me.lbl_ver.Location = New System.Drawing.Point(6, 57)
        Me.lbl_ver.Name = "lbl_ver"
        Me.lbl_ver.Size = New System.Drawing.Size(64, 13)
        Me.lbl_ver.TabIndex = 9
        Me.lbl_ver.TabStop = True
        Me.lbl_ver.Text = "Versionsinfo"
        Me.lbl_ver.VisitedLinkColor = System.Drawing.Color.Silver
        '
        'btn_arr
        '
        Me.btn_arr.BackColor = System.Drawing.Color.Transparent
        Me.btn_arr.ContextMenuStrip = Me.come_full
        Me.btn_arr.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.btn_arr.FlatAppearance.BorderSize = 0
        Me.btn_arr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_arr.Image = My.Resources.Resources.arrow
        Me.btn_arr.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_arr.Location = New System.Drawing.Point(47, 36)
        Me.btn_arr.Name = "btn_arr"
        Me.btn_arr.Size = New System.Drawing.Size(13, 18)
        Me.btn_arr.TabIndex = 1
        Me.btn_arr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_arr.UseVisualStyleBackColor = False
        '
        'come_full
        '
        Me.come_full.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FensterToolStripMenuItem, Me.VollbildToolStripMenuItem})
        Me.come_full.Name = "come_full"
        Me.come_full.Size = New System.Drawing.Size(115, 48)
        '
        'FensterToolStripMenuItem
        '
        Me.FensterToolStripMenuItem.Name = "FensterToolStripMenuItem"
        Me.FensterToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.FensterToolStripMenuItem.Text = "Fenster"
        '
        'VollbildToolStripMenuItem
        '
        Me.VollbildToolStripMenuItem.Name = "VollbildToolStripMenuItem"
        Me.VollbildToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.VollbildToolStripMenuItem.Text = "Vollbild"
        '
        'auswählen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 52)
        Me.Controls.Add(Me.btn_arr)
        Me.Controls.Add(Me.lbl_ver)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.btn_freihand)
        Me.Controls.Add(Me.btn_erweitert)
        Me.Controls.Add(Me.btn_vollbild)
        Me.Controls.Add(Me.btn_rechteck)
        Me.Controls.Add(Me.btn_abbrechen)
        Me.Controls.Add(Me.btn_optionen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = My.Resources.Resources.Icon2
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "auswählen"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Snipping Tool Plus"
        Me.TopMost = True
        Me.notifiycontext1.ResumeLayout(False)
        Me.come_full.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_rechteck As System.Windows.Forms.Button
    Friend WithEvents btn_abbrechen As System.Windows.Forms.Button
    Friend WithEvents btn_vollbild As System.Windows.Forms.Button
    Friend WithEvents btn_optionen As System.Windows.Forms.Button
    Friend WithEvents auswählenni As System.Windows.Forms.NotifyIcon
    Friend WithEvents notifiycontext1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GanzerBildschirmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammSchließenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_erweitert As System.Windows.Forms.Button
    Friend WithEvents ErweitertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_freihand As System.Windows.Forms.Button
    Friend WithEvents RechteckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreihandToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_help As System.Windows.Forms.Button
    Friend WithEvents tm_ver As System.Windows.Forms.Timer
    Friend WithEvents lbl_ver As System.Windows.Forms.LinkLabel
    Friend WithEvents btn_arr As System.Windows.Forms.Button
    Friend WithEvents come_full As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FensterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VollbildToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VollbildToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FensterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
