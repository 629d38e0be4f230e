' Defines two data contracts in the base business-object namespace that DataContractSerializer
' maps to and from service messages. WICBusinessObject carries the isChanged and isNew flags and,
' through KnownType, lists the operation types that may travel in its place.
' TALMEBEXServiceException carries error details as plain serialized data. Both keep undeclared
' incoming members in ExtensionData so they survive a read, change and resend cycle.
Imports TALMEBEX.Services.Operations.BusinessObjects
Imports System.Runtime.Serialization

Namespace Services.Base.BusinessObjects

    ''' <summary>
    ''' The contract namespace and the class name together form the XML identity the serializer
    ''' matches, so changing either makes incoming elements unreadable. Each KnownType entry lets
    ''' that type travel where a WICBusinessObject is declared. A type sent that way fails
    ''' serialization if it is neither listed here nor made known by other means, so adding an
    ''' operation type needs a new entry.
    ''' </summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")> _
    <DebuggerStepThrough()> <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    <KnownType(GetType(DualParticipation))> _
    <KnownType(GetType(EBTCardHistoryTransaction))> _
    <KnownType(GetType(EBTCard))> _
    <KnownType(GetType(EBTCardTransaction))> _
    <KnownType(GetType(EBTCardReadOnly))> _
    <KnownType(GetType(EBTStockLocalAdjustment))> _
    <KnownType(GetType(EBTStockLocalThreshold))> _
    <KnownType(GetType(EBTStockStateShipment))> _
    <KnownType(GetType(EBTStockStateShipmentDetail))> _
    <KnownType(GetType(FIStockLocalThreshold))> _
    <KnownType(GetType(FIStockLocalAdjustment))> _
    <KnownType(GetType(FIStockStateReceipt))> _
    <KnownType(GetType(FIStockStateShipment))> _
    <KnownType(GetType(NonSerializedInventoryLevel))> _
    <KnownType(GetType(NonSerializedInventoryOrder))> _
    <KnownType(GetType(NonSerializedInventoryOrderDetail))> _
    <KnownType(GetType(Organization))> _
    <KnownType(GetType(OutreachEvent))> _
    <KnownType(GetType(SerializedInventoryItem))> _
    <KnownType(GetType(SerializedInventoryItemHistory))> _
    <KnownType(GetType(StaffCompetency))> _
    <KnownType(GetType(StaffCredential))> _
    <KnownType(GetType(StaffNonStateTraining))> _
    <KnownType(GetType(StaffStateTraining))> _
    <KnownType(GetType(TimeStudy))> _
    <KnownType(GetType(TimeStudyStaff))> _
    <KnownType(GetType(TimeStudyActivity))> _
    <KnownType(GetType(EBTStockStateAdjustment))> _
    <KnownType(GetType(EBTStockStateThreshold))> _
    <KnownType(GetType(FIStockStateAdjustment))> _
    <KnownType(GetType(FIStockStateThreshold))> _
    <KnownType(GetType(EBTLocalCardDay))> _
    <KnownType(GetType(EBTLocalCard))> _
    <KnownType(GetType(EBTStockLocalOutsideCard))> _
    <KnownType(GetType(EBTCardAvailable))> _
    <KnownType(GetType(Alerts))> _
    Public Class WICBusinessObject
        Implements IExtensibleDataObject

        ''' <summary>
        ''' The serializer fills this through IExtensibleDataObject, not this class. Incoming
        ''' members the contract does not declare land here and are written back out on the next
        ''' serialization, so a newer peer's data is not dropped.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private isChangedField As Boolean
        Private isNewField As Boolean
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' With no Name given, the element name is the property name exactly, including the
        ''' lower-case first letter, so renaming isChanged or isNew changes the wire contract. A
        ''' member missing from an incoming message stays False.
        ''' </summary>
        <DataMember()> _
        Public Property isChanged() As Boolean
            Get
                Return Me.isChangedField
            End Get
            Set(ByVal value As Boolean)
                Me.isChangedField = value
            End Set
        End Property

        <DataMember()> _
        Public Property isNew() As Boolean
            Get
                Return Me.isNewField
            End Get
            Set(ByVal value As Boolean)
                Me.isNewField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Despite its name, this class inherits nothing from System.Exception, so it cannot be thrown.
    ''' It is an error report whose members travel like any other data contract.
    ''' </summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Base.BusinessObjects")> _
    <DebuggerStepThrough()> <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class TALMEBEXServiceException
        Implements IExtensibleDataObject

        Private extensionDataField As ExtensionDataObject
        Private ErrorIdField As Integer
        ''' <summary>
        ''' This is Nothing, not an empty array, when the incoming message omits the member, so
        ''' callers must check it before looping.
        ''' </summary>
        Private ExceptionsField() As String
        Private MessageField As String
        Private SourceField As String
        Private StackTraceField As String

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Members are written alphabetically by name: ErrorId, Exceptions, Message, Source,
        ''' StackTrace. This happens to match declaration order, and reordering the fields changes
        ''' nothing on the wire.
        ''' </summary>
        <DataMember()> _
        Public Property ErrorId() As Integer
            Get
                Return Me.ErrorIdField
            End Get
            Set(ByVal value As Integer)
                Me.ErrorIdField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Exceptions() As String()
            Get
                Return Me.ExceptionsField
            End Get
            Set(ByVal value As String())
                Me.ExceptionsField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set(ByVal value As String)
                Me.MessageField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Source() As String
            Get
                Return Me.SourceField
            End Get
            Set(ByVal value As String)
                Me.SourceField = value
            End Set
        End Property

        <DataMember()> _
        Public Property StackTrace() As String
            Get
                Return Me.StackTraceField
            End Get
            Set(ByVal value As String)
                Me.StackTraceField = value
            End Set
        End Property

    End Class

End Namespace
