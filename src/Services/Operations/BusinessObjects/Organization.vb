' Carries one organization's contact and address data as a data contract. It holds a name, an
' attention name, phone, fax and email parts, street, suite, PO box, city, county, state and ZIP
' parts, a status, a WICUseCd value and an ID. Every member except ID is a String stored exactly
' as assigned, with no trimming, formatting or validation, so callers get back precisely what they
' put in. Unlike the inventory, shipment and event types in this namespace, it has no insert or
' modify stamps.
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.Operations.BusinessObjects
''' <summary>
''' The contract Name and Namespace are the wire identity of this type. Editing them, or renaming
''' any property, changes what peers must send.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
 System.Runtime.Serialization.DataContractAttribute(Name:="Organization", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")>  _
Public Class Organization
    Inherits WICBusinessObject
    
    ''' <summary>
    ''' Every String field defaults to Nothing, not String.Empty. Joining address pieces with &amp;
    ''' gives an empty piece for Nothing, but calling a method such as Trim on Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Private AttentionNmField As String
    
    ''' <summary>
    ''' The business phone is split into area code, number and extension, each a String. Combining
    ''' them for display is left to callers, and text keeps leading zeros that an Integer would
    ''' drop.
    ''' </summary>
    Private BusinessAreaCodeField As String
    
    Private BusinessPhoneExtField As String
    
    Private BusinessPhoneNrField As String
    
    Private CityField As String
    
    Private CountyNmField As String
    
    Private EmailAddressField As String
    
    ''' <summary>
    ''' The fax naming differs from the business phone pair: FaxPhoneNumber versus BusinessPhoneNr.
    ''' Because property names are the contract member names, both must be used exactly as spelled.
    ''' </summary>
    Private FaxAreaCodeField As String
    
    Private FaxPhoneNumberField As String
    
    ''' <summary>
    ''' The only non-String member. It defaults to Guid.Empty when unset or omitted from a message.
    ''' </summary>
    Private IDField As System.Guid
    
    Private NameField As String
    
    ''' <summary>
    ''' POBox and the street lines are independent, and nothing requires one or the other to be
    ''' filled.
    ''' </summary>
    Private POBoxField As String
    
    Private StateField As String
    
    ''' <summary>
    ''' Status and WICUseCd are free strings, and this class enforces no set of allowed codes.
    ''' </summary>
    Private StatusField As String
    
    Private StreetAddrLine1Field As String
    
    Private StreetAddrLine2Field As String
    
    Private SuiteField As String
    
    Private WICUseCdField As String
    
    ''' <summary>
    ''' ZipCode and ZipPlus4 are separate strings, so a nine-digit ZIP stays as two members. Stored
    ''' as text, they keep leading zeros.
    ''' </summary>
    Private ZipCodeField As String
    
    Private ZipPlus4Field As String
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property AttentionNm() As String
        Get
            Return Me.AttentionNmField
        End Get
        Set
            Me.AttentionNmField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BusinessAreaCode() As String
        Get
            Return Me.BusinessAreaCodeField
        End Get
        Set
            Me.BusinessAreaCodeField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BusinessPhoneExt() As String
        Get
            Return Me.BusinessPhoneExtField
        End Get
        Set
            Me.BusinessPhoneExtField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property BusinessPhoneNr() As String
        Get
            Return Me.BusinessPhoneNrField
        End Get
        Set
            Me.BusinessPhoneNrField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property City() As String
        Get
            Return Me.CityField
        End Get
        Set
            Me.CityField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CountyNm() As String
        Get
            Return Me.CountyNmField
        End Get
        Set
            Me.CountyNmField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EmailAddress() As String
        Get
            Return Me.EmailAddressField
        End Get
        Set
            Me.EmailAddressField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FaxAreaCode() As String
        Get
            Return Me.FaxAreaCodeField
        End Get
        Set
            Me.FaxAreaCodeField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property FaxPhoneNumber() As String
        Get
            Return Me.FaxPhoneNumberField
        End Get
        Set
            Me.FaxPhoneNumberField = value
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
    Public Property Name() As String
        Get
            Return Me.NameField
        End Get
        Set
            Me.NameField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property POBox() As String
        Get
            Return Me.POBoxField
        End Get
        Set
            Me.POBoxField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property State() As String
        Get
            Return Me.StateField
        End Get
        Set
            Me.StateField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Status() As String
        Get
            Return Me.StatusField
        End Get
        Set
            Me.StatusField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StreetAddrLine1() As String
        Get
            Return Me.StreetAddrLine1Field
        End Get
        Set
            Me.StreetAddrLine1Field = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property StreetAddrLine2() As String
        Get
            Return Me.StreetAddrLine2Field
        End Get
        Set
            Me.StreetAddrLine2Field = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Suite() As String
        Get
            Return Me.SuiteField
        End Get
        Set
            Me.SuiteField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property WICUseCd() As String
        Get
            Return Me.WICUseCdField
        End Get
        Set
            Me.WICUseCdField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ZipCode() As String
        Get
            Return Me.ZipCodeField
        End Get
        Set
            Me.ZipCodeField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ZipPlus4() As String
        Get
            Return Me.ZipPlus4Field
        End Get
        Set
            Me.ZipPlus4Field = value
        End Set
    End Property
End Class
End Namespace
