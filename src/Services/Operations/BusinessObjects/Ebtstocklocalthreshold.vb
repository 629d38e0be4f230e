' Carries one local stock threshold setting, with an alert flag, order details and a replenishment
' quantity, as a WCF data contract with no logic.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="EBTStockLocalThreshold", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class EBTStockLocalThreshold
    Inherits WICBusinessObject

    ''' <summary>
    ''' Boolean defaults to False, so a threshold built without setting AlertIn serializes as False.
    ''' </summary>
    <DataMember()> _
  Public Property AlertIn() As Boolean

  <DataMember()> _
  Public Property Cln_ID() As System.Nullable(Of Guid)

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
  Public Property OrderDate() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property OrderDateAsSaved() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property OrderDateDate() As System.Nullable(Of Date)

  ''' <summary>
  ''' OrderQty is nullable while ReplenishmentQty is not: an absent order quantity stays empty, but
  ''' an unset replenishment quantity is sent as 0.
  ''' </summary>
  <DataMember()> _
  Public Property OrderQty() As System.Nullable(Of Integer)

  <DataMember()> _
  Public Property ReplenishmentQty() As Integer

End Class
End Namespace
