Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono saves a setting that was never set as an empty value, which the next start then
        ''' reads instead of the default: each one is given its own value before the save.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each propriete As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(propriete.Name) = Me(propriete.Name)
            Next
        End Sub
    End Class

End Namespace
