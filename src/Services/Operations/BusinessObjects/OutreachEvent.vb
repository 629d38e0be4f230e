' Records one outreach event as a data contract. It carries an event date, type and material
' codes, a description, an optional cost, hours and material quantity, Cln_ID and Org_ID keys, and
' audit stamps. Properties pass values straight to their fields, and the class performs no
' arithmetic. Any derived figure, such as cost per hour, must be computed by readers, who first
' check that the nullable values they need are present.
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.Operations.BusinessObjects
''' <summary>
''' The contract Name and Namespace must match on both ends of the exchange for this type to bind.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute(Name:="OutreachEvent", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class OutreachEvent
    Inherits WICBusinessObject
        
    ''' <summary>
    ''' Non-nullable here, unlike Cln_ID on the inventory and shipment types, so an event always
    ''' carries a Cln_ID value, which is Guid.Empty if never set.
    ''' </summary>
    Private Cln_IDField As System.Guid
        
    Private DescriptionField As String
        
    ''' <summary>
    ''' Decimal keeps exact cents, so 12.10 + 0.20 gives exactly 12.30. Nothing marks a missing
    ''' amount and is distinct from 0.
    ''' </summary>
    Private EventCostAmtField As System.Nullable(Of Decimal)
        
    ''' <summary>
    ''' A plain Date that includes a time part, so two events on the same day compare unequal unless
    ''' callers compare their Date properties.
    ''' </summary>
    Private EventDtField As Date
        
    ''' <summary>
    ''' EventMaterialCd and EventTypeCd are stored as strings, and the class does not check them
    ''' against any list.
    ''' </summary>
    Private EventMaterialCdField As String
        
    Private EventTypeCdField As String
        
    ''' <summary>
    ''' Fractional hours such as 1.5 are kept exactly, and Nothing means the hours were not
    ''' recorded.
    ''' </summary>
    Private HourNrField As System.Nullable(Of Decimal)
        
    Private IDField As System.Guid
        
    Private InsertDtField As Date
        
    Private InsertStfpIDField As System.Guid
        
    ''' <summary>
    ''' An Integer rather than a Short like the inventory counts, so quantities up to 2147483647
    ''' fit.
    ''' </summary>
    Private MaterialQtyField As System.Nullable(Of Integer)
        
    Private ModifyDtField As Date
        
    Private ModifyStfpIDField As System.Guid
        
    ''' <summary>
    ''' Holds only a Guid value with no object reference to follow, so readers get the key alone. It
    ''' defaults to Guid.Empty when unset.
    ''' </summary>
    Private Org_IDField As System.Guid
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Cln_ID() As System.Guid
        Get
            Return Me.Cln_IDField
        End Get
        Set
            Me.Cln_IDField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Description() As String
        Get
            Return Me.DescriptionField
        End Get
        Set
            Me.DescriptionField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EventCostAmt() As System.Nullable(Of Decimal)
        Get
            Return Me.EventCostAmtField
        End Get
        Set
            Me.EventCostAmtField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EventDt() As Date
        Get
            Return Me.EventDtField
        End Get
        Set
            Me.EventDtField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EventMaterialCd() As String
        Get
            Return Me.EventMaterialCdField
        End Get
        Set
            Me.EventMaterialCdField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EventTypeCd() As String
        Get
            Return Me.EventTypeCdField
        End Get
        Set
            Me.EventTypeCdField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property HourNr() As System.Nullable(Of Decimal)
        Get
            Return Me.HourNrField
        End Get
        Set
            Me.HourNrField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ID() As System.Guid
        Get
            Return Me.IDField
        End Get
        Set
            Me.IDField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property InsertDt() As Date
        Get
            Return Me.InsertDtField
        End Get
        Set
            Me.InsertDtField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property InsertStfpID() As System.Guid
        Get
            Return Me.InsertStfpIDField
        End Get
        Set
            Me.InsertStfpIDField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property MaterialQty() As System.Nullable(Of Integer)
        Get
            Return Me.MaterialQtyField
        End Get
        Set
            Me.MaterialQtyField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ModifyDt() As Date
        Get
            Return Me.ModifyDtField
        End Get
        Set
            Me.ModifyDtField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ModifyStfpID() As System.Guid
        Get
            Return Me.ModifyStfpIDField
        End Get
        Set
            Me.ModifyStfpIDField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Org_ID() As System.Guid
        Get
            Return Me.Org_IDField
        End Get
        Set
            Me.Org_IDField = value
        End Set
    End Property
        
End Class

End Namespace
