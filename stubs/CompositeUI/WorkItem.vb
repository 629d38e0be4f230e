' Stand-in for the Composite UI Application Block's WorkItem, holding only the members that the
' module and its start call: Items, Services and RootWorkItem.
Namespace Microsoft.Practices.CompositeUI

    ''' <summary>
    ''' A container of items and services. This stand-in has no child WorkItems, so every WorkItem
    ''' is its own root.
    ''' </summary>
    Public Class WorkItem

        Public ReadOnly Property Items As ItemCollection
        Public ReadOnly Property Services As ServiceCollection

        Public Sub New()
            Items = New ItemCollection(Me)
            Services = New ServiceCollection(Me)
        End Sub

        Public ReadOnly Property RootWorkItem As WorkItem
            Get
                Return Me
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The items of a WorkItem, each under a string id.
    ''' </summary>
    Public Class ItemCollection
        Private ReadOnly _owner As WorkItem
        Private ReadOnly _items As New Dictionary(Of String, Object)

        Friend Sub New(ByVal owner As WorkItem)
            _owner = owner
        End Sub

        ''' <summary>
        ''' Returns the item under id, or Nothing when there is none.
        ''' </summary>
        Public Function [Get](ByVal id As String) As Object
            Dim item As Object = Nothing
            _items.TryGetValue(id, item)
            Return item
        End Function

        Public Function Contains(ByVal id As String) As Boolean
            Return _items.ContainsKey(id)
        End Function

        ''' <summary>
        ''' Puts item under id, replacing an item already held under that id.
        ''' </summary>
        Public Sub Add(ByVal item As Object, ByVal id As String)
            _items(id) = item
        End Sub

        ''' <summary>
        ''' Builds a T with its dependencies from the owning WorkItem and adds it under a new id.
        ''' </summary>
        Public Function AddNew(Of T)() As T
            Dim item As T = CType(Builder.Build(GetType(T), _owner), T)
            _items(Guid.NewGuid().ToString()) = item
            Return item
        End Function
    End Class

    ''' <summary>
    ''' The services of a WorkItem, each registered under one type.
    ''' </summary>
    Public Class ServiceCollection
        Private ReadOnly _owner As WorkItem
        Private ReadOnly _services As New Dictionary(Of Type, Object)

        Friend Sub New(ByVal owner As WorkItem)
            _owner = owner
        End Sub

        Public Sub Add(Of TService)(ByVal service As TService)
            _services.Add(GetType(TService), service)
        End Sub

        ''' <summary>
        ''' Builds a TService with its dependencies from the owning WorkItem and registers it
        ''' under TRegisterAs.
        ''' </summary>
        Public Function AddNew(Of TService, TRegisterAs)() As TService
            Dim service As TService = CType(Builder.Build(GetType(TService), _owner), TService)
            _services.Add(GetType(TRegisterAs), service)
            Return service
        End Function

        Public Function [Get](Of TService)(ByVal ensureExists As Boolean) As TService
            Return CType([Get](GetType(TService), ensureExists), TService)
        End Function

        Friend Function [Get](ByVal serviceType As Type, ByVal ensureExists As Boolean) As Object
            Dim service As Object = Nothing
            If Not _services.TryGetValue(serviceType, service) AndAlso ensureExists Then
                Throw New InvalidOperationException("No service is registered as " & serviceType.FullName & ".")
            End If
            Return service
        End Function
    End Class

End Namespace
