Imports System.Drawing

''' <summary>
''' The customer of a gold purchase, as the gold-exchange panel shows it: name, address, ID
''' expiry, photo, ID scan (AdditionalImage1) and fingerprint (AdditionalImage2), each picture
''' either held or kept at a file path. UID is the customer's ID in Customers.
''' </summary>
Public Class Customer
    ''' <summary>
    ''' Empty until AddNew assigns a new GUID or GetCustomer copies CustomerID.
    ''' </summary>
    Public Property UID As String = ""
    Public Property First As String = ""
    Public Property Last As String = ""
    Public Property Address1 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property ZipCode As String = ""
    Public Property HomePhone As String = ""
    Public Property DLExpireDate As String = ""
    ''' <summary>
    ''' AddNew and Update write neither the pictures nor their paths; only GetCustomer fills them,
    ''' from the Picture, AddImage1 and AddImage2 columns.
    ''' </summary>
    Public Property Picture As Image
    Public Property PicturePath As String = ""
    Public Property AdditionalImage1 As Image
    Public Property AdditionalImage1Path As String = ""
    Public Property AdditionalImage2 As Image

    ''' <summary>
    ''' Set only by the constructor that takes a helper, and AddNew, Update and GetCustomer all call
    ''' through it.
    ''' </summary>
    Private data As PeldaLin.PeldaLinHelper

    Public Sub New()
    End Sub

    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        data = DataObject
    End Sub

    ''' <summary>Adds the customer to Customers under a new UID.</summary>
    Public Sub AddNew()
        ' Each call makes a fresh GUID, so calling AddNew twice inserts two rows for the same
        ' person.
        UID = Guid.NewGuid.ToString
        ' Values bind by position: @p0 is the array's first element, UID, and @p8 is DLExpireDate.
        data.ExecuteNonQuery(data.GetConnectionString, _
            "INSERT INTO Customers (CustomerID, CustomerFirst, CustomerLast, CustomerAddress1, CustomerCity, CustomerState, CustomerZipCode, CustomerPhone, DLExpireDate) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)", _
            New Object() {UID, First, Last, Address1, City, State, ZipCode, HomePhone, DLExpireDate})
    End Sub

    Public Sub Update()
        ' The array keeps AddNew's order so that @p0 is still UID, now used only in the WHERE
        ' clause; if no row has that UID, nothing changes.
        data.ExecuteNonQuery(data.GetConnectionString, _
            "UPDATE Customers SET CustomerFirst = @p1, CustomerLast = @p2, CustomerAddress1 = @p3, CustomerCity = @p4, CustomerState = @p5, CustomerZipCode = @p6, CustomerPhone = @p7, DLExpireDate = @p8 WHERE CustomerID = @p0", _
            New Object() {UID, First, Last, Address1, City, State, ZipCode, HomePhone, DLExpireDate})
    End Sub

    ''' <summary>The customer with this UID, with the pictures kept in Customers, or Nothing.</summary>
    Public Function GetCustomer(ByVal CustomerUID As String) As Customer
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM Customers WHERE CustomerID = @p0", New Object() {CustomerUID})
        ' Only the first matching row is read.
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Dim row As DataRow = ds.Tables(0).Rows(0)
        ' The new customer shares this instance's helper, so it can be updated in turn.
        Dim c As New Customer(data)
        ' ToString turns a DBNull column into an empty string, which matches the properties'
        ' defaults.
        c.UID = row("CustomerID").ToString
        c.First = row("CustomerFirst").ToString
        c.Last = row("CustomerLast").ToString
        c.Address1 = row("CustomerAddress1").ToString
        c.City = row("CustomerCity").ToString
        c.State = row("CustomerState").ToString
        c.ZipCode = row("CustomerZipCode").ToString
        c.HomePhone = row("CustomerPhone").ToString
        c.DLExpireDate = row("DLExpireDate").ToString
        c.PicturePath = row("PicturePath").ToString
        c.AdditionalImage1Path = row("AdditionalImage1Path").ToString
        c.Picture = ToImage(row("Picture"))
        c.AdditionalImage1 = ToImage(row("AddImage1"))
        c.AdditionalImage2 = ToImage(row("AddImage2"))
        Return c
    End Function

    Private Shared Function ToImage(ByVal value As Object) As Image
        ' DBNull, any non-byte value and an empty array all give Nothing; for example, a customer
        ' saved only through AddNew has no stored pictures, so each image comes back as Nothing.
        If Not TypeOf value Is Byte() OrElse CType(value, Byte()).Length = 0 Then Return Nothing
        ' The stream is left open because the GDI+ image reads from it for as long as the image
        ' lives.
        Return Image.FromStream(New IO.MemoryStream(CType(value, Byte())))
    End Function
End Class
