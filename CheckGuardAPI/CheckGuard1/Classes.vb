' Plain serializable data classes with auto-implemented properties and no logic, all under one XML
' type namespace so they can cross an XML boundary unchanged. A Location and a CheckRecord each
' carry a PeldaLinHelper, which in turn carries an eLoginInfo, so connection details travel inside
' the records that use them. Questions nests an array of Answers. The other classes are flat
' result records for products, match lookups, company and bank details, account status, and SSN
' and DL data. There is no shared state and no required call order: every property starts at its
' type's default (Nothing, 0 or False) until a caller sets it.
Imports TelvoMex
Imports TCLocationBase
Namespace CheckGuard1

#Region "API Data Classes"
''' <summary>
''' Every class here repeats this attribute set. The XmlType namespace must match the one used by
''' the other side of the XML exchange, because XML in a different namespace will not bind to these
''' types. DebuggerStepThrough makes the debugger step over the property accessors.
''' </summary>
<Serializable> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.ComponentModel.DesignerCategory("code")> _
Public Class Location
    Inherits TCLocationBaseHelper
    ''' <summary>
    ''' Serialized as a nested element, so the login details inside eLoginInfo, including its
    ''' password, are written out with every serialized Location.
    ''' </summary>
    Public Property DataConnection As PeldaLinHelper
    Public Property CheckGuardMode As CheckGuardModes
    Public Property UseCheckGuard As Boolean
    Public Property DrawerCount As Integer
    Public Property ComputerID As String
    Public Property BumpCode As Long
    Public Property RegistrationKey As String
    Public Property RegistrationCode As String
    Public Property AccountNumber As String
    Public Property FEIN As String
    Public Property sEIN As String
    Public Property PermitNumber As String
    Public Property BusinessType As BusinessTypes
    Public Property DBA As String
    Public Property BankRoutingNo As String

    Public Property BankAcctNo As String

    Public Property BankName As String

    Public Property BankAddress As String

    Public Property BankCity As String

    Public Property BankState As String

    Public Property BankZip As String

    Public Property CurrentVersion As String

    Public Property DaysLeft As Long

    Public Property ReceiptNotes As String

    ''' <summary>
    ''' An Integer flag, unlike the Boolean UseCheckGuard, so it can hold any value and not only 0
    ''' and 1; nothing here limits the range.
    ''' </summary>
    Public Property UseCheck21 As Integer

    Public Property Check21URL As String

    Public Property Check21UserName As String

    Public Property Check21Password As String

    ''' <summary>
    ''' Has the same Integer shape as CheckRecord.DummyMode, but the two are separate properties and
    ''' nothing here copies one into the other.
    ''' </summary>
    Public Property DummyMode As Integer
    Public Property IsCorporate As Boolean
    Public Property RentalCode As String
    Public Property MelvaLorVersion As MelvaLorVersions
    Public Property AddParams As String
    ''' <summary>
    ''' XmlIgnore keeps the logo out of XmlSerializer output only, so the property comes back
    ''' Nothing after an XML round trip. It has no effect on runtime serialization through the
    ''' Serializable attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property CompanyLogo As Image
End Class

<Serializable()> _
<DebuggerStepThrough()> _
<System.ComponentModel.DesignerCategory("code")> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
Public Class PeldaLinHelper
    Public Property LoginInfo As eLoginInfo

    ''' <summary>
    ''' eLoginInfo also has its own DatabaseType. This DataBaseType is a separate property, and
    ''' nothing in these classes keeps the two equal.
    ''' </summary>
    Public Property DataBaseType As eDataBaseType

    Public Property CommandTimeOut As Integer

    Public Property LastDataError As DataError

    Public Property SortDirection As SortDirections
End Class

<Serializable()> _
<DebuggerStepThrough()> _
<System.ComponentModel.DesignerCategory("code")> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
Public Class eLoginInfo

    Public Property Server As String

    Public Property Database As String

    Public Property UserName As String

    Public Property Password As String

    Public Property DatabaseType As eDataBaseType

    Public Property UseTrustedConnection As Boolean

    Public Property ServerPort As Integer
    ''' <summary>
    ''' ConnectionString sits beside the Server, Database, UserName, Password and ServerPort parts.
    ''' These classes do not derive one form from the other, so a caller can set either or both, and
    ''' both are serialized.
    ''' </summary>
    Public Property ConnectionString As String
    Public Property UseDSN As Boolean
