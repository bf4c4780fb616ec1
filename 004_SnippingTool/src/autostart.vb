Imports Microsoft.Win32

''' <summary>
''' Turns the program's start with the system on and off: a value under
''' HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run, with the argument h
''' (read by start.vb) for a hidden start.
''' </summary>
Public Class autostart
    Const runkey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Const runname As String = "Snipping Tool Plus"

    Private Sub autostart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim entry As String = Nothing
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(runkey)
            If key IsNot Nothing Then entry = CStr(key.GetValue(runname))
        End Using
        chk_autostart.Checked = Not String.IsNullOrEmpty(entry)
        chk_hidden.Checked = chk_autostart.Checked AndAlso entry.EndsWith(" h")
        lbl_state.Text = IIf(chk_autostart.Checked, "Eingetragen: " & entry, "Kein Autostart eingetragen")
    End Sub

    Private Sub chk_autostart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_autostart.CheckedChanged
        chk_hidden.Enabled = chk_autostart.Checked
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Try
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(runkey)
                If chk_autostart.Checked Then
                    key.SetValue(runname, """" & Application.ExecutablePath & """" & IIf(chk_hidden.Checked, " h", ""))
                Else
                    key.DeleteValue(runname, False)
                End If
            End Using
            Me.Close()
        Catch ex As Exception
            MsgBox("Autostart konnte nicht geändert werden:" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler!")
        End Try
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub
End Class
