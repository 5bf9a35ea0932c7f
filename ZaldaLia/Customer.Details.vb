Imports System.Data
Imports PeldaLin

Partial Public Class Customer

    Public Enum HomeOwnerships As Integer
        Own = 0
        Rent = 1
    End Enum

    Public Property CellPhone As String = ""
    Public Property Email As String = ""
    ''' <summary>The ID's expiry as the setup writes it, e.g. "05/2027".</summary>
    Public Property DLExpireDate As String = ""
    Public Property DefaultConductor As String = ""
    Public Property DefaultCheckType As String = ""
    Public Property OFACVerified As Boolean
    ''' <summary>Store credit that the point of sale draws on.</summary>
    Public Property Credit As Double
    ''' <summary>The most the customer may cash in a day; 0 is no limit.</summary>
    Public Property MaxDailyLimit As Double
    Public Property Notes As String = ""
    ''' <summary>The RFID card the customer is known by; Find matches it exactly.</summary>
    Public Property RFID As String = ""
    Public Property HomeOwnership As HomeOwnerships
    Public Property HomePayment As String = ""
    Public Property HomeLength As String = ""
    ''' <summary>Where the picture, ID (AdditionalImage1) and fingerprint (AdditionalImage2) are kept when the
    ''' images go to the file store instead of the row.</summary>
    Public Property PicturePath As String = ""
    Public Property AdditionalImage1Path As String = ""
    Public Property AdditionalImage2Path As String = ""

    Private Shared ReadOnly DetailColumns() As String = {"CellPhone", "Email", "DLExpireDate", "DefaultConductor", "DefaultCheckType", "OFACVerified", "Credit", "MaxDailyLimit", "Notes", "RFID", "HomeOwnership", "HomePayment", "HomeLength", "PicturePath", "AdditionalImage1Path", "AdditionalImage2Path"}

    Private Function DetailValues() As Object()
        Return New Object() {CellPhone, Email, DLExpireDate, DefaultConductor, DefaultCheckType, OFACVerified, Credit, MaxDailyLimit, Notes, RFID, CInt(HomeOwnership), HomePayment, HomeLength, PicturePath, AdditionalImage1Path, AdditionalImage2Path}
    End Function

    Private Sub SaveDetails()
        UpdateRow(data, "Customers", "CustomerID", strUID, DetailColumns, DetailValues())
    End Sub

    Private Sub LoadDetails(ByVal row As DataRow)
        CellPhone = Text(row, "CellPhone")
        Email = Text(row, "Email")
        DLExpireDate = Text(row, "DLExpireDate")
        DefaultConductor = Text(row, "DefaultConductor")
        DefaultCheckType = Text(row, "DefaultCheckType")
        OFACVerified = CBool(row("OFACVerified"))
        Credit = CDbl(row("Credit"))
        MaxDailyLimit = CDbl(row("MaxDailyLimit"))
        Notes = Text(row, "Notes")
        RFID = Text(row, "RFID")
        HomeOwnership = CInt(row("HomeOwnership"))
        HomePayment = Text(row, "HomePayment")
        HomeLength = Text(row, "HomeLength")
        PicturePath = Text(row, "PicturePath")
        AdditionalImage1Path = Text(row, "AdditionalImage1Path")
        AdditionalImage2Path = Text(row, "AdditionalImage2Path")
    End Sub

    ''' <summary>
    ''' Every column but the three images, for the searches that list customers.
    ''' </summary>
    Private Shared Function SelectColumns(ByVal WithImages As Boolean) As String
        If WithImages Then Return "*"
        Return "CustomerID, CompanyID, BankID, CustomerFirst, CustomerMI, CustomerLast, CustomerAddress1, CustomerAddress2, CustomerCity, CustomerState, CustomerZipCode, CustomerPhone, CustomerWork, SSN, IDNo, IDType, IssuedBy, FeeTable, DOB, Sex, CustomerType, DummyMode, Active, " & String.Join(", ", DetailColumns)
    End Function

    Public Function FindNoImages() As Customer()
        Return FindNoImages("", Direction.Ascending, False, 100)
    End Function

    Public Function FindNoImages(ByVal OrderBy As String, ByVal Direction As Direction, ByVal IncludeInactive As Boolean, ByVal MaxRecords As Integer) As Customer()
        Return Find(OrderBy, Direction, IncludeInactive, MaxRecords, False)
    End Function

    ''' <summary>
    ''' The PageNumber-th page (from 1) of RecordsPerPage customers.
    ''' </summary>
    Public Function FindNoImagesWithPaging(ByVal OrderBy As String, ByVal Direction As Direction, ByVal IncludeInactive As Boolean, ByVal PageNumber As Integer, ByVal RecordsPerPage As Integer) As Customer()
        Dim upTo() As Customer = Find(OrderBy, Direction, IncludeInactive, PageNumber * RecordsPerPage, False)
        Return upTo.Skip((PageNumber - 1) * RecordsPerPage).ToArray
    End Function

    ''' <summary>
    ''' Nothing when no customer has this UID.
    ''' </summary>
    Public Function GetCustomerNoImages(ByVal UID As String) As Customer
        Return GetCustomer(UID, False)
    End Function

    ''' <summary>
    ''' Makes a customer that Delete marked inactive active again.
    ''' </summary>
    Public Sub UnDelete(ByVal Customer As Customer)
        Run(data, "UPDATE Customers SET Active = 1 WHERE CustomerID = @p0", New Object() {Customer.UID})
        Customer.bActive = True
    End Sub

    ''' <summary>
    ''' Removes the ID card's image, from the row and from the file store's path, at once.
    ''' </summary>
    Public Sub DeleteCustomerID()
        binImgArray1 = New Byte() {}
        AdditionalImage1Path = ""
        UpdateRow(data, "Customers", "CustomerID", strUID, New String() {"AddImage1", "AdditionalImage1Path"}, New Object() {binImgArray1, ""})
    End Sub

    Public Sub DeleteFingerprintImage()
        binImgArray2 = New Byte() {}
        AdditionalImage2Path = ""
        UpdateRow(data, "Customers", "CustomerID", strUID, New String() {"AddImage2", "AdditionalImage2Path"}, New Object() {binImgArray2, ""})
    End Sub

    Public Sub DeleteCustomerPicture()
        binPicArray = New Byte() {}
        PicturePath = ""
        UpdateRow(data, "Customers", "CustomerID", strUID, New String() {"Picture", "PicturePath"}, New Object() {binPicArray, ""})
    End Sub

End Class
