Imports System.Data
Imports PeldaLin

''' <summary>
''' A teller's transaction: the customer, the company and the check it was for. Rows of the
''' Transactions table.
''' </summary>
<Serializable()> Public Class Transaction
    Private data As PeldaLinHelper

    Private strUID As String
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property Customer As Customer
    Public Property Company As Company
    Public Property Check As Check
    Public Property TransDate As Date
    Public Property UserName As String = ""

    ''' <summary>
    ''' The transactions of Customer on the day of TransDate, voided ones left out, with their
    ''' company and check.
    ''' </summary>
    Public Function FindNoImages() As Transaction()
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, _
            "SELECT * FROM Transactions WHERE CustomerID = @p0 AND TransDate >= @p1 AND TransDate < @p2 AND CurrentStatus <> 99 ORDER BY TransDate", _
            New Object() {Customer.UID, TransDate.Date, TransDate.Date.AddDays(1)})
        Dim result(ds.Tables(0).Rows.Count - 1) As Transaction
        For x As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim row As DataRow = ds.Tables(0).Rows(x)
            result(x) = New Transaction(data)
            result(x).strUID = row("TransID").ToString
            result(x).Customer = Customer
            result(x).TransDate = CDate(row("TransDate"))
            result(x).UserName = row("UserName").ToString
            result(x).Company = New Company(data)
            If row("CompanyID").ToString <> "" Then result(x).Company = result(x).Company.GetCompany(row("CompanyID").ToString)
            result(x).Check = New Check(data).GetCheck(row("CheckID").ToString)
        Next
        Return result
    End Function

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
