Namespace My
    Partial Friend NotInheritable Class MySettings
        ''' <summary>
        ''' Mono's settings provider writes every value not read or set since loading as empty, so each
        ''' value is set to itself before the base class saves.
        ''' </summary>
        Public Overrides Sub Save()
            For Each p As System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
