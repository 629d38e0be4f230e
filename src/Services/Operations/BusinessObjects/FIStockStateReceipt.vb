' Holds one receipt as a plain data contract: a box-number range, a per-box quantity, comments,
' audit stamps, two times and two arrays of FIStockStateShipment items. Each property reads or
' writes its own private field with no checks, side effects or links to other members. When the
' DataContractSerializer moves an instance between service and client, it uses the properties
' marked DataMember. Nothing in the class computes or validates a value, so any rule tying the
' range, the quantity or the two arrays together is kept by the code that fills the object.
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.Operations.BusinessObjects
''' <summary>
''' The Name and Namespace given here make up the XML contract identity, so peers exchanging this
''' type must use the same pair. Renaming the class leaves the wire name alone, but editing these
''' strings breaks binding. DebuggerStepThrough makes the debugger step over these accessors instead
''' of into them.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute(Name:="FIStockStateReceipt", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")>  _
Public Class FIStockStateReceipt
    Inherits WICBusinessObject
    
    ''' <summary>
    ''' BeginBoxNr and EndBoxNr are independent Integers, and this class never enforces any order
    ''' between them.
    ''' </summary>
    Private BeginBoxNrField As Integer
    
    Private CommentsField As String
    
    Private EndBoxNrField As Integer
    
    ''' <summary>
    ''' The deleted and live shipment arrays are stored separately, and both start as Nothing rather
    ''' than as empty arrays. Readers must test for Nothing before using Length or For Each. The
    ''' class does not stop one item from appearing in both arrays.
    ''' </summary>
    Private FIStockStateShipmentDeletedListField() As FIStockStateShipment
    
    Private FIStockStateShipmentListField() As FIStockStateShipment
    
    ''' <summary>
    ''' Defaults to Guid.Empty until set. Because the member is not marked IsRequired, a message
    ''' that omits the element also leaves Guid.Empty, and that cannot be told apart from an
    ''' explicit empty value.
    ''' </summary>
    Private IDField As System.Guid
    
    ''' <summary>
    ''' InsertDt and ModifyDt are Date values with no offset, while ReceivedDt and RecordedDt are
    ''' DateTimeOffset, so comparing one kind with the other needs an explicit conversion.
    ''' </summary>
    Private InsertDtField As Date
    
    ''' <summary>
    ''' The insert and modify stamps are plain settable values, and this class never fills them
    ''' itself, so the code that saves the object must assign them.
    ''' </summary>
    Private InsertStfpIDField As System.Guid
    
    Private ModifyDtField As Date
    
    Private ModifyStfpIDField As System.Guid
    
    ''' <summary>
    ''' Short holds -32768 to 32767. For example, assigning 40000 through CShort raises
    ''' OverflowException under VB's default integer checking.
    ''' </summary>
    Private QuantityPerBoxNrField As Short
    
    ''' <summary>
    ''' Nothing means no receipt time has been set. The serializer writes it as a nil element rather
    ''' than dropping it.
    ''' </summary>
    Private ReceivedDtField As System.Nullable(Of System.DateTimeOffset)
    
    ''' <summary>
    ''' Non-nullable, so an unset value reads as DateTimeOffset.MinValue, not Nothing.
    ''' </summary>
    Private RecordedDtField As System.DateTimeOffset
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BeginBoxNr() As Integer
        Get
            Return Me.BeginBoxNrField
        End Get
        Set
            Me.BeginBoxNrField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Comments() As String
        Get
            Return Me.CommentsField
        End Get
        Set
            Me.CommentsField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EndBoxNr() As Integer
        Get
            Return Me.EndBoxNrField
        End Get
        Set
            Me.EndBoxNrField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FIStockStateShipmentDeletedList() As FIStockStateShipment()
        Get
            ' Returns the stored array itself, so changing its elements through the result changes
            ' this receipt without calling the setter.
            Return Me.FIStockStateShipmentDeletedListField
        End Get
        Set
            Me.FIStockStateShipmentDeletedListField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FIStockStateShipmentList() As FIStockStateShipment()
        Get
            Return Me.FIStockStateShipmentListField
        End Get
        Set
            Me.FIStockStateShipmentListField = value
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
    Public Property QuantityPerBoxNr() As Short
        Get
            Return Me.QuantityPerBoxNrField
        End Get
        Set
            Me.QuantityPerBoxNrField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ReceivedDt() As System.Nullable(Of System.DateTimeOffset)
        Get
            Return Me.ReceivedDtField
        End Get
        Set
            Me.ReceivedDtField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property RecordedDt() As System.DateTimeOffset
        Get
            Return Me.RecordedDtField
        End Get
        Set
            Me.RecordedDtField = value
        End Set
    End Property
End Class
End Namespace
