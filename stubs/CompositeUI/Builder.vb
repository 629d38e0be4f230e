' Stand-in for ObjectBuilder: builds an object and gives it the dependencies that its
' ServiceDependency parameters and properties ask for.

Namespace Microsoft.Practices.CompositeUI

    Friend Module Builder

        ''' <summary>
        ''' Uses the constructor marked InjectionConstructor, else the parameterless one.
        ''' </summary>
        Friend Function Build(ByVal type As Type, ByVal workItem As WorkItem) As Object
            Dim constructor As ConstructorInfo = type.GetConstructors().FirstOrDefault(Function(c) c.IsDefined(GetType(InjectionConstructorAttribute), False))
            If constructor Is Nothing Then constructor = type.GetConstructor(Type.EmptyTypes)
            If constructor Is Nothing Then Throw New InvalidOperationException(type.FullName & " has no constructor to build it with.")
            Dim arguments = constructor.GetParameters().Select(Function(p) If(p.IsDefined(GetType(ServiceDependencyAttribute), False), Dependency(p.ParameterType, workItem), Nothing)).ToArray()
            Dim built As Object = constructor.Invoke(arguments)
            For Each prop As PropertyInfo In type.GetProperties()
                If prop.CanWrite AndAlso prop.IsDefined(GetType(ServiceDependencyAttribute), True) Then
                    prop.SetValue(built, Dependency(prop.PropertyType, workItem), Nothing)
                End If
            Next
            Return built
        End Function

        ''' <summary>
        ''' The WorkItem itself for a WorkItem, else the service registered as that type.
        ''' </summary>
        Private Function Dependency(ByVal type As Type, ByVal workItem As WorkItem) As Object
            If type Is GetType(WorkItem) Then Return workItem
            Return workItem.Services.Get(type, True)
        End Function

    End Module

End Namespace
