Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono saves a setting still at its default as an empty value, which reads back as blank
        ' at the next start; setting each value to itself makes it save the value.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each setting As System.Configuration.SettingsProperty In Properties
                Me(setting.Name) = Me(setting.Name)
            Next
        End Sub

    End Class
End Namespace
