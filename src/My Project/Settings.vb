Namespace My

    Partial Friend NotInheritable Class MySettings

        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            ' Mono writes only assigned settings, and the lists are filled in place (AddRange), so each is assigned to itself.
            For Each Setting As System.Configuration.SettingsProperty In Properties
                If Setting.PropertyType Is GetType(System.Collections.Specialized.StringCollection) Then Me(Setting.Name) = Me(Setting.Name)
            Next
        End Sub
    End Class
End Namespace
