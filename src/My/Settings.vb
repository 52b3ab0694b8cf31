Namespace My
    ''' <summary>
    ''' Mono's settings provider saves a setting that still holds its default as an empty value, so
    ''' after the first Save every setting that was never set reads "". Reading each value and
    ''' setting a default one to itself before saving makes it save as its default text.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                Dim current As Object = value.PropertyValue
                If value.UsingDefaultValue Then value.PropertyValue = current
            Next
        End Sub
    End Class
End Namespace
