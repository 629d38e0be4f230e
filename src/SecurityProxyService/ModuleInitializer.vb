' Registers the operation proxy service when the composite UI module loads. ObjectBuilder calls
' the marked constructor with the root WorkItem, and AddServices then adds the service to that
' WorkItem.
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.ObjectBuilder
Imports TALMEBEX.OperationProxyService.Services

Namespace SecurityProxyService

    Public Class ModuleInitializer
        Inherits Microsoft.Practices.CompositeUI.ModuleInit
        Dim _rootWorkItem As WorkItem

        <Microsoft.Practices.ObjectBuilder.InjectionConstructor()> _
         Public Sub New(<ServiceDependency()> ByVal rootWorkItem As WorkItem)
            _rootWorkItem = rootWorkItem
        End Sub

        Public Overrides Sub Load()
            MyBase.Load()
        End Sub

        Public Overrides Sub AddServices()
            ' AddNew builds the instance through the WorkItem's builder and stores it under
            ' IOperationProxyService, the key that later lookups must use.
            _rootWorkItem.Services.AddNew(Of OperationProxyService.Services.OperationProxyService, IOperationProxyService)()
            MyBase.AddServices()
        End Sub

    End Class

End Namespace
