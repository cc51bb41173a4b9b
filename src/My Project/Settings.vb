Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono saves a user setting that was never assigned as an empty value, so a slot left at
        ''' its default would read back "" at the next start. Each value is assigned to itself
        ''' before the save, which makes Mono write the real value.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                Me(value.Name) = value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
