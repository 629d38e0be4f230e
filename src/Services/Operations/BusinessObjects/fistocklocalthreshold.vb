' Carries one local stock threshold together with its FIStockLocalAdjustment rows as a WCF data
' contract, so a single message delivers the threshold and its adjustments at once.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="FIStockLocalThreshold", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class FIStockLocalThreshold
    Inherits WICBusinessObject

    <DataMember()> _
  Public Property AlertIn() As Boolean

  <DataMember()> _
  Public Property Cln_ID() As System.Nullable(Of Guid)

  ''' <summary>
  ''' The deleted and current adjustment arrays are independent properties of the same element type;
  ''' each is Nothing until assigned, and nothing here prevents one adjustment from appearing in
  ''' both.
  ''' </summary>
  <DataMember()> _
  Public Property FIStockLocalAdjustmentDeletedList() As FIStockLocalAdjustment()

  <DataMember()> _
  Public Property FIStockLocalAdjustmentList() As FIStockLocalAdjustment()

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

  ''' <summary>
  ''' There is one order date member here, not the offset, as-saved and date-only trio used by
  ''' EBTStockLocalThreshold, so the two threshold contracts are not interchangeable on the wire.
  ''' </summary>
  <DataMember()> _
  Public Property OrderDt() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property OrderQty() As System.Nullable(Of Integer)

  <DataMember()> _
  Public Property ReplenishmentQty() As Integer

End Class
End Namespace
