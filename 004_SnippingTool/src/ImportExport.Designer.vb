<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportExport))
        Me.tabc = New System.Windows.Forms.TabControl()
        Me.tab_import = New System.Windows.Forms.TabPage()
        Me.btn_import = New System.Windows.Forms.Button()
        Me.pnl_1 = New System.Windows.Forms.Panel()
        Me.txt_file = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tab_export = New System.Windows.Forms.TabPage()
        Me.chk_deleteFileAfter = New System.Windows.Forms.CheckBox()
        Me.chk_autoload = New System.Windows.Forms.CheckBox()
        Me.btn_uncheckall = New System.Windows.Forms.Button()
        Me.btn_checkall = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_info = New System.Windows.Forms.Label()
        Me.fd = New System.Windows.Forms.FontDialog()
        Me.cd = New System.Windows.Forms.ColorDialog()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_wait = New System.Windows.Forms.Label()
        Me.pnl_desc = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tabc.SuspendLayout()
        Me.tab_import.SuspendLayout()
        Me.tab_export.SuspendLayout()
        Me.pnl_desc.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabc
        '
        Me.tabc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabc.Controls.Add(Me.tab_import)
        Me.tabc.Controls.Add(Me.tab_export)
        Me.tabc.Location = New System.Drawing.Point(12, 12)
        Me.tabc.Name = "tabc"
        Me.tabc.SelectedIndex = 0
        Me.tabc.Size = New System.Drawing.Size(463, 314)
        Me.tabc.TabIndex = 0
        '
        'tab_import
        '
        Me.tab_import.AutoScroll = True
        Me.tab_import.Controls.Add(Me.pnl_desc)
        Me.tab_import.Controls.Add(Me.lbl_wait)
        Me.tab_import.Controls.Add(Me.btn_import)
        Me.tab_import.Controls.Add(Me.pnl_1)
        Me.tab_import.Controls.Add(Me.txt_file)
        Me.tab_import.Controls.Add(Me.Label2)
        Me.tab_import.Location = New System.Drawing.Point(4, 22)
        Me.tab_import.Name = "tab_import"
        Me.tab_import.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_import.Size = New System.Drawing.Size(455, 288)
        Me.tab_import.TabIndex = 0
        Me.tab_import.Text = "Importieren"
        Me.tab_import.UseVisualStyleBackColor = True
        '
        'btn_import
        '
        Me.btn_import.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_import.Enabled = False
        Me.btn_import.Location = New System.Drawing.Point(297, 34)
        Me.btn_import.Name = "btn_import"
        Me.btn_import.Size = New System.Drawing.Size(151, 23)
        Me.btn_import.TabIndex = 0
        Me.btn_import.Text = "Einstellungen übernehmen"
        Me.btn_import.UseVisualStyleBackColor = True
        '
        'pnl_1
        '
        Me.pnl_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_1.AutoScroll = True
        Me.pnl_1.Location = New System.Drawing.Point(0, 63)
        Me.pnl_1.Name = "pnl_1"
        Me.pnl_1.Size = New System.Drawing.Size(455, 225)
        Me.pnl_1.TabIndex = 3
        '
        'txt_file
        '
        Me.txt_file.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_file.BackColor = System.Drawing.SystemColors.Window
        Me.txt_file.Location = New System.Drawing.Point(47, 8)
        Me.txt_file.Name = "txt_file"
        Me.txt_file.ReadOnly = True
        Me.txt_file.Size = New System.Drawing.Size(402, 20)
        Me.txt_file.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Datei:"
        '
        'tab_export
        '
        Me.tab_export.AutoScroll = True
        Me.tab_export.Controls.Add(Me.chk_deleteFileAfter)
        Me.tab_export.Controls.Add(Me.chk_autoload)
        Me.tab_export.Controls.Add(Me.btn_uncheckall)
        Me.tab_export.Controls.Add(Me.btn_checkall)
        Me.tab_export.Controls.Add(Me.btn_save)
        Me.tab_export.Controls.Add(Me.Label1)
        Me.tab_export.Location = New System.Drawing.Point(4, 22)
        Me.tab_export.Name = "tab_export"
        Me.tab_export.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_export.Size = New System.Drawing.Size(455, 288)
        Me.tab_export.TabIndex = 1
        Me.tab_export.Tag = "0"
        Me.tab_export.Text = "Exportieren"
        Me.tab_export.UseVisualStyleBackColor = True
        '
        'chk_deleteFileAfter
        '
        Me.chk_deleteFileAfter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_deleteFileAfter.AutoSize = True
        Me.chk_deleteFileAfter.Enabled = False
        Me.chk_deleteFileAfter.Location = New System.Drawing.Point(357, 78)
        Me.chk_deleteFileAfter.Name = "chk_deleteFileAfter"
        Me.chk_deleteFileAfter.Size = New System.Drawing.Size(91, 17)
        Me.chk_deleteFileAfter.TabIndex = 5
        Me.chk_deleteFileAfter.Text = "Datei löschen"
        Me.tt.SetToolTip(Me.chk_deleteFileAfter, "nachdem die Datei automatisch erfolgreich geladen wurde, wird sie gelöscht")
        Me.chk_deleteFileAfter.UseVisualStyleBackColor = True
        '
        'chk_autoload
        '
        Me.chk_autoload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_autoload.AutoSize = True
        Me.chk_autoload.Location = New System.Drawing.Point(357, 32)
        Me.chk_autoload.Name = "chk_autoload"
        Me.chk_autoload.Size = New System.Drawing.Size(92, 43)
        Me.chk_autoload.TabIndex = 4
        Me.chk_autoload.Text = "Einstellungen " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "automatisch " & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "laden"
        Me.tt.SetToolTip(Me.chk_autoload, "Die Einstellungen werden beim Start vom Programm geladen, wenn sich die Datei im" & _
                " selben Ordner befindet.")
        Me.chk_autoload.UseVisualStyleBackColor = True
        '
        'btn_uncheckall
        '
        Me.btn_uncheckall.Location = New System.Drawing.Point(112, 74)
        Me.btn_uncheckall.Name = "btn_uncheckall"
        Me.btn_uncheckall.Size = New System.Drawing.Size(100, 23)
        Me.btn_uncheckall.TabIndex = 3
        Me.btn_uncheckall.Text = "Auswahl löschen"
        Me.btn_uncheckall.UseVisualStyleBackColor = True
        '
        'btn_checkall
        '
        Me.btn_checkall.Location = New System.Drawing.Point(6, 74)
        Me.btn_checkall.Name = "btn_checkall"
        Me.btn_checkall.Size = New System.Drawing.Size(100, 23)
        Me.btn_checkall.TabIndex = 2
        Me.btn_checkall.Tag = "1"
        Me.btn_checkall.Text = "Alle auswählen"
        Me.btn_checkall.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_save.Location = New System.Drawing.Point(359, 6)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 23)
        Me.btn_save.TabIndex = 0
        Me.btn_save.Text = "Exportieren"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(312, 65)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'lbl_info
        '
        Me.lbl_info.AutoSize = True
        Me.lbl_info.Location = New System.Drawing.Point(150, 17)
        Me.lbl_info.Name = "lbl_info"
        Me.lbl_info.Size = New System.Drawing.Size(99, 13)
        Me.lbl_info.TabIndex = 1
        Me.lbl_info.Text = "Einstellungen laden"
        '
        'fd
        '
        Me.fd.ShowColor = True
        '
        'cd
        '
        Me.cd.AnyColor = True
        '
        'sfd
        '
        Me.sfd.Filter = "XML-Dateien|*.xml"
        Me.sfd.Title = "Einstellungen exportieren"
        '
        'ofd
        '
        Me.ofd.FileName = "STPsettings.xml"
        Me.ofd.Filter = "XML-Dateien|*.xml"
        '
        'lbl_wait
        '
        Me.lbl_wait.AutoSize = True
        Me.lbl_wait.Location = New System.Drawing.Point(6, 39)
        Me.lbl_wait.Name = "lbl_wait"
        Me.lbl_wait.Size = New System.Drawing.Size(72, 13)
        Me.lbl_wait.TabIndex = 4
        Me.lbl_wait.Text = "Bitte warten..."
        Me.lbl_wait.Visible = False
        '
        'pnl_desc
        '
        Me.pnl_desc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_desc.Controls.Add(Me.Label4)
        Me.pnl_desc.Controls.Add(Me.Label3)
        Me.pnl_desc.Controls.Add(Me.Panel2)
        Me.pnl_desc.Controls.Add(Me.Panel1)
        Me.pnl_desc.Location = New System.Drawing.Point(93, 29)
        Me.pnl_desc.Name = "pnl_desc"
        Me.pnl_desc.Size = New System.Drawing.Size(200, 33)
        Me.pnl_desc.TabIndex = 5
        Me.pnl_desc.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(3, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(41, 15)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(3, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(41, 15)
        Me.Panel2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Einstellung wurde übernommen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(45, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Einstellung ist ungültig"
        '
        'ImportExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(487, 338)
        Me.Controls.Add(Me.lbl_info)
        Me.Controls.Add(Me.tabc)
        Me.Name = "ImportExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einstellungen importieren/exportieren"
        Me.tabc.ResumeLayout(False)
        Me.tab_import.ResumeLayout(False)
        Me.tab_import.PerformLayout()
        Me.tab_export.ResumeLayout(False)
        Me.tab_export.PerformLayout()
        Me.pnl_desc.ResumeLayout(False)
        Me.pnl_desc.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabc As System.Windows.Forms.TabControl
    Friend WithEvents tab_import As System.Windows.Forms.TabPage
    Friend WithEvents tab_export As System.Windows.Forms.TabPage
    Friend WithEvents lbl_info As System.Windows.Forms.Label
    Friend WithEvents fd As System.Windows.Forms.FontDialog
    Friend WithEvents cd As System.Windows.Forms.ColorDialog
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_uncheckall As System.Windows.Forms.Button
    Friend WithEvents btn_checkall As System.Windows.Forms.Button
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chk_autoload As System.Windows.Forms.CheckBox
    Friend WithEvents chk_deleteFileAfter As System.Windows.Forms.CheckBox
    Friend WithEvents txt_file As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_import As System.Windows.Forms.Button
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pnl_1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_wait As System.Windows.Forms.Label
    Friend WithEvents pnl_desc As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
