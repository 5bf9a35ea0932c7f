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
End Class
