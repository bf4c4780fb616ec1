Imports System.Reflection
Imports Snipping_Tool
Imports Snipping_Tool.My

<Collection("UI")>
Public Class CaptureTests
    Implements IDisposable

    Shared ReadOnly S As MySettings = MySettings.Default
    Shared ReadOnly F As MyProject.MyForms = MyProject.Forms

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

    ''' <summary>Handles the form's messages for ms milliseconds.</summary>
    Shared Sub Pump(Optional ms As Integer = 200)
        Dim t As Integer = Environment.TickCount
        Do While Environment.TickCount - t < ms
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>Puts the pointer at (x, y) and raises the mouse event on the form.</summary>
    Shared Sub Mouse(fo As Form, kind As String, x As Integer, y As Integer)
        Cursor.Position = New Point(x, y)
        GetType(Control).GetMethod("OnMouse" & kind, BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(fo, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    Shared Sub Drag(fo As Form, ParamArray p As Point())
        Mouse(fo, "Down", p(0).X, p(0).Y)
        For Each q In p.Skip(1)
            Mouse(fo, "Move", q.X, q.Y)
        Next
        Mouse(fo, "Up", p(p.Length - 1).X, p(p.Length - 1).Y)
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

    <Theory>
    <InlineData(300, 200, 120, 90)>
    <InlineData(120, 90, 300, 200)>
    <InlineData(300, 90, 120, 200)>
    <InlineData(120, 200, 300, 90)>
    Sub AssistantFillsAreaFromDragInAnyDirection(x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        F.erweitert.Show()
        F.erweitert.rb_bereich.Checked = True
        F.erweitert.btn_assistent.PerformClick()
        Pump()
        Drag(F.rechteck, New Point(x1, y1), New Point(x2, y2))
        Pump()
        With F.erweitert
            Assert.Equal({120D, 90D, 180D, 110D}, { .nud_x.Value, .nud_y.Value, .nud_w.Value, .nud_h.Value})
        End With
        Assert.False(F.rechteck.Visible)
    End Sub

    <Theory>
    <InlineData("r")>
    <InlineData("f")>
    <InlineData("s")>
    <InlineData("w")>
    Sub CommandLineStartsCapture(arg As String)
        hotkey.doFunction(arg)
        Pump()
        Select Case arg
            Case "r" : Assert.True(F.rechteck.Visible)
            Case "f" : Assert.True(F.freihand.Visible)
            Case "s" : Assert.Equal(Screen.PrimaryScreen.Bounds.Size, Captured.Size)
            Case "w" : Assert.True(F.fenster.Visible) : Assert.False(F.fenster.Button1.Enabled)
        End Select
    End Sub

    <Fact>
    Sub WindowCaptureTakesTheWindowThatBecomesActive()
        Dim other As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                    .Location = New Point(500, 300), .Size = New Size(240, 160)}
        other.Show()
        F.fenster.Show()
        Pump(700)
        fenster.SetForegroundWindow(other.Handle)
        Pump(500)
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
