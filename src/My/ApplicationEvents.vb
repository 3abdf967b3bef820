Namespace My

    ''' <summary>
    ''' The program's start: whether this installation is a remote one is read once from App.config.
    ''' </summary>
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            PbIsRemote = CBool(Global.System.Configuration.ConfigurationManager.AppSettings("IsRemote"))
        End Sub
    End Class
End Namespace
