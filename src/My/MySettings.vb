Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes a setting still at its default as an empty value; given
        ''' its own value, it writes the default instead. Mono knows that a value is its default only
        ''' once the value has been read.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each wert As System.Configuration.SettingsPropertyValue In PropertyValues
                Dim inhalt As Object = Me(wert.Name)
                If wert.UsingDefaultValue Then Me(wert.Name) = inhalt
            Next
        End Sub

    End Class

End Namespace
