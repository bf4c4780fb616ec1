''' <summary>
''' JPEG quality in percent, 0 to 100. OK hands it to snipptool.changeQJPEG, which saveJpeg uses,
''' and stores it in My.Settings.JPEGquality for the next start.
''' </summary>
Public Class quality

    Private Sub quality_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        nud_quality.Value = My.Settings.JPEGquality
    End Sub

    Private Sub nud_quality_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_quality.ValueChanged
        tb_quality.Value = nud_quality.Value
    End Sub

    Private Sub tb_quality_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_quality.Scroll
        nud_quality.Value = tb_quality.Value
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        snipptool.changeQJPEG(nud_quality.Value)
        My.Settings.JPEGquality = nud_quality.Value
        Close()
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Close()
    End Sub
End Class
