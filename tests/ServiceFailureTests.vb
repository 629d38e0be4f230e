''' <summary>
''' GetStaff as IOperationService declares it: the one operation that the failing test services
''' below answer.
''' </summary>
<ServiceContract(Name:="IOperationService")>
Public Interface IStaffOperation
    ''' <summary>
    ''' Its actions and fault name match those of IOperationService, so the proxy's GetStaff reaches
    ''' this contract and reads the fault detail as its own exception type.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IOperationService/GetStaff", ReplyAction:="http://tempuri.org/IOperationService/GetStaffResponse"),
     FaultContract(GetType(TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetStaffTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException",
        [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>
    Function GetStaff(ByVal sessionId As Guid) As StaffDatasetEntity
End Interface

''' <summary>
''' Faults every call with the detail it holds.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class FaultingStaffService
    Implements IStaffOperation

    ''' <summary>
    ''' The test sets this between calls. Because the single instance answers every call, the next
    ''' fault carries the new detail.
    ''' </summary>
    Public Detail As TALMEBEXServiceException

    Public Function GetStaff(ByVal sessionId As Guid) As StaffDatasetEntity Implements IStaffOperation.GetStaff
        Throw New FaultException(Of TALMEBEXServiceException)(Detail, "Stock is locked")
    End Function
End Class

''' <summary>
''' Answers its first call later than the test binding's send timeout, and the next ones at once.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class SlowStaffService
    Implements IStaffOperation

    ''' <summary>
    ''' Interlocked is needed because Multiple concurrency lets the retried call arrive while the
    ''' first call still sleeps.
    ''' </summary>
    Public Calls As Integer

    Public Function GetStaff(ByVal sessionId As Guid) As StaffDatasetEntity Implements IStaffOperation.GetStaff
        ' Six seconds is past the 5 second timeout the test below counts on, so only the first
        ' call times out.
        If Threading.Interlocked.Increment(Calls) = 1 Then Threading.Thread.Sleep(TimeSpan.FromSeconds(6))
        Return New StaffDatasetEntity With {.Version = "answered"}
    End Function
End Class

''' <summary>
''' How the proxy meets a service that faults, answers late or is not there, each test service
''' hosted at the online address for its test alone.
''' </summary>
Public Class ServiceFailureTests

    ''' <summary>
    ''' Tests run one at a time and this class takes no fixture, so the online address is free here.
    ''' Each test closes its host in Finally so the next test can open one.
    ''' </summary>
    Private Shared Function Hosted(ByVal service As IStaffOperation) As ServiceHost
        Dim host As New ServiceHost(service)
        host.AddServiceEndpoint(GetType(IStaffOperation), New BasicHttpBinding(), Configuration.ConfigurationManager.AppSettings("OnlineAddress"))
        host.Open()
        Return host
    End Function

    <Fact>
    Public Sub ServiceFaultBecomesAnExceptionWithTheDetailCutAt2000Characters()
        Dim service As New FaultingStaffService With {.Detail = New TALMEBEXServiceException With {.Message = "Receipt 12 is open", .ErrorId = 42, .Exceptions = {"first", "second"}}}
        Dim host As ServiceHost = Hosted(service)
        Try
            Dim proxy As IOperationProxyService = StandInHosts.Proxy(True)
            Dim thrown As Exception = Assert.Throws(Of Exception)(Function() proxy.GetStaff())
            ' The message joins the fault reason, the detail's message and each of its Exceptions
            ' with CRLF, and ErrorId lands in Data under ErrorID.
            Assert.Equal(String.Join(vbCrLf, "Stock is locked", "Receipt 12 is open", "first", "second"), thrown.Message)
            Assert.Equal(42, CInt(thrown.Data("ErrorID")))
            service.Detail = New TALMEBEXServiceException With {.Message = "Receipt 12 is open"}
            ' With no Exceptions, only the reason and the detail message remain.
            Assert.Equal("Stock is locked" & vbCrLf & "Receipt 12 is open", Assert.Throws(Of Exception)(Function() proxy.GetStaff()).Message)
            service.Detail = New TALMEBEXServiceException With {.Message = New String("x"c, 3000), .Exceptions = {}}
            thrown = Assert.Throws(Of Exception)(Function() proxy.GetStaff())
            ' The whole message stops at 2000 characters: the reason's 15 plus the 2 of the CRLF
            ' leave room for 1983 of the 3000 x's.
            Assert.Equal("Stock is locked" & vbCrLf & New String("x"c, 2000 - 17), thrown.Message)
            ' With ErrorId left unset, Data gets no ErrorID entry.
            Assert.False(thrown.Data.Contains("ErrorID"))
        Finally
            host.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TimeoutIsRetriedAfterAPauseAndTheCallThenSucceeds()
        Dim service As New SlowStaffService()
        Dim host As ServiceHost = Hosted(service)
        Try
            Dim watch As Stopwatch = Stopwatch.StartNew()
            ' The first call times out after 5 seconds, the proxy pauses 2 seconds and calls
            ' again, and that second call answers at once. That makes two calls and at least 7
            ' seconds.
            Assert.Equal("answered", StandInHosts.Proxy(True).GetStaff().Version)
            Assert.Equal(2, service.Calls)
            Assert.True(watch.Elapsed >= TimeSpan.FromSeconds(7), "the retry came after the 5 second timeout and the 2 second pause")
        Finally
            host.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SaveWithoutAWorkItemGivesUpWhenTheServiceStaysUnreachable()
        ' Built directly rather than by the shell, this proxy has no WorkItem. This test opens no
        ' host, so the save cannot reach a service, and the EndpointNotFoundException reaches the
        ' caller.
        Dim proxy As New OperationProxyService.Services.OperationProxyService()
        Assert.Throws(Of EndpointNotFoundException)(Function() proxy.SaveDualParticipation(New DualParticipationDatasetEntity(), Date.Today, Guid.Empty, Guid.Empty, False))
    End Sub

End Class
