Namespace My

    Partial Friend NotInheritable Class MySettings

        ''
        '' Mono writes a setting that still holds its default as an empty
        '' value; setting each one to itself makes it write the value.
        ''
        Private Sub MySettings_SettingsSaving( _
            ByVal sender As Object, _
            ByVal e As System.ComponentModel.CancelEventArgs _
        ) Handles Me.SettingsSaving
            For Each objValue As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                objValue.PropertyValue = objValue.PropertyValue
            Next
        End Sub
    End Class
End Namespace
