' Stand-in for the operations service's host: opens the online and the local (offline) instance at
' the addresses of App.config and runs until stopped.
Public Module Program

    ''' <summary>
    ''' Opens one instance of the service, with its own store, at each address: online, then local.
    ''' </summary>
    Public Function OpenHosts() As ServiceHost()
        Return {"OnlineAddress", "LocalAddress"}.Select(Function(key) Open(New OperationService(), ConfigurationManager.AppSettings(key))).ToArray()
    End Function

    Private Function Open(ByVal service As OperationService, ByVal address As String) As ServiceHost
        Dim host As New ServiceHost(service)
        host.AddServiceEndpoint(GetType(IOperationService), New BasicHttpBinding(), address)
        host.Open()
        Return host
    End Function

    Public Sub Main()
        For Each host As ServiceHost In OpenHosts()
            Console.WriteLine("Operations service listening at " & host.Description.Endpoints(0).Address.ToString())
        Next
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
