' Carries one card transaction, with its hot-card and out-of-circulation codes and audit stamps,
' as a WCF data contract with no logic. Each auto-implemented DataMember is serialized under its
' own property name, so renaming a property changes the wire format even though the explicit
' contract Name keeps the type's wire name fixed.
Imports TALMEBEX.Services.Base.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="EBTCardTransaction", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class EBTCardTransaction
    Inherits WICBusinessObject

    ''' <summary>
    ''' Nullable Guid members may arrive unset and serialize as nil, so readers must check HasValue
    ''' before using Value.
    ''' </summary>
    <DataMember()> _
  Public Property Cln_ID() As System.Nullable(Of Guid)

  <DataMember()> _
  Public Property EBTC_ID() As System.Nullable(Of Guid)

  <DataMember()> _
  Public Property EBTTransactionTypeCd() As String

  ''' <summary>
  ''' All three hot-card date members are nullable, so a transaction without hot-card data leaves
  ''' them empty rather than holding a default date.
  ''' </summary>
  <DataMember()> _
  Public Property HotCardEffectiveDt() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property HotCardEffectiveDtAsSaved() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property HotCardEffectiveDtDate() As System.Nullable(Of Date)

  <DataMember()> _
  Public Property HotCardReasonCd() As String

  <DataMember()> _
  Public Property ID() As Guid

  <DataMember()> _
  Public Property InitiatingUserID() As String

  ''' <summary>
  ''' Unlike the nullable members, the audit dates and staff Guids always carry a value; if never
  ''' assigned they hold the type's default and serialize it as is.
  ''' </summary>
  <DataMember()> _
  Public Property InsertDt() As Date

  <DataMember()> _
  Public Property InsertStfpID() As Guid

  <DataMember()> _
  Public Property LA_ID() As System.Nullable(Of Guid)

  <DataMember()> _
  Public Property ModifyDt() As Date

  <DataMember()> _
  Public Property ModifyStfpID() As Guid

  <DataMember()> _
  Public Property OutofCirculationCd() As String

  <DataMember()> _
  Public Property TransactionDt() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property TransactionDtAsSaved() As System.Nullable(Of DateTimeOffset)

  <DataMember()> _
  Public Property TransactionDtDate() As System.Nullable(Of Date)
End Class
End Namespace
