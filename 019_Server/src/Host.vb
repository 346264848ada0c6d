' The start of part 019: serves NWService on this machine, http://localhost:Port/NWService.svc/ (Port in App.config).
Module Host

    Sub Main()
        EdmResources.EdmResources.Register()
        Dim address As New Uri(String.Format("http://localhost:{0}/NWService.svc/", Configuration.ConfigurationManager.AppSettings("Port")))
        Using serviceHost As New Data.Services.DataServiceHost(GetType(NWService), address)
            serviceHost.Open()
            Console.WriteLine("NWService: {0} (Strg+C beendet)", address)
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub

End Module
