Imports System.Reflection
Imports Snipping_Tool

<Collection("UI")>
Public Class CaptureTests
    Implements IDisposable

    Sub New()
        S.waittime = 0 : S.showdt = False : S.copyclipboard = False : S.autosave = False
        S.showmglass = True : S.strgglass = True : S.showsize = 0
        S.fhglatt = True : S.fhrand = 5 : S.fhbackground = Color.White
        F.auswählen.screensize = Screen.PrimaryScreen.Bounds.Size
        F.auswählen.upperleft = Point.Empty
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each fo In Application.OpenForms.Cast(Of Form)().ToArray()
            If fo IsNot F.snipptool Then fo.Close()
        Next
    End Sub

    Shared Function Captured() As Bitmap
        Return DirectCast(F.snipptool.pb_1.Image, Bitmap)
    End Function

    <Fact>
    Sub RectangleDragOpensEditorWithSelection()
        F.rechteck.Show()
        Pump()
        Drag(F.rechteck, New Point(300, 200), New Point(200, 150), New Point(120, 90))
        Pump()
        Assert.True(F.snipptool.Visible)
        Assert.Equal(New Size(180, 110), Captured.Size)
    End Sub

    ''' <summary>The toolbar hides as the drag starts and leaves the screen: a rectangle over its place gives the
    ''' screen as it was before the toolbar showed.</summary>
    <Fact>
    Sub RectangleOverTheToolbarsPlaceGivesTheScreen()
        For Each fo In Application.OpenForms.Cast(Of Form)().ToArray()
            fo.Hide()
        Next
        Dim scr As Size = Screen.PrimaryScreen.Bounds.Size
        Dim before As New Bitmap(scr.Width, scr.Height)
        Pump(Sub() Graphics.FromImage(before).CopyFromScreen(0, 0, 0, 0, scr))
        F.start.TimerShowStart.Enabled = False : F.start.canshowstart = True
        Pump(Sub() F.auswählen.Show())
        Dim r As Rectangle = F.auswählen.Bounds
        Pump(Sub() F.auswählen.btn_rechteck.PerformClick())
        Mouse(F.rechteck, "Down", r.X, r.Y) : Pump()
        Mouse(F.rechteck, "Up", r.Right, r.Bottom) : Pump()
        Dim b As Bitmap = Captured()
        Assert.Equal(r.Size, b.Size)
        Assert.Equal(0, Enumerable.Range(0, r.Width * r.Height).Count(Function(i) b.GetPixel(i Mod r.Width, i \ r.Width) <> before.GetPixel(r.X + i Mod r.Width, r.Y + i \ r.Width)))
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Sub FreehandFillsOutsideOutlineAndAddsRand(glatt As Boolean)
        S.fhglatt = glatt
        F.freihand.Show()
        Pump()
        ' A diamond from x 100 to 200 and y 100 to 180.
        Drag(F.freihand, New Point(150, 100), New Point(175, 120), New Point(200, 140), New Point(175, 160),
             New Point(150, 180), New Point(125, 160), New Point(100, 140), New Point(125, 120), New Point(150, 100))
        Pump()
        Dim b As Bitmap = Captured()
        Assert.Equal(New Size(111, 91), b.Size)
        Assert.Equal(Color.White.ToArgb, b.GetPixel(10, 10).ToArgb)
        Assert.NotEqual(Color.White.ToArgb, b.GetPixel(55, 45).ToArgb)
    End Sub

    <Fact>
    Sub AssistantFillsTheAreaFromADragUpAndLeft()
        F.erweitert.Show()
        F.erweitert.rb_bereich.Checked = True
        F.erweitert.btn_assistent.PerformClick()
        Pump()
        Drag(F.rechteck, New Point(300, 200), New Point(120, 90))
        Pump()
        With F.erweitert
            Assert.Equal({120D, 90D, 180D, 110D}, { .nud_x.Value, .nud_y.Value, .nud_w.Value, .nud_h.Value})
        End With
        Assert.False(F.rechteck.Visible)
    End Sub

    <Fact>
    Sub WindowCaptureTakesTheWindowThatBecomesActive()
        Dim other As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                    .Location = New Point(500, 300), .Size = New Size(240, 160)}
        other.Show()
        F.fenster.Show()
        Pump(ms:=700)
        fenster.SetForegroundWindow(other.Handle)
        Pump(ms:=500)
        Assert.False(F.fenster.Visible)
        Assert.Equal(New Size(240, 160), Captured.Size)
        other.Close()
    End Sub

    <Theory>
    <InlineData(False, "rechteck")>
    <InlineData(True, "freihand")>
    Sub PrintKeyRunsTheChosenCapture(shift As Boolean, name As String)
        S.printbutton = 3 : S.sprintbutton = 4
        Dim proc As MethodInfo = GetType(hotkey).GetMethod("KeyboardHookProc", BindingFlags.NonPublic Or BindingFlags.Static)
        If shift Then proc.Invoke(Nothing, {0, New IntPtr(&H100), New hotkey.KBDLLHOOKSTRUCT(Keys.LShiftKey, 0, 0, 0, 0)})
        proc.Invoke(Nothing, {0, New IntPtr(&H101), New hotkey.KBDLLHOOKSTRUCT(Keys.Snapshot, 0, 0, 0, 0)})
        proc.Invoke(Nothing, {0, New IntPtr(&H101), New hotkey.KBDLLHOOKSTRUCT(Keys.LShiftKey, 0, 0, 0, 0)})
        Pump()
        Assert.Equal(name, Application.OpenForms.Cast(Of Form).Single(Function(fo) fo.Visible And (fo.Name = "rechteck" Or fo.Name = "freihand")).Name)
    End Sub
End Class
