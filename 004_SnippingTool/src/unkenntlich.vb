''' <summary>
''' Pixelate settings: the width and height of the blocks that PixelateArea averages. The values
''' live in snipptool.clw and clh, so they outlast this window, which closes at every click on
''' the image.
''' </summary>
Public Class unkenntlich

    ''' <summary>
    ''' Load copies the block size into the boxes first; until init is set, the ValueChanged
    ''' handlers must not write those values back.
    ''' </summary>
    Private init As Boolean = False

    Private Sub unkenntlich_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Before the first pixelation clw and clh are still 0. The boxes' designer values then
        ' become the block size, so PixelateArea never divides by 0.
        If snipptool.clw >= 1 Then nud_width.Value = Math.Min(snipptool.clw, nud_width.Maximum)
        If snipptool.clh >= 1 Then nud_height.Value = Math.Min(snipptool.clh, nud_height.Maximum)
        snipptool.clw = nud_width.Value
        snipptool.clh = nud_height.Value
        init = True
    End Sub

    Private Sub nud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_width.ValueChanged, nud_height.ValueChanged
        If Not init Then Exit Sub
        snipptool.clw = nud_width.Value
        snipptool.clh = nud_height.Value
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Close()
    End Sub
End Class
