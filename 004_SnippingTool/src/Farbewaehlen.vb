''' <summary>
''' Options dialog for the drawing tools: it loads pen width, transparency, pen colour and text
''' style from My.Settings, and loads arrow size, tool mode, line mode and text from shared fields
''' of snipptool. Each change is written straight back as the controls change, so there is no
''' separate apply step. Load must finish setting the numeric controls before init becomes True,
''' because their ValueChanged handlers would otherwise write values back during loading. The tool
''' radio buttons set one flag each on snipptool, and the fill radio buttons pass their Tag as the
''' line mode. The text box takes multi-line text and shows a placeholder that is cleared on click.
''' </summary>
Public Class Farbewählen

    ''' <summary>
    ''' False until Load has filled the numeric controls, so the ValueChanged handlers ignore the
    ''' changes Load itself makes.
    ''' </summary>
    Private init As Boolean = False
    ''' <summary>
    ''' True when the next mouse-up in the text box should select all of its text; MouseLeave sets
    ''' it and each mouse-up clears it.
    ''' </summary>
    Private ok As Boolean = True
    Private Sub Farbewählen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        HelpProvider1.HelpNamespace = downloadmodule.helpfile
        nud_width.Value = My.Settings.penthi
        nud_transp.Value = My.Settings.transp
        cc.Color = My.Settings.pencol
        pnl_color.BackColor = cc.Color
        ' The control shows twice the stored arrow size, and nud_arrsize_ValueChanged halves it
        ' again: a stored 5 shows as 10, and 10 writes back 5.
        nud_arrsize.Value = snipptool.arrsize * 2
        init = True
        If snipptool.txt Then
            rb_txt.Checked = True
        ElseIf snipptool.line Then
            rb_arrow.Checked = True
        ElseIf snipptool.border Then
            rb_border.Checked = True
        Else
            rb_pen.Checked = True
        End If
        ' Modes 0, 1 and 2 check fill, no fill and line; any other value leaves all three
        ' unchecked.
        Select Case snipptool.linemode
            Case 0
                rb_fill.Checked = True
            Case 1
                rb_nofill.Checked = True
            Case 2
                rb_line.Checked = True
        End Select
        txt_wrtxt.Font = My.Settings.txtfont
        txt_wrtxt.ForeColor = My.Settings.txtcol
        txt_wrtxt.Text = IIf(snipptool.wrtxt = "", "Hier Text eingeben", snipptool.wrtxt)

        ' Preloads the font dialog so it opens on the current text font and colour.
        fd.Font = txt_wrtxt.Font
        fd.Color = txt_wrtxt.ForeColor
    End Sub
    Private Sub pnl_col_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnl_color.Click
        cc.ShowDialog()
        pnl_color.BackColor = cc.Color
        My.Settings.pencol = cc.Color
    End Sub

    Private Sub nud_width_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_width.ValueChanged
        If init Then My.Settings.penthi = nud_width.Value
    End Sub

    Private Sub nud_transp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_transp.ValueChanged
        If init Then My.Settings.transp = nud_transp.Value
    End Sub
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        ' While the text box has focus, OK adds a line break and grows the form by one text line
        ' instead of closing; a 20-pixel font height makes the form 20 pixels taller.
        If txt_wrtxt.Focused Then
            txt_wrtxt.Text += vbCrLf
            Me.Height += txt_wrtxt.Font.Height
            txt_wrtxt.SelectionStart = txt_wrtxt.TextLength
            txt_wrtxt.ScrollToCaret()
        Else
            Close()
            Exit Sub
        End If
    End Sub
    Private Sub rb_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_pen.CheckedChanged, rb_arrow.CheckedChanged, rb_txt.CheckedChanged
        ' Each flag copies its own button's state, and the line-mode panel is shown only in arrow
        ' mode.
        snipptool.txt = rb_txt.Checked
        snipptool.line = rb_arrow.Checked
        snipptool.border = rb_border.Checked
        snipptool.hand = rb_pen.Checked
        pnl_line.Visible = rb_arrow.Checked
    End Sub
    Private Sub btn_font_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_font.Click
        fd.ShowDialog()
        txt_wrtxt.Font = fd.Font
        txt_wrtxt.ForeColor = fd.Color
        My.Settings.txtcol = fd.Color
        My.Settings.txtfont = fd.Font
    End Sub
    Private Sub rb_2_CheckedChanged(ByVal sender As System.Windows.Forms.RadioButton, ByVal e As System.EventArgs) Handles rb_nofill.CheckedChanged, rb_line.CheckedChanged, rb_fill.CheckedChanged
        snipptool.linemode = sender.Tag
        ' Mode 2 hides the arrow-size panel, and any other mode shows it.
        pnl_arrsize.Visible = sender.Tag <> 2
    End Sub
    Private Sub nud_arrsize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_arrsize.ValueChanged
        If init Then snipptool.arrsize = nud_arrsize.Value / 2
    End Sub
    Private Sub txt_wrtxt_Click(ByVal sender As System.Windows.Forms.TextBox, ByVal e As System.EventArgs) Handles txt_wrtxt.Click
        btn_ok.Focus()
        sender.Focus()
        ' Clears only the exact placeholder that Load shows when snipptool.wrtxt is empty.
        If sender.Text = "Hier Text eingeben" Then sender.Text = ""
    End Sub

    Private Sub txt_wrtxt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_wrtxt.KeyUp
        ' Any key switches to text mode and stores the whole text, so snipptool.wrtxt follows each
        ' keystroke.
        rb_txt.Checked = True
        snipptool.wrtxt = txt_wrtxt.Text
    End Sub

    Private Sub txt_wrtxt_MouseLeave(ByVal sender As System.Windows.Forms.TextBox, ByVal e As System.EventArgs) Handles txt_wrtxt.MouseLeave
        ok = True
    End Sub

    Private Sub txt_wrtxt_MouseUp(ByVal sender As System.Windows.Forms.TextBox, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_wrtxt.MouseUp
        ' Selects all only on the first mouse-up after the pointer last left the box and only when
        ' nothing is selected, so later clicks can still place the caret.
        If ok And sender.SelectionLength = 0 Then sender.SelectAll()
        ok = False
    End Sub
End Class
