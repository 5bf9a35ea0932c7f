' Defines plain XML-serializable data classes with no logic of their own. Location extends
' TCLocationBaseHelper with registration, bank, version and Check21 settings and points to a
' PeldaLinHelper. That helper holds an eLoginInfo with server, database and credential fields,
' plus a DataError. DownloadFileInfo describes one file and is the element type that
' GetAvailableFilesCompletedEventArgs returns. Nested objects are written out with their parent,
' so one serialized Location carries its whole connection setup.
Imports Microsoft.VisualBasic
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System

Namespace TCLogins
<Serializable()> _
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/MelvaLorLogin")> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class Location : Inherits TCLocationBaseHelper

    ''' <summary>
    ''' Serializing a Location also writes this PeldaLinHelper and everything it holds; a Nothing
    ''' value is left out of the XML.
    ''' </summary>
    Public Property DataConnection As PeldaLinHelper
    ''' <summary>
    ''' A public parameterless constructor is required for XmlSerializer to rebuild a Location; it
    ''' only runs the base constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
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
    ''' An Integer, not a Boolean, so any whole number round-trips unchanged; DummyMode below works
    ''' the same way.
    ''' </summary>
    Public Property UseCheck21 As Integer
    Public Property Check21URL As String
    Public Property Check21UserName As String
    Public Property Check21Password As String
    Public Property DummyMode As Integer
    Public Property IsCorporate As Boolean
    Public Property RentalCode As String
    Public Property MelvaLorVersion As MelvaLorVersions
    Public Property AddParams As String
    ''' <summary>
    ''' Image here is MelvaLor.TCLogins.Image from this namespace, not a drawing image, and that
    ''' type is MustInherit.
    ''' </summary>
    Public Property CompanyLogo As Image
End Class
<Serializable()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/MelvaLorLogin")> _
Public Class PeldaLinHelper
    Public Property LoginInfo As eLoginInfo
    Public Property DataBaseType As eDataBaseType
    Public Property CommandTimeOut As Integer
    ''' <summary>
    ''' A DataError object, whose Data bytes serialize as base64 text.
    ''' </summary>
    Public Property LastDataError As DataError
    Public Property SortDirection As SortDirections

End Class
<Serializable()> _
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/MelvaLorLogin")> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")> _
Public Class eLoginInfo

    Public Property Server As String
    Public Property Database As String
    Public Property UserName As String
    Public Property Password As String
    Public Property DatabaseType As eDataBaseType
    Public Property UseTrustedConnection As Boolean


    ''' <summary>
    ''' Stays 0 when it is not set or not present in the XML.
    ''' </summary>
    Public Property ServerPort As Integer
    Public Property ConnectionString As String
    Public Property UseDSN As Boolean
End Class
<Serializable()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/MelvaLorLogin")> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")> _
Public Class DownloadFileInfo
    Public Property UID As String
    ''' <summary>
    ''' XmlSerializer writes this as an XML date-time value.
    ''' </summary>
    Public Property DateAdded As DateTime
    Public Property FileName As String
    Public Property FileType As FileTypes
    Public Property FileDescription As String
    Public Property SourceLocation As String
    Public Property Destination As String
    ''' <summary>
    ''' A Long, so sizes past the 2,147,483,647-byte Integer limit still fit.
    ''' </summary>
    Public Property FileSize As Long
    Public Property RunAfterDownload As Boolean
End Class
End Namespace
