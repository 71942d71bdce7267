Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes a setting that still holds its default value as an empty one; a value that
        ' has been assigned is written as it is.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
