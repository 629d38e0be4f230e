' Carries staff competencies, credentials, non-state and state trainings, time studies and time
' study staff to and from a service as a DataContractSerializer data contract. Each of these six
' kinds travels as a plain array and a separate deleted array. They sit next to a Disconnected
' flag, service message strings, a session Guid and a Version string. All properties are plain
' field accessors without checks or copying. ExtensionData keeps received elements that match no
' member, so they go back out with the object.
Imports System.Runtime.Serialization

Namespace Services.Operations.BusinessObjects

    ''' <summary>
    ''' The serializer matches on these contract strings, so renaming the VB class alone changes
    ''' nothing on the wire.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     DataContractAttribute(Name:="StaffDatasetEntity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class StaffDatasetEntity : Inherits Object : Implements IExtensibleDataObject

        ''' <summary>
        ''' Not a DataMember; it only round-trips unknown elements.
        ''' </summary>
        Private extensionDataField As ExtensionDataObject
        Private DisconnectedField As Boolean
        ''' <summary>
        ''' Stored as given; the class never appends to or clears the messages.
        ''' </summary>
        Private ServiceMessagesField() As String
        Private SessionIDField As System.Guid
        ''' <summary>
        ''' All twelve record arrays start as Nothing, and they stay Nothing when a message omits
        ''' them, because no member is IsRequired. A received instance also skips constructors and
        ''' field initializers, so a default added here would not apply to it.
        ''' </summary>
        Private StaffCompetencyDeletedListField() As StaffCompetency
        Private StaffCompetencyListField() As StaffCompetency
        Private StaffCredentialDeletedListField() As StaffCredential
        Private StaffCredentialListField() As StaffCredential
        Private StaffNonStateTrainingDeletedListField() As StaffNonStateTraining
        Private StaffNonStateTrainingListField() As StaffNonStateTraining
        Private StaffStateTrainingDeletedListField() As StaffStateTraining
        Private StaffStateTrainingListField() As StaffStateTraining
        ''' <summary>
        ''' TimeStudy and TimeStudyStaff are distinct element types kept in distinct arrays, and
        ''' nothing in this class links a TimeStudyStaff entry to a TimeStudy entry.
        ''' </summary>
        Private TimeStudyDeletedListField() As TimeStudy
        Private TimeStudyListField() As TimeStudy
        Private TimeStudyStaffDeletedListField() As TimeStudyStaff
        Private TimeStudyStaffListField() As TimeStudyStaff
        Private VersionField As String

        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Wire order is alphabetical. ServiceMessages and SessionID come between Disconnected and
        ''' the Staff arrays, because Se sorts before St. TimeStudyList comes before
        ''' TimeStudyStaffDeletedList, because L sorts before S. Version is last.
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
        ''' A value type, so unlike the arrays it is never Nothing.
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

        ''' <summary>
        ''' Each DeletedList is independent of its plain list; an item may sit in both, and the
        ''' class will send both exactly as given.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffCompetencyDeletedList() As StaffCompetency()
            Get
                Return Me.StaffCompetencyDeletedListField
            End Get
            Set(value As StaffCompetency())
                Me.StaffCompetencyDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffCompetencyList() As StaffCompetency()
            Get
                Return Me.StaffCompetencyListField
            End Get
            Set(value As StaffCompetency())
                Me.StaffCompetencyListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffCredentialDeletedList() As StaffCredential()
            Get
                Return Me.StaffCredentialDeletedListField
            End Get
            Set(value As StaffCredential())
                Me.StaffCredentialDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffCredentialList() As StaffCredential()
            Get
                Return Me.StaffCredentialListField
            End Get
            Set(value As StaffCredential())
                Me.StaffCredentialListField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter hands out the live array, not a copy.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffNonStateTrainingDeletedList() As StaffNonStateTraining()
            Get
                Return Me.StaffNonStateTrainingDeletedListField
            End Get
            Set(value As StaffNonStateTraining())
                Me.StaffNonStateTrainingDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffNonStateTrainingList() As StaffNonStateTraining()
            Get
                Return Me.StaffNonStateTrainingListField
            End Get
            Set(value As StaffNonStateTraining())
                Me.StaffNonStateTrainingListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffStateTrainingDeletedList() As StaffStateTraining()
            Get
                Return Me.StaffStateTrainingDeletedListField
            End Get
            Set(value As StaffStateTraining())
                Me.StaffStateTrainingDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StaffStateTrainingList() As StaffStateTraining()
            Get
                Return Me.StaffStateTrainingListField
            End Get
            Set(value As StaffStateTraining())
                Me.StaffStateTrainingListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TimeStudyDeletedList() As TimeStudy()
            Get
                Return Me.TimeStudyDeletedListField
            End Get
            Set(value As TimeStudy())
                Me.TimeStudyDeletedListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TimeStudyList() As TimeStudy()
            Get
                Return Me.TimeStudyListField
            End Get
            Set(value As TimeStudy())
                Me.TimeStudyListField = value
            End Set
        End Property

        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TimeStudyStaffDeletedList() As TimeStudyStaff()
            Get
                Return Me.TimeStudyStaffDeletedListField
            End Get
            Set(value As TimeStudyStaff())
                Me.TimeStudyStaffDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this replaces the reference held; the old array is not merged into the new one.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property TimeStudyStaffList() As TimeStudyStaff()
            Get
                Return Me.TimeStudyStaffListField
            End Get
            Set(value As TimeStudyStaff())
                Me.TimeStudyStaffListField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored and sent as given, and never parsed or compared here.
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
