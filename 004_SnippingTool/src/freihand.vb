' Shows a translucent full-screen overlay on which the user draws a freehand outline with the
' mouse, then captures the screen area inside that outline. Mouse down starts a new list of screen
' points, each mouse move appends a point and asks for a throttled repaint of the red outline, and
' mouse up computes the bounding box and, if the stroke is big enough, passes it to screenshot.
' screenshot can thin the points, copies the screen inside the box, fills everything outside the
' outline with the configured background colour, and hands the bitmap to snipptool before closing
' the form. The form works with auswählen, whose buttons it toggles and whose upperleft offset
' turns screen points into form coordinates.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Public Class freihand
    ''' <summary>
    ''' Set only by a mouse move after a press, so a plain click without dragging never triggers a
    ''' capture.
    ''' </summary>
    Private ok As Boolean = False
    ''' <summary>
    ''' Becomes True once a capture starts; after that, mouse down and mouse move no longer change
    ''' path.
    ''' </summary>
    Public ende As Boolean = False
    Private vorschau As Boolean
    Private glatt As Boolean
    Private rand As Integer
    Private showrand As Boolean
    Private oldp As Point
    Public path As New List(Of Point) 'Point is implicit connected to Int32 - not to Single!
    Private painting As Boolean = False
    ''' <summary>
    ''' Area last invalidated, in form coordinates, so the next repaint can also clear what was
    ''' drawn there.
    ''' </summary>
    Private rect As Rectangle
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Private Sub freihand_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        rechteck.Close()

        Me.Location = New Point(20000, 20000) 'weil das kann auf manchen PCs mit exactedit und snipptool unterschiedlichem screen schon ein kleiner fehler sein, daher hier mal so sicherheitshalber

        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        auswählen.openrect = False
        My.Settings.showrect = False

        auswählen.btn_rechteck.Enabled = True
        auswählen.btn_freihand.Enabled = False
        auswählen.btn_abbrechen.Enabled = True

        vorschau = My.Settings.fhvorschau
        glatt = My.Settings.fhglatt
        rand = My.Settings.fhrand
        showrand = My.Settings.fhshowrand

        Me.Size = auswählen.screensize
        Me.Opacity = 0.65!

        SetForegroundWindow(Me.Handle)
        SetForegroundWindow(auswählen.Handle)
        auswählen.WindowState = FormWindowState.Normal
        oldp = auswählen.Location
        ' The form stays off-screen until tm_load moves it to auswählen.upperleft and draws the
        ' first frame.
        tm_load.Start()
    End Sub
    Private Sub freihand_MouseDown(sender As Object, e As System.EventArgs) Handles Me.MouseDown
        If ende = False Then
            path.Clear()
            ' Control.MousePosition is in screen coordinates, so path holds screen points
            ' throughout.
            path.Add(Control.MousePosition)

            auswählen.WindowState = FormWindowState.Normal

            Dim loc As Point = auswählen.Location
            ' auswählen is moved away before hiding and then gets its old location back, so when
            ' it is shown again it appears where it was.
            auswählen.Location = New Point(20000, 20000)
            auswählen.Hide()
            auswählen.Location = loc
        End If
    End Sub
    Private Sub freihand_MouseUp(sender As Object, e As System.EventArgs) Handles Me.MouseUp
        ' Strokes of four points or fewer are treated as a click: path is reset and auswählen is
        ' shown again.
        If path.Count > 4 Then
            Dim x, y As Single

            Dim pts() As Point = path.ToArray
            Dim w, h As Single 'resulting rectangle
            Dim x1, y1 As Single '( = currently smallest values)
            Dim x2, y2 As Single '( = currently biggest values)
            ' These start values assume every point lies between -20000 and 20000.
            x1 = 20000
            y1 = 20000
            x2 = -20000
            y2 = -20000

            For i0 As Integer = 0 To UBound(pts)
                If pts(i0).X < x1 Then x1 = pts(i0).X
                If pts(i0).Y < y1 Then y1 = pts(i0).Y
                If pts(i0).X > x2 Then x2 = pts(i0).X
                If pts(i0).Y > y2 Then y2 = pts(i0).Y
            Next

            x2 -= x1
            y2 -= y1
            x = x1
            y = y1
            w = x2
            h = y2

            ' ok makes sure the mouse actually moved after the press.
            If w > 1 And h > 1 And ok Then
                ' The overlay is shrunk and moved away so it does not appear in the screen copy.
                Me.Size = New Point(1, 1)
                Me.Location = New Point(10000, 10000)

                ende = True


                ' The box is widened by rand on every side, the same way pathRect does it; for x
                ' from 100 to 150 and rand 5, the capture starts at 95 and is 50 + 10 + 1 = 61
                ' pixels wide.
                screenshot(x - rand, y - rand, w + 2 * rand + 1, h + 2 * rand + 1)
            Else
                ok = False
                path.Clear()
                repaint()
                auswählen.Show()

            End If
        Else
            ok = False
            path.Clear()
            repaint()
            auswählen.Show()

        End If
    End Sub
    Sub screenshot(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Dim bmp As New Bitmap(CInt(w), CInt(h))
        Dim lastPoint As Point, skipped As Integer
        Dim gx, gy As Integer

        Dim ticks As Integer
        Dim myGraphic As Graphics = Graphics.FromImage(bmp)

        Dim pts() As Point

        ' With glatt set, points are thinned to smooth the outline; the first and last points are
        ' always kept.
        If glatt Then
            Dim path2 As New List(Of Point)
            lastPoint = path(0)
            skipped = 0
            path2.Add(path(0))
            For i0 As Integer = 1 To path.Count - 2
                ''Sinn: der Wert 99 sorgt dafür, dass nur Punkte mit mindestens 10 Pixel Abstand zum vorherigen übernommen werden.
                ''Das sorgt einfach für eine glatte Kurve.
                ''Ausserdem: nach 10 übersprungenen Linien wird immer die elfte hinzugefügt

                gx = (path(i0).X - lastPoint.X) ^ 2
                gy = (path(i0).Y - lastPoint.Y) ^ 2
                ' lastPoint is reset to each raw point, so the distance is measured to the
                ' immediate predecessor; a step of (6,8) gives 36 + 64 = 100 and is kept, while
                ' (7,7) gives 98 and is skipped unless ten points in a row have already been
                ' skipped.
                If gx + gy > 99 Or skipped >= 10 Then
                    path2.Add(path(i0))
                    skipped = 0
                Else
                    skipped += 1
                End If
                lastPoint = path(i0)
            Next
            path2.Add(path(path.Count - 1))
            pts = path2.ToArray
        Else
            pts = path.ToArray
        End If

        ' Shifts the points from screen to bitmap coordinates, so the box corner (x, y) becomes
        ' (0, 0).
        For i0 As Integer = 0 To UBound(pts)
            pts(i0).X = pts(i0).X - x
            pts(i0).Y = pts(i0).Y - y
        Next

        Dim myPath As New System.Drawing.Drawing2D.GraphicsPath
        If glatt Then
            If pts.Length < 3 Then
                ' path2 always holds at least the first and last point, so this adds at most one
                ' point, a copy of the first.
                ReDim Preserve pts(2)
                pts(2) = pts(0)
            End If
            myPath.AddClosedCurve(pts)
        Else
            myPath.AddCurve(pts)
            myPath.AddLine(pts(pts.Length - 1), pts(0))
            myPath.CloseFigure() ' Mono's GDI+ makes an empty region of an open figure.
        End If
        Dim myRegion As New Region(myPath)

        With myRegion
            ' The shape lies inside the rectangle, so the XOR leaves the part of the bitmap
            ' outside the outline, which is then filled with the background colour.
            .Xor(New Rectangle(0, 0, w, h))
            ticks = Environment.TickCount
            ' Spins until at least waittime milliseconds have passed since the overlay was moved
            ' away, then copies the screen.
            Do
            Loop Until (Environment.TickCount - ticks) >= My.Settings.waittime
            myGraphic.CopyFromScreen(x, y, 0, 0, New Size(w, h))
            Using brush As New SolidBrush(My.Settings.fhbackground)
                myGraphic.FillRegion(brush, myRegion)
            End Using
            myGraphic.Dispose()
            .Dispose() : myPath.Dispose()

            snipptool.fenster = False
            ' Records the bounds of the screen that contains most of the captured rectangle.
            snipptool.scrn = Screen.FromRectangle(New Rectangle(x, y, w, h)).Bounds
            snipptool.newImage(bmp, False, True)

            Me.Close()
        End With
    End Sub
    ''' <summary>
    ''' MouseLeave is handled too, so the position at the moment the pointer leaves is also added.
    ''' </summary>
    Private Sub freihand_MouseMove(sender As Object, e As System.EventArgs) Handles Me.MouseMove, Me.MouseLeave
        If ende = False Then
            If path.Count > 0 Then
                ok = True
                path.Add(Control.MousePosition)
                repaint()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Left empty so the background is not erased separately; freihand_Paint clears it itself with
    ''' double buffering.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(e As System.Windows.Forms.PaintEventArgs)
    End Sub
    Sub repaint()
        ' At most one invalidation per tm interval; points added in between are still drawn,
        ' because each paint redraws the whole path.
        If painting = True Then Exit Sub
        ' rect covers the last drawing and the path's new extent.
        Dim r As Rectangle = pathRect()
        If rect.Width <> 0 And r.Width <> 0 Then rect = Rectangle.Union(rect, r)
        If rect.Width <> 0 Then
            Me.Invalidate(rect)
        Else
            ' A zero-width rect means nothing is recorded yet, so the whole form is repainted.
            Me.Invalidate()
        End If
        rect = r
        painting = True
        tm.Start()
    End Sub
    ''' <summary>
    ''' The path's points in form coordinates.
    ''' </summary>
    Private Function formPoints() As Point()
        Return path.ConvertAll(Function(p) New Point(p.X - auswählen.upperleft.X, p.Y - auswählen.upperleft.Y)).ToArray
    End Function
    ''' <summary>
    ''' The bounding box in form coordinates widened by rand, as freihand_MouseUp captures it (Empty for no path).
    ''' </summary>
    Private Function pathRect() As Rectangle
        If path.Count = 0 Then Return Rectangle.Empty
        Dim pts() As Point = formPoints()
        Dim x1 As Integer = pts.Min(Function(p) p.X), y1 As Integer = pts.Min(Function(p) p.Y)
        ' Example: X from 100 to 150 with rand 5 gives Left 95 and Width 61, matching the area
        ' screenshot captures.
        Return New Rectangle(x1 - rand, y1 - rand, pts.Max(Function(p) p.X) - x1 + 2 * rand + 1, pts.Max(Function(p) p.Y) - y1 + 2 * rand + 1)
    End Function
    Private Sub freihand_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        e.Graphics.Clear(BackColor)
        ' DrawLines needs at least two points.
        If path.Count < 2 Then Exit Sub
        Dim pts() As Point = formPoints()
        ' The enclosed area in the TransparencyKey colour shows the screen clear.
        If vorschau Then e.Graphics.FillPolygon(Brushes.DarkGray, pts)
        e.Graphics.DrawLines(Pens.Red, pts)
        If showrand Then
            Dim r As Rectangle = pathRect()
            Using pn As New Pen(Color.Black) With {.DashStyle = Drawing2D.DashStyle.Dash}
                ' Width and Height are reduced by 1 because DrawRectangle covers one pixel more
                ' than its size in each direction.
                e.Graphics.DrawRectangle(pn, r.X, r.Y, r.Width - 1, r.Height - 1)
            End Using
        End If
    End Sub
    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        ' Puts the auswählen buttons back into their idle state however the form closes.
        auswählen.btn_abbrechen.Enabled = False
        auswählen.btn_rechteck.Enabled = True
        auswählen.btn_freihand.Enabled = True
    End Sub
    Private Sub tm_Tick(sender As System.Object, e As System.EventArgs) Handles tm.Tick
        tm.Enabled = False
        painting = False
    End Sub
    Private Sub tm_load_Tick(sender As System.Object, e As System.EventArgs) Handles tm_load.Tick
        tm_load.Enabled = False
        ' The overlay is aligned with upperleft, which formPoints subtracts to map screen points
        ' to form points.
        Me.Location = auswählen.upperleft
        repaint()
    End Sub


End Class
