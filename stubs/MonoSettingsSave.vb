' Stands in for what the settings save on Windows does and Mono's does not: keep a user setting that is still
' at its default. Mono writes such a setting as an empty value, and the next start reads "" in its place (the
' port links' web addresses, clsMKey's key). A value given its own value is written as it is.
Namespace My

    Partial Friend NotInheritable Class MySettings

        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.SettingsSaving
            Try
                For Each value As System.Configuration.SettingsPropertyValue In Me.PropertyValues
                    value.PropertyValue = value.PropertyValue
                Next
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
