Imports System.Reflection
Imports Snipping_Tool.My

''' <summary>What the UI tests share: the settings, the program's forms, mouse events, message handling and the editor.</summary>
Module Helpers
    Public ReadOnly S As MySettings = MySettings.Default
    Public ReadOnly F As MyProject.MyForms = MyProject.Forms

    ''' <summary>Runs act, then handles messages for ms milliseconds, or until done() (15 s at most); answers each message
    ''' box shown meanwhile with answer, or closes it (a test never hangs on one), and returns their titles.</summary>
    Function Pump(Optional act As Action = Nothing, Optional done As Func(Of Boolean) = Nothing, Optional ms As Integer = 200,
                  Optional answer As DialogResult = DialogResult.None) As List(Of String)
        Dim titles As New List(Of String)
        Dim t As New Timer With {.Interval = 50, .Enabled = True}
        AddHandler t.Tick, Sub()
                               For Each fo In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToArray()
                                   titles.Add(fo.Text)
                                   If answer = DialogResult.None Then fo.Close() Else fo.DialogResult = answer
                               Next
                           End Sub
        If act IsNot Nothing Then act()
        If done IsNot Nothing Then ms = 15000
        Dim t0 As Integer = Environment.TickCount
        Do Until (done IsNot Nothing AndAlso done()) OrElse Environment.TickCount - t0 > ms
            Application.DoEvents()
        Loop
        t.Dispose()
        Return titles
    End Function

    ''' <summary>Raises the mouse event kind (Down, Move, Up) at (x, y) on c; on a form (the capture overlays, which read
    ''' the pointer) the pointer is put there too.</summary>
    Sub Mouse(c As Control, kind As String, x As Integer, y As Integer, Optional b As MouseButtons = MouseButtons.Left)
        If TypeOf c Is Form Then Cursor.Position = New Point(x, y)
        GetType(Control).GetMethod("OnMouse" & kind, BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(c, {New MouseEventArgs(b, 1, x, y, 0)})
    End Sub

    ''' <summary>The mouse event on the editor's picture.</summary>
    Sub Mouse(kind As String, x As Integer, y As Integer, Optional b As MouseButtons = MouseButtons.Left)
        Mouse(F.snipptool.pb_1, kind, x, y, b)
    End Sub

    ''' <summary>Press at the first point, move through the others, release at the last.</summary>
    Sub Drag(c As Control, ParamArray p As Point())
        Mouse(c, "Down", p(0).X, p(0).Y)
        For Each q In p.Skip(1)
            Mouse(c, "Move", q.X, q.Y)
        Next
        Mouse(c, "Up", p(p.Length - 1).X, p(p.Length - 1).Y)
    End Sub

    Sub Drag(ParamArray p As Point())
        Drag(F.snipptool.pb_1, p)
    End Sub

    ''' <summary>The colour (ARGB) of the editor's image at (x, y).</summary>
    Function Px(x As Integer, y As Integer) As Integer
        Return DirectCast(F.snipptool.pb_1.Image, Bitmap).GetPixel(x, y).ToArgb()
    End Function

    ''' <summary>The editor on a w x h image, white or filled by fill(x, y), in edit mode with an opaque red 4 px pen;
    ''' nothing is saved, copied or dated.</summary>
    Function Editor(Optional w As Integer = 200, Optional h As Integer = 100, Optional fill As Func(Of Integer, Integer, Color) = Nothing) As snipptool
        S.pencol = Color.Red : S.transp = 0 : S.penthi = 4 : S.prevmode = 0 : S.malglatt = 40
        S.copyclipboard = False : S.autosave = False : S.notask = False : S.showdt = False
        S.zoomsmall = False : S.viewmode = 0 : S.onescreen = False
        Dim b As New Bitmap(w, h)
        Graphics.FromImage(b).Clear(Color.White)
        For x = 0 To If(fill Is Nothing, -1, w - 1)
            For y = 0 To h - 1
                b.SetPixel(x, y, fill(x, y))
            Next
        Next
        ' The editor sizes its window to the screen that the start would have measured.
        F.auswählen.screensize = Screen.PrimaryScreen.Bounds.Size
        Dim st As snipptool = F.snipptool
        st.scrn = Screen.PrimaryScreen.Bounds
        st.newImage(b)
        st.chk_edit.Checked = True
        st.rb_pen.Checked = True
        st.hand = False : st.line = False : st.txt = False : st.border = False
        Return st
    End Function
End Module
