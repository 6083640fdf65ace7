Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Each value is assigned again before a save: the layer lists, changed in place
        ''' (Clear/Add), are then marked changed, and a setting never read is written with its
        ''' default instead of an empty value, so that the save writes them on every platform.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As System.Configuration.SettingsPropertyValue In PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

    End Class
End Namespace
