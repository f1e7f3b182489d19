Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes a setting that still holds its default value as an empty
        ''' value, so the player's and the computer's names would come back empty on the next start.
        ''' Setting each value to itself before the save makes it written as it is.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Value As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                Me(Value.Name) = Value.PropertyValue
            Next
        End Sub
    End Class
End Namespace
