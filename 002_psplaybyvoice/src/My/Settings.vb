Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Under Mono, Upgrade writes every setting that no earlier version had as empty text; such a
        ' setting keeps its default value instead.
        Private Sub MySettings_SettingsLoaded(sender As Object, e As Global.System.Configuration.SettingsLoadedEventArgs) Handles Me.SettingsLoaded
            For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                If Equals(value.SerializedValue, String.Empty) AndAlso Not String.IsNullOrEmpty(CStr(value.Property.DefaultValue)) Then
                    value.SerializedValue = value.Property.DefaultValue
                    value.Deserialized = False
                End If
            Next
        End Sub
    End Class
End Namespace
