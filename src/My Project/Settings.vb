Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes a setting still at its default value as an empty string, which reads back as
        ' an empty colour or a zero window size. Setting each value again has it written in full.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
