Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Marks every value that still uses its default as set, so that the settings provider
        ''' writes the default itself (Mono's writes an unset default as an empty value, which the
        ''' next start reads back).
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As Configuration.SettingsPropertyValue In PropertyValues
                If value.UsingDefaultValue Then value.PropertyValue = value.PropertyValue
            Next
        End Sub

    End Class

End Namespace
