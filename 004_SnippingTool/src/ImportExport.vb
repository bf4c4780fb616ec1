' Builds a form for writing chosen application settings to an XML file and for reading such a file
' back, previewing it and handing it over for import. On load, each key of SettingNames.nm gets
' one row: a checkbox named "schk_" plus the key, an editor named "ctrl_" plus the key (its kind
' depends on the setting's type), and a reset button named "btn_" plus the key. Reset and save
' find the controls again only through these names, so row building and name lookups must stay in
' step. Loading a file stores its text in xmlinhalt and lists the recognized settings as labels.
' Import passes that same stored text on, so a successful load must come first.
Imports System.Configuration
Imports System.Xml
Imports System.IO

Public Class ImportExport
    ''' <summary>
    ''' Set to True only after every row was built without an exception.
    ''' </summary>
    Dim loaded As Boolean = False
    ''' <summary>
    ''' Raw text of the last file read by loadSettings; btn_import_Click imports this text rather
    ''' than reading the file again.
    ''' </summary>
    Dim xmlinhalt As String = ""
    Private Sub tabc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabc.SelectedIndexChanged
        ' Tab index 0 gives "laden", any other index "speichern".
        lbl_info.Text = "Einstellungen " & IIf(tabc.SelectedIndex = 0, "laden", "speichern")
    End Sub

    Private Sub ImportExport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Enables optionen again and calls its loadsettings, so it reads the current values once
        ' this form closes, for example after an import.
        optionen.Enabled = True
        optionen.loadsettings()
    End Sub

    Private Sub ImportExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Keeps the window from shrinking below its designed size; rows are anchored to grow
            ' only in width.
            Me.MinimumSize = New Size(Me.Width, Me.Height)
            'Settings zum Exportieren hinzufügen
            Dim y As Integer = 103
            ' Rows start at y 103, below the fixed controls, and move down 23 pixels each, so the
            ' third key's row sits at 103 + 2 * 23 = 149.
            For Each key As String In SettingNames.nm.Keys
                ' Element 0 of the entry is the visible label and element 1 the tooltip text.
                Dim out As String() = SettingNames.nm.Item(key)
                Dim sv As SettingsPropertyValue = My.Settings.PropertyValues(key)
                Dim pval As Object = sv.PropertyValue
                Dim tp As Type = sv.Property.PropertyType

                Dim chkb As New CheckBox
                chkb.Name = "schk_" & key
                chkb.Location = New System.Drawing.Point(6, y)
                chkb.Checked = True
                chkb.Text = out(0)
                chkb.Width = 200
                ' The Tag carries the settings key so that handlers can find the other controls of
                ' the row.
                chkb.Tag = key
                tab_export.Controls.Add(chkb)
                tt.SetToolTip(chkb, out(1))

                'Controls zum Editieren einfügen
                If tp.Equals(GetType(String)) Then
                    'Textbox hinzufügen
                    Dim ctrl_tb As New TextBox
                    ctrl_tb.Name = "ctrl_" & key
                    ctrl_tb.Location = New System.Drawing.Point(206, y)
                    ctrl_tb.Text = pval

                    tab_export.Controls.Add(ctrl_tb)
                    tt.SetToolTip(ctrl_tb, "Standardwert: " & Chr(34) & sv.Property.DefaultValue & Chr(34))
                ElseIf tp.Equals(GetType(Boolean)) Then
                    'combobox hinzufügen, bei dem man "true" oder "false" auswählen kann
                    Dim ctrl_cb As New System.Windows.Forms.ComboBox
                    ctrl_cb.Name = "ctrl_" & key
                    ctrl_cb.Location = New System.Drawing.Point(206, y)
                    ctrl_cb.Items.AddRange(New String() {"True", "False"})
                    ' Index 0 stands for True and 1 for False; saving and resetting use the same
                    ' mapping.
                    ctrl_cb.SelectedIndex = If(CBool(sv.PropertyValue), 0, 1)
                    ctrl_cb.DropDownStyle = ComboBoxStyle.DropDownList
                    tab_export.Controls.Add(ctrl_cb)
                    tt.SetToolTip(ctrl_cb, "Standardwert: " & Chr(34) & sv.Property.DefaultValue.ToString() & Chr(34))
                ElseIf tp.Equals(GetType(Integer)) Then
                    'next check if ComboBox is allowed

                    Dim show_cb As Boolean = False

                    ' A limits entry whose element 1 is a string is a list of labels; one whose
                    ' element 1 is an integer is a minimum and maximum range for the NumericUpDown
                    ' below.
                    If SettingNames.limits.ContainsKey(key) Then
                        If SettingNames.limits.Item(key)(1).GetType.Equals(GetType(String)) Then
                            show_cb = True
                        End If
                    End If

                    If show_cb Then
                        Dim ctrl_cb As New System.Windows.Forms.ComboBox
                        ctrl_cb.Name = "ctrl_" & key

                        ctrl_cb.Location = New System.Drawing.Point(206, y)

                        ' Starts at 1 so the offset in element 0 is not listed; an entry of {1,
                        ' "a", "b", "c"} gives three items.
                        For i As Integer = 1 To SettingNames.limits.Item(key).Length - 1
                            ctrl_cb.Items.Add(SettingNames.limits.Item(key)(i))
                        Next
                        ' Index 0 of the limits entry is the value of the first list item, and the
                        ' labels start at index 1. With an offset of 1 and a stored 3, item 2 is
                        ' selected.
                        ctrl_cb.SelectedIndex = sv.PropertyValue - SettingNames.limits.Item(key)(0)
                        ctrl_cb.DropDownStyle = ComboBoxStyle.DropDownList
                        tab_export.Controls.Add(ctrl_cb)
                    Else
                        Dim ctrl_nud As New System.Windows.Forms.NumericUpDown
                        ctrl_nud.Name = "ctrl_" & key
                        ctrl_nud.Location = New System.Drawing.Point(206, y)
                        ' Without an integer range the NumericUpDown keeps its own default bounds.
                        If SettingNames.limits.ContainsKey(key) Then
                            If SettingNames.limits.Item(key)(1).GetType.Equals(GetType(Integer)) Then
                                ctrl_nud.Minimum = SettingNames.limits.Item(key)(0)
                                ctrl_nud.Maximum = SettingNames.limits.Item(key)(1)
                            End If
                        End If
                        ' Set after the range: outside the default 0 to 100 (waittime up to 1000) it would throw.
                        ctrl_nud.Value = sv.PropertyValue


                        tab_export.Controls.Add(ctrl_nud)
                    End If
                ElseIf tp.Equals((GetType(System.Drawing.Color))) Then
                    'Panel zum Anklicken hinzufügen -> baut colordialog auf
                    Dim ctrl_panel As New System.Windows.Forms.Panel
                    ctrl_panel.Name = "ctrl_" & key
                    ctrl_panel.Location = New System.Drawing.Point(206, y)
                    ' The panel shows the color itself; clicking it opens the color dialog through
                    ' ColorPanel_Click.
                    ctrl_panel.BackColor = sv.PropertyValue
                    ctrl_panel.BorderStyle = BorderStyle.FixedSingle
                    ctrl_panel.Height = 20
                    tab_export.Controls.Add(ctrl_panel)

                    AddHandler ctrl_panel.Click, AddressOf ColorPanel_Click
                ElseIf tp.Equals((GetType(System.Drawing.Font))) Then
                    Dim ctrl_fontsel As New TextBox
                    ctrl_fontsel.Name = "ctrl_" & key
                    ctrl_fontsel.Location = New System.Drawing.Point(206, y)
                    ' Fixed sample text that displays the chosen font; it is read-only, so the
                    ' font changes only through the dialog in FontTextBox_Click.
                    ctrl_fontsel.Text = "Mustertext"
                    ctrl_fontsel.AutoSize = False
                    ctrl_fontsel.Font = sv.PropertyValue
                    ctrl_fontsel.ReadOnly = True
                    ctrl_fontsel.BackColor = Color.White
                    tab_export.Controls.Add(ctrl_fontsel)

                    AddHandler ctrl_fontsel.Click, AddressOf FontTextBox_Click
                End If

                'Tag und Breite hinzufügen
                Dim ctrl As Control = tab_export.Controls.Item("ctrl_" & key)
                ' Each type branch above named its control "ctrl_" plus the key. For a type
                ' outside these five, no control exists, the lookup gives Nothing, and the
                ' exception ends the loop in the Catch below.
                ctrl.Tag = key
                ctrl.Width = 147
                ' The anchor values are separate flag bits, so Xor combines them the same way Or
                ' would.
                ctrl.Anchor = AnchorStyles.Top Xor AnchorStyles.Left Xor AnchorStyles.Right
                tt.SetToolTip(ctrl, "Standardwert: " & Chr(34) & sv.Property.DefaultValue.ToString() & Chr(34))

                'Standardbutton hinzufügen
                Dim ctrlstandard As New Button
                ctrlstandard.Name = "btn_" & key
                ' The editors start at x 206 and are 147 wide, ending at 353, so the button at 359
                ' leaves a small gap.
                ctrlstandard.Location = New System.Drawing.Point(359, y)
                ctrlstandard.Text = "Standardwert"
                ctrlstandard.Width = 90
                ctrlstandard.Tag = key
                ctrlstandard.Anchor = AnchorStyles.Top Xor AnchorStyles.Right
                tab_export.Controls.Add(ctrlstandard)

                AddHandler ctrlstandard.Click, AddressOf StandardButton_Click

                tt.SetToolTip(ctrlstandard, "Auf Standardwert zurücksetzen")
                y += 23
            Next
            loaded = True
        Catch ex As Exception
            ' Rows built before the failure stay on the form, and loaded stays False.
            MsgBox("Fehler: " & ex.Message & vbNewLine & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog opens on the panel's current color; cancelling leaves the color unchanged.
    ''' </summary>
    Private Sub ColorPanel_Click(ByVal sender As System.Windows.Forms.Panel, ByVal e As System.EventArgs)
        cd.Color = sender.BackColor
        If cd.ShowDialog = Windows.Forms.DialogResult.OK Then
            sender.BackColor = cd.Color
        End If
    End Sub

    Private Sub FontTextBox_Click(ByVal sender As TextBox, ByVal e As EventArgs)
        ' Same pattern as the color panel: the dialog starts with the current font and only OK
        ' applies the new one.
        fd.Font = sender.Font
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            sender.Font = fd.Font
        End If
    End Sub

    Private Sub StandardButton_Click(ByVal sender As System.Windows.Forms.Button, ByVal e As System.EventArgs)
        Try
            ' Recovers the key from the button's Tag and then finds the editor by its "ctrl_"
            ' name.
            Dim key As String = sender.Tag
            Dim sttp As System.Configuration.SettingsProperty = My.Settings.Properties.Item(key)
            Dim tp As Type = sttp.PropertyType
            Dim ctrolo As Control = tab_export.Controls.Item("ctrl_" & key)
            If tp.Equals(GetType(String)) Then
                ctrolo.Text = sttp.DefaultValue
            ElseIf tp.Equals(GetType(Boolean)) Then
                ' The default value is compared as the text "True"; any other text selects index 1
                ' (False).
                DirectCast(ctrolo, ComboBox).SelectedIndex = IIf(sttp.DefaultValue = "True", 0, 1)
            ElseIf tp.Equals(GetType(Integer)) Then
                If ctrolo.GetType.Equals(GetType(NumericUpDown)) Then
                    DirectCast(ctrolo, NumericUpDown).Value = CInt(sttp.DefaultValue)
                Else
                    ' Reverses the label offset: a default of 3 with an offset of 1 selects index
                    ' 2.
                    DirectCast(ctrolo, ComboBox).SelectedIndex = CInt(sttp.DefaultValue) - SettingNames.limits.Item(key)(0)
                End If
            ElseIf tp.Equals(GetType(Color)) Then
                Dim cc As New ColorConverter
                Try
                    ctrolo.BackColor = cc.ConvertFromString(sttp.DefaultValue)
                Catch
                    ' Fallback for a comma list: three parts are read as red, green and blue; any
                    ' other count is read as alpha, red, green and blue in that order.
                    Dim arr() As String = sttp.DefaultValue.Split(",")
                    If arr.Length = 3 Then
                        ctrolo.BackColor = Color.FromArgb(arr(0), arr(1), arr(2))
                    Else
                        ctrolo.BackColor = Color.FromArgb(arr(0), arr(1), arr(2), arr(3))
                    End If
                End Try
            ElseIf tp.Equals(GetType(Font)) Then
                Dim fc As New FontConverter
                ' Parses the font from the same text form that FontConverter.ConvertToString
                ' writes in saveSettings.
                ctrolo.Font = fc.ConvertFromString(sttp.DefaultValue)
            End If
        Catch
            ' Any failure, such as a missing limits entry or an unparsable default, only shows
            ' this message and leaves the editor as it was.
            MsgBox("Fehler! Konnte Standard nicht wiederherstellen.")
        End Try
    End Sub

    Private Sub un_checkall_Click(ByVal sender As System.Windows.Forms.Button, ByVal e As System.EventArgs) Handles btn_uncheckall.Click, btn_checkall.Click
        ' Both buttons share this handler; a Tag of "1" checks all boxes, any other Tag unchecks
        ' them.
        schk(sender.Tag = "1")
    End Sub

    Sub schk(ByVal chkd As Boolean)
        For Each c As Control In tab_export.Controls
            ' Only the row checkboxes carry the "schk_" prefix, so other controls on the tab are
            ' left alone.
            If c.Name.StartsWith("schk_") Then
                DirectCast(c, CheckBox).Checked = chkd
            End If
        Next
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' Automatic loading depends on the file name STPsettings.xml, which is why that name is
        ' also preset in the dialog below.
        If chk_autoload.Checked Then
            MsgBox("Damit die Funktion automatisch laden funktioniert, muss die Datei " & Chr(34) & "STPsettings.xml" & Chr(34) & " heißen. Dann kopieren Sie einfach die Datei in den Ordner, in dem die " & Chr(34) & "Snipping Tool Plus.exe" & Chr(34) & " liegt und starten Sie das Programm.", MsgBoxStyle.Information)
        End If
        sfd.FileName = "STPsettings.xml"
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            saveSettings(sfd.FileName)
        End If
    End Sub

    Sub saveSettings(ByVal datei As String)
        Try
            ' The file is written in UTF-16.
            Dim ue As New System.Text.UnicodeEncoding
            ' Using closes the file also when an error ends the writing early.
            Using writer As New XmlTextWriter(datei, ue)
            With writer
                .Formatting = Formatting.Indented
                .Indentation = 2
                .WriteStartDocument()
                .WriteComment("Diese Datei darf nicht verändert werden. Wenn eine Einstellung einen falschen Wert besitzt, stürzt das Programm möglicherweise ab. Wenn die Einstellung " & Chr(34) & "autoLoad" & Chr(34) & " aktiviert ist, darf auch nicht der Dateiname verändert werden.")
                .WriteStartElement("STPsettings")
                ' The Boolean values are written as the text "True" or "False".
                .WriteAttributeString("autoLoad", chk_autoload.Checked)
                .WriteAttributeString("deleteFileAfter", chk_deleteFileAfter.Checked)
                For Each key As String In SettingNames.nm.Keys
                    ' Unchecked rows are left out of the file completely.
                    If DirectCast(tab_export.Controls.Item("schk_" & key), CheckBox).Checked Then
                        .WriteStartElement("Setting")
                        .WriteAttributeString("name", key)
                        Dim sttp As System.Configuration.SettingsProperty = My.Settings.Properties.Item(key)
                        Dim tp As Type = sttp.PropertyType
                        Dim ctrol As Control = tab_export.Controls.Item("ctrl_" & key)
                        If tp.Equals(GetType(String)) Then
                            .WriteAttributeString("value", ctrol.Text)
                        ElseIf tp.Equals(GetType(Boolean)) Then
                            ' Writes True for index 0 and False for index 1, matching how the
                            ' ComboBox was filled.
                            .WriteAttributeString("value", (DirectCast(ctrol, ComboBox).SelectedIndex = 0))
                        ElseIf tp.Equals(GetType(Integer)) Then
                            If ctrol.GetType.Equals(GetType(NumericUpDown)) Then
                                .WriteAttributeString("value", DirectCast(ctrol, NumericUpDown).Value)
                            Else
                                ' Adds the offset back to the index: index 2 with an offset of 1
                                ' writes 3.
                                .WriteAttributeString("value", DirectCast(ctrol, ComboBox).SelectedIndex + SettingNames.limits.Item(key)(0))
                            End If
                        ElseIf tp.Equals(GetType(Color)) Then
                            ' Stores the color as one signed ARGB integer; opaque red is written
                            ' as -65536.
                            .WriteAttributeString("value", ctrol.BackColor.ToArgb())
                        ElseIf tp.Equals(GetType(Font)) Then
                            Dim fc As New FontConverter
                            ' Writes the font as converter text, the same form that
                            ' StandardButton_Click parses.
                            .WriteAttributeString("value", fc.ConvertToString(ctrol.Font))
                        End If
                        .WriteEndElement()
                    End If
                Next
                .WriteEndElement()
                .Close()
            End With
            End Using
            ' Reached only after the writer has been closed without an error.
            MsgBox("Speichern erfolgreich! Speicherort: " & datei, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Fehler! Einstellungen konnten nicht gespeichert werden: " & ex.Message & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Fehler")
        End Try
    End Sub

    Private Sub chk_autoload_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_autoload.CheckedChanged
        ' deleteFileAfter is offered only together with autoLoad, and turning autoLoad off also
        ' clears it.
        chk_deleteFileAfter.Enabled = chk_autoload.Checked
        If Not chk_autoload.Checked Then
            chk_deleteFileAfter.Checked = False
        End If
    End Sub

    Private Sub txt_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_file.Click
        ' Does nothing while the form's background is light gray.
        If Me.BackColor = Color.LightGray Then Exit Sub
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            loadSettings(ofd.FileName)
        End If
    End Sub

    Sub loadSettings(ByVal datei As String)
        Try
            btn_import.Enabled = False
            lbl_wait.Visible = True
            ' Refresh paints the wait label right away, before the file read blocks the UI thread.
            lbl_wait.Refresh()
            txt_file.BackColor = Color.LightGray
            ' The whole text is kept for btn_import_Click, so the import uses exactly what was
            ' previewed.
            Me.xmlinhalt = File.ReadAllText(datei)
            txt_file.Text = datei
            ' Removes the labels of any earlier preview.
            pnl_1.Controls.Clear()
            pnl_desc.Visible = False
            'Label mit den zu importierenden Daten füllen
            Dim y As Integer = 2
            ' Parses the stored text instead of reading the file a second time.
            Dim r As XmlTextReader = New XmlTextReader(New StringReader(Me.xmlinhalt))
            With r
                ' With no resolver, external resources referenced by the document are not fetched.
                .XmlResolver = Nothing
                While .Read
                    ' Only elements named "Setting" whose name attribute is a known key are shown;
                    ' all other nodes are skipped.
                    If .NodeType = XmlNodeType.Element AndAlso .Name = "Setting" AndAlso SettingNames.nm.ContainsKey(.Item("name")) Then
                        Dim lbl As New Label
                        lbl.Name = "lbl_" & .Item("name")
                        lbl.AutoSize = True
                        ' Shows the label followed by the raw value text from the file, for
                        ' example a color as its ARGB integer.
                        lbl.Text = SettingNames.nm.Item(.Item("name"))(0) & ": " & .Item("value")
                        lbl.Location = New System.Drawing.Point(6, y)
                        y += 18
                        pnl_1.Controls.Add(lbl)
                        tt.SetToolTip(lbl, SettingNames.nm.Item(.Item("name"))(1))
                    End If
                End While
                .Close()
            End With
            ' Reached only on success; after an error, txt_file stays gray and the import button
            ' stays disabled.
            txt_file.BackColor = Color.White
            btn_import.Enabled = True
        Catch ex As Exception
            MsgBox("Fehler! Einstellungen konnten nicht geladen werden: " & ex.Message & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Critical, "Fehler")
        End Try
        ' Runs on success and on error, so the wait label never stays visible.
        lbl_wait.Visible = False
    End Sub

    Private Sub btn_import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_import.Click
        btn_import.Enabled = False
        lbl_wait.Visible = True
        lbl_wait.Refresh()
        txt_file.BackColor = Color.LightGray
        ' Passes the text stored by the last successful loadSettings call, together with the
        ' argument True.
        SettingNames.importSettings(Me.xmlinhalt, True)
        txt_file.BackColor = Color.White
        lbl_wait.Visible = False
        ' The panel that loadSettings hid becomes visible again once the import call returns.
        pnl_desc.Visible = True
    End Sub
End Class
