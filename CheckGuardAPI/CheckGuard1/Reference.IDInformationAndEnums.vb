Imports System.Xml.Serialization

' The program's own CheckGuard proxy (MelvaLor.CheckGuard1) raises its completed events with the
' event arguments below, whose constructors are Friend.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("MelvaLor")>

Namespace CheckGuard1

    ''' <summary>The person whose identity VerifyID asks the service to check.</summary>
    <Serializable(), XmlType([Namespace]:="http://belmevik.com/CheckGuard")> _
    Public Class IDInformation
        ''' <summary>
        ''' IDInformation and PreviousAddresses are written in a different XML namespace from the
        ''' enums and the Classes.vb types, and every field, the SSN and DL number included, is
        ''' plain text with no format checks.
        ''' </summary>
        Public Property FirstName As String
        Public Property LastName As String
        Public Property Address As String
        Public Property City As String
        Public Property State As String
        Public Property ZipCode As String
        Public Property Phone As String
        Public Property SSN As String
        Public Property DLNumber As String
        Public Property DLState As String
    End Class

    ''' <summary>An earlier address that the ID check found for the person.</summary>
    <Serializable(), XmlType([Namespace]:="http://belmevik.com/CheckGuard")> _
    Public Class PreviousAddresses
        ''' <summary>
        ''' ReportedDate and LastUpdated are strings and are never parsed, so they keep whatever
        ''' date format the service sends.
        ''' </summary>
        Public Property Address As String
        Public Property City As String
        Public Property State As String
        Public Property ZipCode As String
        Public Property ZipPlus4 As String
        Public Property ReportedDate As String
        Public Property LastUpdated As String
    End Class

    ''' <summary>
    ''' XmlSerializer writes these enums by member name, not by number, so renaming a member changes
    ''' the wire value.
    ''' </summary>
    <XmlType([Namespace]:="http://vendor.example/CheckGuard")> _
    Public Enum CheckGuardModes
        Cached = 0
        RealTime = 1
    End Enum

    <XmlType([Namespace]:="http://vendor.example/CheckGuard")> _
    Public Enum BusinessTypes
        SoleProprietor = 0
        Partnership = 1
        Corporation = 2
        Other = 3
    End Enum

    <XmlType([Namespace]:="http://vendor.example/CheckGuard")> _
    Public Enum eAccountType
        ''' <summary>
        ''' With a single member, a reply carrying any other account-type name cannot be
        ''' deserialized.
        ''' </summary>
        Standard = 0
    End Enum

    <XmlType([Namespace]:="http://vendor.example/CheckGuard")> _
    Public Enum eDataBaseType
        ''' <summary>
        ''' Numbering starts at 1, so a field left at its default of 0 holds no named member, and
        ''' the serializer accepts only named members.
        ''' </summary>
        SQL2K = 1
        SQL2005 = 2
        MSACCESS = 3
        ORACLE = 4
        MYSQL = 5
        ACCESS2K7 = 6
        SQL2008 = 7
        SQLITE = 8
    End Enum

    <XmlType([Namespace]:="http://vendor.example/CheckGuard")> _
    Public Enum SortDirections
        ''' <summary>
        ''' Like eDataBaseType, this enum has no member for 0, so an unset SortDirection is not a
        ''' named value.
        ''' </summary>
        Ascending = 1
        Descending = 2
    End Enum

    Public Delegate Sub RegisterCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterCompletedEventArgs)

    ''' <summary>
    ''' The program's proxy (MelvaLor.CheckGuard1.CheckGuard) has two operations this proxy lacks;
    ''' their event arguments and handlers follow the pattern of Reference.IDResultsAndEventArgs.vb.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifyCheckSingleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the operation's return values, boxed as Object; Result reads only element 0.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The exception, cancel flag and caller's state go to AsyncCompletedEventArgs, which
        ''' Result checks before reading results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled, so Result never casts a result
                ' that was not delivered.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetProductByUPCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Product
            Get
                Me.RaiseExceptionIfNecessary
                ' Gives the Product the service returned, with Found telling whether the UPC
                ' matched.
                Return CType(Me.results(0),Product)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handlers receive the proxy as sender and read the reply through e.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub VerifyCheckSingleCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyCheckSingleCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetProductByUPCCompletedEventHandler(ByVal sender As Object, ByVal e As GetProductByUPCCompletedEventArgs)

End Namespace
