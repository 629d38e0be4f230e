' Represents one inventory-level record as a data contract. It carries a count and a reorder
' number, a plain flag and a nullable flag, optional Cln_ID and LA_ID keys, a required NSIT_ID key
' and audit stamps. The class only stores and exposes these values. It never compares the count
' with the reorder number and raises no event when either changes, so any decision based on them
' is made by whoever reads the object.
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.Operations.BusinessObjects
''' <summary>
''' The contract Name and Namespace must stay the same on both sides of the exchange, or
''' deserialization will not match this type.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute(Name:="NonSerializedInventoryLevel", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")>  _
Public Class NonSerializedInventoryLevel
    Inherits WICBusinessObject
    
    ''' <summary>
    ''' Has three states: Nothing, True or False. In an If test, VB treats Nothing as not True.
    ''' CarryIn, below it, is a plain Boolean that defaults to False.
    ''' </summary>
    Private AutoOrderInField As System.Nullable(Of Boolean)
    
    Private CarryInField As Boolean
    
    ''' <summary>
    ''' Cln_ID and LA_ID are nullable here, while NSIT_ID is not. An unset Cln_ID or LA_ID stays
    ''' Nothing, but an unset NSIT_ID becomes Guid.Empty.
    ''' </summary>
    Private Cln_IDField As System.Nullable(Of System.Guid)
    
    Private IDField As System.Guid
    
    Private InsertDtField As Date
    
    Private InsertStfpIDField As System.Guid
    
    ''' <summary>
    ''' InventoryCountNr and InventoryReorderNr are both Short, so values run from -32768 to 32767.
    ''' A count of 35000 cannot be stored, and the class accepts negative values unchanged.
    ''' </summary>
    Private InventoryCountNrField As Short
    
    Private InventoryReorderNrField As Short
    
    Private LA_IDField As System.Nullable(Of System.Guid)
    
    Private ModifyDtField As Date
    
    ''' <summary>
    ''' This class never stamps ModifyDt or ModifyStfpID, so the code that saves the record must set
    ''' them.
    ''' </summary>
    Private ModifyStfpIDField As System.Guid
    
    Private NSIT_IDField As System.Guid

    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property AutoOrderIn() As System.Nullable(Of Boolean)
        Get
            Return Me.AutoOrderInField
        End Get
        Set
            Me.AutoOrderInField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CarryIn() As Boolean
        Get
            Return Me.CarryInField
        End Get
        Set
            Me.CarryInField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Cln_ID() As System.Nullable(Of System.Guid)
        Get
            Return Me.Cln_IDField
        End Get
        Set
            Me.Cln_IDField = value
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
    Public Property InventoryCountNr() As Short
        Get
            Return Me.InventoryCountNrField
        End Get
        Set
            Me.InventoryCountNrField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property InventoryReorderNr() As Short
        Get
            Return Me.InventoryReorderNrField
        End Get
        Set
            Me.InventoryReorderNrField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property LA_ID() As System.Nullable(Of System.Guid)
        Get
            Return Me.LA_IDField
        End Get
        Set
            Me.LA_IDField = value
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
    Public Property NSIT_ID() As System.Guid
        Get
            Return Me.NSIT_IDField
        End Get
        Set
            Me.NSIT_IDField = value
        End Set
    End Property
End Class
End Namespace
