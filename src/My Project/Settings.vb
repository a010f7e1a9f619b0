Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono saves a setting that still holds its default as empty text, which the next start reads
        ' back as "", so each such setting is given its default's text before the save.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                If value.UsingDefaultValue Then value.SerializedValue = value.Property.DefaultValue
            Next
        End Sub
    End Class
End Namespace
