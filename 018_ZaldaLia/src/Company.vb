Imports System.Data
Imports PeldaLin

''' <summary>
''' A company: a check's payee or maker, or the employer of a customer. Rows of the Company table.
''' </summary>
<Serializable()> Public Class Company
    Private data As PeldaLinHelper

    Private strUID As String
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property CompanyName As String = ""
    Public Property Address1 As String = ""
    Public Property City As String = ""
    Public Property State As String = ""
    Public Property ZipCode As String = ""
    Public Property Phone As String = ""
    Public Property DOB As String = ""
    Public Property IDType As String = ""
    Public Property IDNumber As String = ""
    Public Property IssuedBy As String = ""

    Public Function GetCompany(ByVal UID As String) As Company
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM Company WHERE CompanyID = @p0", New Object() {UID})
        If ds.Tables(0).Rows.Count = 0 Then Throw New ApplicationException("Company does not exist!")
        Dim row As DataRow = ds.Tables(0).Rows(0)
        Dim c As New Company(data)
        c.strUID = row("CompanyID").ToString
        c.CompanyName = row("CompanyName").ToString
        c.Address1 = row("Address1").ToString
        c.City = row("City").ToString
        c.State = row("State").ToString
        c.ZipCode = row("ZipCode").ToString
        c.Phone = row("Phone").ToString
        c.DOB = row("DOB").ToString
        c.IDType = row("IDType").ToString
        c.IDNumber = row("IDNumber").ToString
        c.IssuedBy = row("IssuedBy").ToString
        Return c
    End Function

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
