Imports System.Drawing

''' <summary>
''' The customer of a gold purchase, as the gold-exchange panel shows it: name, address, ID
''' expiry, photo, ID scan (AdditionalImage1) and fingerprint (AdditionalImage2), each picture
''' either held or kept at a file path. UID is the customer's ID in Customers.
''' </summary>
Public Class Customer
    Public Property UID As String = ""
    Public Property First As String = ""
    Public Property Last As String = ""
    Public Property Address1 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property ZipCode As String = ""
    Public Property HomePhone As String = ""
    Public Property DLExpireDate As String = ""
    Public Property Picture As Image
    Public Property PicturePath As String = ""
    Public Property AdditionalImage1 As Image
    Public Property AdditionalImage1Path As String = ""
    Public Property AdditionalImage2 As Image

    Private data As PeldaLin.PeldaLinHelper

    Public Sub New()
    End Sub

    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        data = DataObject
    End Sub

    ''' <summary>Adds the customer to Customers under a new UID.</summary>
    Public Sub AddNew()
        UID = Guid.NewGuid.ToString
        data.ExecuteNonQuery(data.GetConnectionString, _
            "INSERT INTO Customers (CustomerID, CustomerFirst, CustomerLast, CustomerAddress1, CustomerCity, CustomerState, CustomerZipCode, CustomerPhone, DLExpireDate) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)", _
            New Object() {UID, First, Last, Address1, City, State, ZipCode, HomePhone, DLExpireDate})
    End Sub

    Public Sub Update()
        data.ExecuteNonQuery(data.GetConnectionString, _
            "UPDATE Customers SET CustomerFirst = @p1, CustomerLast = @p2, CustomerAddress1 = @p3, CustomerCity = @p4, CustomerState = @p5, CustomerZipCode = @p6, CustomerPhone = @p7, DLExpireDate = @p8 WHERE CustomerID = @p0", _
            New Object() {UID, First, Last, Address1, City, State, ZipCode, HomePhone, DLExpireDate})
    End Sub
End Class
