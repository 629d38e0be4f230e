' Carries one adjustment to a local stock threshold as a WCF data contract and is the element type
' of both adjustment arrays on FIStockLocalThreshold.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="FIStockLocalAdjustment", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class FIStockLocalAdjustment
    Inherits WICBusinessObject

    <DataMember()> _
  Public Property AdjustmentDt() As DateTimeOffset

  ''' <summary>
  ''' Short, unlike the Integer quantity on EBTStockLocalAdjustment: its range is -32768 to 32767,
  ''' so a value such as 40000 overflows when converted into this property.
  ''' </summary>
  <DataMember()> _
  Public Property AdjustmentQty() As Short

  <DataMember()> _
  Public Property Explanation() As String

  <DataMember()> _
  Public Property FSLT_ID() As Guid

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

End Class
End Namespace
