Namespace My

    Partial Friend NotInheritable Class MySettings

        ' For Mono, which saves every value not assigned in this run as empty: each is assigned itself first.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.SettingsSaving
            For Each v As System.Configuration.SettingsPropertyValue In PropertyValues
                v.PropertyValue = v.PropertyValue
            Next
        End Sub
    End Class
End Namespace
