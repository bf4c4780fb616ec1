' Lets the user pick another window by activating it, then screenshots that window's rectangle and
' hands the result to snipptool. Load closes the rechteck and freihand forms, hides auswählen and
' starts Timer1, which polls the foreground window. When another window comes to the front, ok()
' moves this form off-screen, reads that window's bounds and calls rechteck.screenshot. Leaving
' through abort returns to auswählen instead.
Option Explicit On
Public Class fenster
    ''' <summary>
    ''' While True, closing this form is cancelled and routed through abort(), and ok() skips its
    ''' 500 ms start-up guard.
    ''' </summary>
    Public ausschneiden As Boolean 'Fenster ausschneiden?
    Public noActive As Boolean
    Private l As Point 'Fensterposition zwischenspeichern
    ''' <summary>
    ''' Tick count at load, used by ok() to ignore foreground changes in the first 500 ms.
    ''' </summary>
    Private showt As Integer

    Public Declare Function GetWindowRect Lib "user32" ( _
        ByVal hwnd As IntPtr, _
        ByRef lpRect As RECT) _
        As Integer

    Public Declare Function GetForegroundWindow Lib "user32.dll" () As IntPtr

    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Boolean

    Public Declare Function SetFocusWnd Lib "user32.dll" Alias "SetFocus" (ByVal hwnd As Long) As Long

    'Funktion zum abbrechen der Suche
    Public Sub abort()
        ausschneiden = False
        auswählen.Show()
        Me.Close()
    End Sub

    'EventHandler: Benutzer möchte abbrechen
    Private Sub btn_abort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_abort.Click
        abort()
    End Sub

    'EventHandler: Formular soll geschlossen werden
    Private Sub fenster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' abort() clears ausschneiden before calling Close, so that nested close is not cancelled
        ' again.
        If ausschneiden Then
            abort()
            e.Cancel = True
        End If
    End Sub

    'EventHandler: Form wird geladen
    Private Sub fenster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        rechteck.Close()
        freihand.Close()
        auswählen.btn_abbrechen.Enabled = False
        auswählen.btn_freihand.Enabled = True
        auswählen.btn_rechteck.Enabled = True

        auswählen.Hide()

        showt = Environment.TickCount()
        If noActive Then
            Button1.Enabled = False
        End If

        'In den Vordergrund bringen
        Button1.Focus()
        Me.TopMost = True
        SetForegroundWindow(Me.Handle)

        Timer1.Enabled = True

    End Sub

    'EventHandler: Timer Ausgelöst:
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Dim p As IntPtr = GetForegroundWindow()
            If p <> Me.Handle Then
                ' The timer is stopped first so ok() runs only once per change; ok() re-arms it
                ' when it does not close the form.
                Timer1.Enabled = False
                ok()
            End If
        Catch ex As Exception
            Timer1.Enabled = False
            MsgBox("Fehler:" & vbNewLine & vbNewLine & ex.ToString)
            ' Polling resumes only if the user answers No.
            Timer1.Enabled = (MsgBox("Abbrechen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Abbrechen?") = vbNo)

        End Try
    End Sub
    Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure
    'Funktion: Benutzer hat fenster ausgewählt
    Sub ok()
        ' Example: another window is activated 300 ms after load, so 300 > 500 is false and the
        ' else branch pulls this form back to the front.
        If Environment.TickCount - showt > 500 Or ausschneiden Then
            ausschneiden = False
            Me.l = Me.Location
            ' Moves this form out of view, and the 50 ms busy wait gives the screen time to update
            ' before the capture.
            Me.Location = New Point(0, 10000)
            Dim s = Environment.TickCount
            While Environment.TickCount - s < 50
            End While
            Dim r As RECT
            GetWindowRect(GetForegroundWindow, r)
            Dim b As Integer = r.Right - r.Left
            Dim h As Integer = r.Bottom - r.Top
            ' An empty or negative rectangle restores the form and re-arms the timer with
            ' ausschneiden set, so the next change skips the time guard.
            If b <= 0 Or h <= 0 Then
                Me.Location = l
                SetForegroundWindow(Me.Handle)
                ausschneiden = True
                Timer1.Enabled = True
                Return
            End If
            rechteck.screenshot(r.Left, r.Top, b, h, True)
            If Not snipptool.Visible Then
                snipptool.Show()
            End If
            s = Environment.TickCount
            While Environment.TickCount - s < 10
            End While
            SetForegroundWindow(snipptool.Handle)
            Me.Close()
        Else
            Me.Timer1.Enabled = True
            Me.TopMost = True
            SetForegroundWindow(Me.Handle)
            Return
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.TopMost = False
        Me.Hide()
    End Sub
End Class
