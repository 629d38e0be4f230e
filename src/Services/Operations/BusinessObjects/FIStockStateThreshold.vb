' Carries one FIStockStateThreshold setting. Its members match EBTStockStateThreshold except that
' the order time has only one form, the nullable OrderDt. AlertIn and the quantities are stored as
' given, with no rule here linking them to each other or to a stock level.
Namespace Services.Operations.BusinessObjects
    ''' <summary>
    ''' The contract name FIStockStateThreshold differs from EBTStockStateThreshold, so even though
    ''' their members overlap, a message written for one does not read as the other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.DataContractAttribute(Name:="FIStockStateThreshold", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
    Public Class FIStockStateThreshold
        Inherits Global.TALMEBEX.Services.Base.BusinessObjects.WICBusinessObject

        ''' <summary>
        ''' A plain Boolean, so it is False whenever an incoming message leaves it out.
        ''' </summary>
        Private AlertInField As Boolean
        Private IDField As System.Guid
        Private InsertDtField As Date
        Private InsertStfpIDField As System.Guid
        Private ModifyDtField As Date
        Private ModifyStfpIDField As System.Guid
        ''' <summary>
        ''' Nullable, so an order time that was never set is sent as nil. It is the only order time
        ''' this class carries.
        ''' </summary>
        Private OrderDtField As System.Nullable(Of System.DateTimeOffset)
        ''' <summary>
        ''' OrderQty may be Nothing, while ReplenishmentQty always carries a number, 0 if never
        ''' assigned. The two are not compared here, so an OrderQty larger than ReplenishmentQty is
        ''' accepted.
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
