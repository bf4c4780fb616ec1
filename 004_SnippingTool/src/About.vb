Option Explicit On
Option Strict On
Option Infer Off
Public NotInheritable Class About
    ''' <summary>
    ''' Location of auswählen saved in About_Load and written back in About_FormClosing.
    ''' </summary>
    Dim pos As New System.Drawing.Point

    Private Sub About_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The location is written back only while auswählen is visible, the same condition under
        ' which Load saved it.
        If My.Forms.auswählen.Visible Then
            My.Forms.auswählen.Location = pos
        End If
    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.HelpProvider1.HelpNamespace = helpfile 'help
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty Title falls back to the assembly name without any extension. For an assembly
        ' named SnippingTool with no title, the caption becomes "SnippingTool - About".
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} - About", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString) 'show version
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        If My.Forms.auswählen.Visible = True Then
            pos = My.Forms.auswählen.Location
        End If
        My.Forms.auswählen.Location = New Point(10, 10)
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub LabelCompanyName_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LabelCompanyName.LinkClicked
        Process.Start("http://www.author-site.example/")
    End Sub

    Private Sub btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_help.Click
        Try
            ' A missing file is thrown into the same Catch that handles ShowHelp failures, so both
            ' cases show the one message about the missing help file.
            If IO.File.Exists(helpfile) Then
                Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
            Else
                Throw New Exception
            End If
        Catch
            MsgBox("Es existiert keine Hilfedatei!" & vbCrLf & "Sie können sie unter ""Optionen"" herunterladen.", MsgBoxStyle.Critical, "Keine Hilfedatei")
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' In offline mode the user is asked first, and any answer other than Yes ends the check
        ' without going online.
        If my.settings.online = False Then
            If MsgBox("Sie befinden sich im Offline-Modus." & vbCrLf & "Wollen sie eine Verbindung zum Internet herstellen um nach einer neuen Programmversion zu suchen?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Verbindung zum Internet?") <> MsgBoxResult.Yes Then Exit Sub
        End If
        ' verch's result is read three ways. Nothing, or an empty string, since VB compares ""
        ' equal to Nothing, means no newer version. "FEHLER!" means the download failed. Any other
        ' text is shown to the user as the update message.
        Dim checkverver As String = verch()
        If checkverver = Nothing Then
            MsgBox("Keine neue Version erhältlich!", MsgBoxStyle.OkOnly, "Aktuelle Version!")
        ElseIf checkverver = "FEHLER!" Then
            MsgBox("Fehler beim Download der Versionsdatei!", MsgBoxStyle.OkOnly, "Fehler!")
        Else
            MsgBox(checkverver)
            If MsgBox("Willst du die Downloadseite öffnen um dir die neuste Version herunterzuladen?", MsgBoxStyle.YesNo, "Downloadseite im Internet öffnen?") = MsgBoxResult.Yes Then
                Try
                    Process.Start("http://www.author-site.example/index.php?p=vb")
                Catch ex As Exception
                    MsgBox("Fehler:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.ToString)
                End Try
            Else
                ' Choosing not to open the download page can store compareversion.version in the
                ' nomsgver setting.
                If MsgBox("Soll diese Meldung für diese Version nicht mehr angezeigt werden?", MsgBoxStyle.YesNo, "Meldung anzeigen?") = MsgBoxResult.Yes Then
                    my.settings.nomsgver = compareversion.version
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the donation page with the system's default handler for the URL.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Process.Start("http://www.author-site.example/spenden.htm")
    End Sub

    Private Sub lbl_contact_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_contact.LinkClicked
        Process.Start("http://www.author-site.example/index.php?p=kontakt")
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Process.Start("http://www.facebook.com/SnippingToolPlus")
    End Sub
End Class
