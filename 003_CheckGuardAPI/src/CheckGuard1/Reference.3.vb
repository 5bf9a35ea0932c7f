Imports System.Xml.Serialization

Namespace CheckGuard1

    ''' <summary>The person whose identity VerifyID asks the service to check.</summary>
    <Serializable(), XmlType([Namespace]:="http://belmevik.com/CheckGuard")> _
    Public Class IDInformation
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
    End Class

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
        Standard = 0
    End Enum

    <XmlType([Namespace]:="http://vendor.example/CheckGuard")> _
    Public Enum eDataBaseType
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
        Ascending = 1
        Descending = 2
    End Enum

    Public Delegate Sub RegisterCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterCompletedEventArgs)

End Namespace
