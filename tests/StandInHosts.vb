<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The stand-in operations service, online and local, at the test App.config's addresses, open for
''' the tests of one class.
''' </summary>
Public Class StandInHosts
    Implements IDisposable

    Private ReadOnly _hosts As ServiceHost() = Stubs.Program.OpenHosts()

    ''' <summary>
    ''' The proxy that the module registers when the shell starts it.
    ''' </summary>
    Public Shared Function Proxy(ByVal connected As Boolean) As IOperationProxyService
        Return Shell.Start(connected).Services.Get(Of IOperationProxyService)(True)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each host As ServiceHost In _hosts
            host.Close()
        Next
    End Sub

End Class
