Imports System.Data
Imports PeldaLin

''' <summary>
''' A user of the program: name, type and the reports hidden from them. Rows of the Security table.
''' </summary>
<Serializable()> Public Class UserSecurity
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property UserName As String = ""
    Public Property UserType As UserTypes = UserTypes.User
    ''' <summary>The hidden reports, comma-delimited and wrapped in commas (",Report A,Report B,").</summary>
    Public Property Reports As String = ""

    Public Enum UserTypes As Integer
        User = 0
        Administrator = 1
        Admin = Administrator
        Supervisor = 2
    End Enum

    Private Function Load(ByVal row As DataRow) As UserSecurity
        Dim u As New UserSecurity(data)
        u.strUID = Text(row, "UID")
        u.UserName = Text(row, "UserName")
        u.UserType = CInt(row("UserType"))
        u.Reports = Text(row, "Reports")
        Return u
    End Function

    Private Function ToUsers(ByVal found As DataRowCollection) As UserSecurity()
        Dim users(found.Count - 1) As UserSecurity
        For i As Integer = 0 To found.Count - 1
            users(i) = Load(found(i))
        Next
        Return users
    End Function

    ''' <summary>The users whose name is UserName.</summary>
    Public Function Find() As UserSecurity()
        Return ToUsers(Rows(data, "SELECT * FROM Security WHERE UserName = @p0", New Object() {UserName}))
    End Function

    Public Function GetUsers() As UserSecurity()
        Return ToUsers(Rows(data, "SELECT * FROM Security ORDER BY UserName", New Object() {}))
    End Function

    ''' <summary>Throws ApplicationException when no user has this UID.</summary>
    Public Function GetUser(ByVal UID As String) As UserSecurity
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Security WHERE UID = @p0", New Object() {UID})
        If found.Count = 0 Then Throw New ApplicationException("User does not exist!")
        Return Load(found(0))
    End Function

    ''' <summary>True while no user has been set up.</summary>
    Public Function IsEmpty() As Boolean
        Return Rows(data, "SELECT UID FROM Security", New Object() {}).Count = 0
    End Function

    ''' <summary>Adds this user under a new UID.</summary>
    Public Sub AddNew()
        strUID = Guid.NewGuid.ToString
        data.ExecuteNonQuery(data.GetConnectionString, "INSERT INTO Security (UID, UserName, UserType, Reports) VALUES (@p0, @p1, @p2, @p3)", _
                             New Object() {strUID, UserName, CInt(UserType), Reports})
    End Sub

    ''' <summary>Writes this user's name, type and hidden reports back to its row.</summary>
    Public Sub Update()
        data.ExecuteNonQuery(data.GetConnectionString, "UPDATE Security SET UserName = @p0, UserType = @p1, Reports = @p2 WHERE UID = @p3", _
                             New Object() {UserName, CInt(UserType), Reports, strUID})
    End Sub

    Public Sub Delete()
        data.ExecuteNonQuery(data.GetConnectionString, "DELETE FROM Security WHERE UID = @p0", New Object() {strUID})
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
