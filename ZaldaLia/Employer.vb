Imports System.Data
Imports PeldaLin

''' <summary>
''' The employer of a loan customer or co-applicant (ReferenceUID). Rows of the Employer table.
''' </summary>
<Serializable()> Public Class Employer
    ''' <summary>
    ''' Stores employment records tied to a customer or co-applicant by ReferenceUID, with one class
    ''' acting as record, search form and finder. Load turns a row into a new Employer sharing the
    ''' same helper, and every read method funnels its rows through it. Find uses this instance's
    ''' own company, address and phone fields as the search values, so a caller fills those in first
    ''' and then calls Find. AddNew and Update pass Columns with Values() in the same order, and
    ''' Delete forwards its MakePermanent flag to DeleteRow.
    ''' </summary>
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property ReferenceUID As String = ""
    Public Property CompanyName As String = ""
    Public Property Address1 As String = ""
    Public Property Address2 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property ZipCode As String = ""
    Public Property OfficePhone As String = ""
    Public Property OfficeFax As String = ""
    Public Property Extension As String = ""
    Public Property Email As String = ""
    Public Property Website As String = ""
    Public Property StartDate As Date = Today
    Public Property Income As Double
    Public Property PayFrequency As String = ""
    Public Property Position As String = ""
    Public Property Supervisor As String = ""
    Public Property Notes As String = ""

    ''' <summary>
    ''' Each name is paired with the value at the same index in Values(), so the two lists must
    ''' change together.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"ReferenceUID", "CompanyName", "Address1", "Address2", "City", "State", "ZipCode", "OfficePhone", "OfficeFax", "Extension", "Email", "Website", "StartDate", "Income", "PayFrequency", "Position", "Supervisor", "Notes"}
    Private Function Values() As Object()
        Return New Object() {ReferenceUID, CompanyName, Address1, Address2, City, State, ZipCode, OfficePhone, OfficeFax, Extension, Email, Website, StartDate, Income, PayFrequency, Position, Supervisor, Notes}
    End Function

    Private Function Load(ByVal row As DataRow) As Employer
        Dim e As New Employer(data)
        e.strUID = Text(row, "UID")
        e.ReferenceUID = Text(row, "ReferenceUID")
        e.CompanyName = Text(row, "CompanyName")
        e.Address1 = Text(row, "Address1")
        e.Address2 = Text(row, "Address2")
        e.City = Text(row, "City")
        e.State = Text(row, "State")
        e.ZipCode = Text(row, "ZipCode")
        e.OfficePhone = Text(row, "OfficePhone")
        e.OfficeFax = Text(row, "OfficeFax")
        e.Extension = Text(row, "Extension")
        e.Email = Text(row, "Email")
        e.Website = Text(row, "Website")
        ' StartDate and Income go straight through CDate and CDbl, so these columns are expected
        ' to hold values rather than nulls.
        e.StartDate = CDate(row("StartDate"))
        e.Income = CDbl(row("Income"))
        e.PayFrequency = Text(row, "PayFrequency")
        e.Position = Text(row, "Position")
        e.Supervisor = Text(row, "Supervisor")
        e.Notes = Text(row, "Notes")
        Return e
    End Function

    Public Function GetEmployer(ByVal UID As String) As Employer
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Employer WHERE UID = @p0", New Object() {UID})
        ' Unlike GetEmployers this lookup does not filter on Active, so a row whose Active is not
        ' 1 still loads by UID.
        If found.Count = 0 Then Throw New ApplicationException("Employer does not exist!")
        Return Load(found(0))
    End Function

    ''' <summary>The employers of a customer or co-applicant.</summary>
    Public Function GetEmployers(ByVal ReferenceUID As String) As Employer()
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Employer WHERE ReferenceUID = @p0 AND Active = 1", New Object() {ReferenceUID})
        ' With no rows the upper bound is -1, which gives an empty array rather than Nothing.
        Dim result(found.Count - 1) As Employer
        For i As Integer = 0 To found.Count - 1
            result(i) = Load(found(i))
        Next
        Return result
    End Function

    Public Function Find(ByVal MaxRecords As Integer) As Employer()
        ' Searches seven of this instance's fields, each paired with the column at the same
        ' position, keeps only rows with Active = 1, sorts by CompanyName and caps the result at
        ' MaxRecords.
        Dim found As DataRowCollection = FindRows(data, "Employer", _
            New String() {"CompanyName", "Address1", "City", "State", "ZipCode", "OfficePhone", "OfficeFax"}, _
            New String() {CompanyName, Address1, City, State, ZipCode, OfficePhone, OfficeFax}, "Active = 1", "CompanyName", MaxRecords)
        Dim result(found.Count - 1) As Employer
        For i As Integer = 0 To found.Count - 1
            result(i) = Load(found(i))
        Next
        Return result
    End Function

    Public Sub AddNew()
        ' InsertRow's returned key is stored so later Update and Delete calls address the new row.
        strUID = InsertRow(data, "Employer", "UID", Columns, Values())
    End Sub

    Public Sub Update()
        UpdateRow(data, "Employer", "UID", strUID, Columns, Values())
    End Sub

    Public Sub Delete(ByVal MakePermanent As Boolean)
        DeleteRow(data, "Employer", "UID", strUID, MakePermanent)
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
