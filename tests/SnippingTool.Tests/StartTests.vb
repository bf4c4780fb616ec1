Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Snipping_Tool
Imports Snipping_Tool.My

''' <summary>The start (splash steps, toolbar), a second start's arguments, and the settings import.</summary>
<Collection("UI")>
Public Class StartTests
    Implements IDisposable

    Shared ReadOnly S As MySettings = MySettings.Default
    Shared ReadOnly F As MyProject.MyForms = MyProject.Forms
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

    ''' <summary>Runs act, then handles messages until done() or 15 s; closes each message box shown meanwhile
    ''' (a test never hangs on one) and returns their titles.</summary>
    Shared Function Pump(act As Action, Optional done As Func(Of Boolean) = Nothing) As List(Of String)
        Dim titles As New List(Of String)
        Dim t As New Timer With {.Interval = 50, .Enabled = True}
        AddHandler t.Tick, Sub()
                               For Each fo In Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToArray()
                                   titles.Add(fo.Text) : fo.Close()
                               Next
                           End Sub
        act()
        Dim t0 As Integer = Environment.TickCount
        Do Until done Is Nothing OrElse done() OrElse Environment.TickCount - t0 > 15000
            Windows.Forms.Application.DoEvents()
        Loop
        t.Dispose()
        Return titles
    End Function

    <Fact>
    Sub SplashSwitchedOfflineRunsItsStepsWithoutGoingOnlineAndShowsTheToolbar()
        S.online = True : S.showrect = True : S.printbutton = 1
        ' The user clicks the online icon at once: the help and version steps stay offline.
        Dim boxes = Pump(Sub()
                             F.start.Show()
                             GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.start.pb_online, {EventArgs.Empty})
                         End Sub, Function() F.auswählen.Visible AndAlso F.rechteck.Visible)
        Assert.Empty(boxes)
        Assert.True(F.auswählen.Visible)
        Assert.True(F.auswählen.auswählenni.Visible)
        Assert.True(F.rechteck.Visible)
        Assert.Null(F.auswählen.up)
        Assert.True(F.auswählen.screensize.Width >= Screen.PrimaryScreen.Bounds.Width)
        ' The print key hook was set up through the user32/kernel32 stand-in.
        Assert.True(hotkey.KeyHookEnable)
    End Sub

    <Theory>
    <InlineData("x/h", False, "")>
    <InlineData("h -f", True, "freihand")>
    <InlineData("/r f h", True, "rechteck")>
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
    <InlineData("datepos", "5", Nothing)>
    <InlineData("pencol", "Lime", "-16711936")>
    <InlineData("pencol", "128,255,0,0", "-2130771968")>
    <InlineData("pencol", "-16711936", "-16711936")>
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

    <Theory>
    <InlineData("abc", 3)>
    <InlineData("Größe", 7)>
    Sub CompressPrefixesTheUtf8LengthToGzipData(text As String, length As Integer)
        Dim b As Byte() = Convert.FromBase64String(MyProject.Application.Compress(text))
        Assert.Equal(length, BitConverter.ToInt32(b, 0))
        Assert.Equal({&H1F, &H8B}, b.Skip(4).Take(2).Select(Function(x) CInt(x)))
    End Sub
End Class
