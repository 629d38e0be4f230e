' Represents one line of a NonSerializedInventoryOrder as a data contract. It carries optional
' NSIO_ID and NSIT_ID keys, three optional Short quantities, a comment and audit stamps. Instances
' sit in the order's live or deleted detail array and are serialized as part of it. The class
' holds only Guid keys and no object reference to an order, and it checks nothing, so quantities
' and keys are whatever was last assigned.
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.Operations.BusinessObjects
''' <summary>
''' The contract Name and Namespace must match the peer's, or the lines inside an order's arrays
''' will not deserialize as this type.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute(Name:="NonSerializedInventoryOrderDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")>  _
Public Class NonSerializedInventoryOrderDetail
    Inherits WICBusinessObject
    
    ''' <summary>
    ''' May be Nothing or empty. Using &amp; turns Nothing into an empty string, but calling Trim on
    ''' Nothing throws NullReferenceException.
    ''' </summary>
    Private CommentField As String
    
    Private IDField As System.Guid
    
    Private InsertDtField As Date
    
    Private InsertStfpIDField As System.Guid
    
    Private ModifyDtField As Date
    
    Private ModifyStfpIDField As System.Guid
    
    ''' <summary>
    ''' Nullable, so a line can exist with no NSIO_ID value. Reading Value then throws
    ''' InvalidOperationException, so test HasValue first.
    ''' </summary>
    Private NSIO_IDField As System.Nullable(Of System.Guid)
    
    Private NSIT_IDField As System.Nullable(Of System.Guid)
    
    ''' <summary>
    ''' OrderQty, SentQty and ReceivedQty are each Nullable(Of Short), and Nothing, meaning not
    ''' given, is kept apart from 0. Arithmetic on them is lifted: 20 - 5 gives 15, but 20 - Nothing
    ''' gives Nothing.
    ''' </summary>
    Private OrderQtyField As System.Nullable(Of Short)
    
    ''' <summary>
    ''' Short caps each quantity at 32767. Computing 32767 + 1 in Short raises OverflowException
    ''' under VB's default checking.
    ''' </summary>
    Private ReceivedQtyField As System.Nullable(Of Short)
    
    Private SentQtyField As System.Nullable(Of Short)
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Comment() As String
        Get
            Return Me.CommentField
        End Get
        Set
            Me.CommentField = value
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
    Public Property NSIO_ID() As System.Nullable(Of System.Guid)
        Get
            Return Me.NSIO_IDField
        End Get
        Set
            Me.NSIO_IDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property NSIT_ID() As System.Nullable(Of System.Guid)
        Get
            Return Me.NSIT_IDField
        End Get
        Set
            Me.NSIT_IDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property OrderQty() As System.Nullable(Of Short)
        Get
            Return Me.OrderQtyField
        End Get
        Set
            Me.OrderQtyField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ReceivedQty() As System.Nullable(Of Short)
        Get
            Return Me.ReceivedQtyField
        End Get
        Set
            Me.ReceivedQtyField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property SentQty() As System.Nullable(Of Short)
        Get
            Return Me.SentQtyField
        End Get
        Set
            Me.SentQtyField = value
        End Set
    End Property
End Class
End Namespace
