Namespace Services.Operations.BusinessObjects

''' <summary>
''' An alert of a user for an agency and clinic.
''' </summary>
<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="Alerts", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class Alerts
    Inherits WICBusinessObject

  ''' <summary>
  ''' DataContractSerializer writes these four members after the members of WICBusinessObject, in
  ''' ordinal alphabetical order because none sets an Order, and that order matches the declarations
  ''' here: AlertId, ClinicID, LAID, UserId.
  ''' </summary>
  <DataMember()> _
  Public Property AlertId() As Integer

  <DataMember()> _
  Public Property ClinicID() As Guid

  <DataMember()> _
  Public Property LAID() As Guid

  <DataMember()> _
  Public Property UserId() As String

End Class

End Namespace
