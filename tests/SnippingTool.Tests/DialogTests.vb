Imports System.Drawing.Printing

''' <summary>The editor's four tool dialogs, each through the editor button that opens it.</summary>
<Collection("UI")>
Public Class DialogTests
    Implements IDisposable

    ReadOnly keep As Object() = {S.rubberthi, S.rubberquality, S.rubber2ndclick, S.JPEGquality, S.standardrubberq}

    Public Sub Dispose() Implements IDisposable.Dispose
        S.rubberthi = keep(0) : S.rubberquality = keep(1) : S.rubber2ndclick = keep(2) : S.JPEGquality = keep(3) : S.standardrubberq = keep(4)
        For Each fo In Application.OpenForms.Cast(Of Form)().ToArray()
            If fo IsNot F.snipptool Then fo.Close()
        Next
    End Sub

    <Fact>
    Sub PixelateAveragesBlocksOfTheSizeOfUnkenntlich()
        Dim st = Editor(12, 4, Function(x, y) Color.FromArgb(x * 20, y * 60, 0))
        st.clw = 0 : st.clh = 0
        st.rb_pixelate.Checked = True
        ' Before any choice the dialog's block size is in force, so PixelateArea never divides by 0.
        Assert.Equal({10, 10}, {st.clw, st.clh})
        F.unkenntlich.nud_width.Value = 4
        F.unkenntlich.nud_height.Value = 2
        Drag(New Point(0, 0), New Point(7, 3))
        ' Blocks of 4 x 2: red averages 0, 20, 40, 60 to 30 and green 0, 60 to 30.
        Assert.Equal(Color.FromArgb(30, 30, 0).ToArgb(), Px(3, 1))
        Assert.Equal(Px(0, 0), Px(3, 1))
        Assert.Equal(Color.FromArgb(110, 150, 0).ToArgb(), Px(4, 3))
        ' Outside the selection the image stays as it was.
        Assert.Equal(Color.FromArgb(200, 60, 0).ToArgb(), Px(10, 1))
    End Sub

    <Fact>
    Sub EraserTakesSizeAndQualityFromRadierenAndBringsBackTheCapture()
        S.standardrubberq = 3 : S.rubber2ndclick = False
        Dim st = Editor(100, 100)
        st.border = True : S.penthi = 6
        Drag(New Point(20, 20), New Point(80, 80))
        st.rb_rubber.PerformClick()
        Dim dlg = F.radieren
        ' Each capture starts at standardrubberq, which the 1-based list marks.
        Assert.Equal(2, dlg.cb_quality.SelectedIndex)
        Assert.Equal("Gut (Standard)", dlg.cb_quality.Text)
        dlg.cb_quality.SelectedIndex = 0
        dlg.nud_size.Value = 20
        Assert.Equal(1, S.rubberquality)
        Mouse("Move", 50, 20, MouseButtons.None)
        Drag(New Point(50, 20), New Point(50, 20))
        ' Size 20 erases 10 px to each side of the pointer back to the captured white; the rest of the border stays.
        Assert.Equal(Color.White.ToArgb(), Px(60, 20))
        Assert.Equal(Color.Red.ToArgb(), Px(62, 20))
        Assert.Equal(Color.Red.ToArgb(), Px(20, 50))
    End Sub

    <Fact>
    Sub QualityHandsTheJpegQualityToTheEditor()
        Dim st = Editor(2, 2)
        Dim dlg = F.quality
        st.tmi_JPEGquality.PerformClick()
        dlg.nud_quality.Value = 10
        dlg.btn_ok.PerformClick()
        Assert.Equal("JPEG-Bildqualität: 10%", st.tmi_JPEGquality.Text)
        Assert.Equal(10, S.JPEGquality)
        ' Cancel keeps the quality, and the dialog opens at the stored one.
        st.tmi_JPEGquality.PerformClick()
        dlg = F.quality
        Assert.Equal(10, dlg.tb_quality.Value)
        dlg.nud_quality.Value = 90
        dlg.btn_cancel.PerformClick()
        Assert.Equal("JPEG-Bildqualität: 10%", st.tmi_JPEGquality.Text)
    End Sub

    ''' <summary>
    ''' An image 2.5 margin widths by 1.5 margin heights fits on one page, or takes 3 x 2 tiles in
    ''' original size; one 2 margin widths wide takes 2 x 2. A second run, as the preview and its
    ''' print button make, counts the same.
    ''' </summary>
    <Theory>
    <InlineData(True, 2.5, 1)>
    <InlineData(False, 2.5, 6)>
    <InlineData(False, 2, 4)>
    Sub DruckenPrintsOnOnePageOrInTiles(small As Boolean, w As Single, pages As Integer)
        Dim st = F.snipptool
        Dim ps As PageSettings = st.print_document.DefaultPageSettings
        Dim oldm As Margins = ps.Margins
        ' Margin bounds of 40 x 40 keep the image small.
        ps.Margins = New Margins(0, ps.PaperSize.Width - 40, 0, ps.PaperSize.Height - 40)
        Dim pw As Integer = 40, ph As Integer = 40
        ' The print button stands beside the image, out of edit mode.
        Editor(pw * w, ph * 1.5, Function(x, y) Color.Gray).chk_edit.Checked = False
        Dim dlg = F.drucken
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
