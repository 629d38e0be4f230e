' Carries a read-only view of one card transaction as a WCF data contract with no behavior of its
' own; each auto-implemented DataMember is serialized under its property name, so renaming a
' property changes the wire format.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="EBTCardReadOnly", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class EBTCardReadOnly
    Inherits WICBusinessObject

  ''' <summary>
  ''' Decimal rather than Long, so card numbers longer than the Long range still round-trip exactly.
  ''' </summary>
  <DataMember()> _
  Public Property CardNr() As Decimal

  <DataMember()> _
  Public Property Cln_ID() As System.Nullable(Of Guid)

  <DataMember()> _
  Public Property EBTTransactionTypeCd() As String

  <DataMember()> _
  Public Property ID() As Guid

  <DataMember()> _
  Public Property IncF_ID() As System.Nullable(Of Guid)

  <DataMember()> _
  Public Property LA_ID() As System.Nullable(Of Guid)

  ''' <summary>
  ''' Nothing keeps the three transaction date members in step, so any agreement among them rests on
  ''' the code that fills them.
  ''' </summary>
  <DataMember()> _
  Public Property TransactionDt() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property TransactionDtAsSaved() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property TransactionDtDate() As System.Nullable(Of Date)

End Class

End Namespace
