' Describes a single EBTLocalCard entry, the element type of the two card arrays held by
' EBTLocalCardDay. It carries the card number as text, a disposition code, optional Guid links,
' its own ID and insert/modify audit values. All of these are pass-through properties with no
' validation, so the object only carries what it is given.
Namespace Services.Operations.BusinessObjects
    ''' <summary>
    ''' EBTLocalCard
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTLocalCard", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class EBTLocalCard
        Inherits Global.TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' A String keeps the card number exactly as it was given, leading zeros included. Nothing
        ''' is accepted and is sent as a nil element.
        ''' </summary>
        Private CardNrField As String
        ''' <summary>
        ''' No list of allowed codes is enforced here, so any string, or Nothing, passes through.
        ''' </summary>
        Private DispositionCdField As String
        Private EBLCD_IDField As System.Nullable(Of System.Guid)
        Private EBTC_IDField As System.Nullable(Of System.Guid)
        Private IDField As System.Guid
        ''' <summary>
        ''' This is spelled Incf_ID here but IncF_ID in EBTCardAvailable. The wire name follows the
        ''' property name exactly, so the two classes produce differently named elements.
        ''' </summary>
        Private Incf_IDField As System.Nullable(Of System.Guid)
        Private InsertDtField As Date
        ''' <summary>
        ''' Unlike ModifyStfpID below, this one is nullable, so an entry can be sent without it. The
        ''' member is InsertStfpId with a lower-case d, and element names match case-sensitively, so
        ''' it does not bind to an element spelled InsertStfpID.
        ''' </summary>
        Private InsertStfpIdField As System.Nullable(Of System.Guid)
        Private ModifyDtField As Date
        Private ModifyStfpIDField As System.Guid

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CardNr() As String
            Get
                Return Me.CardNrField
            End Get
            Set(value As String)
                Me.CardNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property DispositionCd() As String
            Get
                Return Me.DispositionCdField
            End Get
            Set(value As String)
                Me.DispositionCdField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBLCD_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.EBLCD_IDField
            End Get
            Set(value As System.Nullable(Of System.Guid))
                Me.EBLCD_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EBTC_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.EBTC_IDField
            End Get
            Set(value As System.Nullable(Of System.Guid))
                Me.EBTC_IDField = value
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
        Public Property Incf_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.Incf_IDField
            End Get
            Set(value As System.Nullable(Of System.Guid))
                Me.Incf_IDField = value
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
        Public Property InsertStfpId() As System.Nullable(Of System.Guid)
            Get
                Return Me.InsertStfpIdField
            End Get
            Set(value As System.Nullable(Of System.Guid))
                Me.InsertStfpIdField = value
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

    End Class
End Namespace
