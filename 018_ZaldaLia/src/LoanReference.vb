Imports System.Data
Imports PeldaLin

''' <summary>
''' A personal reference given for a loan. Rows of the LoanReference table.
''' </summary>
<Serializable()> Public Class LoanReference
    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    ''' <summary>The data helper the reference is read and written through.</summary>
    Public Property DataConnection As PeldaLinHelper
    Public Property FirstName As String = ""
    Public Property LastName As String = ""
    Public Property Address1 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property ZipCode As String = ""
    Public Property HomePhone As String = ""
    Public Property WorkPhone As String = ""

    Public Enum Direction As Integer
        DirUp = 1
        DirDown = 2
    End Enum

    Private Shared ReadOnly Columns() As String = {"FirstName", "LastName", "Address1", "City", "State", "ZipCode", "HomePhone", "WorkPhone"}
    Private Function Values() As Object()
        Return New Object() {FirstName, LastName, Address1, City, State, ZipCode, HomePhone, WorkPhone}
    End Function

    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction, ByVal IncludeDeleted As Boolean, ByVal MaxRecords As Integer) As LoanReference()
        Dim found As DataRowCollection = FindRows(DataConnection, "LoanReference", Columns, _
            New String() {FirstName, LastName, Address1, City, State, ZipCode, HomePhone, WorkPhone}, _
            If(IncludeDeleted, "", "Active = 1"), If(OrderBy = "", "LastName", OrderBy) & If(Direction = Direction.DirDown, " DESC", " ASC"), MaxRecords)
        Dim result(found.Count - 1) As LoanReference
        For i As Integer = 0 To found.Count - 1
            result(i) = New LoanReference(DataConnection)
            result(i).strUID = Text(found(i), "UID")
            result(i).FirstName = Text(found(i), "FirstName")
            result(i).LastName = Text(found(i), "LastName")
            result(i).Address1 = Text(found(i), "Address1")
            result(i).City = Text(found(i), "City")
            result(i).State = Text(found(i), "State")
            result(i).ZipCode = Text(found(i), "ZipCode")
            result(i).HomePhone = Text(found(i), "HomePhone")
            result(i).WorkPhone = Text(found(i), "WorkPhone")
        Next
        Return result
    End Function

    Public Sub AddNew()
        strUID = InsertRow(DataConnection, "LoanReference", "UID", Columns, Values())
    End Sub

    Public Sub Delete(ByVal MakePermanent As Boolean)
        DeleteRow(DataConnection, "LoanReference", "UID", strUID, MakePermanent)
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        DataConnection = DataObject
    End Sub
End Class
