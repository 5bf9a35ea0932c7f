Imports System.Data
Imports PeldaLin

''' <summary>
''' The second applicant of a loan. Rows of the CoApplicant table.
''' </summary>
<Serializable()> Public Class CoApplicant
    ''' <summary>
    ''' Every co-applicant built by Load gets this same helper, so rows found through one instance
    ''' can be updated through the same connection object.
    ''' </summary>
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    ''' <summary>The customer (loan applicant) this co-applicant applies with.</summary>
    Public Property ReferenceUID As String = ""
    Public Property FirstName As String = ""
    Public Property LastName As String = ""
    Public Property Address1 As String = ""
    Public Property Address2 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property ZipCode As String = ""
    Public Property HomePhone As String = ""
    Public Property WorkPhone As String = ""
    Public Property CellPhone As String = ""
    Public Property Email As String = ""
    Public Property IDNumber As String = ""
    Public Property IDType As String = ""
    Public Property IDIssuedBy As String = ""
    Public Property IDExpireDate As Date = Today
    Public Property DOB As String = ""
    Public Property SSN As String = ""
    Public Property Sex As Sexes
    Public Property HomeOwnership As HomeOwnerships
    Public Property HomePayment As String = ""
    Public Property HomeLength As String = ""

    Public Enum Sexes As Integer
        None = 0
        Male = 1
        Female = 2
    End Enum

    Public Enum HomeOwnerships As Integer
        Own = 0
        Rent = 1
    End Enum

    Public Enum Direction As Integer
        DirUp = 1
        DirDown = 2
    End Enum

    ''' <summary>
    ''' Columns and Values() pair up by position, 22 entries each, so a new field must go into both
    ''' at the same index. UID is not in the list, so AddNew and Update never write the key.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"FirstName", "LastName", "Address1", "Address2", "City", "State", "ZipCode", "HomePhone", "WorkPhone", "CellPhone", "Email", "IDNumber", "IDType", "IDIssuedBy", "IDExpireDate", "DOB", "SSN", "Sex", "HomeOwnership", "HomePayment", "HomeLength", "ReferenceUID"}
    Private Function Values() As Object()
        ' Enums are saved as numbers: Sex Female becomes 2 and HomeOwnership Rent becomes 1.
        Return New Object() {FirstName, LastName, Address1, Address2, City, State, ZipCode, HomePhone, WorkPhone, CellPhone, Email, IDNumber, IDType, IDIssuedBy, IDExpireDate, DOB, SSN, CInt(Sex), CInt(HomeOwnership), HomePayment, HomeLength, ReferenceUID}
    End Function

    ''' <summary>
    ''' Load builds a new object and leaves this one untouched. IDExpireDate, Sex and HomeOwnership
    ''' are converted straight from the row, so a null in those columns makes the conversion throw.
    ''' </summary>
    Private Function Load(ByVal row As DataRow) As CoApplicant
        Dim c As New CoApplicant(data)
        c.strUID = Text(row, "UID")
        c.ReferenceUID = Text(row, "ReferenceUID")
        c.FirstName = Text(row, "FirstName")
        c.LastName = Text(row, "LastName")
        c.Address1 = Text(row, "Address1")
        c.Address2 = Text(row, "Address2")
        c.City = Text(row, "City")
        c.State = Text(row, "State")
        c.ZipCode = Text(row, "ZipCode")
        c.HomePhone = Text(row, "HomePhone")
        c.WorkPhone = Text(row, "WorkPhone")
        c.CellPhone = Text(row, "CellPhone")
        c.Email = Text(row, "Email")
        c.IDNumber = Text(row, "IDNumber")
        c.IDType = Text(row, "IDType")
        c.IDIssuedBy = Text(row, "IDIssuedBy")
        c.IDExpireDate = CDate(row("IDExpireDate"))
        c.DOB = Text(row, "DOB")
        c.SSN = Text(row, "SSN")
        ' The number is not checked against Sexes, so a stored 7 loads as 7.
        c.Sex = CInt(row("Sex"))
        c.HomeOwnership = CInt(row("HomeOwnership"))
        c.HomePayment = Text(row, "HomePayment")
        c.HomeLength = Text(row, "HomeLength")
        Return c
    End Function

    ''' <summary>
    ''' Unlike GetCompany, a missing UID throws rather than returning Nothing. If several rows
    ''' match, only the first is used.
    ''' </summary>
    Public Function GetCoApplicant(ByVal UID As String) As CoApplicant
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM CoApplicant WHERE UID = @p0", New Object() {UID})
        If found.Count = 0 Then Throw New ApplicationException("Co-applicant does not exist!")
        Return Load(found(0))
    End Function

    ''' <summary>The customer's co-applicants.</summary>
    Public Function GetCoApplicants(ByVal ReferenceUID As String) As CoApplicant()
        ' Rows whose Active is not 1 are left out.
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM CoApplicant WHERE ReferenceUID = @p0 AND Active = 1", New Object() {ReferenceUID})
        ' With no rows the upper bound is -1, so callers get an empty array, not Nothing.
        Dim result(found.Count - 1) As CoApplicant
        For i As Integer = 0 To found.Count - 1
            result(i) = Load(found(i))
        Next
        Return result
    End Function

    ''' <summary>
    ''' Co-applicants whose set fields start with the given text, sorted by last name when OrderBy
    ''' is empty.
    ''' </summary>
    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction, ByVal IncludeDeleted As Boolean, ByVal MaxRecords As Integer) As CoApplicant()
        ' The search values come from this instance's own fields, so fill the fields to search on
        ' first. With OrderBy empty and DirDown the sort is "LastName DESC"; any other Direction
        ' value gives ASC. IncludeDeleted passes an empty filter instead of "Active = 1".
        Dim found As DataRowCollection = FindRows(data, "CoApplicant", _
            New String() {"FirstName", "LastName", "Address1", "City", "State", "ZipCode", "HomePhone", "WorkPhone"}, _
            New String() {FirstName, LastName, Address1, City, State, ZipCode, HomePhone, WorkPhone}, _
            If(IncludeDeleted, "", "Active = 1"), If(OrderBy = "", "LastName", OrderBy) & If(Direction = Direction.DirDown, " DESC", " ASC"), MaxRecords)
        Dim result(found.Count - 1) As CoApplicant
        For i As Integer = 0 To found.Count - 1
            result(i) = Load(found(i))
        Next
        Return result
    End Function

    Public Sub AddNew()
        ' After this, UID holds the string InsertRow returned, which Update and Delete then use as
        ' the key.
        strUID = InsertRow(data, "CoApplicant", "UID", Columns, Values())
    End Sub

    Public Sub Update()
        ' All 22 columns are written, keyed by strUID. An instance that was never loaded or added
        ' has UID "".
        UpdateRow(data, "CoApplicant", "UID", strUID, Columns, Values())
    End Sub

    Public Sub Delete(ByVal MakePermanent As Boolean)
        ' MakePermanent is passed straight to DeleteRow, which decides between the two kinds of
        ' delete.
        DeleteRow(data, "CoApplicant", "UID", strUID, MakePermanent)
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
