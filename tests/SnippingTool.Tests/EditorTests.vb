Imports System.Reflection

<Collection("UI")>
Public Class EditorTests
    Implements IDisposable

    Shared ReadOnly Red As Integer = Color.Red.ToArgb()
    Shared ReadOnly White As Integer = Color.White.ToArgb()
    ReadOnly dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "edt" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The settings the tests change are not to reach a later save.
        S.Reload()
        For Each fo In Application.OpenForms.Cast(Of Form)().ToArray()
            If fo IsNot F.snipptool Then fo.Close()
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

    ''' <summary>The presets of both folders are listed and load; one is resized and removed.</summary>
    <Fact>
    Sub StempelLoadsResizesAndRemovesPresetsOfBothFolders()
        Dim st = Editor()
        st.stampsi = 0
        Dim a As String = Path.Combine(downloadmodule.getdir(False), "edtest-a.png"), b As String = Path.Combine(downloadmodule.getdir(True), "edtest-b.png")
        Using preset As New Bitmap(40, 20)
            Graphics.FromImage(preset).Clear(Color.Green)
            preset.Save(a, Imaging.ImageFormat.Png)
        End Using
        Using preset As New Bitmap(5, 4) : preset.Save(b, Imaging.ImageFormat.Png) : End Using
        Dim dlg = F.Stempel
        Try
            dlg.Show()
            dlg.ComboBox1.SelectedItem = "edtest-b"
            Assert.Equal(New Size(5, 4), st.stampimg.Size)
            dlg.ComboBox1.SelectedItem = "edtest-a"
            Assert.Equal(New Size(40, 20), st.stampimg.Size)
            dlg.nud_width.Value = 20
            Assert.Equal(New Size(20, 10), st.stampimg.Size)
            Assert.Equal(Color.Green.ToArgb(), st.stampimg.GetPixel(10, 5).ToArgb())
            dlg.btn_minus.PerformClick()
            Assert.False(File.Exists(a))
            Assert.DoesNotContain("edtest-a", dlg.ComboBox1.Items.Cast(Of String)())
        Finally
            dlg.Close() : File.Delete(a) : File.Delete(b)
        End Try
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
        ' Undo after the cut takes back the next edit and keeps the cut size.
        st.txt = False : st.hand = False : st.border = True
        Drag(New Point(5, 5), New Point(20, 20))
        Assert.Equal(Red, Px(5, 10))
        st.btn_undo.PerformClick()
        Assert.Equal(White, Px(5, 10))
        Assert.Equal(New Size(50, 30), st.pb_1.Image.Size)
    End Sub

    <Fact>
    Sub GroesseaendernResizesKeepingTheRatio()
        Dim st = Editor()
        Dim g = F.groesseaendern
        g.Show()
        g.rb_pixel.Checked = True
        g.nud_width_px.Value = 100
        g.btn_ok.PerformClick()
        Assert.Equal(New Size(100, 50), st.pb_1.Image.Size)
        ' The window stays wide enough for the tool bars.
        Assert.True(st.Width >= st.MinimumSize.Width)
        ' Abbrechen leaves the image's resolution as it was.
        Dim dpi As Single = st.pb_1.Image.HorizontalResolution
        g = F.groesseaendern
        g.Show()
        g.nud_resolution_h.Value = 150
        g.btn_abort.PerformClick()
        Assert.Equal(dpi, st.pb_1.Image.HorizontalResolution)
    End Sub

    <Fact>
    Sub UndoGoesBackStepByStepThenToTheCapture()
        Dim st = Editor()
        st.border = True
        Drag(New Point(10, 10), New Point(50, 50))
        Drag(New Point(100, 10), New Point(150, 50))
        ' A resize with the date on neither dates the image again nor loses the steps.
        S.showdt = True : S.datepos = 0 : S.datetransp = 0 : S.datecol1 = Color.Navy
        st.resizeimg(200, 100, 96, 96)
        S.showdt = False
        Assert.Equal(White, Px(5, 5))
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
    End Sub

    <Fact>
    Sub MenuItemRunsOnceAfterTheEditorIsShownAgain()
        Dim st = Editor()
        st.newImage(New Bitmap(20, 20))
        Dim n As Integer = 0
        Dim count As ComponentModel.PropertyChangedEventHandler = Sub(o, e) If e.PropertyName = "emailformat" Then n += 1
        AddHandler S.PropertyChanged, count
        st.tmi_JPG.PerformClick()
        RemoveHandler S.PropertyChanged, count
        Assert.Equal(1, n)
    End Sub

    <Theory>
    <InlineData("a.bmp", 1, "424D")>
    <InlineData("a.jpeg", 2, "FFD8")>
    <InlineData("a.tif", 3, "4949")>
    <InlineData("a.png", 4, "89504E47")>
    <InlineData("a.gif", 5, "474946")>
    <InlineData("a.JPG", 6, "FFD8")>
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
        ' A name without the number is overwritten.
        S.autofile = dir & "\shot.png"
        st.btn_save.PerformClick() : st.btn_save.PerformClick()
        S.notask = False
        Assert.True(File.Exists(Path.Combine(dir, "shot.png")))
        Assert.True(File.Exists(Path.Combine(dir, "shot_001.png")))
        Assert.True(File.Exists(Path.Combine(dir, "shot_002.png")))
    End Sub

    <Theory>
    <InlineData("img_XXX.png", 7, "img_007.png")>
    <InlineData("img_xxx", 1234, "img_1234")>
    <InlineData("img_Xxx", 7, "img_Xxx")>
    Sub ReplacexsNumbersThreeDigits(pattern As String, nr As Integer, expected As String)
        Assert.Equal(expected, F.snipptool.replacexs(pattern, nr))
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

    <Fact>
    Sub ErweitertCapturesToTheEditor()
        Dim st = Editor()
        Dim er = F.erweitert
        er.rb_fenster.Checked = True
        st.scrn = Rectangle.Empty
        er.los(1)
        Pump(done:=Function() st.pb_1.Image.Size = Screen.PrimaryScreen.Bounds.Size)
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
        Dim er = F.erweitert
        er.rb_speichern.Checked = True
        er.txt_folder.Text = dir
        er.cb_endung.SelectedIndex = 6
        Directory.CreateDirectory(dir)
        er.los(1, 2)
        Pump(done:=Function() Not er.läuft)
        Assert.True(File.Exists(Path.Combine(dir, "img_001.png")))
        Assert.True(File.Exists(Path.Combine(dir, "img_002.png")))
    End Sub

    <Fact>
    Sub ErweitertTimeBoxesKeepTheirDigitsAndAnEmptyOneIsRefused()
        Editor()
        Dim er = F.erweitert
        er.Show()
        er.rb_uhrzeit.Checked = True
        ' A letter typed before a digit is dropped, the digit stays.
        er.txt_stunde.Text = "a5"
        Assert.Equal("5", er.txt_stunde.Text)
        er.txt_minute.Text = ""
        Assert.Equal(1, Pump(Sub() er.btn_ok_uhrzeit.PerformClick()).Count)
        Assert.False(er.läuft)
    End Sub
End Class
