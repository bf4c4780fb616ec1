''' <summary>
''' Eraser settings: rubberthi, the size of the erased square (2 to 250), and rubberquality, the
''' spacing of the erased squares along a move (1 Exzellent to 7 Sehr Schlecht). Each capture sets
''' rubberquality back to standardrubberq, which the list marks.
''' </summary>
Public Class radieren

    ''' <summary>
    ''' Load copies the settings into the controls first; until init is set, the change
    ''' handlers must not write those values back.
    ''' </summary>
    Private init As Boolean = False

    Private Sub radieren_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The list is 0-based, the settings count from 1 as in SettingNames.
        cb_quality.Items(My.Settings.standardrubberq - 1) &= " (Standard)"
        cb_quality.SelectedIndex = My.Settings.rubberquality - 1
        nud_size.Value = My.Settings.rubberthi
        tb_size.Value = My.Settings.rubberthi
        init = True
    End Sub

    Private Sub nud_size_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_size.ValueChanged
        tb_size.Value = nud_size.Value
        If init Then My.Settings.rubberthi = nud_size.Value
    End Sub

    Private Sub tb_size_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_size.Scroll
        nud_size.Value = tb_size.Value
    End Sub

    Private Sub cb_quality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_quality.SelectedIndexChanged
        If init Then My.Settings.rubberquality = cb_quality.SelectedIndex + 1
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Close()
    End Sub
End Class
