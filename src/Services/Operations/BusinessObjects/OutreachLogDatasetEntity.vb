' Carries organizations and outreach events to and from a service as a DataContractSerializer data
' contract, each as a plain array plus a separate deleted array. A Disconnected flag, a session
' Guid and a Version string travel with them. Unlike the stock entities, it has no ServiceMessages
' member. Properties only read or write their fields, and ExtensionData carries unmatched received
' elements through.
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

    ''' <summary>
    ''' The name and namespace strings here, not the VB names, define the contract that the peer
    ''' must match.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContractAttribute(Name:="OutreachLogDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class OutreachLogDatasetEntity : Inherits Object : Implements IExtensibleDataObject

        ''' <summary>
        ''' Holds elements from a received message that no member below accepts.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' The Organization and OutreachEvent arrays start as Nothing, and they stay Nothing when a
        ''' message omits them, since no member is required.
        ''' </summary>
        Private OrganizationDeletedListField() As Organization
        Private OrganizationListField() As Organization
        Private OutreachEventDeletedListField() As OutreachEvent
        Private OutreachEventListField() As OutreachEvent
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
        ''' Wire order follows the names alphabetically: the Organization arrays precede the
        ''' OutreachEvent arrays because r sorts before u.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrganizationDeletedList() As Organization()
            Get
                Return Me.OrganizationDeletedListField
            End Get
            Set(value As Organization())
                Me.OrganizationDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrganizationList() As Organization()
            Get
                Return Me.OrganizationListField
            End Get
            Set(value As Organization())
                Me.OrganizationListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OutreachEventDeletedList() As OutreachEvent()
            Get
                Return Me.OutreachEventDeletedListField
            End Get
            Set(value As OutreachEvent())
                Me.OutreachEventDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the caller's array reference as it is, so the caller and this entity
        ''' share one array.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OutreachEventList() As OutreachEvent()
            Get
                Return Me.OutreachEventListField
            End Get
            Set(value As OutreachEvent())
                Me.OutreachEventListField = value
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
        ''' Stored as given; no check is made on its content.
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
