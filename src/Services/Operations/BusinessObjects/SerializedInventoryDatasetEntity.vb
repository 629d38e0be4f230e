' Carries serialized inventory items to and from a service as a DataContractSerializer data
' contract, as a plain array and a separate deleted array. A Disconnected flag, service message
' strings, a session Guid and a Version string travel with them. Properties only read or write
' their fields, and ExtensionData keeps unmatched received elements.
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

    ''' <summary>
    ''' The serializer checks the contract name and namespace set here, not the VB names.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContractAttribute(Name:="SerializedInventoryDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class SerializedInventoryDatasetEntity : Inherits Object : Implements IExtensibleDataObject

        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' Both item arrays are Nothing until they are set or received, and the class never checks
        ''' an item against the other array.
        ''' </summary>
        Private SerializedInventoryItemDeletedListField() As SerializedInventoryItem
        Private SerializedInventoryItemListField() As SerializedInventoryItem
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid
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
        ''' In alphabetical wire order the item arrays come right after Disconnected and before
        ''' ServiceMessages, since Seri sorts before Serv.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SerializedInventoryItemDeletedList() As SerializedInventoryItem()
            Get
                Return Me.SerializedInventoryItemDeletedListField
            End Get
            Set(value As SerializedInventoryItem())
                Me.SerializedInventoryItemDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' Returns and stores the array reference itself, so edits made through it change this
        ''' entity.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SerializedInventoryItemList() As SerializedInventoryItem()
            Get
                Return Me.SerializedInventoryItemListField
            End Get
            Set(value As SerializedInventoryItem())
                Me.SerializedInventoryItemListField = value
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
        ''' A plain string that is never parsed here; it is written last on the wire.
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
