Imports System.ComponentModel
Public Class rechteck
    Inherits System.Windows.Forms.Form
    Private raster As Bitmap
    Private bildschirmlupe, strglupe As Boolean, showsize As Integer
    Private orgbm As Bitmap, orggr As Graphics
    Private ok As Boolean, oldp As Point
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Public ende As Boolean
    Public lockpoint, newpoint As Point
    Public strgispressed As Boolean
    Private evt As Boolean
    Public Event Selected(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
    Public Sub rechteck_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If strglupe And (e.KeyCode = Keys.Control Or e.KeyCode = Keys.ControlKey) Then
            ' KeyDown repeats while Ctrl is held, so this guard repaints only once per press.
            If Not strgispressed Then
                strgispressed = True
                ' Holding Ctrl inverts the bildschirmlupe setting.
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
        evt = True
        If Visible = False Then
            Show()
        End If
    End Sub
    Private Sub rechteck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        freihand.Close()
        ' Parked off-screen so the overlay stays out of view until tm_load moves it to
        ' auswählen.upperleft and paints it.
        Location = New Point(20000, 20000)
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint, True)
        auswählen.openrect = True
        My.Settings.showrect = True
        auswählen.btn_rechteck.Enabled = False
        auswählen.btn_freihand.Enabled = True
        auswählen.btn_abbrechen.Enabled = True
        If bildschirmlupe = True Or strglupe = True Then
            ' The screen snapshot is only taken when a magnifier mode is on, so orgbm and orggr
            ' stay Nothing otherwise and must only be used under the same condition.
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
        tm_load.Start()
    End Sub
    Dim selRect, sizeRect, lupeRect As rectangle, lastg, lupe, bo, reallypaint, painting As Boolean
    Private Sub pb1_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs)
        If ende = False Then
            lockpoint = Control.MousePosition
            auswählen.WindowState = FormWindowState.Normal
            Dim p As Point = auswählen.Location
            auswählen.Location = New Point(20000, 20000)
            auswählen.Hide()
            If bildschirmlupe = True Or strglupe = True Then
                ' The overlay is moved off-screen for the copy so the snapshot does not contain
                ' the overlay itself.
                Me.Location = New Point(20000, 20000)
                orggr.CopyFromScreen(auswählen.upperleft.X, auswählen.upperleft.Y, 0, 0, Me.Size)
                Me.Location = auswählen.upperleft
            Else
                Me.Invalidate()

            End If
            auswählen.Location = p
        End If
    End Sub

    Public Sub screenshot(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, Optional ByVal fenster As Boolean = False)
        ' CInt rounds, and w or h rounding to 0 makes the Bitmap constructor throw.
        Dim b As New Bitmap(CInt(w), CInt(h))
        Dim g = Graphics.FromImage(b)
        Dim t As Integer = Environment.TickCount
        ' Busy-waits on the UI thread for waittime milliseconds, so no messages are handled during
        ' the delay; for example, 2000 holds the UI for about two seconds.
        Do While Environment.TickCount - t < My.Settings.waittime
            ' Loop until time is up. 
        Loop
        g.CopyFromScreen(x, y, 0, 0, New Size(w, h))
        g.Dispose()
        snipptool.fenster = fenster
        ' The target screen is the one with the largest overlap with the captured region.
        snipptool.scrn = Screen.FromRectangle(New Rectangle(x, y, w, h)).Bounds
        snipptool.newImage(b, True, True)
        Me.Close()

    End Sub
    Private Sub pb1_MouseMove(ByVal sender As Object, ByVal e As System.EventArgs)

        Application.DoEvents()
        Dim zoom As Boolean = bildschirmlupe
        If strgispressed Then zoom = Not zoom
        repaint(zoom, lastg)
        lastg = False

    End Sub

    ''' <summary>
    ''' Left empty so the background is never erased, which avoids flicker.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub
    Private Sub tm_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm.Tick
        tm.Stop()
        painting = False
    End Sub
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)
        auswählen.btn_abbrechen.Enabled = False
        auswählen.btn_freihand.Enabled = True
        auswählen.btn_rechteck.Enabled = True
    End Sub
    Private Sub tm_load_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_load.Tick
        ' Runs only once after loading.
        tm_load.Enabled = False
        Location = auswählen.upperleft
        Dim zoom As Boolean = bildschirmlupe
        If strgispressed Then zoom = Not zoom
        repaint(zoom, False)
    End Sub
End Class
