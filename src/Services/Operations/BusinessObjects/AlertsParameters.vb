Namespace Services.Operations.BusinessObjects

''' <summary>
''' One alert query sent to the service: whose alerts, for which agency and clinic, and which
''' alert.
''' </summary>
<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="AlertsParameters", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class AlertsParameters
    Implements IExtensibleDataObject

  Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData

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
