Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono saves a setting that still holds its default as an empty value unless it was assigned.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub
    End Class

End Namespace
