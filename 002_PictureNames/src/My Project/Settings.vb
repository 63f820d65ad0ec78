Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono writes a setting that still holds its default value as empty, and in-place changes
        ''' to such a StringCollection are lost. Each value is assigned once, so all are written.
        ''' </summary>
        Public Overrides Sub Save()
            For Each objProperty As System.Configuration.SettingsProperty In Me.Properties
                Me(objProperty.Name) = Me(objProperty.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
