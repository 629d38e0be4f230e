' Carries non-serialized inventory levels and orders to and from a service as a
' DataContractSerializer data contract, each kind split into a plain array and a separate deleted
' array. Alongside them travel a Disconnected flag, service message strings, a session Guid and a
' Version string. Each property only stores or returns its private field. ExtensionData holds
' received elements that match no member.
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

    ''' <summary>
    ''' The serializer identifies this type by the name and namespace given here, so both must stay
    ''' as the peer expects them.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContractAttribute(Name:="NonSerializedInventoryDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class NonSerializedInventoryDatasetEntity : Inherits Object : Implements IExtensibleDataObject

        ''' <summary>
        ''' Set during deserialization to the unknown elements, and written back out during
        ''' serialization.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' The level arrays and order arrays are independent: nothing here keeps an item out of
        ''' both, or checks either one for Nothing before it is sent.
        ''' </summary>
        Private NonSerializedInventoryLevelDeletedListField() As NonSerializedInventoryLevel
        Private NonSerializedInventoryLevelListField() As NonSerializedInventoryLevel
        Private NonSerializedInventoryOrderDeletedListField() As NonSerializedInventoryOrder
        Private NonSerializedInventoryOrderListField() As NonSerializedInventoryOrder
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid
        ''' <summary>
        ''' Stored as given and never compared or parsed in this class; it is Nothing until assigned
        ''' or received.
        ''' </summary>
        Private VersionField As String

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        ''' <summary>
        ''' Alphabetical wire order places the Level arrays before the Order arrays (L before O),
        ''' and each DeletedList before its plain list.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property NonSerializedInventoryLevelDeletedList() As NonSerializedInventoryLevel()
            Get
                Return Me.NonSerializedInventoryLevelDeletedListField
            End Get
            Set(value As NonSerializedInventoryLevel())
                Me.NonSerializedInventoryLevelDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property NonSerializedInventoryLevelList() As NonSerializedInventoryLevel()
            Get
                Return Me.NonSerializedInventoryLevelListField
            End Get
            Set(value As NonSerializedInventoryLevel())
                Me.NonSerializedInventoryLevelListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property NonSerializedInventoryOrderDeletedList() As NonSerializedInventoryOrder()
            Get
                Return Me.NonSerializedInventoryOrderDeletedListField
            End Get
            Set(value As NonSerializedInventoryOrder())
                Me.NonSerializedInventoryOrderDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the live array, so changing an element in it alters this entity
        ''' without calling the setter.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property NonSerializedInventoryOrderList() As NonSerializedInventoryOrder()
            Get
                Return Me.NonSerializedInventoryOrderListField
            End Get
            Set(value As NonSerializedInventoryOrder())
                Me.NonSerializedInventoryOrderListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the last member on the wire, since V sorts after every other member name here.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Version() As String
            Get
                Return Me.VersionField
            End Get
            Set(value As String)
                Me.VersionField = value
            End Set
        End Property
    End Class

End Namespace
