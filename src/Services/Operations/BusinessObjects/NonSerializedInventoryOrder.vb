' Holds one order as a data contract: a name, an order time, optional sent and received times,
' three flags, optional Cln_ID and LA_ID keys, audit stamps and two arrays of
' NonSerializedInventoryOrderDetail lines. Each property reads or writes its field directly, so
' the order and its detail lines form one object graph that is serialized together. No property
' depends on another. The class neither keeps the deleted array apart from the live one nor sets
' any flag when a time is assigned.
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.Operations.BusinessObjects
''' <summary>
''' The contract Name and Namespace identify this type on the wire, and both ends of the exchange
''' must agree on them.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute(Name:="NonSerializedInventoryOrder", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
Public Class NonSerializedInventoryOrder
    Inherits WICBusinessObject
        
    Private Cln_IDField As System.Nullable(Of System.Guid)
        
    ''' <summary>
    ''' A plain Boolean, so it defaults to False and can never be absent, unlike SentIn, which may
    ''' be Nothing.
    ''' </summary>
    Private CompleteInField As Boolean
        
    Private IDField As System.Guid
        
    Private InsertDtField As Date
        
    Private InsertStfpIDField As System.Guid
        
    Private LA_IDField As System.Nullable(Of System.Guid)
        
    Private ModifyDtField As Date
        
    Private ModifyStfpIDField As System.Guid
        
    Private NameField As String
        
    ''' <summary>
    ''' Both detail arrays start as Nothing. VB arrays have a fixed size, so adding a line means
    ''' ReDim Preserve, or building a new array and assigning it back through the property.
    ''' </summary>
    Private NonSerializedInventoryOrderDetailDeletedListField() As NonSerializedInventoryOrderDetail
        
    Private NonSerializedInventoryOrderDetailListField() As NonSerializedInventoryOrderDetail
        
    ''' <summary>
    ''' Non-nullable, so an omitted element yields DateTimeOffset.MinValue. By contrast, SentDt and
    ''' ReceivedDt stay Nothing when absent.
    ''' </summary>
    Private OrderDtField As System.DateTimeOffset
        
    Private ReceivedDtField As System.Nullable(Of System.DateTimeOffset)
        
    Private SentDtField As System.Nullable(Of System.DateTimeOffset)
        
    ''' <summary>
    ''' A three-state flag in which Nothing, meaning not set, is kept distinct from False.
    ''' </summary>
    Private SentInField As System.Nullable(Of Boolean)
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Cln_ID As  System.Nullable(Of System.Guid)
        
        Get
            Return Me.Cln_IDField
        End Get
        Set
            Me.Cln_IDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property CompleteIn As Boolean
        
        Get
            Return Me.CompleteInField
        End Get
        Set
            Me.CompleteInField = value
        End Set
    End Property
        
    ''' <summary>
    ''' Guid and DateTimeOffset appear here without the System prefix. This relies on System being
    ''' imported at project level, because the file itself imports only
    ''' TALMEBEX.Services.Base.BusinessObjects.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ID As Guid
        
        Get
            Return Me.IDField
        End Get
        Set
            Me.IDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property InsertDt As Date
        
        Get
            Return Me.InsertDtField
        End Get
        Set
            Me.InsertDtField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property InsertStfpID As Guid
        
        Get
            Return Me.InsertStfpIDField
        End Get
        Set
            Me.InsertStfpIDField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property LA_ID As System.Nullable(Of System.Guid)
        
        Get
            Return Me.LA_IDField
        End Get
        Set
            Me.LA_IDField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ModifyDt As Date
        
        Get
            Return Me.ModifyDtField
        End Get
        Set
            Me.ModifyDtField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ModifyStfpID As Guid
        
        Get
            Return Me.ModifyStfpIDField
        End Get
        Set
            Me.ModifyStfpIDField = value
        End Set
    End Property
        
    ''' <summary>
    ''' Name defaults to Nothing, not String.Empty, and the serializer writes Nothing as a nil
    ''' element.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property Name As String
        Get
            Return Me.NameField
        End Get
        Set
            Me.NameField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NonSerializedInventoryOrderDetailDeletedList As NonSerializedInventoryOrderDetail()

        Get
            Return Me.NonSerializedInventoryOrderDetailDeletedListField
        End Get
        Set
            Me.NonSerializedInventoryOrderDetailDeletedListField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property NonSerializedInventoryOrderDetailList As NonSerializedInventoryOrderDetail()

        Get
            ' The getter hands back the stored array, so edits to its elements reach this order
            ' without calling the setter.
            Return Me.NonSerializedInventoryOrderDetailListField
        End Get
        Set
            Me.NonSerializedInventoryOrderDetailListField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property OrderDt As DateTimeOffset

        Get
            Return Me.OrderDtField
        End Get
        Set
            Me.OrderDtField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property ReceivedDt As System.Nullable(Of DateTimeOffset)
        
        Get
            Return Me.ReceivedDtField
        End Get
        Set
            Me.ReceivedDtField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SentDt As System.Nullable(Of DateTimeOffset)
        
        Get
            Return Me.SentDtField
        End Get
        Set
            Me.SentDtField = value
        End Set
    End Property
        
    <System.Runtime.Serialization.DataMemberAttribute()> _
    Public Property SentIn As System.Nullable(Of Boolean)
               
        Get
            Return Me.SentInField
        End Get
        Set
            Me.SentInField = value
        End Set
    End Property

End Class


End Namespace
