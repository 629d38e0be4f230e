' Declares the client-side WCF service contract for an operations service and holds no logic or
' state of its own; a channel or client proxy built on this interface carries every call. Each
' remote operation has a synchronous method and a Task-returning twin that share one Action and
' ReplyAction, so WCF treats each pair as one operation. Every Get method takes a session Guid
' first and returns a dataset entity. Every Save method instead takes a dataset entity, plus extra
' values for two of them, and no session Guid. SetSessionForSynch takes only a session Guid and
' returns a Boolean.
Imports System.Runtime.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="IOperationService")>  _
Public Interface IOperationService
    
    ''' <summary>
    ''' The Action and ReplyAction URIs are the operation's identity on the wire and must equal what
    ''' the service publishes. The VB method name only supplies the operation name used to pair this
    ''' method with its Async twin. The fault contract lets a TALMEBEXServiceException from the
    ''' server arrive as FaultException(Of TALMEBEXServiceException), with the detail readable. The
    ''' fault Action, Name and Namespace must match the server's fault message for that typed detail
    ''' to be deserialized. Without a match the error reaches the caller as a plain FaultException.
    ''' A null or empty parameters array is still serialized and sent; the shown code does nothing
    ''' more with it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetAlerts", ReplyAction:="http://tempuri.org/IOperationService/GetAlertsResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetAlertsTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetAlerts(ByVal sessionId As System.Guid, ByVal parameters() As TALMEBEX.Services.Operations.BusinessObjects.AlertsParameters) As TALMEBEX.Services.Operations.BusinessObjects.AlertsDatasetEntity
    
    ''' <summary>
    ''' GetAlertsAsync repeats GetAlerts' Action and ReplyAction, so WCF pairs the two as one
    ''' operation. The fault contract declared on the synchronous method also covers this twin, and
    ''' a server fault surfaces when the returned Task is awaited. The signature takes no
    ''' CancellationToken, so the binding's send timeout is the only limit on a stalled call.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetAlerts", ReplyAction:="http://tempuri.org/IOperationService/GetAlertsResponse")>  _
    Function GetAlertsAsync(ByVal sessionId As System.Guid, ByVal parameters() As TALMEBEX.Services.Operations.BusinessObjects.AlertsParameters) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.AlertsDatasetEntity)
    
    ''' <summary>
    ''' WCF uses the VB parameter names (matchDate, LocalAgency, Clinic, ResolvedIn) as the message
    ''' element names, so renaming one, even changing its case, stops it matching what the service
    ''' reads. LocalAgency and Clinic are plain Guids, so a value is always sent. matchDate is a
    ''' DateTime whose Kind decides whether an offset is written. The split fault Action strings
    ''' join with no separator, so a stray space at the break would change the URI.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetDualParticipation", ReplyAction:="http://tempuri.org/IOperationService/GetDualParticipationResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetDualParticipationTALMEBEXServiceExceptionFaul"& _
        "t", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetDualParticipation(ByVal sessionId As System.Guid, ByVal matchDate As Date, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid, ByVal ResolvedIn As Boolean) As TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity
    
    ''' <summary>
    ''' GetDualParticipationAsync is the Task twin of GetDualParticipation, with the same five
    ''' parameters in the same order. Both must keep identical parameter lists and names, because
    ''' together they describe a single wire operation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetDualParticipation", ReplyAction:="http://tempuri.org/IOperationService/GetDualParticipationResponse")>  _
    Function GetDualParticipationAsync(ByVal sessionId As System.Guid, ByVal matchDate As Date, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid, ByVal ResolvedIn As Boolean) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity)
    
    ''' <summary>
    ''' GetEBTTransaction sends number as a Decimal, which the data contract serializer writes as
    ''' xs:decimal. Fractional digits therefore reach the server without floating-point rounding on
    ''' the client side. The fault Action is GetEBTTransaction's own URI, and each operation's fault
    ''' Action differs only in this operation segment.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTTransaction", ReplyAction:="http://tempuri.org/IOperationService/GetEBTTransactionResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetEBTTransactionTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetEBTTransaction(ByVal sessionId As System.Guid, ByVal number As Decimal) As TALMEBEX.Services.Operations.BusinessObjects.EBTTransactionDatasetEntity
    
    ''' <summary>
    ''' GetEBTTransactionAsync is the awaitable form of GetEBTTransaction. Awaiting it yields the
    ''' same EBTTransactionDatasetEntity, or it raises the same exceptions that the blocking call
    ''' would.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTTransaction", ReplyAction:="http://tempuri.org/IOperationService/GetEBTTransactionResponse")>  _
    Function GetEBTTransactionAsync(ByVal sessionId As System.Guid, ByVal number As Decimal) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTTransactionDatasetEntity)
    
    ''' <summary>
    ''' Like most reads here, GetLAClinicEBTStock takes only the session Guid, so any filtering of
    ''' the returned stock happens on the server from that session. A TALMEBEXServiceException fault
    ''' carries the typed detail only when the fault Action and Namespace match what the server
    ''' sends.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetLAClinicEBTStock", ReplyAction:="http://tempuri.org/IOperationService/GetLAClinicEBTStockResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetLAClinicEBTStockTALMEBEXServiceExceptionFault",  _
        Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetLAClinicEBTStock(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity
    
    ''' <summary>
    ''' GetLAClinicEBTStockAsync is the Task twin of GetLAClinicEBTStock. It returns a
    ''' LAClinicEBTStockDatasetEntity, the type that SaveLAClinicEBTStock later accepts and returns,
    ''' so a read, edit and save cycle uses one type.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetLAClinicEBTStock", ReplyAction:="http://tempuri.org/IOperationService/GetLAClinicEBTStockResponse")>  _
    Function GetLAClinicEBTStockAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity)
    
    ''' <summary>
    ''' GetLAClinicFIStock has the same shape as GetLAClinicEBTStock: session Guid in, dataset
    ''' entity out. It pairs with SaveLAClinicFIStock, which takes and returns the same
    ''' LAClinicFIStockDatasetEntity type.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetLAClinicFIStock", ReplyAction:="http://tempuri.org/IOperationService/GetLAClinicFIStockResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetLAClinicFIStockTALMEBEXServiceExceptionFault",  _
        Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetLAClinicFIStock(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity
    
    ''' <summary>
    ''' GetLAClinicFIStockAsync is the Task twin of GetLAClinicFIStock. It shares that method's
    ''' Action and ReplyAction, so the two must change together if the service renames the
    ''' operation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetLAClinicFIStock", ReplyAction:="http://tempuri.org/IOperationService/GetLAClinicFIStockResponse")>  _
    Function GetLAClinicFIStockAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity)
    
    ''' <summary>
    ''' GetNonSerializedInventory returns the entity type that SaveNonSerializedInventory takes
    ''' back. Its fault Action is split across two lines, and the compiler joins the pieces into one
    ''' constant, as attribute arguments require.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetNonSerializedInventory", ReplyAction:="http://tempuri.org/IOperationService/GetNonSerializedInventoryResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetNonSerializedInventoryTALMEBEXServiceExceptionFaul"& _
        "t", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetNonSerializedInventory(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity
    
    ''' <summary>
    ''' GetNonSerializedInventoryAsync is the Task twin of GetNonSerializedInventory. It declares no
    ''' fault contract of its own and relies on the one on the synchronous method of the pair.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetNonSerializedInventory", ReplyAction:="http://tempuri.org/IOperationService/GetNonSerializedInventoryResponse")>  _
    Function GetNonSerializedInventoryAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity)
    
    ''' <summary>
    ''' GetOutreachLog reads the outreach log for the session in one call and returns the whole
    ''' OutreachLogDatasetEntity. That is the type SaveOutreachLog takes back.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetOutreachLog", ReplyAction:="http://tempuri.org/IOperationService/GetOutreachLogResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetOutreachLogTALMEBEXServiceExceptionFault",  _
        Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetOutreachLog(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity
    
    ''' <summary>
    ''' GetOutreachLogAsync is the Task twin of GetOutreachLog. Its Action and ReplyAction must stay
    ''' character-for-character equal to the synchronous method's, or WCF no longer pairs them.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetOutreachLog", ReplyAction:="http://tempuri.org/IOperationService/GetOutreachLogResponse")>  _
    Function GetOutreachLogAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity)
    
    ''' <summary>
    ''' GetSerializedInventory is the counterpart of GetNonSerializedInventory, with the same
    ''' session-only input but a separate entity type. Mixing the two entity types up fails at
    ''' compile time, not on the wire.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetSerializedInventory", ReplyAction:="http://tempuri.org/IOperationService/GetSerializedInventoryResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetSerializedInventoryTALMEBEXServiceExceptionF"& _
        "ault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetSerializedInventory(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity
    
    ''' <summary>
    ''' GetSerializedInventoryAsync is the Task twin of GetSerializedInventory. Its ReplyAction
    ''' names the message the service sends back, and a reply under any other action is not matched
    ''' to this call.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetSerializedInventory", ReplyAction:="http://tempuri.org/IOperationService/GetSerializedInventoryResponse")>  _
    Function GetSerializedInventoryAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity)
    
    ''' <summary>
    ''' GetStaff returns a StaffDatasetEntity for the session. That is the type SaveStaff sends back
    ''' to the server and returns again after the save.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetStaff", ReplyAction:="http://tempuri.org/IOperationService/GetStaffResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetStaffTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException",  _
        [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetStaff(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity
    
    ''' <summary>
    ''' GetStaffAsync is the Task twin of GetStaff. Awaiting it on a UI thread resumes there
    ''' afterwards by the usual Task rules, which WCF does not change.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetStaff", ReplyAction:="http://tempuri.org/IOperationService/GetStaffResponse")>  _
    Function GetStaffAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity)
    
    ''' <summary>
    ''' GetStateEBTInventory reads state-level EBT inventory with only the session Guid as input. It
    ''' pairs with SaveStateEBTInventory through the shared StateEBTInventoryDatasetEntity type.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetStateEBTInventory", ReplyAction:="http://tempuri.org/IOperationService/GetStateEBTInventoryResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetStateEBTInventoryTALMEBEXServiceExceptionFaul"& _
        "t", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetStateEBTInventory(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity
    
    ''' <summary>
    ''' GetStateEBTInventoryAsync is the Task twin of GetStateEBTInventory. It has the same Action,
    ''' ReplyAction and return type, wrapped in Task(Of T).
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetStateEBTInventory", ReplyAction:="http://tempuri.org/IOperationService/GetStateEBTInventoryResponse")>  _
    Function GetStateEBTInventoryAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity)
    
    ''' <summary>
    ''' The fault Action URI here must equal, character for character, the one the service writes on
    ''' GetStateFI faults. Only then does the error arrive as FaultException(Of
    ''' TALMEBEXServiceException) with readable detail. Go by the URI the service publishes, not by
    ''' the pattern of the other operations.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetStateFI", ReplyAction:="http://tempuri.org/IOperationService/GetStateFIResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetStateFIMPSCServiceExceptionFault", Name:="TALMEBEXServiceException",  _
        [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetStateFI(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity
    
    ''' <summary>
    ''' GetStateFIAsync is the Task twin of GetStateFI and returns the StateFIDatasetEntity that
    ''' SaveStateFI accepts.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetStateFI", ReplyAction:="http://tempuri.org/IOperationService/GetStateFIResponse")>  _
    Function GetStateFIAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity)
    
    ''' <summary>
    ''' GetTimeStudyStaff returns a TimeStudyStaffDatasetEntity for the session. It is a separate
    ''' type from StaffDatasetEntity, so the two staff reads and saves are not interchangeable.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetTimeStudyStaff", ReplyAction:="http://tempuri.org/IOperationService/GetTimeStudyStaffResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetTimeStudyStaffTALMEBEXServiceExceptionFault",  _
        Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetTimeStudyStaff(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity
    
    ''' <summary>
    ''' GetTimeStudyStaffAsync is the Task twin of GetTimeStudyStaff, sharing its Action and
    ''' ReplyAction.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetTimeStudyStaff", ReplyAction:="http://tempuri.org/IOperationService/GetTimeStudyStaffResponse")>  _
    Function GetTimeStudyStaffAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity)
    
    ''' <summary>
    ''' GetEBTLocalCardDay is the session-only member of three reads that all return
    ''' EBTLocalCardDayDataSetEntity. The other two add a date (GetEBTLocalCardDayByDate) or an
    ''' agency and optional clinic (GetEBTLocalCardDayByID). Each is a distinct operation with its
    ''' own Action.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTLocalCardDay", ReplyAction:="http://tempuri.org/IOperationService/GetEBTLocalCardDayResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetEBTLocalCardDayTALMEBEXServiceExceptionFault",  _
        Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetEBTLocalCardDay(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity
    
    ''' <summary>
    ''' GetEBTLocalCardDayAsync is the Task twin of GetEBTLocalCardDay.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTLocalCardDay", ReplyAction:="http://tempuri.org/IOperationService/GetEBTLocalCardDayResponse")>  _
    Function GetEBTLocalCardDayAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity)
    
    ''' <summary>
    ''' Dt is a DateTimeOffset, which the data contract serializer sends as a UTC DateTime plus an
    ''' OffsetMinutes field. For example, 02:00 at +02:00 goes out as 00:00 UTC with OffsetMinutes
    ''' 120, so the caller's offset reaches the server intact. Dt is also the element name on the
    ''' wire.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByDate", ReplyAction:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByDateResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByDateTALMEBEXServiceExceptio"& _
        "nFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetEBTLocalCardDayByDate(ByVal sessionId As System.Guid, ByVal Dt As System.DateTimeOffset) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity
    
    ''' <summary>
    ''' GetEBTLocalCardDayByDateAsync is the Task twin of GetEBTLocalCardDayByDate. It must keep the
    ''' parameter name Dt with a capital D to match the synchronous method and the service.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByDate", ReplyAction:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByDateResponse")>  _
    Function GetEBTLocalCardDayByDateAsync(ByVal sessionId As System.Guid, ByVal Dt As System.DateTimeOffset) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity)
    
    ''' <summary>
    ''' Clinic is a Nullable(Of Guid), so the caller can pass Nothing. That is sent as a nil
    ''' element, which is distinct from every Guid value. LocalAgency, by contrast, is always sent.
    ''' As with GetStateFI, the fault Action must be exactly the URI the service emits for this
    ''' operation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByID", ReplyAction:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByIDRespon"& _
        "se"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByIDMPSCServiceExceptionF"& _
        "ault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetEBTLocalCardDayByID(ByVal sessionId As System.Guid, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Nullable(Of System.Guid)) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity
    
    ''' <summary>
    ''' GetEBTLocalCardDayByIDAsync is the Task twin of GetEBTLocalCardDayByID. Its ReplyAction is
    ''' split across two lines, and the pieces join into a single constant with no separator.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByID", ReplyAction:="http://tempuri.org/IOperationService/GetEBTLocalCardDayByIDRespon"& _
        "se")>  _
    Function GetEBTLocalCardDayByIDAsync(ByVal sessionId As System.Guid, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Nullable(Of System.Guid)) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity)
    
    ''' <summary>
    ''' GetEBTStockLocalOutsideCard returns an EBTStockLocalOutsideCardDataSetEntity.
    ''' SaveEBTStockLocalOutsideCard takes and returns that same type.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTStockLocalOutsideCard", ReplyAction:="http://tempuri.org/IOperationService/GetEBTStockLocalOutsideCa"& _
        "rdResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetEBTStockLocalOutsideCardTALMEBEXServiceEx"& _
        "ceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetEBTStockLocalOutsideCard(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity
    
    ''' <summary>
    ''' GetEBTStockLocalOutsideCardAsync is the Task twin of GetEBTStockLocalOutsideCard.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTStockLocalOutsideCard", ReplyAction:="http://tempuri.org/IOperationService/GetEBTStockLocalOutsideCa"& _
        "rdResponse")>  _
    Function GetEBTStockLocalOutsideCardAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity)
    
    ''' <summary>
    ''' Go by the declared type: this operation returns an EBTCardAvailableForCheckOutDataSetEntity,
    ''' not a type named after the operation. No Save operation in this contract accepts that type.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTAvailableCardsWithAgency", ReplyAction:="http://tempuri.org/IOperationService/GetEBTAvailableCardsWithA"& _
        "gencyResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/GetEBTAvailableCardsWithAgencyTALMEBEXService"& _
        "ExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function GetEBTAvailableCardsWithAgency(ByVal sessionId As System.Guid) As TALMEBEX.Services.Operations.BusinessObjects.EBTCardAvailableForCheckOutDataSetEntity
    
    ''' <summary>
    ''' GetEBTAvailableCardsWithAgencyAsync is the Task twin of GetEBTAvailableCardsWithAgency,
    ''' returning the same EBTCardAvailableForCheckOutDataSetEntity.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/GetEBTAvailableCardsWithAgency", ReplyAction:="http://tempuri.org/IOperationService/GetEBTAvailableCardsWithA"& _
        "gencyResponse")>  _
    Function GetEBTAvailableCardsWithAgencyAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTCardAvailableForCheckOutDataSetEntity)
    
    ''' <summary>
    ''' SaveDualParticipation is the only save with extra arguments. It sends the edited entity
    ''' together with the same matchDate, LocalAgency, Clinic and ResolvedIn values that
    ''' GetDualParticipation takes, but no session Guid. Continue with the returned entity rather
    ''' than the one passed in.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveDualParticipation", ReplyAction:="http://tempuri.org/IOperationService/SaveDualParticipationResp"& _
        "onse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveDualParticipationTALMEBEXServiceExce"& _
        "ptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveDualParticipation(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity, ByVal matchDate As Date, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid, ByVal ResolvedIn As Boolean) As TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity
    
    ''' <summary>
    ''' SaveDualParticipationAsync is the Task twin of SaveDualParticipation, with the entity first
    ''' and the four filter values in the same order and with the same names.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveDualParticipation", ReplyAction:="http://tempuri.org/IOperationService/SaveDualParticipationResp"& _
        "onse")>  _
    Function SaveDualParticipationAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity, ByVal matchDate As Date, ByVal LocalAgency As System.Guid, ByVal Clinic As System.Guid, ByVal ResolvedIn As Boolean) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.DualParticipationDatasetEntity)
    
    ''' <summary>
    ''' Each save below sends the whole dataset and returns one. The same rule applies to all of
    ''' them: continue with the returned object rather than the argument if server-side changes
    ''' matter. A TALMEBEXServiceException raised by the server arrives as FaultException(Of
    ''' TALMEBEXServiceException). Transport failures arrive as CommunicationException or
    ''' TimeoutException instead, and a retry handler should tell these apart.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveLAClinicEBTStock", ReplyAction:="http://tempuri.org/IOperationService/SaveLAClinicEBTStockResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveLAClinicEBTStockTALMEBEXServiceExceptio"& _
        "nFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveLAClinicEBTStock(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity
    
    ''' <summary>
    ''' SaveLAClinicEBTStockAsync is the Task twin of SaveLAClinicEBTStock. The whole entity is
    ''' serialized when the call starts, so changing it before the Task completes does not alter
    ''' what was sent.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveLAClinicEBTStock", ReplyAction:="http://tempuri.org/IOperationService/SaveLAClinicEBTStockResponse")>  _
    Function SaveLAClinicEBTStockAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.LAClinicEBTStockDatasetEntity)
    
    ''' <summary>
    ''' SaveLAClinicFIStock sends a LAClinicFIStockDatasetEntity and receives one back. Like every
    ''' Save method here, it carries no session Guid of its own.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveLAClinicFIStock", ReplyAction:="http://tempuri.org/IOperationService/SaveLAClinicFIStockResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveLAClinicFIStockTALMEBEXServiceExceptionF"& _
        "ault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveLAClinicFIStock(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity
    
    ''' <summary>
    ''' SaveLAClinicFIStockAsync is the Task twin of SaveLAClinicFIStock.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveLAClinicFIStock", ReplyAction:="http://tempuri.org/IOperationService/SaveLAClinicFIStockResponse")>  _
    Function SaveLAClinicFIStockAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.LAClinicFIStockDatasetEntity)
    
    ''' <summary>
    ''' SaveNonSerializedInventory writes back the entity type returned by
    ''' GetNonSerializedInventory. A typed fault from the server arrives as FaultException(Of
    ''' TALMEBEXServiceException) when the split fault Action joins to the service's exact URI.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveNonSerializedInventory", ReplyAction:="http://tempuri.org/IOperationService/SaveNonSerializedInvento"& _
        "ryResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveNonSerializedInventoryTALMEBEXService"& _
        "ExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveNonSerializedInventory(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity
    
    ''' <summary>
    ''' SaveNonSerializedInventoryAsync is the Task twin of SaveNonSerializedInventory.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveNonSerializedInventory", ReplyAction:="http://tempuri.org/IOperationService/SaveNonSerializedInvento"& _
        "ryResponse")>  _
    Function SaveNonSerializedInventoryAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.NonSerializedInventoryDatasetEntity)
    
    ''' <summary>
    ''' The split fault Action must still join to "...SaveOutreachLogTALMEBEXServiceExceptionFault"
    ''' for the typed fault to be recognised.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveOutreachLog", ReplyAction:="http://tempuri.org/IOperationService/SaveOutreachLogResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveOutreachLogTALMEBEXServiceExceptionFaul"& _
        "t", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveOutreachLog(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity
    
    ''' <summary>
    ''' SaveOutreachLogAsync is the Task twin of SaveOutreachLog and returns the
    ''' OutreachLogDatasetEntity the server sends back.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveOutreachLog", ReplyAction:="http://tempuri.org/IOperationService/SaveOutreachLogResponse")>  _
    Function SaveOutreachLogAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.OutreachLogDatasetEntity)
    
    ''' <summary>
    ''' SaveSerializedInventory takes and returns a SerializedInventoryDatasetEntity, the type read
    ''' by GetSerializedInventory.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveSerializedInventory", ReplyAction:="http://tempuri.org/IOperationService/SaveSerializedInventoryRespo"& _
        "nse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveSerializedInventoryTALMEBEXServiceExce"& _
        "ptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveSerializedInventory(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity
    
    ''' <summary>
    ''' SaveSerializedInventoryAsync is the Task twin of SaveSerializedInventory. Its ReplyAction is
    ''' split mid-word, and the joined string must still read ...SaveSerializedInventoryResponse.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveSerializedInventory", ReplyAction:="http://tempuri.org/IOperationService/SaveSerializedInventoryRespo"& _
        "nse")>  _
    Function SaveSerializedInventoryAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.SerializedInventoryDatasetEntity)
    
    ''' <summary>
    ''' The fault Namespace points at the data-contract namespace of
    ''' TALMEBEX.Services.Base.BusinessObjects. It has to match the namespace the server serializes
    ''' the exception under, or the detail cannot be read.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveStaff", ReplyAction:="http://tempuri.org/IOperationService/SaveStaffResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveStaffTALMEBEXServiceExceptionFault", Name:="TALMEBEXServiceException",  _
        [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveStaff(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity
    
    ''' <summary>
    ''' SaveStaffAsync is the Task twin of SaveStaff and returns a StaffDatasetEntity.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveStaff", ReplyAction:="http://tempuri.org/IOperationService/SaveStaffResponse")>  _
    Function SaveStaffAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StaffDatasetEntity)
    
    ''' <summary>
    ''' SaveStateEBTInventory sends and returns a StateEBTInventoryDatasetEntity, the type read by
    ''' GetStateEBTInventory.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveStateEBTInventory", ReplyAction:="http://tempuri.org/IOperationService/SaveStateEBTInventoryRespons"& _
        "e"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveStateEBTInventoryTALMEBEXServiceExcept"& _
        "ionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveStateEBTInventory(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity
    
    ''' <summary>
    ''' SaveStateEBTInventoryAsync is the Task twin of SaveStateEBTInventory.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveStateEBTInventory", ReplyAction:="http://tempuri.org/IOperationService/SaveStateEBTInventoryRespons"& _
        "e")>  _
    Function SaveStateEBTInventoryAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StateEBTInventoryDatasetEntity)
    
    ''' <summary>
    ''' SaveStateFI's fault Action must equal exactly what the service emits for this operation, or
    ''' faults lose their typed detail. Check it against the published contract rather than against
    ''' its neighbours.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveStateFI", ReplyAction:="http://tempuri.org/IOperationService/SaveStateFIResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveStateFIMPSCServiceExceptionFault",  _
        Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveStateFI(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity
    
    ''' <summary>
    ''' SaveStateFIAsync is the Task twin of SaveStateFI.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveStateFI", ReplyAction:="http://tempuri.org/IOperationService/SaveStateFIResponse")>  _
    Function SaveStateFIAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.StateFIDatasetEntity)
    
    ''' <summary>
    ''' SaveTimeStudyStaff sends and returns a TimeStudyStaffDatasetEntity, the type read by
    ''' GetTimeStudyStaff.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveTimeStudyStaff", ReplyAction:="http://tempuri.org/IOperationService/SaveTimeStudyStaffResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveTimeStudyStaffTALMEBEXServiceExceptio"& _
        "nFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveTimeStudyStaff(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity) As TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity
    
    ''' <summary>
    ''' SaveTimeStudyStaffAsync is the Task twin of SaveTimeStudyStaff.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveTimeStudyStaff", ReplyAction:="http://tempuri.org/IOperationService/SaveTimeStudyStaffResponse")>  _
    Function SaveTimeStudyStaffAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.TimeStudyStaffDatasetEntity)
    
    ''' <summary>
    ''' SetSessionForSynch is the only operation here that returns a Boolean rather than a dataset
    ''' entity. A False reply is an ordinary result, while a server-side TALMEBEXServiceException
    ''' arrives as a fault instead. Callers therefore need to check both the return value and the
    ''' exception.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SetSessionForSynch", ReplyAction:="http://tempuri.org/IOperationService/SetSessionForSynchResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SetSessionForSynchTALMEBEXServiceExceptio"& _
        "nFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SetSessionForSynch(ByVal sessionId As System.Guid) As Boolean
    
    ''' <summary>
    ''' SetSessionForSynchAsync is the Task twin of SetSessionForSynch and completes with the
    ''' Boolean result.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SetSessionForSynch", ReplyAction:="http://tempuri.org/IOperationService/SetSessionForSynchResponse")>  _
    Function SetSessionForSynchAsync(ByVal sessionId As System.Guid) As System.Threading.Tasks.Task(Of Boolean)
    
    ''' <summary>
    ''' SaveEBTLocalCardDay sends an EBTLocalCardDayDataSetEntity, the type returned by all three
    ''' GetEBTLocalCardDay reads, and returns one.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveEBTLocalCardDay", ReplyAction:="http://tempuri.org/IOperationService/SaveEBTLocalCardDayResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveEBTLocalCardDayTALMEBEXServiceExceptionF"& _
        "ault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveEBTLocalCardDay(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity
    
    ''' <summary>
    ''' SaveEBTLocalCardDayAsync is the Task twin of SaveEBTLocalCardDay.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveEBTLocalCardDay", ReplyAction:="http://tempuri.org/IOperationService/SaveEBTLocalCardDayResponse")>  _
    Function SaveEBTLocalCardDayAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity)
    
    ''' <summary>
    ''' Here the date parameter is named dt, lower case, unlike Dt in GetEBTLocalCardDayByDate.
    ''' Because parameter names are the wire element names, each must keep the spelling its own
    ''' server operation expects. dt is a DateTimeOffset, so its offset travels with it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveEBTLocalCardDayByDate", ReplyAction:="http://tempuri.org/IOperationService/SaveEBTLocalCardDayByDateRe"& _
        "sponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveEBTLocalCardDayByDateTALMEBEXService"& _
        "ExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveEBTLocalCardDayByDate(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity, ByVal dt As System.DateTimeOffset) As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity
    
    ''' <summary>
    ''' SaveEBTLocalCardDayByDateAsync is the Task twin of SaveEBTLocalCardDayByDate and must keep
    ''' the lower-case dt to match it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveEBTLocalCardDayByDate", ReplyAction:="http://tempuri.org/IOperationService/SaveEBTLocalCardDayByDateRe"& _
        "sponse")>  _
    Function SaveEBTLocalCardDayByDateAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity, ByVal dt As System.DateTimeOffset) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTLocalCardDayDataSetEntity)
    
    ''' <summary>
    ''' SaveEBTStockLocalOutsideCard sends and returns an EBTStockLocalOutsideCardDataSetEntity. Its
    ''' fault Action is split mid-word, and the joined pieces must read
    ''' ...SaveEBTStockLocalOutsideCardTALMEBEXServiceExceptionFault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveEBTStockLocalOutsideCard", ReplyAction:="http://tempuri.org/IOperationService/SaveEBTStockLocalOutside"& _
        "CardResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException), Action:="http://tempuri.org/IOperationService/SaveEBTStockLocalOutsideCardTALMEBEXSer"& _
        "viceExceptionFault", Name:="TALMEBEXServiceException", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")>  _
    Function SaveEBTStockLocalOutsideCard(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity) As TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity
    
    ''' <summary>
    ''' SaveEBTStockLocalOutsideCardAsync is the Task twin of SaveEBTStockLocalOutsideCard and the
    ''' last operation in the contract.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IOperationService/SaveEBTStockLocalOutsideCard", ReplyAction:="http://tempuri.org/IOperationService/SaveEBTStockLocalOutside"& _
        "CardResponse")>  _
    Function SaveEBTStockLocalOutsideCardAsync(ByVal entity As TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity) As System.Threading.Tasks.Task(Of TALMEBEX.Services.Operations.BusinessObjects.EBTStockLocalOutsideCardDataSetEntity)
End Interface
