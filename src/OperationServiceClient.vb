'''<summary>
'''Represents the client for the service.
'''</summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class OperationServiceClient
    Inherits System.ServiceModel.ClientBase(Of IOperationService)
    Implements IOperationService

    ''' <summary>
    ''' Each operation below forwards to MyBase.Channel, which opens the channel on first use. Once
    ''' the channel faults, this instance cannot be reused and must be aborted and replaced. This
    ''' constructor uses the only endpoint configured for IOperationService, so it throws
    ''' InvalidOperationException when the config has none or several.
    ''' </summary>
    Public Sub New()
        ' The base builds its channel factory here from the application config, so a bad endpoint,
        ' binding or behaviour section throws at construction rather than at the first call.
        ' Client credentials and endpoint behaviours can still be set on this instance until the
        ' first operation opens it; after that they are fixed.
        MyBase.New
    End Sub

    ''' <summary>
    ''' endpointConfigurationName must match an endpoint name under system.serviceModel/client in
    ''' the application config, or construction throws.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        ' The config lookup matches on the contract as well as the name, so an endpoint with this
        ' name but a different contract still fails here.
        MyBase.New(endpointConfigurationName)
    End Sub

    ''' <summary>
    ''' Binding and behaviours come from the named endpoint and only the address is replaced, so
    ''' remoteAddress must be an absolute URI.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        ' The base turns the string into an EndpointAddress, so text that is not a well-formed URI
        ' throws UriFormatException here, before any message is sent.
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' Same as the string overload, but an EndpointAddress can also carry an identity and headers.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        ' Any address, identity or headers held by the configured endpoint are replaced by this
        ' value, while binding and behaviours still come from config.
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub

    ''' <summary>
    ''' Reads no configuration, so settings such as message size quotas and timeouts must already be
    ''' set on the binding passed in.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        ' The contract description is built from the attributes on IOperationService. Disposing
        ' goes through Close, which can throw on a faulted instance, so in that state Abort is the
        ' way to release it.
        MyBase.New(binding, remoteAddress)
    End Sub

    ''' <summary>
    ''' parameters is serialized as given, so Nothing and an empty array reach the service as
    ''' different messages. A service fault surfaces here as FaultException, and transport failures
    ''' as CommunicationException or TimeoutException.
    ''' </summary>
    Public Function GetAlerts(ByVal sessionId As System.Guid, ByVal parameters() As TALMEBEX.Services.Operations.BusinessObjects.AlertsParameters) As TALMEBEX.Services.Operations.BusinessObjects.AlertsDatasetEntity Implements IOperationService.GetAlerts
        ' Blocks the calling thread for the whole round trip, bounded by the binding's send
        ' timeout. The deserialized reply is returned as it is, with no null check, so Nothing
        ' from the service reaches the caller unchanged.
        Return MyBase.Channel.GetAlerts(sessionId, parameters)
    End Function

    ''' <summary>
    ''' Errors from the service are observed through the returned Task, when it is waited on or its
    ''' Result is read, rather than at the call.
    ''' </summary>
    Public Function GetAlertsAsync(ByVal sessionId As System.Guid, ByVal parameters() As TALMEBEX.Services.Operations.BusinessObjects.AlertsParameters) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.AlertsDatasetEntity) Implements IOperationService.GetAlertsAsync
        ' The request is started before this method returns. Dropping the Task does not cancel the
        ' call; it only loses the result and any error.
        Return MyBase.Channel.GetAlertsAsync(sessionId, parameters)
    End Function

    ''' <summary>
    ''' matchDate is a DateTime, so its Kind travels with it: Utc, Local and Unspecified values are
    ''' written differently, unlike the DateTimeOffset taken by the card-day calls.
    ''' </summary>
    Public Function GetDualParticipation(ByVal sessionId As System.Guid, ByVal matchDate As Date, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid, ByVal ResolvedIn As Boolean) As TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity Implements IOperationService.GetDualParticipation
        ' LocalAgency and Clinic are both Guid and are forwarded by position, so swapping them at
        ' a call site still compiles but sends each value in the other's role.
        Return MyBase.Channel.GetDualParticipation(sessionId, matchDate, LocalAgency, Clinic, ResolvedIn)
    End Function

    ''' <summary>
    ''' Takes the same five inputs in the same order as GetDualParticipation, and the same DateTime
    ''' Kind rule applies to matchDate.
    ''' </summary>
    Public Function GetDualParticipationAsync(ByVal sessionId As System.Guid, ByVal matchDate As Date, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid, ByVal ResolvedIn As Boolean) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity) Implements IOperationService.GetDualParticipationAsync
        ' Sync and async calls share the one Channel, so a fault raised by either leaves both
        ' unusable on this instance.
        Return MyBase.Channel.GetDualParticipationAsync(sessionId, matchDate, LocalAgency, Clinic, ResolvedIn)
    End Function

    ''' <summary>
    ''' number is a Decimal, so it is sent exactly, with no floating-point rounding.
    ''' </summary>
    Public Function GetEBTTransaction(ByVal sessionId As System.Guid, ByVal number As Decimal) As TALMEBEX.Services.Operations.BusinessObjects.EBTTransactionDatasetEntity Implements IOperationService.GetEBTTransaction
        ' For example, 1234567890.12 reaches the service with both decimal places intact, which a
        ' Double cannot guarantee because it cannot hold 0.12 exactly.
        Return MyBase.Channel.GetEBTTransaction(sessionId, number)
    End Function

    ''' <summary>
    ''' Same Decimal input as GetEBTTransaction, forwarded without any rounding or conversion.
    ''' </summary>
    Public Function GetEBTTransactionAsync(ByVal sessionId As System.Guid, ByVal number As Decimal) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTTransactionDatasetEntity) Implements IOperationService.GetEBTTransactionAsync
        ' Reading Result or calling Wait wraps a failure in AggregateException, while Await
        ' rethrows the inner exception itself, so handlers must match the style of waiting.
        Return MyBase.Channel.GetEBTTransactionAsync(sessionId, number)
    End Function

    ''' <summary>
    ''' sessionId is the only input, and the client adds no filter of its own; this holds for each
    ''' session-only read below.
    ''' </summary>
    Public Function GetLAClinicEBTStock(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity Implements IOperationService.GetLAClinicEBTStock
        ' The client does not check sessionId. Guid.Empty is an ordinary Guid value and is sent
        ' unchanged, so an empty or expired session is judged only by the service.
        Return MyBase.Channel.GetLAClinicEBTStock(sessionId)
    End Function

    ''' <summary>
    ''' Async form of GetLAClinicEBTStock; its single input is handled in the same way.
    ''' </summary>
    Public Function GetLAClinicEBTStockAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity) Implements IOperationService.GetLAClinicEBTStockAsync
        ' A large stock dataset can exceed the binding's MaxReceivedMessageSize. The reply is then
        ' rejected on receipt, and the failure reaches the Task as a CommunicationException.
        Return MyBase.Channel.GetLAClinicEBTStockAsync(sessionId)
    End Function

    ''' <summary>
    ''' This read returns a different entity type from GetLAClinicEBTStock even though its input is
    ''' the same. Each Save accepts only its own type, so the two results cannot be mixed up when
    ''' saving.
    ''' </summary>
    Public Function GetLAClinicFIStock(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity Implements IOperationService.GetLAClinicFIStock
        Return MyBase.Channel.GetLAClinicFIStock(sessionId)
    End Function

    Public Function GetLAClinicFIStockAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity) Implements IOperationService.GetLAClinicFIStockAsync
        ' This method returns the channel's own Task. The client adds no continuation, timeout or
        ' retry.
        Return MyBase.Channel.GetLAClinicFIStockAsync(sessionId)
    End Function

    ''' <summary>
    ''' Non-serialized and serialized inventory are read and saved through separate operations with
    ''' separate entity types.
    ''' </summary>
    Public Function GetNonSerializedInventory(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity Implements IOperationService.GetNonSerializedInventory
        Return MyBase.Channel.GetNonSerializedInventory(sessionId)
    End Function

    Public Function GetNonSerializedInventoryAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity) Implements IOperationService.GetNonSerializedInventoryAsync
        ' Whether overlapping async calls on this one instance run in parallel depends on the
        ' binding and the service, not on this client.
        Return MyBase.Channel.GetNonSerializedInventoryAsync(sessionId)
    End Function

    ''' <summary>
    ''' A Nothing reply passes straight to the caller, so code reading the log should test the
    ''' result before using it.
    ''' </summary>
    Public Function GetOutreachLog(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity Implements IOperationService.GetOutreachLog
        Return MyBase.Channel.GetOutreachLog(sessionId)
    End Function

    ''' <summary>
    ''' Async form of GetOutreachLog; a Nothing result reaches the Task in the same way.
    ''' </summary>
    Public Function GetOutreachLogAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity) Implements IOperationService.GetOutreachLogAsync
        Return MyBase.Channel.GetOutreachLogAsync(sessionId)
    End Function

    ''' <summary>
    ''' The entity read here has the type that SaveSerializedInventory accepts and returns, so a
    ''' read, edit and save cycle needs no conversion.
    ''' </summary>
    Public Function GetSerializedInventory(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity Implements IOperationService.GetSerializedInventory
        Return MyBase.Channel.GetSerializedInventory(sessionId)
    End Function

    ''' <summary>
    ''' Async form of GetSerializedInventory; its result type also feeds
    ''' SaveSerializedInventoryAsync directly.
    ''' </summary>
    Public Function GetSerializedInventoryAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity) Implements IOperationService.GetSerializedInventoryAsync
        Return MyBase.Channel.GetSerializedInventoryAsync(sessionId)
    End Function

    ''' <summary>
    ''' Staff and TimeStudyStaff use distinct operations and distinct entity types, so records read
    ''' from one cannot be passed to the other's Save.
    ''' </summary>
    Public Function GetStaff(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity Implements IOperationService.GetStaff
        Return MyBase.Channel.GetStaff(sessionId)
    End Function

    ''' <summary>
    ''' Async form of GetStaff; its result feeds SaveStaff or SaveStaffAsync.
    ''' </summary>
    Public Function GetStaffAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity) Implements IOperationService.GetStaffAsync
        Return MyBase.Channel.GetStaffAsync(sessionId)
    End Function

    ''' <summary>
    ''' Like the other session-only reads, this takes no paging or filter input, so the whole result
    ''' arrives in one reply message and must fit the receive limits.
    ''' </summary>
    Public Function GetStateEBTInventory(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity Implements IOperationService.GetStateEBTInventory
        Return MyBase.Channel.GetStateEBTInventory(sessionId)
    End Function

    ''' <summary>
    ''' Async form of GetStateEBTInventory; it is subject to the same single-reply size limit.
    ''' </summary>
    Public Function GetStateEBTInventoryAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity) Implements IOperationService.GetStateEBTInventoryAsync
        Return MyBase.Channel.GetStateEBTInventoryAsync(sessionId)
    End Function

    ''' <summary>
    ''' The calling thread waits until the reply arrives or the timeout expires. On a thread that
    ''' must stay responsive, GetStateFIAsync returns at once instead.
    ''' </summary>
    Public Function GetStateFI(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity Implements IOperationService.GetStateFI
        Return MyBase.Channel.GetStateFI(sessionId)
    End Function

    ''' <summary>
    ''' Async form of GetStateFI, returning the same entity type that SaveStateFI accepts.
    ''' </summary>
    Public Function GetStateFIAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity) Implements IOperationService.GetStateFIAsync
        Return MyBase.Channel.GetStateFIAsync(sessionId)
    End Function

    ''' <summary>
    ''' Returns the time-study entity type, which only SaveTimeStudyStaff and its async form accept.
    ''' </summary>
    Public Function GetTimeStudyStaff(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity Implements IOperationService.GetTimeStudyStaff
        Return MyBase.Channel.GetTimeStudyStaff(sessionId)
    End Function

    ''' <summary>
    ''' Async form of GetTimeStudyStaff, with the same single sessionId input.
    ''' </summary>
    Public Function GetTimeStudyStaffAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity) Implements IOperationService.GetTimeStudyStaffAsync
        Return MyBase.Channel.GetTimeStudyStaffAsync(sessionId)
    End Function

    ''' <summary>
    ''' Three reads return the same card-day entity type, by session only, by date, or by agency and
    ''' optional clinic.
    ''' </summary>
    Public Function GetEBTLocalCardDay(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationService.GetEBTLocalCardDay
        ' Its result has the same type as the ByDate and ByID reads, so any of the three can feed
        ' SaveEBTLocalCardDay or SaveEBTLocalCardDayByDate.
        Return MyBase.Channel.GetEBTLocalCardDay(sessionId)
    End Function

    Public Function GetEBTLocalCardDayAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity) Implements IOperationService.GetEBTLocalCardDayAsync
        ' Async form of GetEBTLocalCardDay; it shares the channel and fault state with the other
        ' card-day calls.
        Return MyBase.Channel.GetEBTLocalCardDayAsync(sessionId)
    End Function

    ''' <summary>
    ''' Dt keeps its offset on the wire, so 09:00+02:00 and 07:00+00:00 are the same instant but are
    ''' written as different values.
    ''' </summary>
    Public Function GetEBTLocalCardDayByDate(ByVal sessionId As System.Guid, ByVal Dt As System.DateTimeOffset) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationService.GetEBTLocalCardDayByDate
        ' The client does not normalise the offset. A value built from DateTime.Now carries the
        ' machine's local offset, so the same call made from two time zones sends two different
        ' offsets.
        Return MyBase.Channel.GetEBTLocalCardDayByDate(sessionId, Dt)
    End Function

    ''' <summary>
    ''' Async form of GetEBTLocalCardDayByDate; Dt is forwarded with its offset unchanged.
    ''' </summary>
    Public Function GetEBTLocalCardDayByDateAsync(ByVal sessionId As System.Guid, ByVal Dt As System.DateTimeOffset) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity) Implements IOperationService.GetEBTLocalCardDayByDateAsync
        Return MyBase.Channel.GetEBTLocalCardDayByDateAsync(sessionId, Dt)
    End Function

    ''' <summary>
    ''' Clinic is nullable: Nothing is sent as nil, not as Guid.Empty, so the service can tell "no
    ''' clinic" apart from an empty identifier.
    ''' </summary>
    Public Function GetEBTLocalCardDayByID(ByVal sessionId As System.Guid, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid?) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationService.GetEBTLocalCardDayByID
        ' A plain Guid widens implicitly to Guid?, so callers that always have a clinic can pass
        ' it directly and pass Nothing only to leave it out.
        Return MyBase.Channel.GetEBTLocalCardDayByID(sessionId, LocalAgency, Clinic)
    End Function

    ''' <summary>
    ''' Async form of GetEBTLocalCardDayByID; the nullable Clinic is forwarded in the same way.
    ''' </summary>
    Public Function GetEBTLocalCardDayByIDAsync(ByVal sessionId As System.Guid, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid?) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity) Implements IOperationService.GetEBTLocalCardDayByIDAsync
        Return MyBase.Channel.GetEBTLocalCardDayByIDAsync(sessionId, LocalAgency, Clinic)
    End Function

    ''' <summary>
    ''' Reads the entity type that SaveEBTStockLocalOutsideCard accepts, so a read result can be
    ''' edited and passed straight back.
    ''' </summary>
    Public Function GetEBTStockLocalOutsideCard(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity Implements IOperationService.GetEBTStockLocalOutsideCard
        Return MyBase.Channel.GetEBTStockLocalOutsideCard(sessionId)
    End Function

    ''' <summary>
    ''' Async form of GetEBTStockLocalOutsideCard, with the same single sessionId input.
    ''' </summary>
    Public Function GetEBTStockLocalOutsideCardAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity) Implements IOperationService.GetEBTStockLocalOutsideCardAsync
        Return MyBase.Channel.GetEBTStockLocalOutsideCardAsync(sessionId)
    End Function

    ''' <summary>
    ''' The result type is EBTCardAvailableForCheckOutDataSetEntity, and no Save operation in this
    ''' client takes it, so this data can only be read through this client.
    ''' </summary>
    Public Function GetEBTAvailableCardsWithAgency(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.EBTCardAvailableForCheckOutDataSetEntity Implements IOperationService.GetEBTAvailableCardsWithAgency
        Return MyBase.Channel.GetEBTAvailableCardsWithAgency(sessionId)
    End Function

    ''' <summary>
    ''' Async form of GetEBTAvailableCardsWithAgency; its result likewise has no matching Save here.
    ''' </summary>
    Public Function GetEBTAvailableCardsWithAgencyAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTCardAvailableForCheckOutDataSetEntity) Implements IOperationService.GetEBTAvailableCardsWithAgencyAsync
        Return MyBase.Channel.GetEBTAvailableCardsWithAgencyAsync(sessionId)
    End Function

    ''' <summary>
    ''' The entity travels with the same filter values that GetDualParticipation takes, in the same
    ''' order.
    ''' </summary>
    Public Function SaveDualParticipation(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity, ByVal matchDate As Date, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid, ByVal ResolvedIn As Boolean) As TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity Implements IOperationService.SaveDualParticipation
        ' The filter values are forwarded with the entity, so the risk of swapping LocalAgency and
        ' Clinic at GetDualParticipation applies here too, and matchDate keeps its Kind.
        Return MyBase.Channel.SaveDualParticipation(entity, matchDate, LocalAgency, Clinic, ResolvedIn)
    End Function

    Public Function SaveDualParticipationAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity, ByVal matchDate As Date, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid, ByVal ResolvedIn As Boolean) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity) Implements IOperationService.SaveDualParticipationAsync
        ' Async form of SaveDualParticipation, taking the same entity and filter values in the
        ' same order.
        Return MyBase.Channel.SaveDualParticipationAsync(entity, matchDate, LocalAgency, Clinic, ResolvedIn)
    End Function

    ''' <summary>
    ''' The argument is serialized and is not updated in place. Anything the service changes appears
    ''' only in the returned entity, so callers should keep the return value. The same holds for
    ''' every Save call.
    ''' </summary>
    Public Function SaveLAClinicEBTStock(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity Implements IOperationService.SaveLAClinicEBTStock
        ' Example: read with GetLAClinicEBTStock, edit it, save it, and then base the next save on
        ' the returned entity. Saving the edited local copy again would send it without whatever
        ' the service changed.
        Return MyBase.Channel.SaveLAClinicEBTStock(entity)
    End Function

    Public Function SaveLAClinicEBTStockAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity) Implements IOperationService.SaveLAClinicEBTStockAsync
        ' If the Task fails, the client cannot tell whether the service applied the save before
        ' the failure. A retry sends the same entity again.
        Return MyBase.Channel.SaveLAClinicEBTStockAsync(entity)
    End Function

    Public Function SaveLAClinicFIStock(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity Implements IOperationService.SaveLAClinicFIStock
        ' Accepts only LAClinicFIStockDatasetEntity, the type returned by GetLAClinicFIStock.
        Return MyBase.Channel.SaveLAClinicFIStock(entity)
    End Function

    Public Function SaveLAClinicFIStockAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity) Implements IOperationService.SaveLAClinicFIStockAsync
        Return MyBase.Channel.SaveLAClinicFIStockAsync(entity)
    End Function

    Public Function SaveNonSerializedInventory(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity Implements IOperationService.SaveNonSerializedInventory
        ' The client does not reject Nothing as entity; it passes it to the channel as is, so the
        ' service decides how to handle it.
        Return MyBase.Channel.SaveNonSerializedInventory(entity)
    End Function

    Public Function SaveNonSerializedInventoryAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity) Implements IOperationService.SaveNonSerializedInventoryAsync
        Return MyBase.Channel.SaveNonSerializedInventoryAsync(entity)
    End Function

    Public Function SaveOutreachLog(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity Implements IOperationService.SaveOutreachLog
        ' Saves the entity type read by GetOutreachLog, and the service's reply comes back as a
        ' new instance.
        Return MyBase.Channel.SaveOutreachLog(entity)
    End Function

    Public Function SaveOutreachLogAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity) Implements IOperationService.SaveOutreachLogAsync
        Return MyBase.Channel.SaveOutreachLogAsync(entity)
    End Function

    Public Function SaveSerializedInventory(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity Implements IOperationService.SaveSerializedInventory
        ' Accepts the type returned by GetSerializedInventory; non-serialized inventory has its
        ' own Save.
        Return MyBase.Channel.SaveSerializedInventory(entity)
    End Function

    Public Function SaveSerializedInventoryAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity) Implements IOperationService.SaveSerializedInventoryAsync
        Return MyBase.Channel.SaveSerializedInventoryAsync(entity)
    End Function

    Public Function SaveStaff(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity Implements IOperationService.SaveStaff
        ' A large staff entity must fit the service's receive limits on the way out and this
        ' binding's receive limits on the way back.
        Return MyBase.Channel.SaveStaff(entity)
    End Function

    Public Function SaveStaffAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity) Implements IOperationService.SaveStaffAsync
        Return MyBase.Channel.SaveStaffAsync(entity)
    End Function

    Public Function SaveStateEBTInventory(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity Implements IOperationService.SaveStateEBTInventory
        ' Saves the type read by GetStateEBTInventory, and the client applies no check to the
        ' entity before sending it.
        Return MyBase.Channel.SaveStateEBTInventory(entity)
    End Function

    Public Function SaveStateEBTInventoryAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity) Implements IOperationService.SaveStateEBTInventoryAsync
        Return MyBase.Channel.SaveStateEBTInventoryAsync(entity)
    End Function

    Public Function SaveStateFI(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity Implements IOperationService.SaveStateFI
        ' Saves the type read by GetStateFI. A transport failure here leaves the outcome on the
        ' service side unknown to the client.
        Return MyBase.Channel.SaveStateFI(entity)
    End Function

    Public Function SaveStateFIAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity) Implements IOperationService.SaveStateFIAsync
        Return MyBase.Channel.SaveStateFIAsync(entity)
    End Function

    Public Function SaveTimeStudyStaff(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity Implements IOperationService.SaveTimeStudyStaff
        ' Accepts only TimeStudyStaffDatasetEntity, so staff records from GetStaff cannot be
        ' passed here.
        Return MyBase.Channel.SaveTimeStudyStaff(entity)
    End Function

    Public Function SaveTimeStudyStaffAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity) Implements IOperationService.SaveTimeStudyStaffAsync
        Return MyBase.Channel.SaveTimeStudyStaffAsync(entity)
    End Function

    ''' <summary>
    ''' The Boolean comes straight from the service; the client neither checks nor caches it.
    ''' </summary>
    Public Function SetSessionForSynch(ByVal sessionId As System.Guid) As Boolean Implements IOperationService.SetSessionForSynch
        ' False is a normal reply and raises nothing. Only service faults and transport failures
        ' throw, so callers must test the value rather than rely on an exception.
        Return MyBase.Channel.SetSessionForSynch(sessionId)
    End Function

    Public Function SetSessionForSynchAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of Boolean) Implements IOperationService.SetSessionForSynchAsync
        ' The Task completes with the service's Boolean. A faulted Task means no value was
        ' received at all, which is different from a False result.
        Return MyBase.Channel.SetSessionForSynchAsync(sessionId)
    End Function

    Public Function SaveEBTLocalCardDay(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationService.SaveEBTLocalCardDay
        ' Unlike SaveEBTLocalCardDayByDate, this save sends no date beside the entity, so the
        ' choice of method decides whether a date travels with it.
        Return MyBase.Channel.SaveEBTLocalCardDay(entity)
    End Function

    Public Function SaveEBTLocalCardDayAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity) Implements IOperationService.SaveEBTLocalCardDayAsync
        Return MyBase.Channel.SaveEBTLocalCardDayAsync(entity)
    End Function

    ''' <summary>
    ''' dt carries its offset in the same way as the Dt of GetEBTLocalCardDayByDate.
    ''' </summary>
    Public Function SaveEBTLocalCardDayByDate(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity, ByVal dt As System.DateTimeOffset) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationService.SaveEBTLocalCardDayByDate
        ' dt is sent beside the entity rather than inside it, so the client does not check that dt
        ' agrees with any date held in the entity.
        Return MyBase.Channel.SaveEBTLocalCardDayByDate(entity, dt)
    End Function

    Public Function SaveEBTLocalCardDayByDateAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity, ByVal dt As System.DateTimeOffset) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity) Implements IOperationService.SaveEBTLocalCardDayByDateAsync
        ' Async form of SaveEBTLocalCardDayByDate; dt keeps its offset here as well.
        Return MyBase.Channel.SaveEBTLocalCardDayByDateAsync(entity, dt)
    End Function

    Public Function SaveEBTStockLocalOutsideCard(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity) As TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity Implements IOperationService.SaveEBTStockLocalOutsideCard
        ' The entity type matches the result of GetEBTStockLocalOutsideCard, so a read can be
        ' edited and passed straight back here.
        Return MyBase.Channel.SaveEBTStockLocalOutsideCard(entity)
    End Function

    Public Function SaveEBTStockLocalOutsideCardAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity) Implements IOperationService.SaveEBTStockLocalOutsideCardAsync
        ' The Task is tied to this instance, so aborting the client while the call is pending ends
        ' it with an exception rather than a result.
        Return MyBase.Channel.SaveEBTStockLocalOutsideCardAsync(entity)
    End Function
End Class
