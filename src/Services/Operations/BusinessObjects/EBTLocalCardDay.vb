' Holds one day's check-in group. It carries header values about who created, verified in and
' verified out the group, its recorded time in three forms and a sequence number. It also holds
' two arrays of EBTLocalCard entries, one live and one deleted. The day and its child entries
' serialize together, so a single message carries the whole group. Every property is field-backed
' with no checks, so the class itself does not keep the arrays, the three recorded times or the
' NoCardsCheckedInIn flag consistent with each other.
Namespace Services.Operations.BusinessObjects
    ''' <summary>
    ''' EBTLocalCardDay
    ''' </summary>
    ''' <remarks>
    ''' A group of card numbers that were checked in.  
    ''' </remarks>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTLocalCardDay", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class EBTLocalCardDay
        Inherits Global.TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        Private Cln_IDField As System.Nullable(Of System.Guid)
        Private CommentField As String
        Private CreateUserIDField As String
        ''' <summary>
        ''' Deleted entries travel in their own array beside EBTLocalCardList. Nothing here checks
        ''' that an entry is not in both arrays, or that either array holds anything.
        ''' </summary>
        Private EBTLocalCardDeletedListField() As EBTLocalCard
        Private EBTLocalCardListField() As EBTLocalCard
        ''' <summary>
        ''' FFClinicID is a nullable Integer and FFLocalAgencyID a nullable Short, so either may be
        ''' absent. FFLocalAgencyID cannot hold a value above 32767, so an incoming value such as
        ''' 40000 fails when the message is read.
        ''' </summary>
        Private FFClinicIDField As System.Nullable(Of Integer)
        Private FFLocalAgencyIDField As System.Nullable(Of Short)
        Private IDField As System.Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As System.Guid
        ''' <summary>
        ''' A plain Guid, unlike the nullable Cln_ID above, so it has no absent state and is always
        ''' written.
        ''' </summary>
        Private LA_IDField As System.Guid
        Private ModifyDtField As Date
        Private ModifyStfpIDField As System.Guid
        ''' <summary>
        ''' This flag is separate from the card arrays. Setting it does not clear EBTLocalCardList,
        ''' and an empty list does not set it, so the two can disagree unless they are set together.
        ''' </summary>
        Private NoCardsCheckedInInField As Boolean
        ''' <summary>
        ''' RecordedDt, RecordedDtAsSaved and RecordedDtDate are three independent fields, and none
        ''' is computed from another. Changing RecordedDt leaves the other two as they were. The two
        ''' DateTimeOffset values keep their UTC offset on the wire, while RecordedDtDate is a plain
        ''' Date with no offset.
        ''' </summary>
        Private RecordedDtField As System.DateTimeOffset
        Private RecordedDtAsSavedField As System.DateTimeOffset
        Private RecordedDtDateField As Date
        ''' <summary>
        ''' A signed Short, so it ranges from -32768 to 32767. The class does not number groups
        ''' itself, and nothing stops two day objects from carrying the same SeqNr.
        ''' </summary>
        Private SeqNrField As Short
        ''' <summary>
        ''' Both verifier links are nullable, so a day can be sent before check-in or check-out has
        ''' been verified. Each missing value is written as a nil element.
        ''' </summary>
        Private VerifyCheckInStfpIDField As System.Nullable(Of System.Guid)
        Private VerifyCheckOutStfpIDField As System.Nullable(Of System.Guid)
        ''' <summary>
        ''' VinUserID and VoutUserID are plain strings, separate from the Guid-typed verifier links
        ''' above. Nothing here ties VinUserID to VerifyCheckInStfpID or VoutUserID to
        ''' VerifyCheckOutStfpID.
        ''' </summary>
        Private VinUserIDField As String
        Private VoutUserIDField As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Cln_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.Cln_IDField
            End Get
            Set(value As System.Nullable(Of System.Guid))
                Me.Cln_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Comment() As String
            Get
                Return Me.CommentField
            End Get
            Set(value As String)
                Me.CommentField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CreateUserID() As String
            Get
                Return Me.CreateUserIDField
            End Get
            Set(value As String)
                Me.CreateUserIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTLocalCardDeletedList() As EBTLocalCard()
            Get
                Return Me.EBTLocalCardDeletedListField
            End Get
            Set(value As EBTLocalCard())
                Me.EBTLocalCardDeletedListField = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored array reference, so changing its elements changes this day object
        ''' directly. Assigning Nothing is allowed, and the list is then sent as nil rather than as
        ''' an empty list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTLocalCardList() As EBTLocalCard()
            Get
                Return Me.EBTLocalCardListField
            End Get
            Set(value As EBTLocalCard())
                Me.EBTLocalCardListField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FFClinicID() As System.Nullable(Of Integer)
            Get
                Return Me.FFClinicIDField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.FFClinicIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FFLocalAgencyID() As System.Nullable(Of Short)
            Get
                Return Me.FFLocalAgencyIDField
            End Get
            Set(value As System.Nullable(Of Short))
                Me.FFLocalAgencyIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set(value As Date)
                Me.InsertDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set(value As System.Guid)
                Me.InsertStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LA_ID() As System.Guid
            Get
                Return Me.LA_IDField
            End Get
            Set(value As System.Guid)
                Me.LA_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set(value As Date)
                Me.ModifyDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set(value As System.Guid)
                Me.ModifyStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property NoCardsCheckedInIn() As Boolean
            Get
                Return Me.NoCardsCheckedInInField
            End Get
            Set(value As Boolean)
                Me.NoCardsCheckedInInField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property RecordedDt() As System.DateTimeOffset
            Get
                Return Me.RecordedDtField
            End Get
            Set(value As System.DateTimeOffset)
                Me.RecordedDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property RecordedDtAsSaved() As System.DateTimeOffset
            Get
                Return Me.RecordedDtAsSavedField
            End Get
            Set(value As System.DateTimeOffset)
                Me.RecordedDtAsSavedField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property RecordedDtDate() As Date
            Get
                Return Me.RecordedDtDateField
            End Get
            Set(value As Date)
                Me.RecordedDtDateField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property SeqNr() As Short
            Get
                Return Me.SeqNrField
            End Get
            Set(value As Short)
                Me.SeqNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property VerifyCheckInStfpID() As System.Nullable(Of System.Guid)
            Get
                Return Me.VerifyCheckInStfpIDField
            End Get
            Set(value As System.Nullable(Of System.Guid))
                Me.VerifyCheckInStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property VerifyCheckOutStfpID() As System.Nullable(Of System.Guid)
            Get
                Return Me.VerifyCheckOutStfpIDField
            End Get
            Set(value As System.Nullable(Of System.Guid))
                Me.VerifyCheckOutStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property VinUserID() As String
            Get
                Return Me.VinUserIDField
            End Get
            Set(value As String)
                Me.VinUserIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property VoutUserID() As String
            Get
                Return Me.VoutUserIDField
            End Get
            Set(value As String)
                Me.VoutUserIDField = value
            End Set
        End Property

    End Class
End Namespace