End Class

<Serializable()> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.ComponentModel.DesignerCategory("code")> _
<DebuggerStepThrough()> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
Public Class Product

    Public Property Found As Boolean

    Public Property UID As String
    Public Property ID As String
    Public Property EAN13 As String

    Public Property UPCA As String

    Public Property UPCE As String

    Public Property Name As String

    Public Property Description As String

    Public Property ProductURL As String

    Public Property ExtendedDescription As String

    ''' <summary>
    ''' Cost, Price and ExtPrice are Double, so amounts are stored as binary fractions; for example,
    ''' 0.1 + 0.2 yields 0.30000000000000004. Totals may need rounding before display or comparison.
    ''' Nothing here derives ExtPrice from Price.
    ''' </summary>
    Public Property Cost As Double

    Public Property Price As Double

    Public Property ExtPrice As Double
    Public Property Taxable As Boolean
    Public Property AgeRestricted As Boolean
    ''' <summary>
    ''' Stored independently of AgeRestricted; nothing here checks that one implies the other.
    ''' </summary>
    Public Property MinimumAge As Integer
    Public Property CompanyID As String
    Public Property CompanyName As String
    Public Property CompanyURL As String

    Public Property Address As String

    Public Property Phone As String

    Public Property CategoryID As String
    Public Property Category As String

    Public Property CategoryPath As String

    Public Property Active As Boolean
End Class

<Serializable()> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.ComponentModel.DesignerCategory("code")> _
<DebuggerStepThrough()> _
Public Class sOFACData

    Public Property FoundMatch As Boolean

    Public Property UID As String

    Public Property FirstName As String

    Public Property LastName As String

    Public Property AKAFirstName As String

    Public Property AKALastName As String

    ''' <summary>
    ''' DOB and the ID date properties below are strings, so no date format is enforced here and any
    ''' text serializes as is.
    ''' </summary>
    Public Property DOB As String

    Public Property Address1 As String

    Public Property Address2 As String

    Public Property Address3 As String

    Public Property City As String

    Public Property State As String

    Public Property Zip As String

    Public Property Country As String

    Public Property Remarks As String

    Public Property IDType As String

    Public Property IDNumber As String

    Public Property IDCountry As String

    Public Property IDIssueDate As String

    Public Property IDExpireDate As String

    Public Property Category As String

    ''' <summary>
    ''' The square brackets escape the VB keyword Type so the property can keep that name. The
    ''' brackets are not part of the name, so the XML element is still called Type.
    ''' </summary>
    Public Property [Type] As String

    Public Property Title As String
End Class

<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<System.ComponentModel.DesignerCategory("code")> _
Public Class sInfoData

    Public Property CompanyExists As Boolean

    Public Property CompanyName As String

    Public Property CompanyAddress1 As String

    Public Property CompanyAddress2 As String

    Public Property CompanyAddress3 As String

    Public Property CompanyCity As String

    Public Property CompanyState As String

    Public Property CompanyZip As String

    Public Property CompanyPhone As String

    Public Property CompanyFax As String

    Public Property CompanyCountry As String

    ''' <summary>
    ''' Independent of CompanyExists, so a record can report a bank without a company or the
    ''' reverse.
    ''' </summary>
    Public Property BankExists As Boolean

    Public Property BankName As String

    Public Property BankAddress1 As String

    Public Property BankAddress2 As String

    Public Property BankAddress3 As String

    Public Property BankCity As String

    Public Property BankState As String

    Public Property BankZip As String

    Public Property BankPhone As String

    Public Property BankFax As String

    Public Property BankCountry As String

    Public Property BankNSFCharge As String
End Class

<Serializable()> _
<DebuggerStepThrough()> _
<System.ComponentModel.DesignerCategory("code")> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
Public Class sAccountStatus

    ''' <summary>
    ''' Date is a value type, so an unset StartDate, ExpireDate or LastPayDate holds 1/1/0001 rather
    ''' than Nothing and is serialized as that value.
    ''' </summary>
    Public Property StartDate As Date

    Public Property ExpireDate As Date

    ''' <summary>
    ''' CurrentBalance and RetentionAmountLeft are Double, like the Product prices, and have the
    ''' same rounding behaviour.
    ''' </summary>
    Public Property CurrentBalance As Double

    Public Property LastPayDate As Date

    Public Property AccountType As eAccountType

    Public Property TotalInquiries As Integer

    Public Property FailedInquiries As Integer

    Public Property IDInquiries As Integer

    Public Property RetentionAmountLeft As Double
