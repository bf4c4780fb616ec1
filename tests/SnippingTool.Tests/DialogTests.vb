Imports System.Drawing.Printing
Imports System.Reflection
Imports Snipping_Tool.My

''' <summary>The editor's four tool dialogs, each through the editor button that opens it.</summary>
<Collection("UI")>
Public Class DialogTests
    Implements IDisposable

    Shared ReadOnly S As MySettings = MySettings.Default
    ReadOnly keep As Object() = {S.rubberthi, S.rubberquality, S.rubber2ndclick, S.JPEGquality, S.standardrubberq}

    ''' <summary>The editor on a w x h image filled by fill(x, y).</summary>
    Shared Function Editor(w As Integer, h As Integer, fill As Func(Of Integer, Integer, Color)) As snipptool
        S.autosave = False : S.showdt = False : S.zoomsmall = False : S.viewmode = 0 : S.copyclipboard = False : S.onescreen = False
        Dim b As New Bitmap(w, h)
        For x = 0 To w - 1
            For y = 0 To h - 1
                b.SetPixel(x, y, fill(x, y))
            Next
        Next
        MyProject.Forms.auswählen.screensize = Screen.PrimaryScreen.Bounds.Size
        Dim st As snipptool = MyProject.Forms.snipptool
        st.newImage(b)
        Return st
    End Function

    Shared Sub Mouse(kind As String, x As Integer, y As Integer)
        GetType(Control).GetMethod("OnMouse" & kind, BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(MyProject.Forms.snipptool.pb_1, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    Shared Function Px(x As Integer, y As Integer) As Color
        Return DirectCast(MyProject.Forms.snipptool.pb_1.Image, Bitmap).GetPixel(x, y)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        S.rubberthi = keep(0) : S.rubberquality = keep(1) : S.rubber2ndclick = keep(2) : S.JPEGquality = keep(3) : S.standardrubberq = keep(4)
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            If f IsNot MyProject.Forms.snipptool Then f.Close()
        Next
    End Sub

    <Fact>
    Sub PixelateUsesTheBlockSizeOfUnkenntlich()
        Dim st = Editor(8, 4, Function(x, y) Color.FromArgb(x * 30, y * 60, 0))
        st.chk_edit.Checked = True
        st.clw = 0 : st.clh = 0
        st.rb_pixelate.Checked = True
        ' Before any choice the dialog's block size is in force, so PixelateArea never divides by 0.
        Assert.Equal({10, 10}, {st.clw, st.clh})
        MyProject.Forms.unkenntlich.nud_width.Value = 4
        MyProject.Forms.unkenntlich.nud_height.Value = 2
        Mouse("Down", 0, 0) : Mouse("Move", 7, 3) : Mouse("Up", 7, 3)
        ' Blocks of 4 x 2: red averages 0, 30, 60, 90 to 45 and green 0, 60 to 30.
        Assert.Equal(Color.FromArgb(45, 30, 0), Px(3, 1))
        Assert.Equal(Px(0, 0), Px(3, 1))
        Assert.Equal(Color.FromArgb(165, 150, 0), Px(4, 3))
    End Sub

    <Fact>
    Sub EraserTakesSizeAndQualityFromRadieren()
        S.standardrubberq = 3 : S.rubber2ndclick = False
        Dim st = Editor(100, 100, Function(x, y) Color.White)
        st.chk_edit.Checked = True
        st.rb_rubber.PerformClick()
        Dim dlg = MyProject.Forms.radieren
        ' Each capture starts at standardrubberq, which the 1-based list marks.
        Assert.Equal(2, dlg.cb_quality.SelectedIndex)
        Assert.Equal("Gut (Standard)", dlg.cb_quality.Text)
        dlg.cb_quality.SelectedIndex = 0
        dlg.nud_size.Value = 20
        Assert.Equal(1, S.rubberquality)
        Graphics.FromImage(st.pb_1.Image).Clear(Color.Red)
        Mouse("Down", 50, 50) : Mouse("Move", 50, 50) : Mouse("Up", 50, 50)
        ' Size 20 erases 10 px to each side of the pointer back to the captured white.
        Assert.Equal(Color.White.ToArgb(), Px(60, 50).ToArgb())
        Assert.Equal(Color.Red.ToArgb(), Px(62, 50).ToArgb())
    End Sub

    <Fact>
    Sub QualityHandsTheJpegQualityToTheEditor()
        Dim st = Editor(2, 2, Function(x, y) Color.White)
        Dim dlg = MyProject.Forms.quality
        st.tmi_JPEGquality.PerformClick()
        dlg.nud_quality.Value = 10
        dlg.btn_ok.PerformClick()
        Assert.Equal("JPEG-Bildqualität: 10%", st.tmi_JPEGquality.Text)
        Assert.Equal(10, S.JPEGquality)
        ' Cancel keeps the quality, and the dialog opens at the stored one.
        st.tmi_JPEGquality.PerformClick()
        dlg = MyProject.Forms.quality
        Assert.Equal(10, dlg.tb_quality.Value)
        dlg.nud_quality.Value = 90
        dlg.btn_cancel.PerformClick()
        Assert.Equal("JPEG-Bildqualität: 10%", st.tmi_JPEGquality.Text)
    End Sub

    ''' <summary>
    ''' An image 2.5 margin widths by 1.5 margin heights fits on one page, or takes 3 x 2 tiles in
    ''' original size. A second run, as the preview and its print button make, counts the same.
    ''' </summary>
    <Theory>
    <InlineData(True, 1)>
    <InlineData(False, 6)>
    Sub DruckenPrintsOnOnePageOrInTiles(small As Boolean, pages As Integer)
        Dim st = MyProject.Forms.snipptool
        Dim ps As PageSettings = st.print_document.DefaultPageSettings
        Dim oldm As Margins = ps.Margins
        ' Margin bounds of 40 x 40 keep the image small.
        ps.Margins = New Margins(0, ps.PaperSize.Width - 40, 0, ps.PaperSize.Height - 40)
        Dim pw As Integer = 40, ph As Integer = 40
        Editor(pw * 2.5, ph * 1.5, Function(x, y) Color.Gray)
        Dim dlg = MyProject.Forms.drucken
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not dlg.Visible Then Return
                               t.Stop()
                               If small Then dlg.rb_small.Checked = True Else dlg.rb_tiles.Checked = True
                               dlg.btn_print.PerformClick()
                           End Sub
        Dim old As PrintController = st.print_document.PrintController
        Dim pc As New PreviewPrintController()
        st.print_document.PrintController = pc
        Try
            t.Start()
            st.btn_print.PerformClick()
            Assert.Equal(pages, pc.GetPreviewPageInfo().Length)
            st.print_document.Print()
            Assert.Equal(pages, pc.GetPreviewPageInfo().Length)
        Finally
            st.print_document.PrintController = old
            ps.Margins = oldm
        End Try
    End Sub
End Class
