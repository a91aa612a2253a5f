Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' The connection strings stand in the .exe.config's connectionStrings section, where
        ''' frmImpostazioni saves them. Mono's settings provider does not read that section for
        ''' connection-string settings, so they are taken from it here as .NET does.
        ''' </summary>
        Private Sub MySettings_SettingsLoaded(ByVal sender As Object, ByVal e As System.Configuration.SettingsLoadedEventArgs) Handles Me.SettingsLoaded
            For Each nome As String In New String() {"stickerDBConnectionString", "StickerDB_VelvoroConnectionString"}
                Dim cs As System.Configuration.ConnectionStringSettings = System.Configuration.ConfigurationManager.ConnectionStrings("stickerManager.My.MySettings." & nome)
                If cs IsNot Nothing Then Me(nome) = cs.ConnectionString
            Next
        End Sub
    End Class
End Namespace
