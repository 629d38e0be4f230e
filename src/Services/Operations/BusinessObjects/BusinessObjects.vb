' Declares four data contracts, each carrying one kind of operation record between client and
' service in the fixed operations namespace. Each wraps two arrays of the same item type, a list
' and a deleted list, together with Disconnected, ServiceMessages and SessionID values, and the
' time-study contract adds Version. The classes only hold what the serializer or the caller puts
' in them. No member checks, copies or moves items between the arrays, so keeping them consistent
' is the caller's job.
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

#Region " TimeStudyStaffDatasetEntity "

    ''' <summary>
    ''' The generated object for TimeStudyStaff object, within a collection.
    ''' </summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    <DebuggerStepThrough()> <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class TimeStudyStaffDatasetEntity
        Implements IExtensibleDataObject
        ''' <summary>
        ''' The serializer fills this through IExtensibleDataObject, not through a DataMember. It
        ''' holds incoming members this contract does not declare so they are written back unchanged
        ''' when the entity is sent again.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' An incoming message without this member leaves it Nothing rather than empty.
        ''' </summary>
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid
        ''' <summary>
        ''' The two arrays are separate members. An item appears in whichever one the sender put it
        ''' in, and nothing here stops the same item from being in both.
        ''' </summary>
        Private TimeStudyStaffDeletedListField() As TimeStudyStaff
        Private TimeStudyStaffListField() As TimeStudyStaff
        ''' <summary>
        ''' Of the four entities, only this one carries Version, so code written against several of
        ''' them cannot rely on it.
        ''' </summary>
        Private VersionField As String

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Elements are written alphabetically by member name, not by declaration order:
        ''' Disconnected, ServiceMessages, SessionID, TimeStudyStaffDeletedList, TimeStudyStaffList,
        ''' Version. For example, ServiceMessages comes before SessionID because their third letters
        ''' compare r before s.
        ''' </summary>
        <DataMember()> _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(ByVal value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        <DataMember()> _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property

        ''' <summary>
        ''' The deleted list sorts before the main list because, after the shared prefix
        ''' TimeStudyStaff, the next letters compare D before L. Renaming a member can therefore
        ''' move it in the element order.
        ''' </summary>
        <DataMember()> _
        Public Property TimeStudyStaffDeletedList() As TimeStudyStaff()
            Get
                Return Me.TimeStudyStaffDeletedListField
            End Get
            Set(ByVal value As TimeStudyStaff())
                Me.TimeStudyStaffDeletedListField = value
            End Set
        End Property

        <DataMember()> _
        Public Property TimeStudyStaffList() As TimeStudyStaff()
            Get
                Return Me.TimeStudyStaffListField
            End Get
            Set(ByVal value As TimeStudyStaff())
                Me.TimeStudyStaffListField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Version() As String
            Get
                Return Me.VersionField
            End Get
            Set(ByVal value As String)
                Me.VersionField = value
            End Set
        End Property
    End Class

#End Region

#Region " EBTLocalCardDayDataSetEntity "

    ''' <summary>
    ''' The generated object for EBTLocalCardDay object, within a collection.
    ''' </summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    <DebuggerStepThrough()> <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class EBTLocalCardDayDataSetEntity
        Implements IExtensibleDataObject
        ''' <summary>
        ''' This has the same shape as the time-study entity, without Version. The contract name is
        ''' the class name, so the DataSet spelling, unlike Dataset in TimeStudyStaffDatasetEntity,
        ''' is part of the wire identity and must match the service.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' Both arrays hold EBTLocalCardDay, a type that the base WICBusinessObject also lists as a
        ''' KnownType.
        ''' </summary>
        Private EBTLocalCardDayDeletedListField() As EBTLocalCardDay
        Private EBTLocalCardDayListField() As EBTLocalCardDay
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Disconnected is only a flag copied to and from the wire, and no member of this class
        ''' reads it.
        ''' </summary>
        <DataMember()> _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <DataMember()> _
        Public Property EBTLocalCardDayDeletedList() As EBTLocalCardDay()
            Get
                Return Me.EBTLocalCardDayDeletedListField
            End Get
            Set(ByVal value As EBTLocalCardDay())
                Me.EBTLocalCardDayDeletedListField = value
            End Set
        End Property

        <DataMember()> _
        Public Property EBTLocalCardDayList() As EBTLocalCardDay()
            Get
                Return Me.EBTLocalCardDayListField
            End Get
            Set(ByVal value As EBTLocalCardDay())
                Me.EBTLocalCardDayListField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(ByVal value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        ''' <summary>
        ''' SessionID is a value type, so unlike the arrays it is never Nothing after
        ''' deserialization, even when the element is missing.
        ''' </summary>
        <DataMember()> _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property

    End Class

#End Region

#Region " EBTStockLocalOutsideCardDataSetEntity "

    ''' <summary>
    ''' The generated object for EBTStockLocalOutsideCard object, within a collection.
    ''' </summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    <DebuggerStepThrough()> <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class EBTStockLocalOutsideCardDataSetEntity
        Implements IExtensibleDataObject
        ''' <summary>
        ''' Wire order is Disconnected, EBTStockLocalOutsideCardDeletedList,
        ''' EBTStockLocalOutsideCardList, ServiceMessages, SessionID, which matches the field order
        ''' below.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' Both arrays start as Nothing and stay Nothing after deserialization when the sender sent
        ''' no array, so readers must test for Nothing before using Length.
        ''' </summary>
        Private EBTStockLocalOutsideCardDeletedListField() As EBTStockLocalOutsideCard
        Private EBTStockLocalOutsideCardListField() As EBTStockLocalOutsideCard
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid


        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <DataMember()> _
        Public Property EBTStockLocalOutsideCardDeletedList() As EBTStockLocalOutsideCard()
            Get
                Return Me.EBTStockLocalOutsideCardDeletedListField
            End Get
            Set(ByVal value As EBTStockLocalOutsideCard())
                Me.EBTStockLocalOutsideCardDeletedListField = value
            End Set
        End Property

        <DataMember()> _
        Public Property EBTStockLocalOutsideCardList() As EBTStockLocalOutsideCard()
            Get
                Return Me.EBTStockLocalOutsideCardListField
            End Get
            Set(ByVal value As EBTStockLocalOutsideCard())
                Me.EBTStockLocalOutsideCardListField = value
            End Set
        End Property

        <DataMember()> _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(ByVal value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        <DataMember()> _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property

    End Class

#End Region

#Region " EBTCardAvailableForCheckOutDataSetEntity "

    ''' <summary>
    ''' The generated object for EBTCardAvailable object, within a collection.
    ''' </summary>
    <DataContract(Namespace:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    <DebuggerStepThrough()> <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class EBTCardAvailableForCheckOutDataSetEntity
        Implements IExtensibleDataObject
        ''' <summary>
        ''' The contract name is the class name, EBTCardAvailableForCheckOutDataSetEntity, while the
        ''' members are named after EBTCardAvailable. Renaming either one alters a different part of
        ''' the wire format.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' EBTCardAvailableDeletedList is written before EBTCardAvailableList because, after the
        ''' common prefix EBTCardAvailable, D sorts before L.
        ''' </summary>
        Private EBTCardAvailableDeletedListField() As EBTCardAvailable
        Private EBTCardAvailableListField() As EBTCardAvailable
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid


        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <DataMember()> _
        Public Property Disconnected() As Boolean
            Get
                Return Me.DisconnectedField
            End Get
            Set(ByVal value As Boolean)
                Me.DisconnectedField = value
            End Set
        End Property

        <DataMember()> _
        Public Property EBTCardAvailableDeletedList() As EBTCardAvailable()
            Get
                Return Me.EBTCardAvailableDeletedListField
            End Get
            Set(ByVal value As EBTCardAvailable())
                Me.EBTCardAvailableDeletedListField = value
            End Set
        End Property

        <DataMember()> _
        Public Property EBTCardAvailableList() As EBTCardAvailable()
            Get
                Return Me.EBTCardAvailableListField
            End Get
            Set(ByVal value As EBTCardAvailable())
                Me.EBTCardAvailableListField = value
            End Set
        End Property

        ''' <summary>
        ''' ServiceMessages and SessionID come last in the element order, after both
        ''' EBTCardAvailable arrays, since S sorts after E.
        ''' </summary>
        <DataMember()> _
        Public Property ServiceMessages() As String()
            Get
                Return Me.ServiceMessagesField
            End Get
            Set(ByVal value As String())
                Me.ServiceMessagesField = value
            End Set
        End Property

        ''' <summary>
        ''' As in the other entities, SessionID is only stored and returned, and nothing in this
        ''' class compares or generates it.
        ''' </summary>
        <DataMember()> _
        Public Property SessionID() As System.Guid
            Get
                Return Me.SessionIDField
            End Get
            Set(ByVal value As System.Guid)
                Me.SessionIDField = value
            End Set
        End Property

    End Class

#End Region

End Namespace
