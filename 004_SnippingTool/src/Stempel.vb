' Lets the user pick a stamp image and size it, keeping the result in snipptool.stampimg and the
' unscaled source in snipptool.originalimg. The list holds six built-in entries, a user-picked
' file and PNG presets read from the two directories that pth toggles between. Selecting an entry
' loads both bitmaps and the width/height ratio, and prev shows the image and fills the size
' boxes. Editing a size box resamples originalimg into a new stampimg, optionally keeping the
' ratio. The current stamp can be saved as a preset, and a file preset can be deleted.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Public Class Stempel
    ''' <summary>
    ''' Holds one of the two directories from downloadmodule.getdir. Preset files are read from,
    ''' saved to and deleted from whichever one it currently points at.
    ''' </summary>
    Dim pth As String = downloadmodule.getdir(False)
    ''' <summary>
    ''' Guard flag: while False, size-box changes neither adjust the other box nor resample the
    ''' image. It is cleared during programmatic box updates.
    ''' </summary>
    Private seitenverhältnis As Boolean = True
    Private verhältnis As Double
    ''' <summary>
    ''' Set only after Load has built the list, so the resizes set off by the first selection are
    ''' skipped.
    ''' </summary>
    Private ready As Boolean = False

    ''' <summary>
    ''' Switches pth to the other directory. Any value that is not getdir(False) becomes
    ''' getdir(False).
    ''' </summary>
    Sub changepath()
        Dim cm As String = downloadmodule.getdir(False)
        Dim cm2 As String = downloadmodule.getdir(True)
        If pth = cm Then
            pth = cm2
        Else
            pth = cm
        End If
    End Sub


    Private Sub btn_userdef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_userdef.Click
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                savenewimg(ofd.FileName)
                verhältnis = snipptool.originalimg.Width / snipptool.originalimg.Height
                ' Width 2 marks the 2x2 placeholder that btn_minus leaves behind, so that
                ' placeholder cannot be saved as a preset.
                btn_add.Enabled = (snipptool.stampimg.Width > 2)
            Catch
                MsgBox("Die ausgewählte Datei ist beschädigt!", MsgBoxStyle.Critical, "Datei beschädigt")
            End Try

            ' Runs even after a failed load, showing whatever stampimg still holds.
            prev()
        End If
    End Sub

    Sub prev()
        ' Cleared so the Value assignments below do not link the boxes or call sizech.
        seitenverhältnis = False
        PictureBox1.Image = snipptool.stampimg
        PictureBox3.Image = snipptool.stampimg
        ' Each maximum is at least 1000 and never below the image size, so the Value assignments
        ' cannot exceed it. For example, a 1200x300 image gives maxima of 1200 and 1000.
        If snipptool.stampimg.Width > 1000 Then
            nud_width.Maximum = snipptool.stampimg.Width
        Else
            nud_width.Maximum = 1000
        End If
        If snipptool.stampimg.Height > 1000 Then
            nud_height.Maximum = snipptool.stampimg.Height
        Else
            nud_height.Maximum = 1000
        End If
        nud_width.Value = snipptool.stampimg.Width
        nud_height.Value = snipptool.stampimg.Height
        seitenverhältnis = True
    End Sub

    ''' <summary>
    ''' Copies into new bitmaps and disposes the loaded one. The file is read through a stream, which
    ''' takes backslash paths under Mono too. The two copies let resizing stampimg leave originalimg intact.
    ''' </summary>
    Sub savenewimg(ByVal bpth As String)
        Dim cp As Bitmap = Bitmap.FromStream(New MemoryStream(File.ReadAllBytes(bpth)))
        snipptool.stampimg = New Bitmap(cp)
        snipptool.originalimg = New Bitmap(cp)
        cp.Dispose()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex = 0 Then
            ' The narrower box leaves room for the collapsed add and userdef buttons beside it.
            ComboBox1.Width = 125
            btn_userdef.Visible = True
            btn_add.Visible = True
            btn_add.Enabled = (snipptool.stampimg.Width > 2)
            btn_minus.Visible = False
        Else
            ComboBox1.Width = 218
            btn_userdef.Visible = False
            btn_add.Visible = False
            btn_minus.Visible = True
            btn_minus.Enabled = False
        End If
        Select Case ComboBox1.SelectedIndex
            Case 0
                Try
                    ' Reloads the last file chosen in the dialog. If none was chosen, the error is
                    ' swallowed and the previous images stay.
                    savenewimg(ofd.FileName)
                Catch
                End Try
            Case 1
                ' Each read of a My.Resources bitmap property creates a separate bitmap, so
                ' stampimg and originalimg are not one object. This matters because sizech later
                ' disposes stampimg.
                snipptool.stampimg = My.Resources.sterngefüllt
                snipptool.originalimg = My.Resources.sterngefüllt
            Case 2
                snipptool.stampimg = My.Resources.sternleer
                snipptool.originalimg = My.Resources.sternleer
            Case 3
                snipptool.stampimg = My.Resources.logo
                snipptool.originalimg = My.Resources.logo
            Case 4
                snipptool.stampimg = My.Resources.Copyright
                snipptool.originalimg = My.Resources.Copyright
            Case 5
                snipptool.stampimg = My.Resources.CopyrightKlein
                snipptool.originalimg = My.Resources.CopyrightKlein
            Case Else

                ' Indices from 6 up are preset files, the only entries that can be deleted.
                btn_minus.Enabled = True
                Try
                    savenewimg(pth + "\" + ComboBox1.SelectedItem.ToString + ".png")
                Catch
                    Try
                        ' After this fallback, pth stays on the second directory, so a later
                        ' delete or save uses it.
                        changepath()
                        savenewimg(pth + "\" + ComboBox1.SelectedItem.ToString + ".png")
                    Catch
                    End Try
                End Try
        End Select
        ' Stored so that refreshcb, and a later opening of the form, reselect this entry.
        snipptool.stampsi = ComboBox1.SelectedIndex
        verhältnis = snipptool.originalimg.Width / snipptool.originalimg.Height
        prev()
    End Sub

    Private Sub Stempel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        refreshcb()
        ready = True
    End Sub

    Sub refreshcb()
        ComboBox1.Items.Clear()
        ' The six fixed entries must stay in this order, because the Select Case above maps
        ' indices 0 to 5 onto them.
        ComboBox1.Items.AddRange(New Object() {"Benutzerdefiniert", "Stern (gefüllt)", "Stern (leer)", "Logo", "Copyright (200px)", "Copyright (25px)"})
        For Each s As String In Directory.GetFiles(pth, "*.png")
            ' Preset name is the file name without its extension.
            ComboBox1.Items.Add(Path.GetFileNameWithoutExtension(s))
        Next
        ' The directory is switched here and switched back after the second listing, so pth ends
        ' where it started.
        changepath()

        For Each s As String In Directory.GetFiles(pth, "*.png")
            ComboBox1.Items.Add(Path.GetFileNameWithoutExtension(s))
        Next
        changepath()
        ' The list was just cleared, so the selection changes and the load handler runs.
        ComboBox1.SelectedIndex = snipptool.stampsi
    End Sub

    Private Sub btn_resize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_resize.Click
        Dim oldimg As Bitmap = snipptool.stampimg
        ' Restores the original dimensions. Because the size matches, the draw is a one-to-one
        ' copy.
        snipptool.stampimg = New Bitmap(snipptool.originalimg.Width, snipptool.originalimg.Height)
        Dim img As Graphics = Graphics.FromImage(snipptool.stampimg)
        img.DrawImage(snipptool.originalimg, New Rectangle(0, 0, snipptool.stampimg.Width, snipptool.stampimg.Height))
        img.Dispose()
        prev()
        ' Disposed only after prev has put the new image into both previews.
        oldimg.Dispose()
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub

    Sub sizech()
        ' Blocks the resizes set off by the prev calls that run during Load.
        If Not ready Then Return
        Dim oldimg As Bitmap = snipptool.stampimg
        snipptool.stampimg = New Bitmap(Convert.ToInt32(nud_width.Value), Convert.ToInt32(nud_height.Value))
        Dim img As Graphics = Graphics.FromImage(snipptool.stampimg)
        img.InterpolationMode = InterpolationMode.HighQualityBicubic
        img.CompositingQuality = CompositingQuality.HighQuality
        ' Always drawn from originalimg, so repeated resizes do not compound quality loss.
        img.DrawImage(snipptool.originalimg, New Rectangle(0, 0, snipptool.stampimg.Width, snipptool.stampimg.Height))
        img.Dispose()
        prev()
        oldimg.Dispose()
    End Sub

    Private Sub nud_width_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles nud_width.ValueChanged, nud_width.KeyUp, nud_width.MouseUp

        If CheckBox1.Checked And seitenverhältnis Then
            seitenverhältnis = False
            ' A ratio of 2 (400x200) with a width of 300 gives a height of 150. Setting the height
            ' re-enters the height handler, but the cleared flag makes it do nothing.
            Dim cm As Double = Convert.ToDouble(nud_width.Value) / verhältnis
            If cm < 1 Then cm = 1
            If cm > nud_height.Maximum Then
                ' Setting the flag before capping the height lets the height handler work out the
                ' width from the capped height and do the resize itself, so this handler returns
                ' without resizing.
                seitenverhältnis = True
                nud_height.Value = nud_height.Maximum 'seitenverhältnis beibehalten geht nicht mehr
                Return
            Else
                nud_height.Value = cm
            End If
            seitenverhältnis = True
        End If
        ' Also reached on KeyUp and MouseUp, so the image is resampled again even when the value
        ' did not change.
        If seitenverhältnis = True Then sizech()
    End Sub

    Private Sub nud_height_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles nud_height.ValueChanged, nud_height.KeyUp, nud_height.MouseUp

        If CheckBox1.Checked And seitenverhältnis Then
            seitenverhältnis = False
            ' The mirror of the width handler: a height of 150 at a ratio of 2 gives a width of
            ' 300.
            Dim cm As Double = Convert.ToDouble(nud_height.Value) * verhältnis
            If cm < 1 Then cm = 1
            If cm > nud_width.Maximum Then
                seitenverhältnis = True
                nud_width.Value = nud_width.Maximum 'seitenverhältnis beibehalten geht nicht mehr
                Return
            Else
                nud_width.Value = cm
            End If
            seitenverhältnis = True
        End If
        If seitenverhältnis = True Then sizech()
    End Sub

    Dim itm As Button

    ''' <summary>
    ''' Starts the timer that widens the hovered button once its delay has passed.
    ''' </summary>
    Private Sub btn_add_MouseEnter(ByVal sender As Button, ByVal e As System.EventArgs) Handles btn_add.MouseEnter, btn_minus.MouseEnter
        itm = sender
        tm.Enabled = True
    End Sub

    Private Sub btn_add_MouseLeave(ByVal sender As Button, ByVal e As System.EventArgs) Handles btn_add.MouseLeave, btn_minus.MouseLeave
        itm = Nothing
        ' Collapses the button back to its icon-sized slot.
        sender.Text = ""
        sender.Width = 27
        sender.Left = 203
    End Sub

    Private Sub tm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm.Tick
        ' Disabled at once, so each mouse-enter expands the button at most once.
        tm.Enabled = False
        ' itm is cleared on MouseLeave, so a button the mouse has already left is not expanded.
        If Not IsNothing(itm) Then
            itm.Text = IIf(itm.Name = "btn_add", "Zu den Vorauswahlen hinzufügen", "Aus den Vorauswahlen entfernen")
            itm.Width = 218
            itm.Left = 12
        End If
    End Sub

    Private Sub btn_minus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_minus.Click
        Try
            If System.IO.File.Exists(pth + "\" + ComboBox1.SelectedItem.ToString + ".png") = True Then
                ' Deleted first, so a failed delete leaves both images usable.
                System.IO.File.Delete(pth + "\" + ComboBox1.SelectedItem.ToString + ".png")
                snipptool.stampimg.Dispose()
                snipptool.originalimg.Dispose()
            End If
            ' The 2x2 placeholder keeps both fields valid bitmaps and disables btn_add through the
            ' width check.
            snipptool.stampimg = New Bitmap(2, 2)
            snipptool.originalimg = New Bitmap(2, 2)

            ' Selecting index 0 runs the load handler, which sets stampsi to 0 before refreshcb
            ' reselects it.
            ComboBox1.SelectedIndex = 0
            refreshcb()
            prev()
        Catch ex As Exception
            MsgBox("Die Vorauswahl konnte nicht gelöscht werden:" + vbNewLine + ex.Message, MsgBoxStyle.Critical, "Fehler!")
        End Try
    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        Try
            Dim ctname As String = InputBox("Das aktuelle Bild (" & snipptool.stampimg.Width & "px mal " & snipptool.stampimg.Height & "px) wird als Vorauswahl gespeichert." & vbNewLine & vbNewLine & "Name des Bildes:", "Name des Bildes")
            ' An empty result, which is also what a cancelled InputBox returns, ends the save.
            If ctname.Length < 1 Then
                refreshcb()
                Return
            End If
            While System.IO.File.Exists(pth + "\" + ctname + ".png") = True
                ctname = InputBox("Es existiert bereits eine Vorauswahl mit diesem Namen!" + vbNewLine + vbNewLine + "Name des Bildes:", "Name des Bildes")
                ' In this retry prompt, a name shorter than two characters ends the save.
                If ctname.Length < 2 Then
                    Return
                End If
            End While

            Using fs As FileStream = File.Create(pth + "\" + ctname + ".png")
                snipptool.stampimg.Save(fs, Imaging.ImageFormat.Png)
            End Using
            ' Rebuilds the list so the new preset appears.
            refreshcb()
        Catch ex As Exception
            MsgBox("Das Bild konnte nicht gespeichert werden:" + vbNewLine + ex.Message, MsgBoxStyle.Critical, "Fehler!")
        End Try
    End Sub
End Class
