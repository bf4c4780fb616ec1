Imports System.Reflection
Imports Snipping_Tool.My

<Collection("UI")>
Public Class EditorTests
    Implements IDisposable

    Shared ReadOnly S As MySettings = MySettings.Default
    Shared ReadOnly Red As Integer = Color.Red.ToArgb()
    Shared ReadOnly White As Integer = Color.White.ToArgb()
    ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "edt" & Guid.NewGuid().ToString("N"))

    ''' <summary>The editor on a white w x h image, in edit mode, with an opaque red 4 px pen.</summary>
    Function Editor(Optional w As Integer = 200, Optional h As Integer = 100) As snipptool
        Directory.CreateDirectory(dir)
        S.pencol = Color.Red : S.transp = 0 : S.penthi = 4 : S.prevmode = 0 : S.malglatt = 40
        S.copyclipboard = False : S.autosave = False : S.notask = False : S.showdt = False
        S.zoomsmall = False : S.viewmode = 0
        Dim b As New Bitmap(w, h)
        Graphics.FromImage(b).Clear(Color.White)
        ' The editor sizes its window to the screen that the start would have measured.
        MyProject.Forms.auswählen.screensize = Screen.PrimaryScreen.Bounds.Size
        Dim st As snipptool = MyProject.Forms.snipptool
        st.scrn = Screen.PrimaryScreen.Bounds
        st.newImage(b)
        st.chk_edit.Checked = True
        st.rb_pen.Checked = True
        st.hand = False : st.line = False : st.txt = False : st.border = False
        Return st
    End Function

    Shared Sub Mouse(kind As String, x As Integer, y As Integer, Optional b As MouseButtons = MouseButtons.Left)
        GetType(Control).GetMethod("OnMouse" & kind, BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(MyProject.Forms.snipptool.pb_1, {New MouseEventArgs(b, 1, x, y, 0)})
    End Sub

    ''' <summary>Press at the first point, move through the others, release at the last.</summary>
    Shared Sub Drag(ParamArray p As Point())
        Mouse("Down", p(0).X, p(0).Y)
        For Each q In p.Skip(1)
            Mouse("Move", q.X, q.Y)
        Next
        Mouse("Up", p(p.Length - 1).X, p(p.Length - 1).Y)
    End Sub

    Shared Function Px(x As Integer, y As Integer) As Integer
        Return DirectCast(MyProject.Forms.snipptool.pb_1.Image, Bitmap).GetPixel(x, y).ToArgb()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The settings the tests change are not to reach a later save.
        S.Reload()
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            If f IsNot MyProject.Forms.snipptool Then f.Close()
        Next
        Try
            Directory.Delete(dir, True)
        Catch
        End Try
    End Sub

    <Fact>
    Sub PenDrawsTheFreehandStroke()
        Dim st = Editor()
        st.hand = True
        Drag(New Point(20, 50), New Point(60, 50), New Point(100, 52), New Point(140, 50))
        Assert.Equal(Red, Px(80, 51))
        Assert.Equal(White, Px(80, 70))
    End Sub
    <Theory>
    <InlineData(2, False)>
    <InlineData(0, True)>
    Sub LineEndsInAnArrowHeadByLinemode(mode As Integer, head As Boolean)
        Dim st = Editor()
        st.line = True : st.linemode = mode : st.arrsize = 3 : S.penthi = 2
        Drag(New Point(20, 50), New Point(100, 50), New Point(150, 50))
        Assert.Equal(Red, Px(100, 50))
        Assert.Equal(head, Px(146, 53) <> White)
        ' A short click keeps the start: the next click ends a second line there.
        Drag(New Point(20, 80), New Point(21, 80))
        Drag(New Point(120, 80), New Point(120, 80))
        Assert.Equal(Red, Px(70, 80))
    End Sub

    <Fact>
    Sub TextIsWrittenAndStaysAfterTheNextMove()
        Dim st = Editor()
        st.txt = True : st.wrtxt = "MMMM" : S.txtcol = Color.Black : S.txtfont = New Font("Arial", 20, FontStyle.Bold, GraphicsUnit.Pixel)
        Mouse("Move", 100, 50, MouseButtons.None)
        Drag(New Point(100, 50), New Point(100, 50))
        Mouse("Move", 10, 10, MouseButtons.None)
        Dim dark = Enumerable.Range(70, 60).Count(Function(x) Px(x, 50) = Color.Black.ToArgb())
        Assert.True(dark > 5)
    End Sub

    <Fact>
    Sub BorderDrawsTheDraggedRectangle()
        Dim st = Editor()
        st.border = True
        Drag(New Point(20, 20), New Point(60, 60), New Point(100, 80))
        Assert.Equal(Red, Px(20, 50))
        Assert.Equal(Red, Px(60, 80))
        Assert.Equal(White, Px(60, 50))
    End Sub

    <Fact>
    Sub StampIsPlacedCentredOnTheClick()
        Dim st = Editor()
        Dim stamp As New Bitmap(10, 10)
        Graphics.FromImage(stamp).Clear(Color.Blue)
        st.stampimg = stamp
        st.rb_stamp.Checked = True
        Mouse("Move", 50, 50, MouseButtons.None)
        Drag(New Point(50, 50), New Point(50, 50))
        Mouse("Move", 150, 50, MouseButtons.None)
        Assert.Equal(Color.Blue.ToArgb(), Px(46, 46))
        Assert.Equal(White, Px(40, 40))
    End Sub

    <Fact>
    Sub StempelLoadsResizesAndRemovesAPreset()
        Dim st = Editor()
        Dim preset As New Bitmap(40, 20)
        Graphics.FromImage(preset).Clear(Color.Green)
        Dim pth As String = downloadmodule.getdir(False)
        preset.Save(Path.Combine(pth, "edtest.png"), Imaging.ImageFormat.Png)
        Try
            MyProject.Forms.Stempel.Show()
            Dim cb = MyProject.Forms.Stempel.ComboBox1
            cb.SelectedIndex = cb.Items.IndexOf("edtest")
            Assert.Equal(New Size(40, 20), st.stampimg.Size)
            MyProject.Forms.Stempel.nud_width.Value = 20
            Assert.Equal(New Size(20, 10), st.stampimg.Size)
            Assert.Equal(Color.Green.ToArgb(), st.stampimg.GetPixel(10, 5).ToArgb())
            MyProject.Forms.Stempel.btn_minus.PerformClick()
            Assert.False(File.Exists(Path.Combine(pth, "edtest.png")))
            Assert.DoesNotContain("edtest", cb.Items.Cast(Of String)())
        Finally
            MyProject.Forms.Stempel.Close()
            File.Delete(Path.Combine(pth, "edtest.png"))
        End Try
    End Sub

    <Fact>
    Sub EraserBringsBackTheCapture()
        Dim st = Editor()
        st.border = True : S.penthi = 6
        Drag(New Point(20, 20), New Point(100, 80))
        Assert.Equal(Red, Px(60, 20))
        st.rb_rubber.Checked = True : st.rubber = True : S.rubberthi = 10 : S.rubberquality = 1
        Mouse("Move", 40, 20, MouseButtons.None)
        Drag(New Point(40, 20), New Point(60, 20), New Point(80, 20))
        Assert.Equal(White, Px(60, 20))
        Assert.Equal(Red, Px(20, 50))
    End Sub

    <Fact>
    Sub PixelateAveragesBlocks()
        Dim st = Editor()
        For x = 0 To 19
            DirectCast(st.pb_1.Image, Bitmap).SetPixel(x, 0, Color.Black)
        Next
        st.clw = 10 : st.clh = 10
        st.rb_pixelate.Checked = True
        Drag(New Point(0, 0), New Point(19, 19))
        Assert.Equal(Color.FromArgb(229, 229, 229).ToArgb(), Px(5, 5))
        Assert.Equal(White, Px(25, 5))
    End Sub

    <Fact>
    Sub CutKeepsTheSelection()
        Dim st = Editor()
        DirectCast(st.pb_1.Image, Bitmap).SetPixel(10, 10, Color.Black)
        st.rb_cut.Checked = True
        Drag(New Point(10, 10), New Point(60, 40))
        Assert.Equal(New Size(50, 30), st.pb_1.Image.Size)
        ' The text preview that follows repaints the cut image, not the one before.
        st.rb_pen.Checked = True : st.txt = True : st.wrtxt = "."
        Mouse("Move", 40, 20, MouseButtons.None)
        Assert.Equal(Color.Black.ToArgb(), Px(0, 0))
    End Sub

    <Fact>
    Sub GroesseaendernResizesKeepingTheRatio()
        Dim st = Editor()
        Dim g = MyProject.Forms.groesseaendern
        g.Show()
        g.rb_pixel.Checked = True
        g.nud_width_px.Value = 100
        g.btn_ok.PerformClick()
        Assert.Equal(New Size(100, 50), st.pb_1.Image.Size)
        ' The window stays wide enough for the tool bars.
        Assert.True(st.Width >= st.MinimumSize.Width)
    End Sub

    <Fact>
    Sub UndoGoesBackStepByStepThenToTheCapture()
        Dim st = Editor()
        st.border = True
        Drag(New Point(10, 10), New Point(50, 50))
        Drag(New Point(100, 10), New Point(150, 50))
        st.btn_undo.PerformClick()
        Assert.Equal(Red, Px(10, 30))
        Assert.Equal(White, Px(100, 30))
        st.btn_undo.PerformClick()
        Assert.Equal(White, Px(10, 30))
        ' Delete all is a step of its own, so undo brings the drawing back.
        Drag(New Point(10, 10), New Point(50, 50))
        st.btn_delete.PerformClick()
        Assert.Equal(White, Px(10, 30))
        st.btn_undo.PerformClick()
        Assert.Equal(Red, Px(10, 30))
    End Sub

    <Theory>
    <InlineData(0, 5, 5)>
    <InlineData(4, 195, 95)>
    Sub DateStampGoesIntoACornerOrTheClickedOne(pos As Integer, x As Integer, y As Integer)
        Dim st = Editor()
        S.showdt = True : S.datepos = pos : S.datetransp = 0 : S.datecol1 = Color.Navy
        Dim b As New Bitmap(200, 100)
        Graphics.FromImage(b).Clear(Color.White)
        st.newImage(b)
        S.showdt = False
        If pos = 4 Then Mouse("Up", x, y)
        Assert.NotEqual(White, Px(x, y))
        Assert.Equal(White, Px(200 - x, 100 - y))
    End Sub

    <Fact>
    Sub ZoomByWheelMenuAndLabel()
        Dim st = Editor()
        GetType(Control).GetMethod("OnMouseWheel", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(st, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)})
        Assert.Equal("102%", st.lbl_zoom.Text)
        Assert.Equal(204, st.pb_1.Width)
        st.ToolStripMenuItem2.PerformClick()
        Assert.Equal(st.ToolStripMenuItem2.Text, st.lbl_zoom.Text)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(st.lbl_zoom, {EventArgs.Empty})
        Assert.Equal("100%", st.lbl_zoom.Text)
        ' The window is laid out on the screen of the capture.
        Assert.Equal(Screen.PrimaryScreen.Bounds, st.scrn)
    End Sub

    <Theory>
    <InlineData("a.bmp", 1, "424D")>
    <InlineData("a.jpeg", 2, "FFD8")>
    <InlineData("a.tif", 3, "4949")>
    <InlineData("a.png", 4, "89504E47")>
    <InlineData("a.gif", 5, "474946")>
    Sub SaveDialogTakesTheFilterOfTheExtension(name As String, index As Integer, magic As String)
        Dim st = Editor()
        Dim f As String = Path.Combine(dir, name)
        st.SaveDialog.FileName = f
        Dim seen As Integer = 0
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               seen = st.SaveDialog.FilterIndex
                               DirectCast(Application.OpenForms.Cast(Of Form)().Last().AcceptButton, Button).PerformClick()
                           End Sub
        t.Start()
        st.save(1)
        Assert.Equal(index, seen)
        Assert.Equal(magic, BitConverter.ToString(File.ReadAllBytes(f), 0, magic.Length \ 2).Replace("-", ""))
    End Sub

    <Fact>
    Sub JpegQualitySetsTheFileSize()
        Dim st = Editor()
        Dim rnd As New Random(1)
        For i = 0 To 2000
            DirectCast(st.pb_1.Image, Bitmap).SetPixel(rnd.Next(200), rnd.Next(100), Color.FromArgb(rnd.Next()))
        Next
        Dim size = Function(q As Integer)
                       st.changeQJPEG(q)
                       st.saveJpeg(Path.Combine(dir, q & ".jpg"))
                       Return New FileInfo(Path.Combine(dir, q & ".jpg")).Length
                   End Function
        Assert.True(size(10) < size(90))
    End Sub

    <Fact>
    Sub AutoFileIsNumberedByAutosaveAndNotask()
        S.autofile = dir & "\shot_XXX.png"
        Dim st = Editor()
        S.autosave = True
        st.newImage(New Bitmap(20, 20))
        S.autosave = False : S.notask = True
        st.btn_save.PerformClick()
        S.notask = False
        Assert.True(File.Exists(Path.Combine(dir, "shot_001.png")))
        Assert.True(File.Exists(Path.Combine(dir, "shot_002.png")))
    End Sub

    <Theory>
    <InlineData("img_XXX.png", 7, "img_007.png")>
    <InlineData("img_xxx", 1234, "img_1234")>
    <InlineData("img_Xxx", 7, "img_Xxx")>
    Sub ReplacexsNumbersThreeDigits(pattern As String, nr As Integer, expected As String)
        Assert.Equal(expected, MyProject.Forms.snipptool.replacexs(pattern, nr))
    End Sub

    <Fact>
    Sub EditsGoToTheClipboard()
        Dim st = Editor()
        S.copyclipboard = True
        st.border = True
        Drag(New Point(10, 10), New Point(50, 50))
        S.copyclipboard = False
        ' Mono offers the image to other programs only, so the indicator tells that it was copied.
        Assert.Equal("Das Bild befindet sich in der Zwischenablage.", st.tt.GetToolTip(st.pb_clipboard))
    End Sub

    Shared Sub Pump(done As Func(Of Boolean))
        Dim t0 = Environment.TickCount
        Do Until done() OrElse Environment.TickCount - t0 > 5000
            Application.DoEvents()
        Loop
    End Sub

    <Fact>
    Sub ErweitertCapturesToTheEditor()
        Dim st = Editor()
        Dim er = MyProject.Forms.erweitert
        er.rb_fenster.Checked = True
        st.scrn = Rectangle.Empty
        er.los(1)
        Pump(Function() st.pb_1.Image.Size = Screen.PrimaryScreen.Bounds.Size)
        ' The capture is the first picture of the editor: undo goes back to it.
        st.btn_undo.PerformClick()
        Assert.Equal(Screen.PrimaryScreen.Bounds.Size, st.pb_1.Image.Size)
        Assert.Equal("100%", st.lbl_zoom.Text)
        ' The window is laid out on the screen of the capture.
        Assert.Equal(Screen.PrimaryScreen.Bounds, st.scrn)
    End Sub

    <Fact>
    Sub ErweitertSavesNumberedFiles()
        Editor()
        Dim er = MyProject.Forms.erweitert
        er.rb_speichern.Checked = True
        er.txt_folder.Text = dir
        er.cb_endung.SelectedIndex = 6
        Directory.CreateDirectory(dir)
        er.los(1, 2)
        Pump(Function() Not er.läuft)
        Assert.True(File.Exists(Path.Combine(dir, "img_001.png")))
        Assert.True(File.Exists(Path.Combine(dir, "img_002.png")))
    End Sub
End Class
