' Carries one local stock adjustment, with its quantity, reason, starting card number and audit
' stamps, as a WCF data contract that performs no validation.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="EBTStockLocalAdjustment", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class EBTStockLocalAdjustment
    Inherits WICBusinessObject

    ''' <summary>
    ''' The adjustment date members are non-nullable, so they are always serialized; an unset one
    ''' goes out as the type's default rather than nil.
    ''' </summary>
    <DataMember()> _
  Public Property AdjustmentDt() As DateTimeOffset

  <DataMember()> _
  Public Property AdjustmentDtAsSaved() As DateTimeOffset

  <DataMember()> _
  Public Property AdjustmentDtDate() As Date

  ''' <summary>
  ''' Plain Integer with no range check, so zero or negative quantities pass through unchanged.
  ''' </summary>
  <DataMember()> _
  Public Property AdjustmentQty() As Integer

  <DataMember()> _
  Public Property AdjustmentReasonCd() As String

  <DataMember()> _
  Public Property BeginCardNr() As Decimal

  <DataMember()> _
  Public Property Cln_ID() As System.Nullable(Of Guid)

  <DataMember()> _
  Public Property Explanation() As String

  <DataMember()> _
  Public Property ID() As Guid

  <DataMember()> _
  Public Property InsertDt() As Date

  <DataMember()> _
  Public Property InsertStfpID() As Guid

  ''' <summary>
  ''' LA_ID is a plain Guid while Cln_ID stays nullable, so only LA_ID is always present on the
  ''' wire.
  ''' </summary>
  <DataMember()> _
  Public Property LA_ID() As Guid

  <DataMember()> _
  Public Property ModifyDt() As Date

  <DataMember()> _
  Public Property ModifyStfpID() As Guid

End Class
End Namespace
