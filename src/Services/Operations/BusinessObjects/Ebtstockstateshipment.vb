' Carries one state stock shipment as a WCF data contract: header fields plus two arrays of
' EBTStockStateShipmentDetail that travel in the same message. No code here links the header
' Quantity to the detail rows, so any agreement between them rests on whoever fills the object.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="EBTStockStateShipment", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class EBTStockStateShipment
    Inherits WICBusinessObject

    <DataMember()> _
  Public Property BeginCardNr() As Decimal

  <DataMember()> _
  Public Property Cln_ID() As System.Nullable(Of Guid)

  ''' <summary>
  ''' A separate array from the main detail list, with the same element type; both start as Nothing
  ''' and serialize as nil unless assigned, so readers must handle a null array as well as an empty
  ''' one.
  ''' </summary>
  <DataMember()> _
  Public Property EBTStockStateShipmentDetailDeletedList() As EBTStockStateShipmentDetail()

  <DataMember()> _
  Public Property EBTStockStateShipmentDetailList() As EBTStockStateShipmentDetail()

  <DataMember()> _
  Public Property ID() As Guid

  <DataMember()> _
  Public Property InsertDt() As Date

  <DataMember()> _
  Public Property InsertStfpID() As Guid

  <DataMember()> _
  Public Property LA_ID() As Guid

  <DataMember()> _
  Public Property ModifyDt() As Date

  <DataMember()> _
  Public Property ModifyStfpID() As Guid

  <DataMember()> _
  Public Property Quantity() As Integer

  ''' <summary>
  ''' The received date members are nullable while the shipped ones are not, so a shipment can be
  ''' sent before any receipt is recorded but always carries a shipped date value.
  ''' </summary>
  <DataMember()> _
  Public Property ReceivedDt() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property ReceivedDtAsSaved() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property ReceivedDtDate() As System.Nullable(Of Date)

  <DataMember()> _
  Public Property ShippedDt() As DateTimeOffset

  <DataMember()> _
  Public Property ShippedDtAsSaved() As DateTimeOffset

  <DataMember()> _
  Public Property ShippedDtDate() As Date

  ''' <summary>
  ''' Nullable, unlike InsertStfpID and ModifyStfpID, so these two may be absent.
  ''' </summary>
  <DataMember()> _
  Public Property UpdateStfpID() As System.Nullable(Of Guid)

  <DataMember()> _
  Public Property VerifyStfpID() As System.Nullable(Of Guid)

End Class
End Namespace
