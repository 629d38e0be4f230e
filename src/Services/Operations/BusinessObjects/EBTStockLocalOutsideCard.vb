' Represents one EBTStockLocalOutsideCard entry. It holds a card identifier and a type code as
' text, an entry time in three forms, a comment, Guid links of which only Cln_ID is optional, and
' insert/modify audit values. Each property passes its backing field through unchanged. The object
' holds values only: nothing here checks which type codes or entry times are valid.
Namespace Services.Operations.BusinessObjects
    ''' <summary>
    ''' Business object that represents a record in the EBTStockLocalOutsideCard table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTStockLocalOutsideCard", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class EBTStockLocalOutsideCard
        Inherits Global.TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' Held as a String, so the identifier keeps any leading zeros or letters exactly as given.
        ''' </summary>
        Private CardIDField As String
        Private Cln_IDField As System.Nullable(Of System.Guid)
        Private CommentField As String
        ''' <summary>
        ''' EntryDt, EntryDtAsSaved and EntryDtDate are separate fields with no link between them
        ''' here, so setting one does not update the others. The DateTimeOffset pair keeps its
        ''' offset: the same instant set as 09:00 +02:00 and as 07:00 +00:00 travels with two
        ''' different offsets. EntryDtDate has no offset at all.
        ''' </summary>
        Private EntryDtField As System.DateTimeOffset
        Private EntryDtAsSavedField As System.DateTimeOffset
        Private EntryDtDateField As Date
        Private IDField As System.Guid
        Private InsertDtField As Date
        Private InsertStfpIdField As System.Guid
        ''' <summary>
        ''' A plain Guid, so it is always serialized, while Cln_ID above is nullable and may be sent
        ''' as nil.
        ''' </summary>
        Private LA_IDField As System.Guid
        Private ModifyDtField As Date
        Private ModifyStfpIdField As System.Guid
        ''' <summary>
        ''' Any string is accepted, since the class keeps no list of allowed codes.
        ''' </summary>
        Private OutsideCardTypeCdField As String

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CardID() As String
            Get
                Return Me.CardIDField
            End Get
            Set(value As String)
                Me.CardIDField = value
            End Set
        End Property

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
        Public Property EntryDt() As System.DateTimeOffset
            Get
                Return Me.EntryDtField
            End Get
            Set(value As System.DateTimeOffset)
                Me.EntryDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EntryDtAsSaved() As System.DateTimeOffset
            Get
                Return Me.EntryDtAsSavedField
            End Get
            Set(value As System.DateTimeOffset)
                Me.EntryDtAsSavedField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EntryDtDate() As Date
            Get
                Return Me.EntryDtDateField
            End Get
            Set(value As Date)
                Me.EntryDtDateField = value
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
        Public Property InsertStfpId() As System.Guid
            Get
                Return Me.InsertStfpIdField
            End Get
            Set(value As System.Guid)
                Me.InsertStfpIdField = value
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

        ''' <summary>
        ''' InsertStfpId and ModifyStfpId end in a lower-case d here. Element names match
        ''' case-sensitively, so these bind only to elements spelled the same way, not to the
        ''' InsertStfpID and ModifyStfpID names used by other classes in this namespace.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifyStfpId() As System.Guid
            Get
                Return Me.ModifyStfpIdField
            End Get
            Set(value As System.Guid)
                Me.ModifyStfpIdField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OutsideCardTypeCd() As String
            Get
                Return Me.OutsideCardTypeCdField
            End Get
            Set(value As String)
                Me.OutsideCardTypeCdField = value
            End Set
        End Property

    End Class
End Namespace
