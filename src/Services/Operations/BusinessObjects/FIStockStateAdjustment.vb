' Records one stock adjustment: when it happened, by how much, a free-text explanation, and
' insert/modify audit values. The class only stores these values. It changes no stock count and
' does not check the quantity or the explanation.
Namespace Services.Operations.BusinessObjects
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="FIStockStateAdjustment", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class FIStockStateAdjustment
        Inherits Global.TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' A DateTimeOffset, so the time keeps its offset. Unlike the order time in
        ''' EBTStockStateThreshold, there is no separate date-only or as-saved copy here.
        ''' </summary>
        Private AdjustmentDtField As System.DateTimeOffset
        ''' <summary>
        ''' A signed Short, so a quantity can be negative as well as positive, within -32768 to
        ''' 32767. An incoming value such as 40000 cannot be read into it. Zero is accepted, so an
        ''' adjustment of 0 passes through.
        ''' </summary>
        Private AdjustmentQtyField As Short
        ''' <summary>
        ''' Nothing is allowed and is sent as a nil element.
        ''' </summary>
        Private ExplanationField As String
        Private IDField As System.Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As System.Guid
        Private ModifyDtField As Date
        Private ModifyStfpIDField As System.Guid

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property AdjustmentDt() As System.DateTimeOffset
            Get
                Return Me.AdjustmentDtField
            End Get
            Set(value As System.DateTimeOffset)
                Me.AdjustmentDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property AdjustmentQty() As Short
            Get
                Return Me.AdjustmentQtyField
            End Get
            Set(value As Short)
                Me.AdjustmentQtyField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property Explanation() As String
            Get
                Return Me.ExplanationField
            End Get
            Set(value As String)
                Me.ExplanationField = value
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
