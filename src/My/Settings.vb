Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono writes a value still at its default as empty text; setting each value to itself makes it
        ' write the value as it stands.
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each setting As System.Configuration.SettingsProperty In Me.Properties
                Me(setting.Name) = Me(setting.Name)
            Next
        End Sub

    End Class

End Namespace
