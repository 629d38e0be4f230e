''' <summary>
''' One test for each job, through the module as the shell starts it, against the stand-in service.
''' </summary>
Public Class JobTests
    Implements IClassFixture(Of StandInHosts)

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so each test starts the shell again,
    ''' connected, and takes the proxy it registers. The hosts come from the fixture, which is
    ''' opened once for the whole class, so every test here talks to the same two service objects.
    ''' </summary>
    Private ReadOnly _proxy As IOperationProxyService = StandInHosts.Proxy(True)

    <Fact>
    Public Sub ModuleRegistersTheProxyInTheRootWorkItem()
        Dim root As WorkItem = Shell.Start(True)
        ' Starting the shell connected must leave the concrete OperationProxyService registered in
        ' the root WorkItem's services under IOperationProxyService.
        Assert.IsType(Of OperationProxyService.Services.OperationProxyService)(root.Services.Get(Of IOperationProxyService)(True))
    End Sub

    <Fact>
    Public Sub AlertsSendTheFourMembersOfEachParameter()
        Dim parameters As New ClientList(Of cAlertsParameters)
        ' The two parameters differ in every member, so a reply that mixed them up or repeated one
        ' would fail the comparison below.
        parameters.Add(New cAlertsParameters With {.UserId = "ann", .LAID = Guid.NewGuid(), .ClinicID = Guid.NewGuid(), .AlertId = 3})
        parameters.Add(New cAlertsParameters With {.UserId = "bob", .LAID = Guid.NewGuid(), .ClinicID = Guid.NewGuid(), .AlertId = 4})
        Dim alerts As Alerts() = _proxy.GetAlerts(parameters).AlertsList
        ' Each side becomes one string array per item (user, agency, clinic and alert id as text),
        ' and the two sequences are compared in order, so the reply must hold one alert per
        ' parameter in the same order.
        Assert.Equal(parameters.Select(Function(p) {p.UserId, p.LAID.ToString(), p.ClinicID.ToString(), p.AlertId.ToString()}),
                     alerts.Select(Function(a) {a.UserId, a.LAID.ToString(), a.ClinicID.ToString(), a.AlertId.ToString()}))
    End Sub

    <Fact>
    Public Sub DualParticipationIsReadUnderTheFourFiltersItWasSavedUnder()
        Dim matchDate As New Date(2026, 3, 4)
        Dim agency As Guid = Guid.NewGuid(), clinic As Guid = Guid.NewGuid()
        ' One new row is saved under a date, an agency, a clinic and the flag True; each read
        ' below changes one of the four at a time.
        _proxy.SaveDualParticipation(New DualParticipationDatasetEntity With {.DualParticipationList = {New DualParticipation With {.isNew = True}}}, matchDate, agency, clinic, True)
        Assert.Single(_proxy.GetDualParticipation(matchDate, agency, clinic, True).DualParticipationList)
        ' When any one filter differs, here the next day, the list comes back as Nothing, not as
        ' an empty array.
        Assert.Null(_proxy.GetDualParticipation(matchDate.AddDays(1), agency, clinic, True).DualParticipationList)
        Assert.Null(_proxy.GetDualParticipation(matchDate, Guid.NewGuid(), clinic, True).DualParticipationList)
        Assert.Null(_proxy.GetDualParticipation(matchDate, agency, Guid.NewGuid(), True).DualParticipationList)
        Assert.Null(_proxy.GetDualParticipation(matchDate, agency, clinic, False).DualParticipationList)
    End Sub

    <Fact>
    Public Sub EBTTransactionIsTheHistoryOfOneCard()
        ' Cards 451 and 452 leave through the clinic stock save and 451 comes back through the
        ' state inventory save, so the history below draws on both saves.
        _proxy.SaveLAClinicEBTStock(New LAClinicEBTStockDatasetEntity With {.EBTCardReadOnlyList = {
            New EBTCardReadOnly With {.CardNr = 451, .EBTTransactionTypeCd = "OUT"},
            New EBTCardReadOnly With {.CardNr = 452, .EBTTransactionTypeCd = "OUT"}}})
        _proxy.SaveStateEBTInventory(New StateEBTInventoryDatasetEntity With {.EBTCardReadOnlyList = {New EBTCardReadOnly With {.CardNr = 451, .EBTTransactionTypeCd = "IN"}}})
        Dim history = _proxy.GetEBTTransaction(451).EBTCardHistoryTransactionList
        ' Only card 451's two movements appear, in the order they were saved, OUT then IN; card
        ' 452's OUT is left out.
        Assert.Equal({"OUT", "IN"}, history.Select(Function(t) t.EBTTransactionTypeCd))
        Assert.All(history, Sub(t) Assert.Equal(451D, t.CardNr))
    End Sub

    <Fact>
    Public Sub EBTLocalCardDaysAreSavedAndReadByDateAndByAgencyAndClinic()
        Dim agency As Guid = Guid.NewGuid(), clinic As Guid = Guid.NewGuid()
        ' Two rows follow for the same agency: sequence 1 on this day with a clinic, and sequence
        ' 2 on the next day without one.
        Dim monday As New DateTimeOffset(2026, 3, 2, 9, 0, 0, TimeSpan.Zero)
        _proxy.SaveEBTLocalCardDay(New EBTLocalCardDayDataSetEntity With {.EBTLocalCardDayList = {
            New EBTLocalCardDay With {.LA_ID = agency, .Cln_ID = clinic, .RecordedDt = monday, .SeqNr = 1},
            New EBTLocalCardDay With {.LA_ID = agency, .RecordedDt = monday.AddDays(1), .SeqNr = 2}}})
        Assert.Equal(2, _proxy.GetEBTLocalCardDay().EBTLocalCardDayList.Length)
        ' Asking by agency and clinic leaves out sequence 2, which has no clinic.
        Assert.Equal(1S, _proxy.GetEBTLocalCardDayByID(agency, clinic).EBTLocalCardDayList.Single().SeqNr)
        ' Saving with a date replaces that day's rows: afterwards the day holds sequence 3 alone,
        ' and sequence 1 is gone.
        _proxy.SaveEBTLocalCardDay(New EBTLocalCardDayDataSetEntity With {.EBTLocalCardDayList = {New EBTLocalCardDay With {.LA_ID = agency, .RecordedDt = monday, .SeqNr = 3}}}, monday)
        Assert.Equal(3S, _proxy.GetEBTLocalCardDay(monday).EBTLocalCardDayList.Single().SeqNr)
        ' Nothing for the clinic picks the two rows saved without one, sequence 2 then sequence 3,
        ' in save order.
        Assert.Equal({2S, 3S}, _proxy.GetEBTLocalCardDayByID(agency, Nothing).EBTLocalCardDayList.Select(Function(d) d.SeqNr))
    End Sub

    <Fact>
    Public Sub AvailableCardsAreThoseWithAnAgency()
        Dim agency As Guid = Guid.NewGuid()
        _proxy.SaveLAClinicEBTStock(New LAClinicEBTStockDatasetEntity With {.EBTCardReadOnlyList = {
            New EBTCardReadOnly With {.CardNr = 7, .LA_ID = agency},
            New EBTCardReadOnly With {.CardNr = 8}}})
        ' Of the two cards only card 7 has an agency, so it alone must come back, carrying that
        ' same agency.
        Dim card As EBTCardAvailable = _proxy.GetEBTAvailableCardsWithAgency().EBTCardAvailableList.Single()
        Assert.Equal(7D, card.CardNr)
        Assert.Equal(agency, card.LA_ID)
    End Sub

    <Fact>
    Public Sub EBTStockLocalOutsideCardsAreSavedAndRead()
        ' This and the tests below share one pattern: one row with isNew set goes into one list of
        ' the entity, and the read must return exactly that row with the flag still set.
        _proxy.SaveEBTStockLocalOutsideCard(New EBTStockLocalOutsideCardDataSetEntity With {.EBTStockLocalOutsideCardList = {New EBTStockLocalOutsideCard With {.isNew = True}}})
        Assert.True(_proxy.GetEBTStockLocalOutsideCard().EBTStockLocalOutsideCardList.Single().isNew)
    End Sub

    <Fact>
    Public Sub LAClinicEBTStockIsSavedAndRead()
        ' Only EBTCardList is filled here, unlike the earlier saves of this entity, which fill
        ' EBTCardReadOnlyList.
        _proxy.SaveLAClinicEBTStock(New LAClinicEBTStockDatasetEntity With {.EBTCardList = {New EBTCard With {.isNew = True}}})
        Assert.True(_proxy.GetLAClinicEBTStock().EBTCardList.Single().isNew)
    End Sub

    <Fact>
    Public Sub LAClinicFIStockIsSavedAndRead()
        _proxy.SaveLAClinicFIStock(New LAClinicFIStockDatasetEntity With {.FIStockLocalThresholdList = {New FIStockLocalThreshold With {.isNew = True}}})
        Assert.True(_proxy.GetLAClinicFIStock().FIStockLocalThresholdList.Single().isNew)
    End Sub

    <Fact>
    Public Sub NonSerializedInventoryIsSavedAndRead()
        _proxy.SaveNonSerializedInventory(New NonSerializedInventoryDatasetEntity With {.NonSerializedInventoryLevelList = {New NonSerializedInventoryLevel With {.isNew = True}}})
        Assert.True(_proxy.GetNonSerializedInventory().NonSerializedInventoryLevelList.Single().isNew)
    End Sub

    <Fact>
    Public Sub StateEBTInventoryIsSavedAndRead()
        ' The state inventory save also took EBT cards earlier; here only its threshold list is
        ' checked.
        _proxy.SaveStateEBTInventory(New StateEBTInventoryDatasetEntity With {.EBTStockStateThresholdList = {New EBTStockStateThreshold With {.isNew = True}}})
        Assert.True(_proxy.GetStateEBTInventory().EBTStockStateThresholdList.Single().isNew)
    End Sub

    <Fact>
    Public Sub SerializedInventoryIsSavedAndRead()
        _proxy.SaveSerializedInventory(New SerializedInventoryDatasetEntity With {.SerializedInventoryItemList = {New SerializedInventoryItem With {.isNew = True}}})
        Assert.True(_proxy.GetSerializedInventory().SerializedInventoryItemList.Single().isNew)
    End Sub

    <Fact>
    Public Sub StateFIIsSavedAndRead()
        _proxy.SaveStateFI(New StateFIDatasetEntity With {.FIStockStateReceiptList = {New FIStockStateReceipt With {.isNew = True}}})
        Assert.True(_proxy.GetStateFI().FIStockStateReceiptList.Single().isNew)
    End Sub

    <Fact>
    Public Sub StaffIsSavedAndRead()
        _proxy.SaveStaff(New StaffDatasetEntity With {.StaffCredentialList = {New StaffCredential With {.isNew = True}}})
        Assert.True(_proxy.GetStaff().StaffCredentialList.Single().isNew)
    End Sub

    <Fact>
    Public Sub TimeStudyStaffIsSavedAndRead()
        _proxy.SaveTimeStudyStaff(New TimeStudyStaffDatasetEntity With {.TimeStudyStaffList = {New TimeStudyStaff With {.isNew = True}}})
        Assert.True(_proxy.GetTimeStudyStaff().TimeStudyStaffList.Single().isNew)
    End Sub

    <Fact>
    Public Sub OutreachLogIsSavedAndRead()
        _proxy.SaveOutreachLog(New OutreachLogDatasetEntity With {.OutreachEventList = {New OutreachEvent With {.isNew = True}}})
        Assert.True(_proxy.GetOutreachLog().OutreachEventList.Single().isNew)
    End Sub

    <Fact>
    Public Sub SessionIsSetForSynch()
        ' SetSessionForSynch must report True against the service opened by the fixture.
        Assert.True(_proxy.SetSessionForSynch())
    End Sub

End Class
