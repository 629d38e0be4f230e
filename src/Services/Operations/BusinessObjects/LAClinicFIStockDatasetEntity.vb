' Carries local FI stock thresholds and state FI stock receipts to and from a service as a
' DataContractSerializer data contract, each kind as a plain array and a separate deleted array.
' It also carries a Disconnected flag, service message strings and a session Guid. Unmatched
' received elements are kept in ExtensionData. Properties are plain field accessors with no
' checks.
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

    ''' <summary>
    ''' The contract name and namespace here decide the wire identity; the VB name could change
    ''' without effect on the wire, but these strings could not.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContractAttribute(Name:="LAClinicFIStockDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class LAClinicFIStockDatasetEntity : Inherits Object : Implements IExtensibleDataObject

        ''' <summary>
        ''' Not a DataMember; it exists so that elements this contract does not define survive a
        ''' receive-and-resend trip.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' Both threshold arrays and both receipt arrays are Nothing until they are set or
        ''' received, and this class never fills them in.
        ''' </summary>
        Private FIStockLocalThresholdDeletedListField() As FIStockLocalThreshold
        Private FIStockLocalThresholdListField() As FIStockLocalThreshold
        Private FIStockStateReceiptDeletedListField() As FIStockStateReceipt
        Private FIStockStateReceiptListField() As FIStockStateReceipt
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
        ''' Wire order is alphabetical: Disconnected, then the two FIStockLocalThreshold arrays,
        ''' then the two FIStockStateReceipt arrays (Local sorts before State), then ServiceMessages
        ''' and SessionID.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FIStockLocalThresholdDeletedList() As FIStockLocalThreshold()
            Get
                Return Me.FIStockLocalThresholdDeletedListField
            End Get
            Set(value As FIStockLocalThreshold())
                Me.FIStockLocalThresholdDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FIStockLocalThresholdList() As FIStockLocalThreshold()
            Get
                Return Me.FIStockLocalThresholdListField
            End Get
            Set(value As FIStockLocalThreshold())
                Me.FIStockLocalThresholdListField = value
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
        ''' The setter keeps the caller's array reference, so later edits to that array show up here
        ''' too.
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
    End Class

End Namespace
