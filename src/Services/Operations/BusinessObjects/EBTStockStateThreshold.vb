' Carries one EBTStockStateThreshold setting: an AlertIn flag, a replenishment quantity, an
' optional order quantity, an order time in three optional forms, and insert/modify audit values.
' The properties only hold values. Nothing here compares a stock count with ReplenishmentQty or
' raises an alert based on AlertIn.
Namespace Services.Operations.BusinessObjects
    ''' <summary>
    ''' DebuggerStepThroughAttribute makes the debugger step over these accessors rather than into
    ''' them. To stop inside one, set a breakpoint directly in that property.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="EBTStockStateThreshold", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class EBTStockStateThreshold
        Inherits Global.TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' A plain Boolean, so an incoming message without this element leaves it False.
        ''' </summary>
        Private AlertInField As Boolean
        Private IDField As System.Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As System.Guid
        Private ModifyDtField As Date
        Private ModifyStfpIDField As System.Guid
        ''' <summary>
        ''' OrderDt, OrderDtAsSaved and OrderDtDate are all nullable and independent. One can hold a
        ''' value while another is Nothing, and setting OrderDt does not fill the other two. When a
        ''' value is absent, it is written as nil rather than as a default date.
        ''' </summary>
        Private OrderDtField As System.Nullable(Of System.DateTimeOffset)
        Private OrderDtAsSavedField As System.Nullable(Of System.DateTimeOffset)
        Private OrderDtDateField As System.Nullable(Of Date)
        ''' <summary>
        ''' OrderQty may be absent, but ReplenishmentQty is a plain Integer and always has a value,
        ''' which is 0 if it was never set. Once serialized, a replenishment quantity that was never
        ''' set cannot be told apart from a real 0.
        ''' </summary>
        Private OrderQtyField As System.Nullable(Of Integer)
        Private ReplenishmentQtyField As Integer

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property AlertIn() As Boolean
            Get
                Return Me.AlertInField
            End Get
            Set(value As Boolean)
                Me.AlertInField = value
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

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderDt() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.OrderDtField
            End Get
            Set(value As System.Nullable(Of System.DateTimeOffset))
                Me.OrderDtField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderDtAsSaved() As System.Nullable(Of System.DateTimeOffset)
            Get
                Return Me.OrderDtAsSavedField
            End Get
            Set(value As System.Nullable(Of System.DateTimeOffset))
                Me.OrderDtAsSavedField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderDtDate() As System.Nullable(Of Date)
            Get
                Return Me.OrderDtDateField
            End Get
            Set(value As System.Nullable(Of Date))
                Me.OrderDtDateField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderQty() As System.Nullable(Of Integer)
            Get
                Return Me.OrderQtyField
            End Get
            Set(value As System.Nullable(Of Integer))
                Me.OrderQtyField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property ReplenishmentQty() As Integer
            Get
                Return Me.ReplenishmentQtyField
            End Get
            Set(value As Integer)
                Me.ReplenishmentQtyField = value
            End Set
        End Property

    End Class
End Namespace
