Namespace Services.Operations.BusinessObjects

''' <summary>
''' The alerts the service returns for a set of AlertsParameters.
''' </summary>
<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="AlertsDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class AlertsDatasetEntity
    Implements IExtensibleDataObject

  Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData

  <DataMember()> _
  Public Property AlertsList() As Alerts()

End Class

End Namespace
