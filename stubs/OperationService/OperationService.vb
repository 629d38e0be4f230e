' Stand-in for the operations service, a server that can't be had here. It implements the project's
' own IOperationService and keeps what is saved in memory, one store for each instance.
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)> _
Public Class OperationService
    Implements IOperationService

    ''' <summary>
    ''' The current dataset of each type, under its type name and, for dual participation, its
    ''' filters.
    ''' </summary>
    Private ReadOnly _kept As New Dictionary(Of String, Object)

#Region " Store "

    ''' <summary>
    ''' An empty session is one the service does not know: the call gets the fault that the proxy
    ''' answers with a new login.
    ''' </summary>
    Private Shared Sub CheckSession(ByVal sessionId As Guid)
        If sessionId = Guid.Empty Then
            Throw New FaultException(Of TALMEBEXServiceException)(New TALMEBEXServiceException With {.Message = "Session does not exist"}, "Session does not exist")
        End If
    End Sub

    Private Function Read(Of T As New)(ByVal sessionId As Guid, Optional ByVal key As String = "") As T
        CheckSession(sessionId)
        Dim kept As Object = Nothing
        If _kept.TryGetValue(GetType(T).Name & key, kept) Then Return CType(kept, T)
        Return New T()
    End Function

    ''' <summary>
    ''' Keeps the sent dataset as the current one of its type, with its deleted lists emptied.
    ''' </summary>
    Private Function Keep(Of T)(ByVal entity As T, Optional ByVal key As String = "") As T
        Dim sent As Object = entity
        CheckSession(sent.SessionID)
        For Each deleted In GetType(T).GetProperties().Where(Function(p) p.Name.EndsWith("DeletedList"))
            deleted.SetValue(entity, Array.CreateInstance(deleted.PropertyType.GetElementType(), 0), Nothing)
        Next
        _kept(GetType(T).Name & key) = entity
        Return entity
    End Function

    Private Shared Function DualParticipationKey(ByVal matchDate As Date, ByVal LocalAgency As Guid, ByVal Clinic As Guid, ByVal ResolvedIn As Boolean) As String
        Return String.Join("|", matchDate.ToString("o"), LocalAgency, Clinic, ResolvedIn)
    End Function

    Private Function CardDays(ByVal sessionId As Guid, ByVal selected As Func(Of EBTLocalCardDay, Boolean)) As EBTLocalCardDayDataSetEntity
        Dim days As EBTLocalCardDay() = If(Read(Of EBTLocalCardDayDataSetEntity)(sessionId).EBTLocalCardDayList, New EBTLocalCardDay() {})
        Return New EBTLocalCardDayDataSetEntity With {.EBTLocalCardDayList = days.Where(selected).ToArray()}
    End Function

    Private Shared Function Cards(ByVal list As EBTCardReadOnly()) As EBTCardReadOnly()
        Return If(list, New EBTCardReadOnly() {})
    End Function

#End Region

#Region " Reads and saves "

    Public Function GetAlerts(ByVal sessionId As Guid, ByVal parameters() As AlertsParameters) As AlertsDatasetEntity Implements IOperationService.GetAlerts
        CheckSession(sessionId)
        Return New AlertsDatasetEntity With {.AlertsList = parameters.Select(Function(p) New Alerts With {.AlertId = p.AlertId, .UserId = p.UserId, .LAID = p.LAID, .ClinicID = p.ClinicID}).ToArray()}
    End Function

    Public Function GetDualParticipation(ByVal sessionId As Guid, ByVal matchDate As Date, ByVal LocalAgency As Guid, ByVal Clinic As Guid, ByVal ResolvedIn As Boolean) As DualParticipationDatasetEntity Implements IOperationService.GetDualParticipation
        Return Read(Of DualParticipationDatasetEntity)(sessionId, DualParticipationKey(matchDate, LocalAgency, Clinic, ResolvedIn))
    End Function

    Public Function SaveDualParticipation(ByVal entity As DualParticipationDatasetEntity, ByVal matchDate As Date, ByVal LocalAgency As Guid, ByVal Clinic As Guid, ByVal ResolvedIn As Boolean) As DualParticipationDatasetEntity Implements IOperationService.SaveDualParticipation
        Return Keep(entity, DualParticipationKey(matchDate, LocalAgency, Clinic, ResolvedIn))
    End Function

    ''' <summary>
    ''' The history of one card: its read-only records in the LA clinic EBT stock and in the state
    ''' EBT inventory.
    ''' </summary>
    Public Function GetEBTTransaction(ByVal sessionId As Guid, ByVal number As Decimal) As EBTTransactionDatasetEntity Implements IOperationService.GetEBTTransaction
        Dim records = Cards(Read(Of LAClinicEBTStockDatasetEntity)(sessionId).EBTCardReadOnlyList).Concat(Cards(Read(Of StateEBTInventoryDatasetEntity)(sessionId).EBTCardReadOnlyList))
        Return New EBTTransactionDatasetEntity With {.EBTCardHistoryTransactionList = records.Where(Function(c) c.CardNr = number).Select(Function(c) New EBTCardHistoryTransaction With {.CardNr = c.CardNr, .EBTTransactionTypeCd = c.EBTTransactionTypeCd, .TransactionDt = c.TransactionDt}).ToArray()}
    End Function

    Public Function GetEBTLocalCardDay(ByVal sessionId As Guid) As EBTLocalCardDayDataSetEntity Implements IOperationService.GetEBTLocalCardDay
        Return Read(Of EBTLocalCardDayDataSetEntity)(sessionId)
    End Function

    Public Function GetEBTLocalCardDayByDate(ByVal sessionId As Guid, ByVal Dt As DateTimeOffset) As EBTLocalCardDayDataSetEntity Implements IOperationService.GetEBTLocalCardDayByDate
        Return CardDays(sessionId, Function(d) d.RecordedDt.Date = Dt.Date)
    End Function

    Public Function GetEBTLocalCardDayByID(ByVal sessionId As Guid, ByVal LocalAgency As Guid, ByVal Clinic As Guid?) As EBTLocalCardDayDataSetEntity Implements IOperationService.GetEBTLocalCardDayByID
        Return CardDays(sessionId, Function(d) d.LA_ID = LocalAgency AndAlso Nullable.Equals(d.Cln_ID, Clinic))
    End Function

    Public Function SaveEBTLocalCardDay(ByVal entity As EBTLocalCardDayDataSetEntity) As EBTLocalCardDayDataSetEntity Implements IOperationService.SaveEBTLocalCardDay
        Return Keep(entity)
    End Function

    ''' <summary>
    ''' Replaces only the kept card days recorded on dt's date with the sent ones.
    ''' </summary>
    Public Function SaveEBTLocalCardDayByDate(ByVal entity As EBTLocalCardDayDataSetEntity, ByVal dt As DateTimeOffset) As EBTLocalCardDayDataSetEntity Implements IOperationService.SaveEBTLocalCardDayByDate
        Dim others = CardDays(entity.SessionID, Function(d) d.RecordedDt.Date <> dt.Date).EBTLocalCardDayList
        entity.EBTLocalCardDayList = others.Concat(If(entity.EBTLocalCardDayList, New EBTLocalCardDay() {})).ToArray()
        Return Keep(entity)
    End Function

    ''' <summary>
    ''' The read-only cards of the LA clinic EBT stock that belong to an agency.
    ''' </summary>
    Public Function GetEBTAvailableCardsWithAgency(ByVal sessionId As Guid) As EBTCardAvailableForCheckOutDataSetEntity Implements IOperationService.GetEBTAvailableCardsWithAgency
        Dim records = Cards(Read(Of LAClinicEBTStockDatasetEntity)(sessionId).EBTCardReadOnlyList)
        Return New EBTCardAvailableForCheckOutDataSetEntity With {.EBTCardAvailableList = records.Where(Function(c) c.LA_ID.HasValue).Select(Function(c) New EBTCardAvailable With {.CardNr = c.CardNr, .ID = c.ID, .LA_ID = c.LA_ID, .Cln_ID = c.Cln_ID, .IncF_ID = c.IncF_ID}).ToArray()}
    End Function

    Public Function GetEBTStockLocalOutsideCard(ByVal sessionId As Guid) As EBTStockLocalOutsideCardDataSetEntity Implements IOperationService.GetEBTStockLocalOutsideCard
        Return Read(Of EBTStockLocalOutsideCardDataSetEntity)(sessionId)
    End Function

    Public Function SaveEBTStockLocalOutsideCard(ByVal entity As EBTStockLocalOutsideCardDataSetEntity) As EBTStockLocalOutsideCardDataSetEntity Implements IOperationService.SaveEBTStockLocalOutsideCard
        Return Keep(entity)
    End Function

    Public Function GetLAClinicEBTStock(ByVal sessionId As Guid) As LAClinicEBTStockDatasetEntity Implements IOperationService.GetLAClinicEBTStock
        Return Read(Of LAClinicEBTStockDatasetEntity)(sessionId)
    End Function

    Public Function SaveLAClinicEBTStock(ByVal entity As LAClinicEBTStockDatasetEntity) As LAClinicEBTStockDatasetEntity Implements IOperationService.SaveLAClinicEBTStock
        Return Keep(entity)
    End Function

    Public Function GetLAClinicFIStock(ByVal sessionId As Guid) As LAClinicFIStockDatasetEntity Implements IOperationService.GetLAClinicFIStock
        Return Read(Of LAClinicFIStockDatasetEntity)(sessionId)
    End Function

    Public Function SaveLAClinicFIStock(ByVal entity As LAClinicFIStockDatasetEntity) As LAClinicFIStockDatasetEntity Implements IOperationService.SaveLAClinicFIStock
        Return Keep(entity)
    End Function

    Public Function GetNonSerializedInventory(ByVal sessionId As Guid) As NonSerializedInventoryDatasetEntity Implements IOperationService.GetNonSerializedInventory
        Return Read(Of NonSerializedInventoryDatasetEntity)(sessionId)
    End Function

    Public Function SaveNonSerializedInventory(ByVal entity As NonSerializedInventoryDatasetEntity) As NonSerializedInventoryDatasetEntity Implements IOperationService.SaveNonSerializedInventory
        Return Keep(entity)
    End Function

    Public Function GetStateEBTInventory(ByVal sessionId As Guid) As StateEBTInventoryDatasetEntity Implements IOperationService.GetStateEBTInventory
        Return Read(Of StateEBTInventoryDatasetEntity)(sessionId)
    End Function

    Public Function SaveStateEBTInventory(ByVal entity As StateEBTInventoryDatasetEntity) As StateEBTInventoryDatasetEntity Implements IOperationService.SaveStateEBTInventory
        Return Keep(entity)
    End Function

    Public Function GetSerializedInventory(ByVal sessionId As Guid) As SerializedInventoryDatasetEntity Implements IOperationService.GetSerializedInventory
        Return Read(Of SerializedInventoryDatasetEntity)(sessionId)
    End Function

    Public Function SaveSerializedInventory(ByVal entity As SerializedInventoryDatasetEntity) As SerializedInventoryDatasetEntity Implements IOperationService.SaveSerializedInventory
        Return Keep(entity)
    End Function

    Public Function GetStateFI(ByVal sessionId As Guid) As StateFIDatasetEntity Implements IOperationService.GetStateFI
        Return Read(Of StateFIDatasetEntity)(sessionId)
    End Function

    Public Function SaveStateFI(ByVal entity As StateFIDatasetEntity) As StateFIDatasetEntity Implements IOperationService.SaveStateFI
        Return Keep(entity)
    End Function

    Public Function GetStaff(ByVal sessionId As Guid) As StaffDatasetEntity Implements IOperationService.GetStaff
        Return Read(Of StaffDatasetEntity)(sessionId)
    End Function

    Public Function SaveStaff(ByVal entity As StaffDatasetEntity) As StaffDatasetEntity Implements IOperationService.SaveStaff
        Return Keep(entity)
    End Function

    Public Function GetTimeStudyStaff(ByVal sessionId As Guid) As TimeStudyStaffDatasetEntity Implements IOperationService.GetTimeStudyStaff
        Return Read(Of TimeStudyStaffDatasetEntity)(sessionId)
    End Function

    Public Function SaveTimeStudyStaff(ByVal entity As TimeStudyStaffDatasetEntity) As TimeStudyStaffDatasetEntity Implements IOperationService.SaveTimeStudyStaff
        Return Keep(entity)
    End Function

    Public Function GetOutreachLog(ByVal sessionId As Guid) As OutreachLogDatasetEntity Implements IOperationService.GetOutreachLog
        Return Read(Of OutreachLogDatasetEntity)(sessionId)
    End Function

    Public Function SaveOutreachLog(ByVal entity As OutreachLogDatasetEntity) As OutreachLogDatasetEntity Implements IOperationService.SaveOutreachLog
        Return Keep(entity)
    End Function

    Public Function SetSessionForSynch(ByVal sessionId As Guid) As Boolean Implements IOperationService.SetSessionForSynch
        CheckSession(sessionId)
        Return True
    End Function

#End Region

#Region " Task-based twins "

    Public Function GetAlertsAsync(ByVal sessionId As Guid, ByVal parameters() As AlertsParameters) As Task(Of AlertsDatasetEntity) Implements IOperationService.GetAlertsAsync
        Return Task.FromResult(GetAlerts(sessionId, parameters))
    End Function

    Public Function GetDualParticipationAsync(ByVal sessionId As Guid, ByVal matchDate As Date, ByVal LocalAgency As Guid, ByVal Clinic As Guid, ByVal ResolvedIn As Boolean) As Task(Of DualParticipationDatasetEntity) Implements IOperationService.GetDualParticipationAsync
        Return Task.FromResult(GetDualParticipation(sessionId, matchDate, LocalAgency, Clinic, ResolvedIn))
    End Function

    Public Function SaveDualParticipationAsync(ByVal entity As DualParticipationDatasetEntity, ByVal matchDate As Date, ByVal LocalAgency As Guid, ByVal Clinic As Guid, ByVal ResolvedIn As Boolean) As Task(Of DualParticipationDatasetEntity) Implements IOperationService.SaveDualParticipationAsync
        Return Task.FromResult(SaveDualParticipation(entity, matchDate, LocalAgency, Clinic, ResolvedIn))
    End Function

    Public Function GetEBTTransactionAsync(ByVal sessionId As Guid, ByVal number As Decimal) As Task(Of EBTTransactionDatasetEntity) Implements IOperationService.GetEBTTransactionAsync
        Return Task.FromResult(GetEBTTransaction(sessionId, number))
    End Function

    Public Function GetEBTLocalCardDayAsync(ByVal sessionId As Guid) As Task(Of EBTLocalCardDayDataSetEntity) Implements IOperationService.GetEBTLocalCardDayAsync
        Return Task.FromResult(GetEBTLocalCardDay(sessionId))
    End Function

    Public Function GetEBTLocalCardDayByDateAsync(ByVal sessionId As Guid, ByVal Dt As DateTimeOffset) As Task(Of EBTLocalCardDayDataSetEntity) Implements IOperationService.GetEBTLocalCardDayByDateAsync
        Return Task.FromResult(GetEBTLocalCardDayByDate(sessionId, Dt))
    End Function

    Public Function GetEBTLocalCardDayByIDAsync(ByVal sessionId As Guid, ByVal LocalAgency As Guid, ByVal Clinic As Guid?) As Task(Of EBTLocalCardDayDataSetEntity) Implements IOperationService.GetEBTLocalCardDayByIDAsync
        Return Task.FromResult(GetEBTLocalCardDayByID(sessionId, LocalAgency, Clinic))
    End Function

    Public Function SaveEBTLocalCardDayAsync(ByVal entity As EBTLocalCardDayDataSetEntity) As Task(Of EBTLocalCardDayDataSetEntity) Implements IOperationService.SaveEBTLocalCardDayAsync
        Return Task.FromResult(SaveEBTLocalCardDay(entity))
    End Function

    Public Function SaveEBTLocalCardDayByDateAsync(ByVal entity As EBTLocalCardDayDataSetEntity, ByVal dt As DateTimeOffset) As Task(Of EBTLocalCardDayDataSetEntity) Implements IOperationService.SaveEBTLocalCardDayByDateAsync
        Return Task.FromResult(SaveEBTLocalCardDayByDate(entity, dt))
    End Function

    Public Function GetEBTAvailableCardsWithAgencyAsync(ByVal sessionId As Guid) As Task(Of EBTCardAvailableForCheckOutDataSetEntity) Implements IOperationService.GetEBTAvailableCardsWithAgencyAsync
        Return Task.FromResult(GetEBTAvailableCardsWithAgency(sessionId))
    End Function

    Public Function GetEBTStockLocalOutsideCardAsync(ByVal sessionId As Guid) As Task(Of EBTStockLocalOutsideCardDataSetEntity) Implements IOperationService.GetEBTStockLocalOutsideCardAsync
        Return Task.FromResult(GetEBTStockLocalOutsideCard(sessionId))
    End Function

    Public Function SaveEBTStockLocalOutsideCardAsync(ByVal entity As EBTStockLocalOutsideCardDataSetEntity) As Task(Of EBTStockLocalOutsideCardDataSetEntity) Implements IOperationService.SaveEBTStockLocalOutsideCardAsync
        Return Task.FromResult(SaveEBTStockLocalOutsideCard(entity))
    End Function

    Public Function GetLAClinicEBTStockAsync(ByVal sessionId As Guid) As Task(Of LAClinicEBTStockDatasetEntity) Implements IOperationService.GetLAClinicEBTStockAsync
        Return Task.FromResult(GetLAClinicEBTStock(sessionId))
    End Function

    Public Function SaveLAClinicEBTStockAsync(ByVal entity As LAClinicEBTStockDatasetEntity) As Task(Of LAClinicEBTStockDatasetEntity) Implements IOperationService.SaveLAClinicEBTStockAsync
        Return Task.FromResult(SaveLAClinicEBTStock(entity))
    End Function

    Public Function GetLAClinicFIStockAsync(ByVal sessionId As Guid) As Task(Of LAClinicFIStockDatasetEntity) Implements IOperationService.GetLAClinicFIStockAsync
        Return Task.FromResult(GetLAClinicFIStock(sessionId))
    End Function

    Public Function SaveLAClinicFIStockAsync(ByVal entity As LAClinicFIStockDatasetEntity) As Task(Of LAClinicFIStockDatasetEntity) Implements IOperationService.SaveLAClinicFIStockAsync
        Return Task.FromResult(SaveLAClinicFIStock(entity))
    End Function

    Public Function GetNonSerializedInventoryAsync(ByVal sessionId As Guid) As Task(Of NonSerializedInventoryDatasetEntity) Implements IOperationService.GetNonSerializedInventoryAsync
        Return Task.FromResult(GetNonSerializedInventory(sessionId))
    End Function

    Public Function SaveNonSerializedInventoryAsync(ByVal entity As NonSerializedInventoryDatasetEntity) As Task(Of NonSerializedInventoryDatasetEntity) Implements IOperationService.SaveNonSerializedInventoryAsync
        Return Task.FromResult(SaveNonSerializedInventory(entity))
    End Function

    Public Function GetStateEBTInventoryAsync(ByVal sessionId As Guid) As Task(Of StateEBTInventoryDatasetEntity) Implements IOperationService.GetStateEBTInventoryAsync
        Return Task.FromResult(GetStateEBTInventory(sessionId))
    End Function

    Public Function SaveStateEBTInventoryAsync(ByVal entity As StateEBTInventoryDatasetEntity) As Task(Of StateEBTInventoryDatasetEntity) Implements IOperationService.SaveStateEBTInventoryAsync
        Return Task.FromResult(SaveStateEBTInventory(entity))
    End Function

    Public Function GetSerializedInventoryAsync(ByVal sessionId As Guid) As Task(Of SerializedInventoryDatasetEntity) Implements IOperationService.GetSerializedInventoryAsync
        Return Task.FromResult(GetSerializedInventory(sessionId))
    End Function

    Public Function SaveSerializedInventoryAsync(ByVal entity As SerializedInventoryDatasetEntity) As Task(Of SerializedInventoryDatasetEntity) Implements IOperationService.SaveSerializedInventoryAsync
        Return Task.FromResult(SaveSerializedInventory(entity))
    End Function

    Public Function GetStateFIAsync(ByVal sessionId As Guid) As Task(Of StateFIDatasetEntity) Implements IOperationService.GetStateFIAsync
        Return Task.FromResult(GetStateFI(sessionId))
    End Function

    Public Function SaveStateFIAsync(ByVal entity As StateFIDatasetEntity) As Task(Of StateFIDatasetEntity) Implements IOperationService.SaveStateFIAsync
        Return Task.FromResult(SaveStateFI(entity))
    End Function

    Public Function GetStaffAsync(ByVal sessionId As Guid) As Task(Of StaffDatasetEntity) Implements IOperationService.GetStaffAsync
        Return Task.FromResult(GetStaff(sessionId))
    End Function

    Public Function SaveStaffAsync(ByVal entity As StaffDatasetEntity) As Task(Of StaffDatasetEntity) Implements IOperationService.SaveStaffAsync
        Return Task.FromResult(SaveStaff(entity))
    End Function

    Public Function GetTimeStudyStaffAsync(ByVal sessionId As Guid) As Task(Of TimeStudyStaffDatasetEntity) Implements IOperationService.GetTimeStudyStaffAsync
        Return Task.FromResult(GetTimeStudyStaff(sessionId))
    End Function

    Public Function SaveTimeStudyStaffAsync(ByVal entity As TimeStudyStaffDatasetEntity) As Task(Of TimeStudyStaffDatasetEntity) Implements IOperationService.SaveTimeStudyStaffAsync
        Return Task.FromResult(SaveTimeStudyStaff(entity))
    End Function

    Public Function GetOutreachLogAsync(ByVal sessionId As Guid) As Task(Of OutreachLogDatasetEntity) Implements IOperationService.GetOutreachLogAsync
        Return Task.FromResult(GetOutreachLog(sessionId))
    End Function

    Public Function SaveOutreachLogAsync(ByVal entity As OutreachLogDatasetEntity) As Task(Of OutreachLogDatasetEntity) Implements IOperationService.SaveOutreachLogAsync
        Return Task.FromResult(SaveOutreachLog(entity))
    End Function

    Public Function SetSessionForSynchAsync(ByVal sessionId As Guid) As Task(Of Boolean) Implements IOperationService.SetSessionForSynchAsync
        Return Task.FromResult(SetSessionForSynch(sessionId))
    End Function

#End Region

End Class
