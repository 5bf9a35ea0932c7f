' Holds one location's identity, address, contact, owner and web-service login details as sixteen
' string properties, each backed by its own private field. The XML serializer writes and reads the
' type as elements in the namespace named on the class. Getters and setters only pass values
' through, with no checks, trimming or defaults, so callers decide what an empty or missing value
' means.
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' Base type for location data sent to and from the login service, and of the store's
''' ZaldaLia.Location.
''' </summary>
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/MelvaLorLogin"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class TCLocationBaseHelper
    
    ''' <summary>
    ''' Each backing field starts as Nothing. When the type is read from XML, an element that is
    ''' absent leaves its field at Nothing.
    ''' </summary>
    Private uIDField As String
    
    Private storeNumberField As String
    
    Private companyNameField As String
    
    Private address1Field As String
    
    Private address2Field As String
    
    Private cityField As String
    
    Private stateField As String
    
    Private zipCodeField As String
    
    Private phoneField As String
    
    Private faxField As String
    
    Private owner1Field As String
    
    Private owner2Field As String
    
    Private emailField As String
    
    Private serviceURLField As String
    
    Private serviceUserNameField As String
    
    Private servicePasswordField As String
    
    '''<remarks/>
    Public Property UID() As String
        Get
            ' The XML element names come from the property names, not the field names, so renaming
            ' a property changes the XML this type writes and accepts.
            Return Me.uIDField
        End Get
        Set
            ' Setters store the value exactly as given, so an empty string and Nothing stay
            ' distinct: an empty string serializes as an empty element, and Nothing serializes as
            ' no element at all.
            Me.uIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property StoreNumber() As String
        Get
            Return Me.storeNumberField
        End Get
        Set
            Me.storeNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CompanyName() As String
        Get
            Return Me.companyNameField
        End Get
        Set
            Me.companyNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Address1() As String
        Get
            Return Me.address1Field
        End Get
        Set
            Me.address1Field = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Address2() As String
        Get
            Return Me.address2Field
        End Get
        Set
            Me.address2Field = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property State() As String
        Get
            Return Me.stateField
        End Get
        Set
            Me.stateField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ZipCode() As String
        Get
            Return Me.zipCodeField
        End Get
        Set
            Me.zipCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Phone() As String
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Fax() As String
        Get
            Return Me.faxField
        End Get
        Set
            Me.faxField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Owner1() As String
        Get
            Return Me.owner1Field
        End Get
        Set
            Me.owner1Field = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Owner2() As String
        Get
            Return Me.owner2Field
        End Get
        Set
            Me.owner2Field = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Email() As String
        Get
            Return Me.emailField
        End Get
        Set
            Me.emailField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ServiceURL() As String
        Get
            Return Me.serviceURLField
        End Get
        Set
            Me.serviceURLField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ServiceUserName() As String
        Get
            Return Me.serviceUserNameField
        End Get
        Set
            Me.serviceUserNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ServicePassword() As String
        Get
            Return Me.servicePasswordField
        End Get
        Set
            Me.servicePasswordField = value
        End Set
    End Property
End Class
