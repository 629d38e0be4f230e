Namespace Services.Operations.BusinessObjects

''' <summary>
''' One transaction in the history of an EBT card.
''' </summary>
<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="EBTCardHistoryTransaction", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class EBTCardHistoryTransaction
    Inherits WICBusinessObject

  ''' <summary>
  ''' These three members are written after the base members in ordinal alphabetical order, which
  ''' matches their declared order.
  ''' </summary>
  <DataMember()> _
  Public Property CardNr() As Decimal

  <DataMember()> _
  Public Property EBTTransactionTypeCd() As String

  ''' <summary>
  ''' Because the date is nullable, a transaction sent without one reads as Nothing rather than a
  ''' default date, and its offset is kept.
  ''' </summary>
  <DataMember()> _
  Public Property TransactionDt() As System.Nullable(Of DateTimeOffset)

End Class

End Namespace
