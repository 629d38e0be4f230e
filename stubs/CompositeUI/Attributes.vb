' Stand-ins for the attributes and base classes of the Composite UI Application Block and
' ObjectBuilder that the module names.
Namespace Microsoft.Practices.CompositeUI

    ''' <summary>
    ''' Marks a constructor parameter or a property that the builder fills from the WorkItem.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Parameter Or AttributeTargets.Property)> _
    Public Class ServiceDependencyAttribute
        Inherits Attribute
    End Class

    ''' <summary>
    ''' Base of a module: the host calls AddServices, then Load.
    ''' </summary>
    Public Class ModuleInit

        Public Overridable Sub AddServices()
        End Sub

        Public Overridable Sub Load()
        End Sub

    End Class

End Namespace

Namespace Microsoft.Practices.CompositeUI.Services

    ''' <summary>
    ''' The shell's login, which the proxy calls again when the service has lost the session.
    ''' </summary>
    Public Interface IAuthenticationService
        Sub Authenticate()
    End Interface

End Namespace

Namespace Microsoft.Practices.ObjectBuilder

    ''' <summary>
    ''' Marks the constructor the builder calls.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Constructor)> _
    Public Class InjectionConstructorAttribute
        Inherits Attribute
    End Class

End Namespace
