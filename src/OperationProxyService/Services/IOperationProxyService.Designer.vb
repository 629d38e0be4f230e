Imports TALMEBEX.Services.Operations.BusinessObjects
Imports System.ServiceModel
Imports Microsoft.Practices.CompositeUI.Utility
Imports TALMEBEX.Infrastructure.Interface.BusinessEntities
Namespace OperationProxyService.Services

#Region "Implements of Contract"

Public Interface IOperationProxyService


#Region "Alert Methods"

    Function GetAlerts(ByVal alertParameters As ClientList(Of cAlertsParameters)) As AlertsDatasetEntity

#End Region
#Region "DualParticipation Methods"
    Function GetDualParticipation(ByVal matchDate As System.DateTime, ByVal LocalAgency As Guid, ByVal Clinic As Guid, ByVal ResolvedIn As Boolean) As DualParticipationDatasetEntity

    Function SaveDualParticipation(ByVal entity As DualParticipationDatasetEntity, ByVal matchDate As System.DateTime, ByVal LocalAgency As Guid, ByVal Clinic As Guid, ByVal ResolvedIn As Boolean) As DualParticipationDatasetEntity

#End Region

#Region "EBTTransaction Methods"
    Function GetEBTTransaction(ByVal number As Decimal) As EBTTransactionDatasetEntity

#End Region

#Region "EBTCardLADay Methods"

    Function GetEBTLocalCardDay() As EBTLocalCardDayDataSetEntity

    Function GetEBTLocalCardDay(ByVal dt As DateTimeOffset) As EBTLocalCardDayDataSetEntity

    Function GetEBTLocalCardDayByID(ByVal LocalAgency As Guid, ByVal Clinic As Guid?) As EBTLocalCardDayDataSetEntity

    Function GetEBTAvailableCardsWithAgency() As EBTCardAvailableForCheckOutDataSetEntity
    Function SaveEBTLocalCardDay(ByVal entity As EBTLocalCardDayDataSetEntity, ByVal dt As DateTimeOffset) As EBTLocalCardDayDataSetEntity
    Function SaveEBTLocalCardDay(ByVal entity As EBTLocalCardDayDataSetEntity) As EBTLocalCardDayDataSetEntity
#End Region


#Region "LA Clinic Inventory Methods"
    Function GetStateFI() As StateFIDatasetEntity

    Function SaveStateFI(ByVal entity As StateFIDatasetEntity) As StateFIDatasetEntity

#End Region

#Region "Staff Methods"

    Function GetStaff() As StaffDatasetEntity

    Function SaveStaff(ByVal entity As StaffDatasetEntity) As StaffDatasetEntity

#End Region

#Region "TimeStudyStaff Methods"
    Function GetTimeStudyStaff() As TimeStudyStaffDatasetEntity

    Function SaveTimeStudyStaff(ByVal entity As TimeStudyStaffDatasetEntity) As TimeStudyStaffDatasetEntity

#End Region

#Region "Financial Instrument Inventory"

#Region "LA Clinic Inventory Methods"
    Function GetLAClinicEBTStock() As LAClinicEBTStockDatasetEntity

    Function SaveLAClinicEBTStock(ByVal entity As LAClinicEBTStockDatasetEntity) As LAClinicEBTStockDatasetEntity
    Function GetLAClinicFIStock() As LAClinicFIStockDatasetEntity

    Function SaveLAClinicFIStock(ByVal entity As LAClinicFIStockDatasetEntity) As LAClinicFIStockDatasetEntity
#End Region

#Region "TALMEBEX Office Inventory Methods"
    Function GetNonSerializedInventory() As NonSerializedInventoryDatasetEntity

    Function SaveNonSerializedInventory(ByVal entity As NonSerializedInventoryDatasetEntity) As NonSerializedInventoryDatasetEntity

    Function GetStateEBTInventory() As StateEBTInventoryDatasetEntity

    Function SaveStateEBTInventory(ByVal entity As StateEBTInventoryDatasetEntity) As StateEBTInventoryDatasetEntity

    Function GetSerializedInventory() As SerializedInventoryDatasetEntity

    Function SaveSerializedInventory(ByVal entity As SerializedInventoryDatasetEntity) As SerializedInventoryDatasetEntity

    Function GetEBTStockLocalOutsideCard() As EBTStockLocalOutsideCardDataSetEntity

    Function SaveEBTStockLocalOutsideCard(ByVal entity As EBTStockLocalOutsideCardDataSetEntity) As EBTStockLocalOutsideCardDataSetEntity

#End Region


#End Region

#Region "OutreachLog Methods"
    Function GetOutreachLog() As OutreachLogDatasetEntity

    Function SaveOutreachLog(ByVal entity As OutreachLogDatasetEntity) As OutreachLogDatasetEntity
#End Region

    Function SetSessionForSynch() As Boolean

End Interface
#End Region

End Namespace
