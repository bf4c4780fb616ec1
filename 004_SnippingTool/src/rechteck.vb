' A semi-transparent overlay covers the area of auswählen's screen and lets the user drag out a
' rectangle with the mouse. Load sizes the overlay and, if a magnifier option is on, takes a
' snapshot of the screen; tm_load then moves the overlay into place and paints it. Mouse down
' stores the anchor in lockpoint, mouse moves call repaint, and repaint works out the rectangles
' that the Paint handler draws, with tm limiting how often this happens. On mouse up the rectangle
' is normalised and either raised through Selected, when showLayerWithEvent was called, or
' captured by screenshot and handed to snipptool.
Imports System.ComponentModel
Public Class rechteck
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Grid image drawn over the magnifier; it is loaded only when a magnifier option is on.
    ''' </summary>
    Private raster As Bitmap
    ''' <summary>
    ''' showsize 1 shows the size in centimetres, 2 hides the size box, and any other value shows
    ''' pixels.
    ''' </summary>
    Private bildschirmlupe, strglupe As Boolean, showsize As Integer
    ''' <summary>
    ''' Snapshot of the screen area that feeds the magnifier; it is created only when bildschirmlupe
    ''' or strglupe is set, so repaint checks it for Nothing.
    ''' </summary>
    Private orgbm As Bitmap, orggr As Graphics
    Private ok As Boolean, oldp As Point
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Public ende As Boolean
    ''' <summary>
    ''' lockpoint is the drag anchor in screen coordinates, and (1000000, 1000000) marks that no
    ''' drag is in progress.
    ''' </summary>
    Public lockpoint, newpoint As Point
    Public strgispressed As Boolean
    ''' <summary>
    ''' Set only by showLayerWithEvent; it decides whether mouse up raises Selected or captures the
    ''' area here.
    ''' </summary>
    Private evt As Boolean
    Public Event Selected(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
    Public Sub rechteck_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' strgispressed ignores key auto-repeat, so holding Ctrl flips the magnifier state only
        ' once.
        If strglupe And (e.KeyCode = Keys.Control Or e.KeyCode = Keys.ControlKey) Then
            If Not strgispressed Then
                strgispressed = True
                repaint(Not bildschirmlupe, True)
            End If
        End If

    End Sub
    Public Sub rechteck_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If strglupe And (e.KeyCode = Keys.Control Or e.KeyCode = Keys.ControlKey) Then
            strgispressed = False
            repaint(bildschirmlupe, True)
        End If

    End Sub
    Public Sub showLayerWithEvent()
        ' Must be called before the mouse is released, because MouseUp reads evt at that moment.
        evt = True
        If Visible = False Then
            Show()
        End If
    End Sub
    Private Sub rechteck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        freihand.Close()
        ' Kept far off screen until tm_load moves it to auswählen.upperleft.
        Location = New Point(20000, 20000)
        ' All drawing happens in the Paint handler on a double buffer, and OnPaintBackground is
        ' overridden empty to match.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint, True)
        auswählen.openrect = True
        My.Settings.showrect = True
        auswählen.btn_rechteck.Enabled = False
        auswählen.btn_freihand.Enabled = True
        auswählen.btn_abbrechen.Enabled = True
        bildschirmlupe = My.Settings.showmglass
        strglupe = My.Settings.strgglass
        showsize = My.Settings.showsize
        ' No drag has started yet, so MouseUp and repaint treat the selection as absent.
        lockpoint = New Point(1000000, 1000000)
        If bildschirmlupe = True Or strglupe = True Then
            orgbm = New Bitmap(auswählen.screensize.Width, auswählen.screensize.Height)
            orggr = Graphics.FromImage(orgbm)
            orggr.CopyFromScreen(auswählen.upperleft.X, auswählen.upperleft.Y, 0, 0, orgbm.Size)
            raster = My.Resources.raster
        End If
        Me.Size = auswählen.screensize
        Me.Opacity = 0.65!
        SetForegroundWindow(Handle)
        SetForegroundWindow(auswählen.Handle)
        auswählen.WindowState = FormWindowState.Normal
        oldp = auswählen.Location
        ' tm_load finishes the setup after Load returns.
        tm_load.Start()
    End Sub
    ''' <summary>
    ''' The three rectangles are in form coordinates. bo means a drag is in progress, reallypaint
    ''' records a repaint that was skipped, and painting is true during tm's interval.
    ''' </summary>
    Dim selRect, sizeRect, lupeRect As rectangle, lastg, lupe, bo, reallypaint, painting As Boolean
    Private Sub rechteck_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseDown
        If ende = False Then
            lockpoint = Control.MousePosition
            auswählen.WindowState = FormWindowState.Normal
            Dim p As Point = auswählen.Location
            auswählen.Location = New Point(20000, 20000)
            auswählen.Hide()
            ' The keys (Ctrl for the magnifier) come here now that the toolbar is gone.
            SetForegroundWindow(Handle)
            ' The overlay leaves the screen for a moment, so the fresh snapshot for the magnifier
            ' shows the desktop without the veil.
            If bildschirmlupe = True Or strglupe = True Then
                Me.Location = New Point(20000, 20000)
                orggr.CopyFromScreen(auswählen.upperleft.X, auswählen.upperleft.Y, 0, 0, Me.Size)
                Me.Location = auswählen.upperleft
            Else
                Me.Invalidate()

            End If
            ' The toolbar gets its old position back, but it stays hidden until a click without a
            ' selection calls Show.
            auswählen.Location = p
        End If
    End Sub

    Public Sub screenshot(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, Optional ByVal fenster As Boolean = False)
        Dim b As New Bitmap(CInt(w), CInt(h))
        Dim g = Graphics.FromImage(b)
        Dim t As Integer = Environment.TickCount
        ' Busy-waits My.Settings.waittime milliseconds before the capture.
        Do While Environment.TickCount - t < My.Settings.waittime
            ' Loop until time is up. 
        Loop
        g.CopyFromScreen(x, y, 0, 0, New Size(w, h))
        g.Dispose()
        snipptool.fenster = fenster
        ' Screen.FromRectangle picks the monitor that holds the largest part of the selection.
        snipptool.scrn = Screen.FromRectangle(New Rectangle(x, y, w, h)).Bounds
        snipptool.newImage(b, True, True)
        ' Closing runs OnClosing, which enables the toolbar buttons again.
        Me.Close()

    End Sub
    Private Sub rechteck_MouseMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseMove

        ' Lets pending paint and tm ticks run between mouse moves.
        Application.DoEvents()
        Dim zoom As Boolean = bildschirmlupe
        If strgispressed Then zoom = Not zoom
        repaint(zoom, lastg)
        lastg = False

    End Sub

    ''' <summary>
    ''' Left empty so the background is not erased before Paint, which clears the form itself.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub
    Private Sub tm_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm.Tick
        tm.Stop()
        painting = False
        ' A repaint skipped while painting is done now, so the overlay shows the last position.
        If reallypaint Then repaint(lupe, False)
    End Sub
    Private Sub rechteck_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseUp
        ' A release with no matching press, or a release after the capture has started, does
        ' nothing.
        If ende Or lockpoint = New Point(1000000, 1000000) Then Exit Sub
        newpoint = Control.MousePosition
        ' The selection in screen coordinates, whichever way it was drawn.
        Dim x As Integer = Math.Min(lockpoint.X, newpoint.X), y As Integer = Math.Min(lockpoint.Y, newpoint.Y)
        Dim w As Integer = Math.Abs(newpoint.X - lockpoint.X), h As Integer = Math.Abs(newpoint.Y - lockpoint.Y)
        ' Reset first, so that a later mouse up is ignored until the next press.
        lockpoint = New Point(1000000, 1000000)
        If w > 0 And h > 0 Then
            If evt Then
                RaiseEvent Selected(x, y, w, h)
            Else
                ' Shrunk and moved off screen so the capture does not contain the overlay.
                ende = True
                Me.Size = New Size(1, 1)
                Me.Location = New Point(10000, 10000)
                screenshot(x, y, w, h)
            End If
        Else
            ' A click without a selection starts over.
            repaint(lupe, True)
            auswählen.Show()
        End If
    End Sub
    Private Function sizeText() As String
        ' The value comes from selRect, so repaint must have updated it first.
        If showsize = 1 Then
            ' Centimetres at the screen's resolution, e.g. 96 pixels at 96 dpi give 2.54 cm.
            Dim dpi As Single
            Using g As Graphics = CreateGraphics()
                dpi = g.DpiX
            End Using
            Return Format(selRect.Width / dpi * 2.54, "0.00") & " x " & Format(selRect.Height / dpi * 2.54, "0.00") & " cm"
        End If
        Return selRect.Width & " x " & selRect.Height & " px"
    End Function
    ''' <summary>
    ''' Works out the selection, the size box and the magnifier for the pointer's position and
    ''' invalidates what changed (all of the form when force is set). Within tm's interval after
    ''' a repaint, further ones are left to tm_Tick unless forced.
    ''' </summary>
    Sub repaint(ByVal zoom As Boolean, ByVal force As Boolean)
        ' During tm's interval, a repaint that is not forced is only noted, and tm_Tick carries it
        ' out later.
        If painting And Not force Then
            reallypaint = True
            Exit Sub
        End If
        painting = True
        reallypaint = False
        ' Collects the old rectangles before they are recomputed, so the invalidated area also
        ' erases their previous positions.
        Dim changed As New Region(Rectangle.Inflate(selRect, 2, 2))
        changed.Union(sizeRect)
        changed.Union(lupeRect)
        lupe = zoom
        newpoint = Control.MousePosition
        ' The form sits at auswählen.upperleft, so subtracting that point turns screen coordinates
        ' into form coordinates.
        Dim m As New Point(newpoint.X - auswählen.upperleft.X, newpoint.Y - auswählen.upperleft.Y)
        bo = lockpoint <> New Point(1000000, 1000000)
        If bo Then
            Dim a As New Point(lockpoint.X - auswählen.upperleft.X, lockpoint.Y - auswählen.upperleft.Y)
            selRect = New Rectangle(Math.Min(a.X, m.X), Math.Min(a.Y, m.Y), Math.Abs(m.X - a.X), Math.Abs(m.Y - a.Y))
        Else
            ' With no drag, bo is false and Paint draws no selection.
            selRect = New Rectangle(m, Size.Empty)
        End If
        If bo And showsize <> 2 Then
            ' The size stands beside the selection's lower right corner, inside the form.
            Dim s As Size = TextRenderer.MeasureText(sizeText(), Font) + New Size(6, 4)
            ' Example: with Width 1920, selRect.Right 1900 and a box 80 wide, x = Min(1904, 1840)
            ' = 1840, so the box stays inside the form.
            Dim p As New Point(Math.Min(selRect.Right + 4, Width - s.Width), Math.Min(selRect.Bottom + 4, Height - s.Height))
            sizeRect = New Rectangle(p, s)
        Else
            sizeRect = Rectangle.Empty
        End If
        If lupe And orgbm IsNot Nothing Then
            ' 120 x 120 pixels below right of the pointer, or on the other side near the form's edge.
            Dim lx As Integer = IIf(m.X + 140 > Width, m.X - 140, m.X + 20)
            Dim ly As Integer = IIf(m.Y + 140 > Height, m.Y - 140, m.Y + 20)
            lupeRect = New Rectangle(lx, ly, 120, 120)
        Else
            lupeRect = Rectangle.Empty
        End If
        If force Then
            Invalidate()
        Else
            changed.Union(Rectangle.Inflate(selRect, 2, 2))
            changed.Union(sizeRect)
            changed.Union(lupeRect)
            Invalidate(changed)
        End If
        ' Starts the throttle interval that tm_Tick ends.
        tm.Start()
    End Sub
    Private Sub rechteck_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        ' The veil; the selection in the TransparencyKey colour shows the screen clear.
        g.Clear(BackColor)
        If bo Then
            g.FillRectangle(Brushes.DarkGray, selRect)
            g.DrawRectangle(Pens.Red, selRect.X - 1, selRect.Y - 1, selRect.Width + 1, selRect.Height + 1)
        End If
        If sizeRect.Width > 0 Then
            g.FillRectangle(Brushes.White, sizeRect)
            g.DrawRectangle(Pens.Black, sizeRect.X, sizeRect.Y, sizeRect.Width - 1, sizeRect.Height - 1)
            TextRenderer.DrawText(g, sizeText(), Font, New Point(sizeRect.X + 3, sizeRect.Y + 2), Color.Black)
        End If
        If lupeRect.Width > 0 Then
            ' 24 x 24 pixels of the snapshot around the pointer, five times enlarged, under the raster.
            Dim m As New Point(newpoint.X - auswählen.upperleft.X, newpoint.Y - auswählen.upperleft.Y)
            g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
            g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
            ' A 24 x 24 source drawn into the 120 x 120 lupeRect gives the factor of five, and
            ' nearest-neighbour keeps the pixels sharp.
            g.DrawImage(orgbm, lupeRect, New Rectangle(m.X - 12, m.Y - 12, 24, 24), GraphicsUnit.Pixel)
            If raster IsNot Nothing Then g.DrawImage(raster, lupeRect)
            ' Resets the offset so the border is drawn on whole pixels.
            g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Default
            g.DrawRectangle(Pens.Black, lupeRect.X, lupeRect.Y, lupeRect.Width - 1, lupeRect.Height - 1)
        End If
    End Sub
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        ' Puts the toolbar buttons back to their state before the overlay opened, in reverse of
        ' what Load set.
        auswählen.btn_abbrechen.Enabled = False
        auswählen.btn_freihand.Enabled = True
        auswählen.btn_rechteck.Enabled = True
    End Sub
    Private Sub tm_load_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_load.Tick
        ' Runs once: the overlay moves over the screen area and gets its first paint with the
        ' current Ctrl state.
        tm_load.Enabled = False
        Location = auswählen.upperleft
        Dim zoom As Boolean = bildschirmlupe
        If strgispressed Then zoom = Not zoom
        repaint(zoom, False)
    End Sub
End Class
