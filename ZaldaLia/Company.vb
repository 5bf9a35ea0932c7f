Imports System.Data
Imports System.Drawing
Imports PeldaLin

''' <summary>
''' A company: a check's payee or maker, a business customer's officer, or the employer of a
''' customer. Rows of the Company table.
''' </summary>
<Serializable()> Public Class Company
    ''' <summary>
    ''' Load passes this helper to every Company it builds.
    ''' </summary>
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property CompanyName As String = ""
    Public Property Address1 As String = ""
    Public Property Address2 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property ZipCode As String = ""
    Public Property Phone As String = ""
    Public Property Fax As String = ""
    Public Property FeeTable As String = ""
    Private intCompanyType As CompanyTypes = CompanyTypes.Company
    ''' <summary>
    ''' Stays False until the CompanyType setter runs. Load sets the type through the setter, so
    ''' every loaded company has this flag set.
    ''' </summary>
    Private bCompanyTypeSet As Boolean
    ''' <summary>Find keeps to this type only once it is set.</summary>
    Public Property CompanyType() As CompanyTypes
        Get
            Return intCompanyType
        End Get
        Set(ByVal Value As CompanyTypes)
            intCompanyType = Value
            bCompanyTypeSet = True
        End Set
    End Property
    Public Property Active As Boolean = True
    Public Property DummyMode As Integer
    ''' <summary>The officer's identity, for a company that cashes its checks through an officer.</summary>
    Public Property IDNumber As String = ""
    Public Property IDType As String = ""
    Public Property IssuedBy As String = ""
    Private strDOB As String = ""
    Public Property DOB() As String
        Get
            Return strDOB
        End Get
        Set(ByVal Value As String)
            ' Text that IsDate rejects is stored as "". This keeps the CDate in Values from
            ' failing.
            If IsDate(Value) Then strDOB = Value Else strDOB = ""
        End Set
    End Property
    Public Property DLExpireDate As String = ""
    Public Property Sex As Integer
    Public Property SSN As String = ""
    Public Property DefaultConductor As String = ""
    Public Property PicturePath As String = ""
    Public Property AdditionalImage1Path As String = ""
    ''' <summary>
    ''' The images start as empty arrays rather than Nothing, and Values writes them as they are.
    ''' </summary>
    Private binPicArray() As Byte = New Byte() {}
    Private binImgArray1() As Byte = New Byte() {}
    Public Property Picture() As Image
        Get
            Return ToImage(binPicArray)
        End Get
        Set(ByVal Value As Image)
            ' Assigning Nothing leaves the stored bytes unchanged, so the picture cannot be
            ' cleared through this property.
            If Not IsNothing(Value) Then binPicArray = ImageBytes(Value)
        End Set
    End Property
    Public Property AdditionalImage1() As Image
        Get
            Return ToImage(binImgArray1)
        End Get
        Set(ByVal Value As Image)
            If Not IsNothing(Value) Then binImgArray1 = ImageBytes(Value)
        End Set
    End Property

    Public Enum CompanyTypes As Integer
        Company = 0
        Officer = 1
        ''' <summary>
        ''' Check_Casser_Owner is another name for Officer, so both are saved as 1.
        ''' </summary>
        Check_Casser_Owner = Officer
        Payee = 2
        Other = 3
    End Enum

    ''' <summary>
    ''' Pairs with Values() by position, 24 entries each. The last two columns hold the raw image
    ''' bytes. The CompanyID key is not in the list.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"CompanyName", "Address1", "Address2", "City", "State", "ZipCode", "Phone", "Fax", "FeeTable", "CompanyType", "Active", "DummyMode", "IDNumber", "IDType", "IssuedBy", "DOB", "DLExpireDate", "Sex", "SSN", "DefaultConductor", "PicturePath", "AdditionalImage1Path", "Picture", "AddImage1"}
    Private Function Values() As Object()
        ' An empty DOB is sent as Nothing; any other value is a date already accepted by the DOB
        ' setter.
        Return New Object() {CompanyName, Address1, Address2, City, State, ZipCode, Phone, Fax, FeeTable, CInt(CompanyType), Active, DummyMode, IDNumber, IDType, IssuedBy, If(strDOB = "", Nothing, CObj(CDate(strDOB))), DLExpireDate, Sex, SSN, DefaultConductor, PicturePath, AdditionalImage1Path, binPicArray, binImgArray1}
    End Function

    Private Function Load(ByVal row As DataRow, ByVal WithImages As Boolean) As Company
        Dim c As New Company(data)
        ' The key column is CompanyID, and it is exposed as UID.
        c.strUID = Text(row, "CompanyID")
        c.CompanyName = Text(row, "CompanyName")
        c.Address1 = Text(row, "Address1")
        c.Address2 = Text(row, "Address2")
        c.City = Text(row, "City")
        c.State = Text(row, "State")
        c.ZipCode = Text(row, "ZipCode")
        c.Phone = Text(row, "Phone")
        c.Fax = Text(row, "Fax")
        c.FeeTable = Text(row, "FeeTable")
        ' Because this goes through the setter, a later Find on a loaded company keeps to that
        ' company's type.
        c.CompanyType = CInt(row("CompanyType"))
        c.Active = CBool(row("Active"))
        c.DummyMode = CInt(row("DummyMode"))
        c.IDNumber = Text(row, "IDNumber")
        c.IDType = Text(row, "IDType")
        c.IssuedBy = Text(row, "IssuedBy")
        ' Going through the DOB setter, text in this column that is not a date loads as "".
        c.DOB = Text(row, "DOB")
        c.DLExpireDate = Text(row, "DLExpireDate")
        c.Sex = CInt(row("Sex"))
        c.SSN = Text(row, "SSN")
        c.DefaultConductor = Text(row, "DefaultConductor")
        c.PicturePath = Text(row, "PicturePath")
        c.AdditionalImage1Path = Text(row, "AdditionalImage1Path")
        ' Without images the arrays stay empty. Values still includes the image columns, so Update
        ' on such an instance sends those empty arrays.
        If WithImages Then
            c.binPicArray = Bytes(row, "Picture")
            c.binImgArray1 = Bytes(row, "AddImage1")
        End If
        Return c
    End Function

    ''' <summary>
    ''' Nothing when no company has this UID: a customer bank without a maker has MakerID "".
    ''' </summary>
    Public Function GetCompany(ByVal UID As String) As Company
        ' Returns Nothing when no row matches, where CoApplicant.GetCoApplicant throws.
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Company WHERE CompanyID = @p0", New Object() {UID})
        If found.Count = 0 Then Return Nothing
        Return Load(found(0), True)
    End Function

    ''' <summary>
    ''' Nothing when no company has this UID.
    ''' </summary>
    Public Function GetCompanyNoImages(ByVal UID As String) As Company
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Company WHERE CompanyID = @p0", New Object() {UID})
        If found.Count = 0 Then Return Nothing
        Return Load(found(0), False)
    End Function

    Public Function Find() As Company()
        ' Passes 0 as MaxRecords to FindRows.
        Return Find(0)
    End Function

    ''' <summary>
    ''' Active companies, of this CompanyType where it is set, whose set fields start with the given text.
    ''' </summary>
    Public Function Find(ByVal MaxRecords As Integer) As Company()
        Return Find(MaxRecords, True)
    End Function

    Public Function FindNoImages(ByVal MaxRecords As Integer) As Company()
        Return Find(MaxRecords, False)
    End Function

    ''' <summary>
    ''' With CompanyType set to Payee the filter is "CompanyType = 2 AND Active = 1"; with the type
    ''' never set it is just "Active = 1". Results are always sorted by CompanyName. The search
    ''' values come from this instance's fields.
    ''' </summary>
    Private Function Find(ByVal MaxRecords As Integer, ByVal WithImages As Boolean) As Company()
        Return ToCompanies(FindRows(data, "Company", _
            New String() {"CompanyName", "Address1", "City", "State", "ZipCode", "Phone", "Fax", "IDNumber"}, _
            New String() {CompanyName, Address1, City, State, ZipCode, Phone, Fax, IDNumber}, _
            If(bCompanyTypeSet, "CompanyType = " & CInt(CompanyType) & " AND ", "") & "Active = 1", "CompanyName", MaxRecords), WithImages)
    End Function

    ''' <summary>
    ''' Companies of this CompanyType that no customer, customer bank or transaction refers to.
    ''' </summary>
    Public Function GetOrphanedCompanies() As Company()
        ' Uses CompanyType even if it was never set, so the default Company (0) is searched. A
        ' company counts as used if it appears as CompanyID in Customers, CustBanks or
        ' Transactions, or as MakerID in CustBanks.
        Return ToCompanies(Rows(data, "SELECT * FROM Company WHERE CompanyType = @p0" & _
            " AND CompanyID NOT IN (SELECT CompanyID FROM Customers)" & _
            " AND CompanyID NOT IN (SELECT CompanyID FROM CustBanks) AND CompanyID NOT IN (SELECT MakerID FROM CustBanks)" & _
            " AND CompanyID NOT IN (SELECT CompanyID FROM Transactions) ORDER BY CompanyName", New Object() {CInt(CompanyType)}), False)
    End Function

    ''' <summary>
    ''' Shared by Find and GetOrphanedCompanies. Zero rows give an empty array.
    ''' </summary>
    Private Function ToCompanies(ByVal found As DataRowCollection, ByVal WithImages As Boolean) As Company()
        Dim companies(found.Count - 1) As Company
        For i As Integer = 0 To found.Count - 1
            companies(i) = Load(found(i), WithImages)
        Next
        Return companies
    End Function

    Public Sub AddNew()
        ' UID takes the value InsertRow returns for the new row.
        strUID = InsertRow(data, "Company", "CompanyID", Columns, Values())
    End Sub

    Public Sub Update()
        ' Writes all 24 columns, images included, for the row keyed by this instance's UID.
        UpdateRow(data, "Company", "CompanyID", strUID, Columns, Values())
    End Sub

    Public Sub Delete(ByVal Company As Company)
        ' Defaults MakePermanent to False.
        Delete(Company, False)
    End Sub

    Public Sub Delete(ByVal Company As Company, ByVal MakePermanent As Boolean)
        ' Deletes the row of the company passed in, not this instance's row.
        DeleteRow(data, "Company", "CompanyID", Company.UID, MakePermanent)
    End Sub

    ''' <summary>
    ''' Every query and write in the class goes through this helper.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
