Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Under Mono a setting still at its default is saved empty unless it is given its own value.
        Private Sub MySettings_SettingsSaving(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each v As Configuration.SettingsPropertyValue In PropertyValues
                v.PropertyValue = v.PropertyValue
            Next
        End Sub
    End Class
End Namespace
