''' <summary>
''' Shows a first-start message that cannot be closed until a five-second countdown ends. Load
''' inserts the application version, labels the OK button with the seconds left and, if auswählen is
''' visible, saves its location, moves it to 10,10 and disables it. Each tm_1000 tick lowers
''' secondsLeft and unlocks the button at zero. FormClosing cancels any earlier close; once the
''' countdown is over it stores firststartmessage, saves settings and puts auswählen back where it
''' was.
''' </summary>
Public NotInheritable Class FirstStart
    Dim pos As Point
    Dim secondsLeft As Integer = 5

    Private Sub FirstStart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If secondsLeft <= 0 Then
            My.Settings.firststartmessage = CStr(False)
            My.Settings.Save()

            If auswählen.Visible = True Then
                auswählen.Location = pos
                auswählen.Enabled = True
            End If
        Else
            ' Cancelling here blocks every close that raises FormClosing, including the window's
            ' close box, so the countdown cannot be skipped.
            e.Cancel = True
        End If
    End Sub


    Private Sub FirstStart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lbl_thanks.Text = lbl_thanks.Text.Replace("X.X.X.X", My.Application.Info.Version.ToString)
            btn_close.Text = "&OK (" & secondsLeft & ")"

            If auswählen.Visible = True Then
                pos = auswählen.Location
                auswählen.Location = New Point(10, 10)
                auswählen.Enabled = False
            End If
        Finally
            ' This sits in Finally so the countdown starts even if the code above throws;
            ' otherwise secondsLeft would stay at 5 and the form could never close.
            tm_1000.Start()
        End Try
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start("http://www.author-site.example/spenden.htm")
    End Sub

    Private Sub tm_1000_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_1000.Tick
        secondsLeft -= 1
        If secondsLeft <= 0 Then
            tm_1000.Stop()
            btn_close.Text = "&OK"
            btn_close.Enabled = True
        Else
            btn_close.Text = "&OK (" & secondsLeft & ")"
        End If
    End Sub

    Private Sub lbl_contact_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_contact.LinkClicked
        System.Diagnostics.Process.Start("http://www.author-site.example/index.php?p=kontakt")
    End Sub

    Private Sub lbl_homepage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_homepage.LinkClicked
        System.Diagnostics.Process.Start("http://www.author-site.example/index.php?p=stp")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel1.LinkClicked, pb_fb.Click
        System.Diagnostics.Process.Start("http://facebook.com/SnippingToolPlus")
    End Sub

End Class
