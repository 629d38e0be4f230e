' Carries state FI stock adjustments, receipts and thresholds to and from a service as a
' DataContractSerializer data contract, each as a plain array and a separate deleted array. A
' Disconnected flag, service message strings and a session Guid travel with them. Properties only
' read or write their fields. ExtensionData carries received elements that match no member.
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

    ''' <summary>
    ''' The serializer matches this type by the contract name and namespace given here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContractAttribute(Name:="StateFIDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class StateFIDatasetEntity : Inherits Object : Implements IExtensibleDataObject

        ''' <summary>
        ''' Kept so that unknown received elements go back out when the instance is sent again.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' All six arrays start as Nothing, and a received instance gets no constructor or
        ''' initializer run, so an omitted array stays Nothing.
        ''' </summary>
        Private FIStockStateAdjustmentDeletedListField() As FIStockStateAdjustment
        Private FIStockStateAdjustmentListField() As FIStockStateAdjustment
        Private FIStockStateReceiptDeletedListField() As FIStockStateReceipt
        Private FIStockStateReceiptListField() As FIStockStateReceipt
        ''' <summary>
        ''' The threshold arrays are not checked against receipts or adjustments here.
        ''' </summary>
        Private FIStockStateThresholdDeletedListField() As FIStockStateThreshold
        Private FIStockStateThresholdListField() As FIStockStateThreshold
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid

        ''' <summary>
        ''' Not a DataMember, so it carries no element of its own.
        ''' </summary>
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
        ''' Wire order is alphabetical: the Adjustment, Receipt and Threshold arrays, with each
        ''' DeletedList before its plain list, then ServiceMessages and SessionID.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FIStockStateAdjustmentDeletedList() As FIStockStateAdjustment()
            Get
                Return Me.FIStockStateAdjustmentDeletedListField
            End Get
            Set(value As FIStockStateAdjustment())
                Me.FIStockStateAdjustmentDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FIStockStateAdjustmentList() As FIStockStateAdjustment()
            Get
                Return Me.FIStockStateAdjustmentListField
            End Get
            Set(value As FIStockStateAdjustment())
                Me.FIStockStateAdjustmentListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FIStockStateReceiptDeletedList() As FIStockStateReceipt()
            Get
                Return Me.FIStockStateReceiptDeletedListField
            End Get
            Set(value As FIStockStateReceipt())
                Me.FIStockStateReceiptDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter keeps the caller's array reference, so later changes to that array reach this
        ''' entity.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FIStockStateReceiptList() As FIStockStateReceipt()
            Get
                Return Me.FIStockStateReceiptListField
            End Get
            Set(value As FIStockStateReceipt())
                Me.FIStockStateReceiptListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FIStockStateThresholdDeletedList() As FIStockStateThreshold()
            Get
                Return Me.FIStockStateThresholdDeletedListField
            End Get
            Set(value As FIStockStateThreshold())
                Me.FIStockStateThresholdDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FIStockStateThresholdList() As FIStockStateThreshold()
            Get
                Return Me.FIStockStateThresholdListField
            End Get
            Set(value As FIStockStateThreshold())
                Me.FIStockStateThresholdListField = value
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
        ''' A value type, so unlike the arrays above it is never Nothing.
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
