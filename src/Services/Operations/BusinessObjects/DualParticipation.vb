Namespace Services.Operations.BusinessObjects

''' <summary>
''' A dual participation match. It declares no members of its own: what the service sends beyond
''' the base members stays in ExtensionData.
''' </summary>
<DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"), _
 DataContract(Name:="DualParticipation", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class DualParticipation
    Inherits WICBusinessObject
End Class

End Namespace
