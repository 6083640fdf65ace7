Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' The layer lists are changed in place (Clear/Add). Assigning them again before a save
        ''' marks them changed, so that the save writes them on every platform.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            LayersNames = LayersNames
            LayersValues = LayersValues
            LayersStatus = LayersStatus
        End Sub

    End Class
End Namespace
