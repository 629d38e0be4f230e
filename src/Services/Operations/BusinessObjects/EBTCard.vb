Namespace Services.Operations.BusinessObjects

''' <summary>
''' An EBT card of the stock. It declares no members of its own: what the service sends beyond
''' the base members stays in ExtensionData.
''' </summary>
<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="EBTCard", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class EBTCard
    Inherits WICBusinessObject
End Class

End Namespace
