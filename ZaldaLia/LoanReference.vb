Imports System.Data
Imports PeldaLin

''' <summary>
''' A personal reference given by a loan customer (ReferenceUID). Rows of the LoanReference table.
''' </summary>
<Serializable()> Public Class LoanReference
    ''' <summary>
    ''' Stores personal references a loan customer gave, linked by ReferenceUID, with each instance
    ''' serving as record, search criteria and finder. Here the helper is the public DataConnection
    ''' property, which every query reads at call time and which Load passes to each new reference.
    ''' Find combines the name, address and phone fields with a caller-chosen sort column and
    ''' direction. AddNew and Update write Columns with Values() in matching order.
    ''' </summary>
    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    ''' <summary>The data helper the reference is read and written through.</summary>
    Public Property DataConnection As PeldaLinHelper
    ''' <summary>The customer who gave the reference.</summary>
    Public Property ReferenceUID As String = ""
    Public Property FirstName As String = ""
    Public Property LastName As String = ""
    Public Property Relationship As String = ""
    Public Property Address1 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property ZipCode As String = ""
    Public Property HomePhone As String = ""
    Public Property WorkPhone As String = ""
    Public Property CellPhone As String = ""

    ''' <summary>
    ''' Chooses the sort direction in Find: DirDown yields DESC and any other value yields ASC.
    ''' </summary>
    Public Enum Direction As Integer
        DirUp = 1
        DirDown = 2
    End Enum

    ''' <summary>
    ''' Ordered differently from Load but paired by index with Values(), which is what the writes
    ''' rely on.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"FirstName", "LastName", "Address1", "City", "State", "ZipCode", "HomePhone", "WorkPhone", "ReferenceUID", "Relationship", "CellPhone"}
    Private Function Values() As Object()
        Return New Object() {FirstName, LastName, Address1, City, State, ZipCode, HomePhone, WorkPhone, ReferenceUID, Relationship, CellPhone}
    End Function

    Private Function Load(ByVal row As DataRow) As LoanReference
        Dim r As New LoanReference(DataConnection)
        r.strUID = Text(row, "UID")
        r.ReferenceUID = Text(row, "ReferenceUID")
        r.FirstName = Text(row, "FirstName")
        r.LastName = Text(row, "LastName")
        r.Relationship = Text(row, "Relationship")
        r.Address1 = Text(row, "Address1")
        r.City = Text(row, "City")
        r.State = Text(row, "State")
        r.ZipCode = Text(row, "ZipCode")
        r.HomePhone = Text(row, "HomePhone")
        r.WorkPhone = Text(row, "WorkPhone")
        r.CellPhone = Text(row, "CellPhone")
        Return r
    End Function

    Public Function GetReference(ByVal UID As String) As LoanReference
        Dim found As DataRowCollection = Rows(DataConnection, "SELECT * FROM LoanReference WHERE UID = @p0", New Object() {UID})
        If found.Count = 0 Then Throw New ApplicationException("Reference does not exist!")
        Return Load(found(0))
    End Function

    ''' <summary>The references a customer gave.</summary>
    Public Function GetReferences(ByVal ReferenceUID As String) As LoanReference()
        ' Only active rows, sorted by last name; an unknown ReferenceUID yields an empty array.
        Dim found As DataRowCollection = Rows(DataConnection, "SELECT * FROM LoanReference WHERE ReferenceUID = @p0 AND Active = 1 ORDER BY LastName", New Object() {ReferenceUID})
        Dim result(found.Count - 1) As LoanReference
        For i As Integer = 0 To found.Count - 1
            result(i) = Load(found(i))
        Next
        Return result
    End Function

    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction, ByVal IncludeDeleted As Boolean, ByVal MaxRecords As Integer) As LoanReference()
        ' IncludeDeleted passes an empty filter instead of "Active = 1". The sort clause falls
        ' back to LastName: OrderBy "" with DirUp gives "LastName ASC", and OrderBy "City" with
        ' DirDown gives "City DESC". Relationship and CellPhone are not search fields.
        Dim found As DataRowCollection = FindRows(DataConnection, "LoanReference", New String() {"FirstName", "LastName", "Address1", "City", "State", "ZipCode", "HomePhone", "WorkPhone"}, _
            New String() {FirstName, LastName, Address1, City, State, ZipCode, HomePhone, WorkPhone}, _
            If(IncludeDeleted, "", "Active = 1"), If(OrderBy = "", "LastName", OrderBy) & If(Direction = Direction.DirDown, " DESC", " ASC"), MaxRecords)
        Dim result(found.Count - 1) As LoanReference
        For i As Integer = 0 To found.Count - 1
            result(i) = Load(found(i))
        Next
        Return result
    End Function

    Public Sub AddNew()
        ' The returned key becomes this reference's UID, which Update and Delete then target.
        strUID = InsertRow(DataConnection, "LoanReference", "UID", Columns, Values())
    End Sub

    Public Sub Update()
        UpdateRow(DataConnection, "LoanReference", "UID", strUID, Columns, Values())
    End Sub

    Public Sub Delete(ByVal MakePermanent As Boolean)
        DeleteRow(DataConnection, "LoanReference", "UID", strUID, MakePermanent)
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        DataConnection = DataObject
    End Sub
End Class
