' Carries one detail row of a state stock shipment, with its starting card number, quantity and
' receipt status, as a WCF data contract; instances travel inside the arrays on
' EBTStockStateShipment.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="EBTStockStateShipmentDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class EBTStockStateShipmentDetail
    Inherits WICBusinessObject

    <DataMember()> _
  Public Property BeginCardNr() As Decimal

  <DataMember()> _
  Public Property ESSS_ID() As Guid

  <DataMember()> _
  Public Property Explanation() As String

  <DataMember()> _
  Public Property ID() As Guid

  <DataMember()> _
  Public Property InsertDt() As Date

  <DataMember()> _
  Public Property InsertStfpID() As Guid

  <DataMember()> _
  Public Property ModifyDt() As Date

  <DataMember()> _
  Public Property ModifyStfpID() As Guid

  <DataMember()> _
  Public Property NotReceivedReasonCd() As String

  <DataMember()> _
  Public Property Quantity() As Integer

  ''' <summary>
  ''' Boolean defaults to False, and nothing here requires NotReceivedReasonCd to be set or cleared
  ''' to match it.
  ''' </summary>
  <DataMember()> _
  Public Property ReceivedIn() As Boolean
End Class
End Namespace
