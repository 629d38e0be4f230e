' Defines two envelopes that carry a batch of records across a service boundary: one for
' DualParticipation items and one for EBTCardHistoryTransaction items. Both have the same shape.
' Each has a live list, a separate deleted list, a Disconnected flag, service message strings and
' a SessionID. Each value sits in a private field behind a property that stores and returns it
' with no checks. The serializer reads and fills those fields through the properties.
' ExtensionData keeps any elements the contract does not know, so an envelope that is read and
' then written again still carries them.
Namespace Services.Operations.BusinessObjects
    ''' <summary>
    ''' DualParticipation representative dataset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="DualParticipationDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class DualParticipationDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject

        ''' <summary>
        ''' The serializer fills this with incoming elements it cannot match to a member, and writes
        ''' them back on output. Replacing or clearing it drops that unrecognised data on the next
        ''' round trip.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' Deleted items travel in their own array beside the live list. Nothing here stops one
        ''' item from appearing in both arrays, or twice in one.
        ''' </summary>
        Private DualParticipationDeletedListField() As DualParticipation
        Private DualParticipationListField() As DualParticipation
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(Value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = Value
            End Set
        End Property

        ''' <summary>
        ''' No DataMember here sets an Order, so DataContractSerializer writes the members
        ''' alphabetically by name, not in the order they are declared. IsRequired is not set, so an
        ''' incoming message without a Disconnected element leaves the field at False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the stored array itself, not a copy, so changing an element through
        ''' it changes this envelope. Nothing is accepted and is sent as a nil element, while an
        ''' empty array is sent as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property DualParticipationList() As DualParticipation()
            Get
                Return Me.DualParticipationListField
            End Get
            Set(value As DualParticipation())
                Me.DualParticipationListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property DualParticipationDeletedList() As DualParticipation()
            Get
                Return Me.DualParticipationDeletedListField
            End Get
            Set(value As DualParticipation())
                Me.DualParticipationDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' Takes any number of strings, or Nothing. The class gives no meaning to their order or
        ''' content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        ''' <summary>
        ''' A plain Guid has no absent state, so this member is always written, even if it was never
        ''' assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' EBTCardHistoryTransaction representative dataset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTTransactionDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class EBTTransactionDatasetEntity
        Implements System.Runtime.Serialization.IExtensibleDataObject

        ''' <summary>
        ''' This is the same round-trip store as in DualParticipationDatasetEntity. This class has
        ''' its own contract name, so a message for one envelope does not read as the other.
        ''' </summary>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        Private DisconnectedField As Boolean
        Private EBTCardHistoryTransactionDeletedListField() As EBTCardHistoryTransaction
        Private EBTCardHistoryTransactionListField() As EBTCardHistoryTransaction
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(Value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = Value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTCardHistoryTransactionList() As EBTCardHistoryTransaction()
            Get
                Return Me.EBTCardHistoryTransactionListField
            End Get
            Set(value As EBTCardHistoryTransaction())
                Me.EBTCardHistoryTransactionListField = value
            End Set
        End Property

        ''' <summary>
        ''' Mirrors DualParticipationDeletedList above: EBTCardHistoryTransaction items that belong
        ''' to this batch but are kept out of the live list. The getter returns the same array
        ''' reference that was set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTCardHistoryTransactionDeletedList() As EBTCardHistoryTransaction()
            Get
                Return Me.EBTCardHistoryTransactionDeletedListField
            End Get
            Set(value As EBTCardHistoryTransaction())
                Me.EBTCardHistoryTransactionDeletedListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property
    End Class

End Namespace
