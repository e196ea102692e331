Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono writes a user setting that was not assigned in this session as an empty value, so a
        ''' start that never opened the weight dialog would leave MyLastWeightTime empty for the next
        ''' one. Each user setting is therefore assigned its own value before it is saved.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each P As Configuration.SettingsProperty In Properties
                If P.Attributes.Contains(GetType(Configuration.UserScopedSettingAttribute)) Then Me(P.Name) = Me(P.Name)
            Next
        End Sub

    End Class

End Namespace
