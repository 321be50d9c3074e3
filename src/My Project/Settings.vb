Namespace My
    Partial Friend NotInheritable Class MySettings
        ''' <summary>
        ''' Mono's settings provider does not read the connection strings from app.config's
        ''' connectionStrings section, as .NET's does; this takes them from there.
        ''' </summary>
        Private Sub MySettings_SettingsLoaded(ByVal sender As Object, ByVal e As Global.System.Configuration.SettingsLoadedEventArgs) Handles Me.SettingsLoaded
            For Each name As String In New String() {"test4ConnectionString", "erpharmaConnectionString"}
                Dim cs As Global.System.Configuration.ConnectionStringSettings = Global.System.Configuration.ConfigurationManager.ConnectionStrings("My.MySettings." & name)
                If cs IsNot Nothing Then Me(name) = cs.ConnectionString
            Next
        End Sub
    End Class
End Namespace
