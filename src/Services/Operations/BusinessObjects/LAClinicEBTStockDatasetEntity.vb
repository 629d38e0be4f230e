' Carries EBT card, read-only card, local stock adjustment, local stock threshold and state stock
' shipment records to and from a service as a DataContractSerializer data contract. Each record
' kind is held in two independent arrays: a plain list and a deleted list. These travel beside a
' Disconnected flag, service message strings and a session Guid. Every property just reads or
' writes one private field, with no validation or copying. ExtensionData keeps any received
' elements that match no member, so they are sent back out unchanged.
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

    ''' <summary>
    ''' The serializer matches this contract name and namespace on the wire, not the VB class name,
    ''' so changing either stops this type from reading or producing the messages a peer expects.
    ''' DebuggerStepThrough makes the debugger step over these accessors rather than into them.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContractAttribute(Name:="LAClinicEBTStockDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class LAClinicEBTStockDatasetEntity : Inherits Object : Implements IExtensibleDataObject

        ''' <summary>
        ''' Receives the elements that the serializer reads but cannot map to any DataMember, and
        ''' holds them so they round-trip when this instance is serialized again.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        ''' <summary>
        ''' Nothing in this class reads the flag; it holds False until it is set or received.
        ''' </summary>
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' The arrays start as Nothing, not empty, and they stay Nothing when a received message
        ''' omits them, because no member is marked IsRequired. The serializer also builds instances
        ''' without running constructors or field initializers, so callers must test each array for
        ''' Nothing.
        ''' </summary>
        Private EBTCardDeletedListField() As EBTCard
        Private EBTCardListField() As EBTCard
        Private EBTCardReadOnlyDeletedListField() As EBTCardReadOnly
        Private EBTCardReadOnlyListField() As EBTCardReadOnly
        Private EBTStockLocalAdjustmentDeletedListField() As EBTStockLocalAdjustment
        Private EBTStockLocalAdjustmentListField() As EBTStockLocalAdjustment
        Private EBTStockLocalThresholdDeletedListField() As EBTStockLocalThreshold
        Private EBTStockLocalThresholdListField() As EBTStockLocalThreshold
        Private EBTStockStateShipmentDeletedListField() As EBTStockStateShipment
        Private EBTStockStateShipmentListField() As EBTStockStateShipment
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' With no Order given, members go on the wire in alphabetical order of their names. That
        ''' is the order of the properties in this file, starting with Disconnected and ending with
        ''' SessionID.
        ''' </summary>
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
        ''' The getter returns the stored array itself and the setter keeps the caller's array, so
        ''' editing an element through either reference changes what this entity will send.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTCardDeletedList() As EBTCard()
            Get
                Return Me.EBTCardDeletedListField
            End Get
            Set(value As EBTCard())
                Me.EBTCardDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' This array is kept apart from EBTCardDeletedList with no cross-check, so the class never
        ''' stops a card from appearing in both arrays or in neither.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTCardList() As EBTCard()
            Get
                Return Me.EBTCardListField
            End Get
            Set(value As EBTCard())
                Me.EBTCardListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTCardReadOnlyDeletedList() As EBTCardReadOnly()
            Get
                Return Me.EBTCardReadOnlyDeletedListField
            End Get
            Set(value As EBTCardReadOnly())
                Me.EBTCardReadOnlyDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTCardReadOnlyList() As EBTCardReadOnly()
            Get
                Return Me.EBTCardReadOnlyListField
            End Get
            Set(value As EBTCardReadOnly())
                Me.EBTCardReadOnlyListField = value
            End Set
        End Property

        ''' <summary>
        ''' Alphabetical ordering puts this DeletedList before its plain list, since D sorts before
        ''' L, so renaming either one can move its element on the wire.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockLocalAdjustmentDeletedList() As EBTStockLocalAdjustment()
            Get
                Return Me.EBTStockLocalAdjustmentDeletedListField
            End Get
            Set(value As EBTStockLocalAdjustment())
                Me.EBTStockLocalAdjustmentDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockLocalAdjustmentList() As EBTStockLocalAdjustment()
            Get
                Return Me.EBTStockLocalAdjustmentListField
            End Get
            Set(value As EBTStockLocalAdjustment())
                Me.EBTStockLocalAdjustmentListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockLocalThresholdDeletedList() As EBTStockLocalThreshold()
            Get
                Return Me.EBTStockLocalThresholdDeletedListField
            End Get
            Set(value As EBTStockLocalThreshold())
                Me.EBTStockLocalThresholdDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockLocalThresholdList() As EBTStockLocalThreshold()
            Get
                Return Me.EBTStockLocalThresholdListField
            End Get
            Set(value As EBTStockLocalThreshold())
                Me.EBTStockLocalThresholdListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockStateShipmentDeletedList() As EBTStockStateShipment()
            Get
                Return Me.EBTStockStateShipmentDeletedListField
            End Get
            Set(value As EBTStockStateShipment())
                Me.EBTStockStateShipmentDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockStateShipmentList() As EBTStockStateShipment()
            Get
                Return Me.EBTStockStateShipmentListField
            End Get
            Set(value As EBTStockStateShipment())
                Me.EBTStockStateShipmentListField = value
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

        ''' <summary>
        ''' A value type, so unlike the arrays it is never Nothing. It sorts after ServiceMessages
        ''' because r comes before s at the third letter.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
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
