''' <summary>
''' Holds German display names and descriptions for the application's settings, plus the allowed
''' ranges or index-name lists of some of them, and imports setting values from XML text into
''' My.Settings. setSettingNames fills the two shared dictionaries once and must run before
''' importSettings, which only accepts names already present in nm. Each imported value is converted
''' according to the type of the matching settings property; Integer values are checked against
''' limits when an entry exists. When the import is visible, each result is also shown in
''' ImportExport.pnl_1 beside the existing label named lbl_ plus the setting name, and that label is
''' tinted green or red. All accepted values are saved together once reading ends.
''' </summary>
Module SettingNames
    ''' <summary>
    ''' Keys are the exact My.Settings property names, and importSettings uses this dictionary as
    ''' the list of names it will accept, so a setting missing here is never imported.
    ''' </summary>
    Public nm As New Generic.Dictionary(Of String, String())
    'Name, Name and description in german
    Public limits As New Generic.Dictionary(Of String, Object())
    'Name, minimum/index, maximum/indexname, ...

    Public Sub setSettingNames()
        ' Returns early once either dictionary has entries, because Dictionary.Add throws on a
        ' duplicate key and a second call would otherwise fail on the first entry.
        If nm.Count > 0 Or limits.Count > 0 Then Exit Sub
        With nm
            .Add("pencol", {"Stiftfarbe", "Farbe des Zeichenstiftes"})
            .Add("penthi", {"Stiftdicke", "Legt die Stiftdicke fest"})
            .Add("transp", {"Stifttransparenz", "Transparenz des Stiftes"})
            .Add("txtfont", {"Textschriftart", "Die Schriftart des Textes (Malfunktion)"})
            .Add("txtcol", {"Textfarbe", "Textfarbe in der Malfunktion"})
            .Add("copyclipboard", {"Autom. in Zwischenablage", "Die Funktion, Bilder automatisch in die Zwischenablage zu kopieren"})
            .Add("waittime", {"Verzögerung", "Verzögerung, bevor das Bildschirmfoto erstellt wird"})
            .Add("showerror", {"Fehler anzeigen: Hilfedatei", "Bestimmt ob eine Fehlermeldung angezeigt werden soll, wenn der Download der Hilfedatei fehlschlägt"})
            .Add("fhvorschau", {"Freihand-Vorschau", "Bestimmt, ob der ausgewählte Bereich bei Freihand-Auswahlen hervorgehoben werden soll"})
            .Add("fhglatt", {"Freihand-Glättung", "Glättung bei Freihand-Ausschnitten (minimaler Effekt)"})
            .Add("nomsgver", {"Keine Meldung bei neuer Version", "Format: x.x.x.x, bei dieser Version wird keine Meldung angezeigt"})
            .Add("fileformat", {"Bevorzugtes Dateiformat", "Vorausgewähltes Dateiformat"})
            .Add("versionerror", {"Fehler: Versionsupdate", "Soll eine Fehlermeldug erscheinen, wenn das Versionsupdate fehlschlägt?"})
            .Add("malglatt", {"Glättungsgrad", "Bestimmt, wie stark die Glättung beim malen ist"})
            .Add("autosave", {"Automatisches speichern", "Bild direkt beim erstellen speichern"})
            .Add("notask", {"Nicht nach Speicherort fragen", "Beim Klick auf Speichern nicht nach Speicherort fragen"})
            .Add("autofile", {"Speicherort beim autom. speichern", "Speicherort für ""Automatisches speichern"" und ""Nicht nach Speicherort fragen"". XXX steht für die Bildnummer und muss vorkommen."})
            .Add("showdt", {"Datum anzeigen", "Datum und Uhrzeit auf dem Bild anzeigen"})
            .Add("rubberquality", {"Radierqualität", "Qualität beim Radieren"})
            .Add("online", {"Onlinemodus", "Bestimmt, ob Snipping Tool Plus im Online- oder Offlinemodus starten soll"})
            .Add("datecol1", {"Datumshintegrundfarbe", "Hintergrundfarbe beim Datum"})
            .Add("datecol2", {"Datumsschriftfarbe", "Schriftfarbe beim Datum"})
            .Add("datetransp", {"Datumstransparenz", "Transparenzwert des Datums"})
            .Add("datepos", {"Datumsposition", "Position des Datums"})
            .Add("dateformat", {"Datumsformat", "Datum und Uhrzeit-Format"})
            .Add("viewmode", {"Anzeigemodus ""Bild bearbeiten""", "In einer Zeile oder mit Umschalt-Button"})
            .Add("emailformat", {"Dateiformt bei E-Mails", "Das ausgewählte Bild-Dateiformat beim verschicken als E-Mail"})
            .Add("printbutton", {"Bei Druck-Taste", "Bestimmt, ob (und wie) die ""Druck-Taste"" mit dem Snipping Tool Plus belegt werden soll"})
            .Add("sprintbutton", {"Bei Umschalt + Druck-Taste", "Bestimmt, ob (und wie) die Tastenkombination ""Umschalt + Druck-Taste"" mit dem Snipping Tool Plus belegt werden soll"})
            .Add("onescreen", {"Bearbeiten-Fenster auf 1 Bildschirm", "Das Bearbeiten-Fenster wird nur auf dem Hauptbildschirm angezeigt"})
            .Add("zoomsmall", {"Bild verkleinert anzeigen", "Wenn Bild zu groß, verkleinert anzeigen"})
            .Add("prevmode", {"Vorschaumodus", "Vorschaumodus bei Freihand-Zeichnungen"})
            .Add("rubber2ndclick", {"Radiergummi-Einst. beim 2. Klick", "Die Radiergummi-Einstellungen erst beim zweiten Klick öffnen"})
            .Add("rubberthi", {"Radiergummigröße", "Legt die Größe des Radiergummis fest"})
            .Add("standardrubberq", {"Standard-Radierqualität", "Index, wird benötigt um die empfohlene Radierqualität zu errechnen"})
            .Add("standarddir", {"Standardspeicherort", "Dieser Speicherort ist im Speichern-Dialog vorausgewählt"})
            .Add("showmglass", {"Bildschirmlupe anzeigen", "Bestimmt, ob die Bildschirmlupe bei rechteckigen Ausschnitten angezeigt werden soll"})
            .Add("strgglass", {"Bildschirmlupe - Strg-Taste", "Bildschirmlupe wird beim drücken der Strg-Taste ein-/ausgeblendet"})
            .Add("fhrand", {"Freihand-Randbreite", "Gibt an, wie viel weißer Rand um den Randausschnitt sein soll"})
            .Add("fhshowrand", {"Freihand-Rand anzeigen", "Gibt an, ob der rechteckige Ausschnitbereich durch einen Rahmen dargestellt werden soll"})
            .Add("showsize", {"Ausschnittsgröße anzeigen", "Bestimmt, wie die Größe eines rechteckigen Ausschnitts beim Ausschneiden angezeigt werden soll."})
            .Add("fhbackground", {"Freihand Hintergrundfarbe", "Gibt die Farbe des Hintergrundes bei einer Freihandauswahl an (der Bereich außerhalb der Auswahl)"})
            .Add("JPEGquality", {"Bildqualität (JPEG)", "Gibt die eingestellte Bildqualität für Bilder im JPEG-Format an (in %)"})
        End With
        ' An entry whose element 1 is a number is an inclusive minimum/maximum pair; an entry
        ' whose element 1 is a String is an index list, where element 0 is the index of the first
        ' name and the following elements name consecutive indexes.
        With limits
            .Add("penthi", {1, 200})
            .Add("transp", {0, 100})
            .Add("waittime", {0, 1000})
            .Add("fileformat", {1, "BMP", "JPG", "TIFF", "PNG", "GIF"})
            .Add("malglatt", {0, 100})
            .Add("rubberquality", {1, "Exzellent", "Sehr Gut", "Gut", "Mittel", "Ausreichend", "Schlecht", "Sehr Schlecht"})
            .Add("datetransp", {0, 100})
            .Add("datepos", {0, "oben links", "oben rechts", "unten links", "unten rechts", "variabel"})
            .Add("dateformat", {0, "Datum (lang)", "Datum (kurz)", "Datum (lang) - Uhrzeit", "Datum (kurz) - Uhrzeit", "1. Januar 2001", "1. Jan. 2001"})
            .Add("viewmode", {0, "getrennt", "wenn Fenster zu klein getrennt", "in einer Zeile"})
            .Add("emailformat", {0, "PNG", "JPG", "GIF", "BMP", "TIF"})
            .Add("printbutton", {0, "Nichts", "ganzer Bildschirm", "aktuelles Fenster", "Rechteck-Ausschnitt", "Freihand-Ausschnitt"})
            .Add("sprintbutton", {0, "Nichts", "ganzer Bildschirm", "aktuelles Fenster", "Rechteck-Ausschnitt", "Freihand-Ausschnitt"})
            .Add("prevmode", {0, "Ungeglättet", "Geglättet", "Geschlossen"})
            .Add("rubberthi", {2, 250})
            .Add("standardrubberq", {1, "Exzellent (Standard)", "Sehr Gut", "Gut", "Mittel", "Ausreichend", "Schlecht", "Sehr Schlecht"})
            .Add("fhrand", {0, 30})
            .Add("showsize", {0, "In Pixeln", "In Zenimetern", "Gar nicht"})
            .Add("JPEGquality", {0, 100})
        End With
    End Sub
    ''' <summary>
    ''' Walks every XML node; for each Setting element, reads its name and value attributes,
    ''' converts the value to the setting's type, and stores it. When visible is True it adds an
    ''' add_ control per setting to ImportExport.pnl_1 to show the result. The s flag records
    ''' whether the current setting was accepted.
    ''' </summary>
    Public Sub importSettings(ByVal xmlcont As String, ByVal visible As Boolean)
        Dim curname As String = ""
        Dim s As Boolean = True
        Try
            Dim xmlr As New Xml.XmlTextReader(New IO.StringReader(xmlcont))
            With xmlr
                ' With no resolver, external resources referenced by the imported text are not
                ' fetched while reading.
                .XmlResolver = Nothing
                While (.Read)
                    Try
                        ' Reset for every node so an earlier element's failure or name cannot tint
                        ' or be blamed on the current one.
                        s = True
                        curname = ""
                        If .NodeType = Xml.XmlNodeType.Element Then
                            If .Name = "Setting" Then
                                ' If the name attribute is missing, this yields Nothing and
                                ' ContainsKey throws; the inner Catch absorbs that, and because VB
                                ' treats Nothing as equal to "", no label is tinted.
                                curname = .Item("name")
                                If nm.ContainsKey(curname) Then
                                    Dim prop As Configuration.SettingsProperty = My.Settings.Properties(curname)
                                    Dim proptyp As Type = prop.PropertyType
                                    ' Starts as an unplaced Label so the layout code below always
                                    ' has an object when visible is False; when visible, it is
                                    ' replaced by the panel's existing label for this setting.
                                    Dim lbl_setting As New Label
                                    If visible Then lbl_setting = ImportExport.pnl_1.Controls.Item("lbl_" & curname)
                                    If proptyp.Equals(GetType(String)) Then
                                        My.Settings.Item(curname) = .Item("value")
                                        If visible Then
                                            Dim lbl As New Label
                                            lbl.Name = "add_" & curname
                                            lbl.Text = .Item("value")
                                            ImportExport.pnl_1.Controls.Add(lbl)
                                        End If
                                    ElseIf proptyp.Equals(GetType(Boolean)) Then
                                        ' Any text not equal to "True" is stored as False, so a
                                        ' Boolean value is never reported as rejected.
                                        My.Settings.Item(curname) = (.Item("value") = "True")
                                        If visible Then
                                            Dim lbl As New Label
                                            lbl.Name = "add_" & curname
                                            ' Assigning the Boolean to Text shows it as True or
                                            ' False.
                                            lbl.Text = (.Item("value") = "True")
                                            ImportExport.pnl_1.Controls.Add(lbl)
                                        End If
                                    ElseIf proptyp.Equals(GetType(Integer)) Then
                                        ' The value is converted before the result label is added, so
                                        ' a value that is no number adds no label. The label's text is
                                        ' filled in later.
                                        Dim tmp As Integer = .Item("value")
                                        ' Created even when hidden, so the later Text assignments
                                        ' need no visibility checks; it is only added to the panel
                                        ' when visible.
                                        Dim lbl As New Label
                                        If visible Then
                                            lbl.Name = "add_" & curname
                                            ImportExport.pnl_1.Controls.Add(lbl)
                                        End If
                                        ' Index-list example: fileformat is {1, "BMP", "JPG",
                                        ' "TIFF", "PNG", "GIF"} with Length 6, so accepted values
                                        ' are 1 through (6 - 2) + 1 = 5. For datepos, which starts
                                        ' at 0 with five names, the accepted values are 0 through
                                        ' 4.
                                        If limits.ContainsKey(curname) Then
                                            'is it number or string?
                                            If limits(curname)(1).GetType().Equals(GetType(String)) Then
                                                'String
                                                If tmp >= limits(curname)(0) And tmp <= (limits(curname).Length - 2) + limits(curname)(0) Then
                                                    ' Only in-range values are written; a rejected value
                                                    ' leaves the current setting unchanged.
                                                    My.Settings.Item(curname) = tmp
                                                    ' Converts the value to its name: element (tmp + 1)
                                                    ' - start. For fileformat, 1 gives element 1, "BMP";
                                                    ' for datepos, 0 gives element 1, "oben links".
                                                    If visible Then lbl.Text = limits(curname)((tmp + 1) - limits(curname)(0))
                                                Else
                                                    ' Marks the setting as failed, so the layout step
                                                    ' colours the result dark red and the setting label
                                                    ' red.
                                                    s = False
                                                    If visible Then lbl.Text = "außerhalb der Index-Begrenzungen"
                                                End If
                                            Else
                                                'Number
                                                If tmp >= limits(curname)(0) And tmp <= limits(curname)(1) Then
                                                    ' Both bounds are inclusive; for penthi {1, 200}, 1
                                                    ' and 200 are stored, while 0 or 201 are rejected.
                                                    My.Settings.Item(curname) = tmp
                                                    If visible Then lbl.Text = tmp
                                                Else
                                                    s = False
                                                    If visible Then lbl.Text = "außerhalb der Begrenzungen"
                                                End If
                                            End If

                                        Else
                                            ' An Integer setting without a limits entry is stored
                                            ' without a range check, and its result label stays
                                            ' empty.
                                            My.Settings.Item(curname) = .Item("value")
                                        End If
                                    ElseIf proptyp.Equals(GetType(Color)) Then
                                        'System.Drawing.Color
                                        Dim tmp As Color
                                        ' Tries the ColorConverter text form first, such as a
                                        ' colour name, and falls back to comma-separated numbers
                                        ' only if that throws.
                                        Dim tmpconv As New ColorConverter
                                        Try
                                            tmp = tmpconv.ConvertFromString(.Item("value"))
                                        Catch
                                            Try
                                                ' With exactly three parts, the numbers are read as
                                                ' red, green and blue, and the colour is opaque.
                                                ' Otherwise the first four parts are alpha, red,
                                                ' green and blue: "128,255,0,0" is half-transparent
                                                ' red. Fewer than three parts, non-numbers or
                                                ' components outside 0 to 255 throw into the Catch
                                                ' below.
                                                Dim farbstring() As String = (.Item("value")).Split(CChar(","))
                                                If farbstring.Length = 3 Then
                                                    tmp = Color.FromArgb(CInt(farbstring(0)), CInt(farbstring(1)), CInt(farbstring(2)))
                                                Else
                                                    tmp = Color.FromArgb(CInt(farbstring(0)), CInt(farbstring(1)), CInt(farbstring(2)), CInt(farbstring(3)))
                                                End If
                                            Catch
                                                s = False
                                                If visible Then
                                                    Dim lbl As New Label
                                                    lbl.Name = "add_" & curname
                                                    lbl.Text = "Die Zeichenfolge stellt keine Farbe dar"
                                                    ImportExport.pnl_1.Controls.Add(lbl)
                                                End If
                                            End Try
                                        End Try
                                        ' s is still True here only if one of the two parses
                                        ' produced a colour, so a failed colour is never stored.
                                        If s Then
                                            My.Settings.Item(curname) = tmp
                                            If visible Then
                                                ' The result is shown as a bordered swatch filled
                                                ' with the imported colour instead of as text.
                                                Dim pnl As New Panel
                                                pnl.Name = "add_" & curname
                                                pnl.BackColor = tmp
                                                pnl.BorderStyle = BorderStyle.FixedSingle
                                                ImportExport.pnl_1.Controls.Add(pnl)
                                            End If
                                        End If

                                    ElseIf proptyp.Equals(GetType(System.Drawing.Font)) Then
                                        Try
                                            ' The value must be in the text form FontConverter
                                            ' parses; any parse failure goes to the Catch, and the
                                            ' setting keeps its old font.
                                            Dim tmpconv As New FontConverter
                                            Dim tmp As Font = tmpconv.ConvertFromString(.Item("value"))
                                            My.Settings.Item(curname) = tmp
                                            If visible Then 'Label mit dem Schriftbild
                                                Dim lbl As New Label
                                                lbl.Name = "add_" & curname
                                                lbl.Text = "Mustertext"
                                                lbl.Font = tmp
                                                ImportExport.pnl_1.Controls.Add(lbl)
                                            End If
                                        Catch
                                            s = False
                                            If visible Then
                                                Dim lbl As New Label
                                                lbl.Name = "add_" & curname
                                                lbl.Text = "Die Zeichenfolge stellt kein Font dar"
                                                ImportExport.pnl_1.Controls.Add(lbl)
                                            End If
                                        End Try
                                    End If
                                    ' Places the result control 4 px to the right of the setting
                                    ' label and 1 px higher, 2 px taller, and as wide as the panel
                                    ' minus the label width minus 50. Example: a label at (10, 40)
                                    ' that is 120 x 20 in a 400-wide panel gives (134, 39) and 230
                                    ' x 22.
                                    If visible Then
                                        ' Checked because a setting whose type is not String,
                                        ' Boolean, Integer, Color or Font adds no add_ control.
                                        If ImportExport.pnl_1.Controls.ContainsKey("add_" & curname) Then
                                            Dim addctrl As Control = ImportExport.pnl_1.Controls.Item("add_" & curname)
                                            With addctrl
                                                .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                                                .Location = New Point(lbl_setting.Location.X + lbl_setting.Width + 4, lbl_setting.Location.Y - 1)
                                                .Size = New Size(ImportExport.pnl_1.Width - lbl_setting.Width - 50, lbl_setting.Height + 2)
                                                ' Failed entries keep their explanatory text but
                                                ' show it in dark red.
                                                If Not s Then .ForeColor = Color.DarkRed
                                                If .GetType.Equals(GetType(Label)) Then CType(addctrl, Label).BorderStyle = BorderStyle.FixedSingle
                                            End With
                                        End If
                                        ' Partly transparent green (alpha 180) marks an accepted
                                        ' setting; pink-red marks a rejected one.
                                        lbl_setting.BackColor = IIf(s, Color.FromArgb(180, 200, 255, 200), Color.FromArgb(180, 255, 200, 200))
                                    End If
                                End If
                            End If
                        End If
                    Catch
                        ' Any exception while handling one node, such as a non-numeric Integer
                        ' value, tints that setting's label red and continues with the next node.
                        ' The value may already have been stored if the exception came from the
                        ' display code that runs after storing.
                        If visible And (Not curname = "") Then ImportExport.pnl_1.Controls.Item("lbl_" & curname).BackColor = Color.FromArgb(180, 255, 200, 200)
                    End Try
                End While
                ' A malformed document makes Read throw outside the inner Try, so control jumps to
                ' the outer Catch; values stored before that point stay in memory but are not
                ' saved.
                .Close()
            End With
            ' Saves every value accepted during the loop at once, including values from settings
            ' whose display later failed.
            My.Settings.Save()
        Catch ex As Exception
            ' Shows both the short message and the full exception text with its stack trace.
            MsgBox("Fehler! Einstellungen konnten nicht übernommen werden: " & ex.Message & System.Environment.NewLine & System.Environment.NewLine & ex.ToString, MsgBoxStyle.Critical, "Fehler")
        End Try
    End Sub
End Module
