' At startup, forces TLS 1.2 for web requests and lets four connections to the configured API host
' run at once.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Net.ServicePointManager.FindServicePoint(New Uri(My.Settings.ApiUrl)).ConnectionLimit = 4
        End Sub

    End Class

End Namespace
