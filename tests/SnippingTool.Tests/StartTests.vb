Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Snipping_Tool
Imports Snipping_Tool.My

''' <summary>The start (splash steps, toolbar), a second start's arguments, the settings import, the options and the menus.</summary>
<Collection("UI")>
Public Class StartTests
    Implements IDisposable

    ReadOnly keep As New Dictionary(Of String, Object)

    Sub New()
        For Each p As Configuration.SettingsProperty In S.Properties
            keep(p.Name) = S(p.Name)
        Next
        setSettingNames()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.auswählen.schließen = True
        ' The splash's step timer runs as soon as the form exists, shown or not.
        F.start.Dispose()
        For Each fo In Windows.Forms.Application.OpenForms.Cast(Of Form)().ToArray()
            fo.Close()
        Next
        For Each k In keep
            S(k.Key) = k.Value
        Next
        S.Save()
    End Sub

    <Fact>
    Sub SplashSwitchedOfflineRunsItsStepsWithoutGoingOnlineAndShowsTheToolbar()
        S.online = True : S.showrect = True : S.printbutton = 1
        ' The user clicks the online icon at once: the help and version steps stay offline.
        Dim boxes = Pump(Sub()
                             F.start.Show()
                             GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.start.pb_online, {EventArgs.Empty})
                         End Sub, done:=Function() F.auswählen.Visible AndAlso F.rechteck.Visible)
        Assert.Empty(boxes)
        Assert.True(F.auswählen.Visible)
        Assert.True(F.auswählen.auswählenni.Visible)
        Assert.True(F.rechteck.Visible)
        Assert.Null(F.auswählen.up)
        Assert.True(F.auswählen.screensize.Width >= Screen.PrimaryScreen.Bounds.Width)
    End Sub

    <Theory>
    <InlineData("x/h", False, "")>
    <InlineData("h -f", True, "freihand")>
    <InlineData("/r f h", True, "rechteck")>
    <InlineData(" h", False, "")>
    Sub SecondStartPassesItsArguments(args As String, toolbar As Boolean, capture As String)
        F.start.TimerShowStart.Enabled = False : F.start.canshowstart = True
        F.auswählen.screensize = Screen.PrimaryScreen.Bounds.Size : F.auswählen.openrect = False
        Dim e As New StartupNextInstanceEventArgs(New ReadOnlyCollection(Of String)(args.Split(" "c)), True)
        Dim boxes = Pump(Sub()
                             F.auswählen.Show()
                             GetType(MyApplication).GetMethod("MyApplication_StartupNextInstance", BindingFlags.NonPublic Or BindingFlags.Instance).
                                 Invoke(MyProject.Application, {Nothing, e})
                         End Sub)
        Assert.Empty(boxes)
        Assert.Equal(toolbar, F.auswählen.Visible)
        Assert.Equal(capture = "rechteck", F.rechteck.Visible)
        If capture = "freihand" Then Assert.True(F.freihand.Visible)
    End Sub

    Shared Function Shown(v As Object) As String
        If TypeOf v Is Color Then Return CType(v, Color).ToArgb().ToString()
        If TypeOf v Is Font Then Return CType(v, Font).SizeInPoints.ToString()
        Return v.ToString()
    End Function

    ''' <summary>expected Nothing: the value is refused and the setting keeps its old value.</summary>
    <Theory>
    <InlineData("penthi", "200", "200")>
    <InlineData("penthi", "201", Nothing)>
    <InlineData("fileformat", "5", "5")>
    <InlineData("fileformat", "0", Nothing)>
    <InlineData("pencol", "Lime", "-16711936")>
    <InlineData("pencol", "128,255,0,0", "-2130771968")>
    <InlineData("pencol", "blau", Nothing)>
    <InlineData("txtfont", "Arial, 12pt", "12")>
    <InlineData("txtfont", "Arial, zwölf", Nothing)>
    <InlineData("isbeta", "True", Nothing)>
    Sub ImportChecksEachValue(name As String, value As String, expected As String)
        Dim v As Object = S(name)
        S(name) = If(TypeOf v Is Color, CObj(Color.Black), If(TypeOf v Is Font, CObj(New Font("Arial", 8)), If(TypeOf v Is Integer, CObj(1), v)))
        Dim before As String = Shown(S(name))
        Assert.Empty(Pump(Sub() importSettings("<STPsettings><Setting name=""" & name & """ value=""" & value & """ /></STPsettings>", False)))
        Assert.Equal(If(expected, before), Shown(S(name)))
    End Sub

    <Fact>
    Sub MalformedImportKeepsWhatWasReadAndReportsTheError()
        S.penthi = 4
        Dim boxes = Pump(Sub() importSettings("<STPsettings><Setting name=""penthi"" value=""9"" /><Setting", False))
        Assert.Equal({"Fehler"}, boxes)
        Assert.Equal(9, S.penthi)
    End Sub

    <Fact>
    Sub ExportedSettingsImportBack()
        Dim file As String = Path.GetTempFileName()
        S.waittime = 321 : S.pencol = Color.Lime : S.txtfont = New Font("Arial", 11)
        Dim boxes = Pump(Sub()
                             F.ImportExport.Show()
                             F.ImportExport.saveSettings(file)
                         End Sub)
        ' Only the success message: no error while the export lists the values (waittime is above 100).
        Assert.Equal(1, boxes.Count)
        S.waittime = 0 : S.pencol = Color.Black : S.txtfont = New Font("Arial", 8)
        Pump(Sub() importSettings(IO.File.ReadAllText(file), False))
        IO.File.Delete(file)
        Assert.Equal(321, S.waittime)
        Assert.Equal(Color.Lime.ToArgb(), S.pencol.ToArgb())
        Assert.Equal(11, S.txtfont.SizeInPoints)
    End Sub

    <Fact>
    Sub FailedExportReleasesTheFile()
        Dim file As String = Path.GetTempFileName()
        Dim boxes = Pump(Sub()
                             F.ImportExport.Show()
                             F.ImportExport.tab_export.Controls.RemoveByKey("ctrl_waittime")
                             F.ImportExport.saveSettings(file)
                         End Sub)
        Assert.Equal({"Fehler"}, boxes)
        IO.File.WriteAllText(file, "")
        IO.File.Delete(file)
    End Sub

    <Fact>
    Sub ImportShowsNoResultForAValueThatIsNoNumber()
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, "<STPsettings><Setting name=""penthi"" value=""dick"" /><Setting name=""waittime"" value=""300"" /></STPsettings>")
        Pump(Sub()
                 F.ImportExport.Show()
                 F.ImportExport.loadSettings(file)
                 F.ImportExport.btn_import.PerformClick()
             End Sub)
        IO.File.Delete(file)
        ' The row is marked red, and no empty result lies over the panel's first row.
        Assert.Equal(Color.FromArgb(180, 255, 200, 200), F.ImportExport.pnl_1.Controls("lbl_penthi").BackColor)
        Assert.False(F.ImportExport.pnl_1.Controls.ContainsKey("add_penthi"))
        Assert.Equal(300, S.waittime)
    End Sub

    <Fact>
    Sub SettingsFileBesideTheProgramIsImportedAtStart()
        Dim file As String = Path.Combine(Path.GetDirectoryName(Windows.Forms.Application.ExecutablePath), "STPsettings.xml")
        S.waittime = 0
        ' Lines ended by LF, as a file written here is.
        IO.File.WriteAllText(file, "<?xml version=""1.0""?>" & vbLf & "<!-- Einstellungen -->" & vbLf & "<STPsettings autoLoad=""True"" deleteFileAfter=""True"">" & vbLf &
                             "  <Setting name=""waittime"" value=""432"" />" & vbLf & "</STPsettings>" & vbLf)
        F.start.TimerShowStart.Enabled = False
        Assert.Empty(Pump(Sub() F.start.searchSettings()))
        Assert.Equal(432, S.waittime)
        Assert.False(IO.File.Exists(file))
        ' A file of fewer than three lines is passed over, and the splash steps go on.
        IO.File.WriteAllText(file, "<STPsettings autoLoad=""True"" />")
        F.start.TimerShowStart.Enabled = True
        F.start.searchSettings()
        IO.File.Delete(file)
        Assert.True(F.start.TimerShowStart.Enabled)
    End Sub

    <Fact>
    Sub OptionsStoreDiscardAndRestoreTheDefaults()
        S.waittime = 250 : S.autofile = "shot_XXX.png" : S.standarddir = "/tmp/std/"
        F.optionen.Show()
        F.optionen.nud_waittime.Value = 500
        ' Unchecked and checked again, the standard folder comes back.
        F.optionen.chk_standarddir.Checked = False
        F.optionen.chk_standarddir.Checked = True
        F.optionen.Button1.PerformClick()
        Assert.Equal(500, S.waittime)
        Assert.Equal("/tmp/std/", S.standarddir)
        ' A file pattern without a folder keeps its name.
        Assert.Equal("shot_XXX.png", S.autofile)
        ' Abbrechen asks whether to discard the changes: Yes keeps the stored values, also the toolbar's offline title.
        S.online = False : F.start.TimerShowStart.Enabled = False : F.start.canshowstart = True
        F.auswählen.Show()
        F.optionen.Show()
        F.optionen.nud_waittime.Value = 700
        F.optionen.btn_online.PerformClick()
        Assert.Equal({"Änderungen verwerfen?"}, Pump(Sub() F.optionen.Button2.PerformClick(), answer:=DialogResult.Yes))
        Assert.Equal(500, S.waittime)
        Assert.Equal("Snipping Tool Plus [Offline-Modus]", F.auswählen.Text)
        Dim lbl As LinkLabel = F.optionen.lbl_standard
        Assert.Equal({"Standard wiederherstellen?"}, Pump(Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).
                                                             Invoke(lbl, {New LinkLabelLinkClickedEventArgs(lbl.Links(0), MouseButtons.Left)}), answer:=DialogResult.Yes))
        Assert.Equal(100, S.waittime)
        Assert.Equal(100, F.optionen.nud_waittime.Value)
        Assert.False(S.firststart)
    End Sub

    <Fact>
    Sub TrayAndToolbarMenusOpenWhatTheyName()
        S.online = False : S.fenster = False : S.waittime = 0 : S.showdt = False : S.autosave = False : S.copyclipboard = False
        F.start.TimerShowStart.Enabled = False : F.start.canshowstart = True
        F.auswählen.screensize = Screen.PrimaryScreen.Bounds.Size : F.auswählen.upperleft = Point.Empty
        ' Tray › Neu › Freihand shows the toolbar and the freehand capture.
        Pump(Sub() F.auswählen.FreihandToolStripMenuItem.PerformClick())
        Assert.True(F.auswählen.Visible)
        Assert.True(F.freihand.Visible)
        F.freihand.Close()
        ' The toolbar's arrow menu relabels the big button, which then takes the full screen.
        F.auswählen.FensterToolStripMenuItem.PerformClick()
        Assert.Equal("Fe&nster  ", F.auswählen.btn_vollbild.Text)
        Assert.True(S.fenster)
        F.auswählen.VollbildToolStripMenuItem.PerformClick()
        Assert.Equal("Vollbild", F.auswählen.GanzerBildschirmToolStripMenuItem.Text)
        Pump(Sub() F.auswählen.btn_help.PerformClick())
        Assert.True(F.About.Visible)
        Pump(Sub() F.auswählen.btn_vollbild.PerformClick())
        Assert.Equal(Screen.PrimaryScreen.Bounds.Size, F.snipptool.pb_1.Image.Size)
    End Sub

    <Fact>
    Sub FirstStartClosesOnlyAfterItsCountdown()
        Dim fs = F.FirstStart
        Pump(Sub() fs.Show())
        Assert.False(fs.btn_close.Enabled)
        fs.Close()
        Assert.True(fs.Visible)
        Pump(done:=Function() fs.btn_close.Enabled)
        fs.btn_close.PerformClick()
        Assert.False(fs.Visible)
    End Sub

    <Theory>
    <InlineData("abc", 3)>
    <InlineData("Größe", 7)>
    Sub CompressPrefixesTheUtf8LengthToGzipData(text As String, length As Integer)
        Dim b As Byte() = Convert.FromBase64String(MyProject.Application.Compress(text))
        Assert.Equal(length, BitConverter.ToInt32(b, 0))
        Assert.Equal({&H1F, &H8B}, b.Skip(4).Take(2).Select(Function(x) CInt(x)))
    End Sub
End Class
