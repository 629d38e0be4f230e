' Describes one EBTCardAvailable record: a numeric card number, its own ID, three optional Guid
' links and insert/modify audit values. Every property stores and returns its backing field
' unchanged, so any value is accepted, including a ModifyDt earlier than InsertDt. Any data
' members declared by the base WICBusinessObject are written before the ones here.
Namespace Services.Operations.BusinessObjects
    ''' <summary>
    ''' The Name and Namespace given to DataContractAttribute fix the element name and namespace
    ''' that clients see. Renaming the class in code leaves the wire format as it is, but changing
    ''' either string breaks existing clients.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTCardAvailable", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class EBTCardAvailable
        Inherits Global.TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' CardNr is held as a Decimal, so leading zeros are not kept: a card number sent as 00123
        ''' comes back as 123. EBTLocalCard in this namespace holds CardNr as a String, so the two
        ''' are not directly comparable.
        ''' </summary>
        Private CardNrField As Decimal
        ''' <summary>
        ''' Cln_ID, IncF_ID and LA_ID are nullable, so a record may have no link in any of them.
        ''' Each missing link is written as a nil element and read back as Nothing, unlike ID, which
        ''' always has a value.
        ''' </summary>
        Private Cln_IDField As System.Nullable(Of System.Guid)
        Private IDField As System.Guid
        Private IncF_IDField As System.Nullable(Of System.Guid)
        ''' <summary>
        ''' A Date that was never set holds Date.MinValue, and the element is sent with that value.
        ''' The element is present on the wire whether or not a real time was assigned.
        ''' </summary>
        Private InsertDtField As Date
        Private InsertStfpIDField As System.Guid
        Private LA_IDField As System.Nullable(Of System.Guid)
        Private ModifyDtField As Date
        Private ModifyStfpIDField As System.Guid

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property CardNr() As Decimal
            Get
                Return Me.CardNrField
            End Get
            Set(value As Decimal)
                Me.CardNrField = value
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
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set(value As System.Guid)
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property IncF_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.IncF_IDField
            End Get
            Set(value As System.Nullable(Of System.Guid))
                Me.IncF_IDField = value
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
        Public Property LA_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.LA_IDField
            End Get
            Set(value As System.Nullable(Of System.Guid))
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

    End Class
End Namespace
