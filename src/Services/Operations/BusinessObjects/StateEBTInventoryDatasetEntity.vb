' Carries EBT cards, read-only card records, state stock adjustments, state stock shipments and
' state stock thresholds to and from a service as a DataContractSerializer data contract. Each
' kind is a plain array paired with a separate deleted array. A Disconnected flag, service message
' strings and a session Guid travel with them. Properties only store or return their fields,
' without checks or copies. ExtensionData keeps received elements that match no member.
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

    ''' <summary>
    ''' These contract name and namespace strings fix the type's wire identity, and the peer must
    ''' use the same ones.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContractAttribute(Name:="StateEBTInventoryDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class StateEBTInventoryDatasetEntity : Inherits Object : Implements IExtensibleDataObject

        ''' <summary>
        ''' Filled only by the serializer's IExtensibleDataObject handling, with elements that no
        ''' DataMember accepts.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        ''' <summary>
        ''' Not read anywhere in this class; it holds False until set.
        ''' </summary>
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' The arrays start as Nothing and stay Nothing for any member that a received message
        ''' leaves out, so readers must check before using Length.
        ''' </summary>
        Private EBTCardDeletedListField() As EBTCard
        Private EBTCardListField() As EBTCard
        Private EBTCardReadOnlyDeletedListField() As EBTCardReadOnly
        Private EBTCardReadOnlyListField() As EBTCardReadOnly
        Private EBTStockStateAdjustmentDeletedListField() As EBTStockStateAdjustment
        Private EBTStockStateAdjustmentListField() As EBTStockStateAdjustment
        Private EBTStockStateShipmentDeletedListField() As EBTStockStateShipment
        Private EBTStockStateShipmentListField() As EBTStockStateShipment
        ''' <summary>
        ''' The class never compares thresholds with adjustments or shipments; each array is sent
        ''' exactly as it was set.
        ''' </summary>
        Private EBTStockStateThresholdDeletedListField() As EBTStockStateThreshold
        Private EBTStockStateThresholdListField() As EBTStockStateThreshold
        Private ServiceMessagesField() As String
        ''' <summary>
        ''' A value type, so it always has a value and is never Nothing.
        ''' </summary>
        Private SessionIDField As System.Guid

        ''' <summary>
        ''' Removing this property would lose unknown elements on a receive-and-resend trip.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Members go on the wire alphabetically: Disconnected, the EBTCard arrays, the
        ''' EBTCardReadOnly arrays, then the Adjustment, Shipment and Threshold arrays (A, S, T),
        ''' and finally ServiceMessages and SessionID.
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
        ''' No check keeps a card out of both this array and EBTCardList.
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

        ''' <summary>
        ''' The getter returns the stored array itself, so edits made through it change this entity.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTCardReadOnlyList() As EBTCardReadOnly()
            Get
                Return Me.EBTCardReadOnlyListField
            End Get
            Set(value As EBTCardReadOnly())
                Me.EBTCardReadOnlyListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockStateAdjustmentDeletedList() As EBTStockStateAdjustment()
            Get
                Return Me.EBTStockStateAdjustmentDeletedListField
            End Get
            Set(value As EBTStockStateAdjustment())
                Me.EBTStockStateAdjustmentDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockStateAdjustmentList() As EBTStockStateAdjustment()
            Get
                Return Me.EBTStockStateAdjustmentListField
            End Get
            Set(value As EBTStockStateAdjustment())
                Me.EBTStockStateAdjustmentListField = value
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

        ''' <summary>
        ''' Each DeletedList sorts before its plain list, since D comes before L.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockStateThresholdDeletedList() As EBTStockStateThreshold()
            Get
                Return Me.EBTStockStateThresholdDeletedListField
            End Get
            Set(value As EBTStockStateThreshold())
                Me.EBTStockStateThresholdDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTStockStateThresholdList() As EBTStockStateThreshold()
            Get
                Return Me.EBTStockStateThresholdListField
            End Get
            Set(value As EBTStockStateThreshold())
                Me.EBTStockStateThresholdListField = value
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
        ''' Written last, since SessionID sorts after ServiceMessages.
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