End Class

<Serializable()> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<System.ComponentModel.DesignerCategory("code")> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<DebuggerStepThrough()> _
Public Class CheckRecord

    ''' <summary>
    ''' bUploaded and Uploaded below are two independent Boolean properties, each serialized on its
    ''' own. Nothing here ties them together, so code that reads one will not see changes made to
    ''' the other.
    ''' </summary>
    Public Property bUploaded As Boolean

    Public Property CheckUID As String

    ''' <summary>
    ''' Each CheckRecord can carry its own connection settings, serialized with it the same way as
    ''' Location.DataConnection.
    ''' </summary>
    Public Property DataConnection As PeldaLinHelper

    Public Property LocationID As String

    Public Property UserID As String

    Public Property CheckNo As Long

    Public Property CheckDate As Date

    Public Property CheckAmount As Double

    Public Property CustomerName As String

    Public Property CompanyName As String

    Public Property AccountNo As String

    Public Property BankName As String

    Public Property RoutingNo As String

    Public Property CurrentStatus As StatusTypes

    Public Property Notes As String

    Public Property Uploaded As Boolean

    Public Property DummyMode As Integer
End Class

<Serializable()> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<System.ComponentModel.DesignerCategory("code")> _
<DebuggerStepThrough()> _
Public Class Answers

    Public Property AnswerNumber As Integer

    Public Property Answer As String

    Public Property IsCorrect As Boolean
End Class

<Serializable()> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<System.ComponentModel.DesignerCategory("code")> _
<DebuggerStepThrough()> _
Public Class Questions

    Public Property Question As String

    ''' <summary>
    ''' The empty parentheses after Answers declare no parameters; the property's type is an array
    ''' of the Answers class. The array starts as Nothing rather than empty, so a For Each over it
    ''' throws a NullReferenceException until a caller assigns one.
    ''' </summary>
    Public Property Answers() As Answers()
End Class

<Serializable()> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.ComponentModel.DesignerCategory("code")> _
<DebuggerStepThrough()> _
Public Class SSNIssue

    ''' <summary>
    ''' StartRange and EndRange are strings, so any comparison made on them is textual unless the
    ''' caller converts them first; as text, "100" sorts before "99".
    ''' </summary>
    Public Property StartRange As String

    Public Property EndRange As String

    Public Property ResultCode As String
End Class

<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<System.ComponentModel.DesignerCategory("code")> _
Public Class SSNValidation

    Public Property IssueState As String

    Public Property DeceasedFlag As String

    Public Property Format As String
End Class

''' <summary>
''' DLDetail repeats the first eight property names of SSNDetail, but the two classes share no base
''' type, so code written for one cannot take the other.
''' </summary>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<DebuggerStepThrough()> _
<System.ComponentModel.DesignerCategory("code")> _
Public Class DLDetail

    Public Property LastName As String

    Public Property FirstName As String

    Public Property Initial As String

    Public Property Address As String

    Public Property City As String

    Public Property State As String

    Public Property ZipCode As String

    Public Property ZipPlus4 As String
End Class

<Serializable()> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlType(Namespace:="http://vendor.example/CheckGuard")> _
<System.ComponentModel.DesignerCategory("code")> _
Public Class SSNDetail

    Public Property LastName As String

    Public Property FirstName As String

    Public Property Initial As String

    Public Property Address As String

    Public Property City As String

    Public Property State As String

    Public Property ZipCode As String

    Public Property ZipPlus4 As String

    Public Property ReportedDate As String

    Public Property ModifiedDate As String

    Public Property AreaCode As String

    Public Property Phone As String

    Public Property BirthMonth As String

    Public Property BirthDay As String

    Public Property BirthYear As String

    ''' <summary>
    ''' DOBMatch is an Integer, while the birth date parts above are strings. Nothing here defines
    ''' which values it may hold or computes it from those parts.
    ''' </summary>
    Public Property DOBMatch As Integer
End Class

#End Region

End Namespace
