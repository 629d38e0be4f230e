' Holds one shipment record as a data contract: a box-number range, nullable counts of boxes
' received and not received, several Guid keys, audit stamps, and shipped and received times.
' Instances can travel alone or inside either FIStockStateShipment array of FIStockStateReceipt,
' and they are then serialized as part of that receipt. Each property passes straight through to
' its field, so the object holds whatever the caller or the serializer last put there. No member
' depends on another, and no value is checked.
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.Operations.BusinessObjects
''' <summary>
''' The contract Name and Namespace must match on both ends of the exchange, and changing them
''' breaks binding with existing peers. The property names double as member names because no
''' DataMember Name is given.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute(Name:="FIStockStateShipment", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
      Public Class FIStockStateShipment
        Inherits WICBusinessObject

        ''' <summary>
        ''' BeginBoxNr and EndBoxNr are plain Integers with no order enforced between them.
        ''' </summary>
        Private BeginBoxNrField As Integer

        ''' <summary>
        ''' BoxesNotReceivedNr and BoxesReceivedNr are separate nullable counts. Nothing here ties
        ''' them to each other or to BeginBoxNr and EndBoxNr, so a maintainer who needs such a rule
        ''' must add it outside this class.
        ''' </summary>
        Private BoxesNotReceivedNrField As System.Nullable(Of Integer)

        Private BoxesReceivedNrField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Nullable, unlike LA_ID and FSSR_ID, so a shipment may carry no Cln_ID value. Test
        ''' HasValue before reading Value, or Value throws InvalidOperationException.
        ''' </summary>
        Private Cln_IDField As System.Nullable(Of System.Guid)

        Private EndBoxNrField As Integer

        ''' <summary>
        ''' A non-nullable Guid, so an omitted element leaves Guid.Empty, which looks the same as an
        ''' explicit empty key.
        ''' </summary>
        Private FSSR_IDField As System.Guid

        Private IDField As System.Guid

        ''' <summary>
        ''' InsertDt and ModifyDt are Date values without an offset, so values written from
        ''' different time zones may not compare as the same instant.
        ''' </summary>
        Private InsertDtField As Date

        Private InsertStfpIDField As System.Guid

        Private LA_IDField As System.Guid

        Private ModifyDtField As Date

        Private ModifyStfpIDField As System.Guid

        ''' <summary>
        ''' Stays Nothing until a receipt time is assigned. ShippedDt is non-nullable, so it always
        ''' has a value, which is DateTimeOffset.MinValue by default.
        ''' </summary>
        Private ReceivedDtField As System.Nullable(Of System.DateTimeOffset)

        ''' <summary>
        ''' Keeps its UTC offset, so comparing two ShippedDt values compares instants: 10:00 +02:00
        ''' equals 08:00 +00:00.
        ''' </summary>
        Private ShippedDtField As System.DateTimeOffset

        ''' <summary>
        ''' UpdateStfpID and VerifyStfpID are nullable, while InsertStfpID and ModifyStfpID are not,
        ''' so only these two can be truly absent.
        ''' </summary>
        Private UpdateStfpIDField As System.Nullable(Of System.Guid)

        Private VerifyStfpIDField As System.Nullable(Of System.Guid)

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property BeginBoxNr() As Integer
            Get
                Return Me.BeginBoxNrField
            End Get
            Set
                Me.BeginBoxNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property BoxesNotReceivedNr() As System.Nullable(Of Integer)
            Get
                Return Me.BoxesNotReceivedNrField
            End Get
            Set
                ' Assigning Nothing clears the count. After that, Value throws, while
                ' GetValueOrDefault returns 0.
                Me.BoxesNotReceivedNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property BoxesReceivedNr() As System.Nullable(Of Integer)
            Get
                Return Me.BoxesReceivedNrField
            End Get
            Set
                Me.BoxesReceivedNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Cln_ID() As System.Nullable(Of System.Guid)
            Get
                Return Me.Cln_IDField
            End Get
            Set
                Me.Cln_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property EndBoxNr() As Integer
            Get
                Return Me.EndBoxNrField
            End Get
            Set
                Me.EndBoxNrField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property FSSR_ID() As System.Guid
            Get
                Return Me.FSSR_IDField
            End Get
            Set
                Me.FSSR_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ID() As System.Guid
            Get
                Return Me.IDField
            End Get
            Set
                Me.IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertDt() As Date
            Get
                Return Me.InsertDtField
            End Get
            Set
                Me.InsertDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property InsertStfpID() As System.Guid
            Get
                Return Me.InsertStfpIDField
            End Get
            Set
                Me.InsertStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property LA_ID() As System.Guid
            Get
                Return Me.LA_IDField
            End Get
            Set
                Me.LA_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifyDt() As Date
            Get
                Return Me.ModifyDtField
            End Get
            Set
                Me.ModifyDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ModifyStfpID() As System.Guid
            Get
                Return Me.ModifyStfpIDField
            End Get
            Set
                Me.ModifyStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ReceivedDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.ReceivedDtField
            End Get
            Set
                Me.ReceivedDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ShippedDt() As System.DateTimeOffset
            Get
                Return Me.ShippedDtField
            End Get
            Set
                Me.ShippedDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property UpdateStfpID() As System.Nullable(Of System.Guid)
            Get
                Return Me.UpdateStfpIDField
            End Get
            Set
                Me.UpdateStfpIDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property VerifyStfpID() As System.Nullable(Of System.Guid)
            Get
                Return Me.VerifyStfpIDField
            End Get
            Set
                Me.VerifyStfpIDField = value
            End Set
        End Property
    End Class
End Namespace
