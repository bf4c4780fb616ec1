''' <summary>
''' A dialog for resizing the image shown in the snipptool form, with width and height in pixels,
''' percent or centimetres and the resolution in dots per inch. It works on a copy of that image.
''' The copy is displayed in pb_img, and the box's size is the preview of the new pixel size. Each
''' edit handler works out the other units from the edited one and resizes the preview through
''' refreshimg. setvalue writes those derived values while clearing react, so the handlers don't
''' fire again. OK passes the preview size and the copy's resolution back to snipptool.resizeimg.
''' </summary>
Public Class groesseaendern

    ''' <summary>
    ''' Pixel size at load, the 100 % basis for the percent fields.
    ''' </summary>
    Dim orgsize As Size
    Dim verhbeibeh As Boolean = True
    ''' <summary>
    ''' Width divided by height, for example 800 x 600 gives 1.333, so a width of 400 yields a
    ''' height of 300.
    ''' </summary>
    Dim seitenverh As Double
    Dim react As Boolean = True 'soll nicht noch forlaufend reagieren

    ''' <summary>
    ''' The resolution handler only acts once Load has written every starting value.
    ''' </summary>
    Dim loaded As Boolean = False 'Flag, ob Bild geladen ist
    ''' <summary>
    ''' Lets refreshimg use the cm formula during a resolution change, but only when neither pixel
    ''' nor percent is selected, since those branches are checked first.
    ''' </summary>
    Dim resolutionChanged As Boolean = False 'Flag, ob die Auflösung geändert wird.

    Private Sub groesseaendern_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A copy, so a resolution changed here reaches the editor's image only through OK.
        pb_img.Image = snipptool.pb_1.Image.Clone()
        With pb_img.Image
            pb_img.Size = .Size
            orgsize = .Size

            seitenverh = orgsize.Width / orgsize.Height

            setvalue(1, orgsize.Width)
            setvalue(2, orgsize.Height)
            setvalue(3, 100)
            setvalue(4, 100)
            ' Centimetres are pixels divided by dots per inch, times 2.54: 960 px at 96 dpi is 10
            ' inches, or 25.4 cm.
            setvalue(5, .Width / .HorizontalResolution * 2.54F)
            setvalue(6, .Height / .VerticalResolution * 2.54F)
            setvalue(7, .HorizontalResolution)
            setvalue(8, .VerticalResolution)
        End With
        loaded = True
    End Sub

    Private Sub rb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_pixel.CheckedChanged, rb_percent.CheckedChanged, rb_cm.CheckedChanged
        ' Only the group for the selected unit can be edited, so one unit drives the others.
        gb_percent.Enabled = rb_percent.Checked
        gb_pixel.Enabled = rb_pixel.Checked
        gb_cm.Enabled = rb_cm.Checked
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        ' CInt rounds the resolutions, which are Single values, to whole numbers.
        snipptool.resizeimg(pb_img.Width, pb_img.Height, CInt(pb_img.Image.HorizontalResolution), CInt(pb_img.Image.VerticalResolution))
        Me.Close()
    End Sub

    Private Sub btn_abort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_abort.Click
        Me.Close()
    End Sub

    Private Sub groesseaendern_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only the copy made in Load; the editor's image stays.
        pb_img.Image.Dispose()
    End Sub

    Private Sub chk_seitenverhaeltnis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_seitenverhaeltnis.CheckedChanged
        verhbeibeh = chk_seitenverhaeltnis.Checked
    End Sub

    Sub setvalue(ByVal nud_number As Integer, ByVal val As Single)
        'Bei nud_number beachten, dass erstmal die Breite/Höhe in px neu geschrieben wird,
        '   danach die Breite/Höhe in Prozent ; cm und dann die Auflösung
        react = False
        Dim nud As NumericUpDown
        ' 8 and any other number select the vertical resolution.
        Select Case nud_number
            Case 1 : nud = nud_width_px
            Case 2 : nud = nud_height_px
            Case 3 : nud = nud_width_perc
            Case 4 : nud = nud_height_perc
            Case 5 : nud = nud_width_cm
            Case 6 : nud = nud_height_cm
            Case 7 : nud = nud_resolution_h
            Case Else : nud = nud_resolution_v
        End Select
        If val > nud.Maximum Then
            'erstmal den Maximalwert auf das Maximum setzen, um die Überprüfung von Value = Maximum zu bestehen.
            nud.Maximum = val
        End If
        Dim min As Single = 1
        ' Centimetre fields may go down to 0.01, all others down to 1. Smaller values are raised
        ' to that minimum.
        If nud.Name.Contains("cm") Then min = 0.01F
        If val < min Then val = min
        'val wird gerundet...
        nud.Value = val
        react = True
    End Sub

    ''' <summary>
    ''' KeyUp is also handled, so typed digits take effect without leaving the field.
    ''' </summary>
    Private Sub nud_px_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_width_px.ValueChanged, nud_height_px.ValueChanged, nud_height_px.KeyUp, nud_width_px.KeyUp
        If rb_pixel.Checked And react Then
            If verhbeibeh Then
                If sender.Equals(nud_width_px) Then
                    ' With the ratio kept, the other side follows, as in the 800 x 600 example
                    ' where a width of 400 gives a height of 300.
                    setvalue(2, nud_width_px.Value / seitenverh)
                Else
                    setvalue(1, nud_height_px.Value * seitenverh)
                End If
            End If
            refreshimg()
            ' For example 400 / 800 * 100 gives 50 %.
            setvalue(3, pb_img.Width / orgsize.Width * 100)
            setvalue(4, pb_img.Height / orgsize.Height * 100)
            setvalue(5, CSng(nud_width_px.Value / nud_resolution_h.Value) * 2.54F)
            setvalue(6, CSng(nud_height_px.Value / nud_resolution_v.Value) * 2.54F)
        End If
        ' Also runs when react is False or another unit is selected, so the preview always matches
        ' the fields.
        refreshimg()
    End Sub

    Private Sub nud_perc_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_width_perc.ValueChanged, nud_height_perc.ValueChanged, nud_height_perc.KeyUp, nud_width_perc.KeyUp
        If rb_percent.Checked And react Then
            If verhbeibeh Then
                If sender.Equals(nud_width_perc) Then
                    ' With the ratio kept, both axes get the same percentage.
                    setvalue(4, nud_width_perc.Value)
                Else
                    setvalue(3, nud_height_perc.Value)
                End If
            End If
            refreshimg()
            setvalue(1, pb_img.Width)
            setvalue(2, pb_img.Height)
            setvalue(5, CSng(pb_img.Width / nud_resolution_h.Value) * 2.54F)
            setvalue(6, CSng(pb_img.Height / nud_resolution_v.Value) * 2.54F)
        End If
        refreshimg()
    End Sub

    Private Sub nud_cm_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_width_cm.ValueChanged, nud_height_cm.ValueChanged, nud_height_cm.KeyUp, nud_width_cm.KeyUp
        If rb_cm.Checked And react Then
            ' Resizes the preview from the cm values before the kept ratio changes the other cm
            ' field. The pixel and percent fields below are read from the box at this point.
            refreshimg()
            If verhbeibeh Then
                If sender.Equals(nud_width_cm) Then
                    setvalue(6, nud_width_cm.Value / seitenverh)
                Else
                    setvalue(5, nud_height_cm.Value * seitenverh)
                End If
            End If
            setvalue(1, pb_img.Width)
            setvalue(2, pb_img.Height)
            setvalue(3, pb_img.Width / orgsize.Width * 100)
            setvalue(4, pb_img.Height / orgsize.Height * 100)
        End If
        refreshimg()
    End Sub

    Private Sub nud_resolution_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_resolution_h.ValueChanged, nud_resolution_v.ValueChanged, nud_resolution_v.KeyUp, nud_resolution_h.KeyUp
        If loaded And react Then
            resolutionChanged = True

            With CType(pb_img.Image, Bitmap)
                If verhbeibeh Then
                    If sender.Equals(nud_resolution_h) Then
                        ' With the ratio kept, both resolutions stay equal.
                        setvalue(8, nud_resolution_h.Value)
                    Else
                        setvalue(7, nud_resolution_v.Value)
                    End If
                End If
                ' Changes only the copy's dpi, not its pixels. The centimetre values are then
                ' worked out again: 960 px at 192 dpi gives 12.7 cm.
                .SetResolution(nud_resolution_h.Value, nud_resolution_v.Value)
            End With

            setvalue(5, CSng(nud_width_px.Value / nud_resolution_h.Value) * 2.54F)
            setvalue(6, CSng(nud_height_px.Value / nud_resolution_v.Value) * 2.54F)

            refreshimg()
            resolutionChanged = False
        End If
    End Sub

    Sub refreshimg()
        If rb_pixel.Checked Then
            pb_img.Width = nud_width_px.Value
            pb_img.Height = nud_height_px.Value
        ElseIf rb_percent.Checked Then
            ' For example 50 % of 800 px gives 400 px.
            pb_img.Width = (nud_width_perc.Value / 100) * orgsize.Width
            pb_img.Height = (nud_height_perc.Value / 100) * orgsize.Height
        ElseIf rb_cm.Checked Or resolutionChanged Then
            ' Centimetres to pixels: 10.16 cm / 2.54 * 96 dpi = 384 px.
            pb_img.Width = CInt((CSng(nud_width_cm.Value) / 2.54F) * CSng(nud_resolution_h.Value))
            pb_img.Height = CInt((CSng(nud_height_cm.Value) / 2.54F) * CSng(nud_resolution_v.Value))
        End If
        pb_img.Refresh()
    End Sub

End Class
