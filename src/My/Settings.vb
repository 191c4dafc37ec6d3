Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes a setting still at its default as an empty value; giving each its own value
        ' makes Save write the default.
        Private Sub MySettings_SettingsSaving(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each v As Configuration.SettingsPropertyValue In PropertyValues
                v.PropertyValue = v.PropertyValue
            Next
        End Sub
    End Class
End Namespace
