Namespace My

    'This class allows you to handle specific events on the settings class:
    ' The SettingsSaving event is raised before the setting values are saved.
    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono saves an empty value for every setting still at its default. Setting each user
        ''' setting to its own value before the save makes Mono write the value itself.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each prop As System.Configuration.SettingsProperty In Me.Properties
                If prop.Attributes.ContainsKey(GetType(System.Configuration.UserScopedSettingAttribute)) Then
                    Me(prop.Name) = Me(prop.Name)
                End If
            Next
        End Sub

    End Class

End Namespace
