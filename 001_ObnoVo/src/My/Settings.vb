Namespace My

    Partial Public NotInheritable Class MySettings

        ' Mono 6.8 saves an empty value for every setting that was not assigned during the run, so
        ' the defaults (BaseDir, LogsDir, LogFileName...) would come back empty at the next start:
        ' each setting is assigned its own value before the save.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each propiedad As System.Configuration.SettingsProperty In Me.Properties
                Me(propiedad.Name) = Me(propiedad.Name)
            Next
        End Sub

    End Class

End Namespace
