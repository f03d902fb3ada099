Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes an empty value for every user setting still holding its
        ''' default (a colour that was only read, a font never changed), so the next start reads
        ''' Color.Empty and "". Taking each such value as set before the save writes it out in full.
        ''' </summary>
        Protected Overrides Sub OnSettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
            For Each Value As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                If Value.UsingDefaultValue Then
                    Value.PropertyValue = Value.PropertyValue
                    Value.IsDirty = True
                End If
            Next
            MyBase.OnSettingsSaving(sender, e)
        End Sub
    End Class
End Namespace
