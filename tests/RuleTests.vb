''' <summary>
''' The rules the jobs rest on, against the stand-in service: the new login on an expired session,
''' the local endpoint and the marking of offline saves, and a missing list of alert parameters.
''' </summary>
Public Class RuleTests
    Implements IClassFixture(Of StandInHosts)

    <Fact>
    Public Sub ExpiredSessionLogsInAgainAndTheSaveCarriesTheNewSession()
        Dim root As WorkItem = Shell.Start(True)
        Dim entity As New StaffDatasetEntity
        Dim saved As StaffDatasetEntity = root.Services.Get(Of IOperationProxyService)(True).SaveStaff(entity)
        ' After the save, SetForLoginAgain must be set in the root items. The entity, and the
        ' entity sent back, must both carry the non-empty SessionID held there.
        Assert.True(CBool(root.Items.Get("SetForLoginAgain")))
        Assert.NotEqual(Guid.Empty, entity.SessionID)
        Assert.Equal(CType(root.Items.Get("SessionID"), Guid), entity.SessionID)
        Assert.Equal(entity.SessionID, saved.SessionID)
    End Sub

    <Fact>
    Public Sub OfflineStartReachesOnlyTheLocalInstance()
        ' Saved and read through the offline proxy, the row is found. The online instance, reached
        ' through the connected proxy, has no list at all, so the two instances keep their data
        ' apart.
        StandInHosts.Proxy(False).SaveStateFI(New StateFIDatasetEntity With {.FIStockStateReceiptList = {New FIStockStateReceipt With {.isNew = True}}})
        Assert.Single(StandInHosts.Proxy(False).GetStateFI().FIStockStateReceiptList)
        Assert.Null(StandInHosts.Proxy(True).GetStateFI().FIStockStateReceiptList)
    End Sub

    <Fact>
    Public Sub OfflineSavesOfStaffTimeStudyOutreachAndInventoryAreMarked()
        Dim proxy As IOperationProxyService = StandInHosts.Proxy(False)
        ' Typing these as Object lets the loop read Disconnected and Version by late binding on
        ' five different entity types.
        Dim marked As Object() = {proxy.SaveStaff(New StaffDatasetEntity), proxy.SaveTimeStudyStaff(New TimeStudyStaffDatasetEntity), proxy.SaveOutreachLog(New OutreachLogDatasetEntity),
                                  proxy.SaveSerializedInventory(New SerializedInventoryDatasetEntity), proxy.SaveNonSerializedInventory(New NonSerializedInventoryDatasetEntity)}
        For Each entity As Object In marked
            Assert.True(CBool(entity.Disconnected))
            Assert.Equal(System.Windows.Forms.Application.ProductVersion, CStr(entity.Version))
        Next
        ' An offline StateFI save stays unmarked, and so does a save through the connected proxy,
        ' here SaveStaff.
        Assert.False(proxy.SaveStateFI(New StateFIDatasetEntity).Disconnected)
        Assert.False(StandInHosts.Proxy(True).SaveStaff(New StaffDatasetEntity).Disconnected)
    End Sub

    <Fact>
    Public Sub NoAlertParametersComeBackAsAPlainException()
        ' Assert.Throws wants exactly Exception, so a subclass thrown for the missing list would
        ' fail the test.
        Assert.Throws(Of Exception)(Function() StandInHosts.Proxy(True).GetAlerts(Nothing))
    End Sub

End Class
