''' <summary>
''' Print options, shown by snipptool's print button with ShowDialog; snipptool prints when the
''' answer is OK. printsmall fits the image on one page, otherwise PrintPage tiles it in original
''' size across pages. Printer, page setup and preview use snipptool's print dialogs, which share
''' its print_document.
''' </summary>
Public Class drucken

    Private Sub drucken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        rb_small.Checked = snipptool.printsmall
        rb_tiles.Checked = Not snipptool.printsmall
        showprinter()
    End Sub

    ''' <summary>
    ''' Zeigt den gewählten Drucker an
    ''' </summary>
    Sub showprinter()
        lbl_printer.Text = snipptool.print_document.PrinterSettings.PrinterName
    End Sub

    Private Sub rb_small_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_small.CheckedChanged
        ' The preview reads printsmall too, so it is set at once and not only on OK.
        snipptool.printsmall = rb_small.Checked
    End Sub

    Private Sub btn_printer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_printer.Click
        snipptool.print_dialog.ShowDialog(Me)
        showprinter()
    End Sub

    Private Sub btn_pagesetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pagesetup.Click
        snipptool.pagesetup_dialog.ShowDialog(Me)
    End Sub

    Private Sub btn_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_preview.Click
        ' Mono's preview leaves its own print controller in the document, which prints nothing;
        ' the one from before is put back so that printing afterwards reaches the printer.
        Dim pc As System.Drawing.Printing.PrintController = snipptool.print_document.PrintController
        snipptool.PrintPreviewDialog1.ShowDialog(Me)
        snipptool.print_document.PrintController = pc
    End Sub
End Class
