Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider saves every setting that still holds its default value as an empty
        ''' value, which the next start reads back as "" (firststartmessage then fails as a Boolean). Each
        ''' such setting is given its default value explicitly before saving, so its real value is written.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each prop As System.Configuration.SettingsProperty In Properties
                Dim value As Object = Me(prop.Name)
                If PropertyValues(prop.Name).UsingDefaultValue Then Me(prop.Name) = value
            Next
        End Sub
    End Class
End Namespace
