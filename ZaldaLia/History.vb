' Lists transactions from the Transactions table, filtered by whichever of Customer, Company and
' Bank are set, and ordered by TransDate. Find turns each row into a Transaction and attaches
' Customer, Company, Bank and Check objects that it loads through their own Get methods. As a
' result, each row leads to further lookups beyond the one query. Find also clears UID each time
' it runs.
Imports System.Data
Imports System.Data.SqlClient

<Serializable()> Public Class History
    Private data As PeldaLin.PeldaLinHelper

#Region "Properties"
    Private strUID As String
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Private oCustomer As Customer
    Public Property Customer() As Customer
        Get
            Return oCustomer
        End Get
        Set(ByVal Value As Customer)
            oCustomer = Value
        End Set
    End Property
    Private oCompany As Company
    Public Property Company() As Company
        Get
            Return oCompany
        End Get
        Set(ByVal Value As Company)
            oCompany = Value
        End Set
    End Property
    Private oBank As Bank
    Public Property Bank() As Bank
        Get
            Return Me.oBank
        End Get
        Set(ByVal Value As Bank)
            oBank = Value
        End Set
    End Property

#End Region

    Public Function Find() As Transaction()
        Dim ds As DataSet
        Dim x As Integer
        Dim strSQL As String = ""
        Dim bk As Bank() = New Bank() {}

        Dim trans As Transaction() = New Transaction() {}
        Dim cust As Customer() = New Customer() {}
        Dim comp As Company() = New Company() {}
        Dim check As Check() = New Check() {}

        ' Nothing in the class sets UID to any other value, so it reads as empty after every Find.
        strUID = ""

        ' The transactions of the customer, company and bank set; one left Nothing is not filtered on.
        strSQL = "SELECT * FROM Transactions WHERE (@p0 = '' OR CustomerID = @p0) AND (@p1 = '' OR CompanyID = @p1) AND (@p2 = '' OR BankID = @p2) ORDER BY TransDate"
        ' The values follow @p0, @p1 and @p2 in order. Each value is tested twice, once against
        ' the empty string and once against its column, so an unset object removes that condition;
        ' for example, setting only Bank returns that bank's transactions for every customer and
        ' company.
        ds = data.ExecuteDataset(data.GetConnectionString, strSQL, New Object() {If(oCustomer Is Nothing, "", oCustomer.UID), If(oCompany Is Nothing, "", oCompany.UID), If(oBank Is Nothing, "", oBank.UID)})

        ' All five arrays are sized to the row count, so zero rows give empty arrays and Find
        ' returns an empty array rather than Nothing.
        ReDim bk(ds.Tables(0).Rows.Count - 1), trans(ds.Tables(0).Rows.Count - 1), cust(ds.Tables(0).Rows.Count - 1), comp(ds.Tables(0).Rows.Count - 1), check(ds.Tables(0).Rows.Count - 1)
        For x = 0 To ds.Tables(0).Rows.Count - 1
            trans(x) = New Transaction(data)
            cust(x) = New Customer(data)
            comp(x) = New Company(data)
            bk(x) = New Bank(data)
            check(x) = New Check(data)
            ' The new objects are used only to call their Get methods, and the results replace
            ' them. CStr throws if the column holds a database null.
            bk(x) = bk(x).GetBank(CStr(ds.Tables(0).Rows(x)("BankID")))
            cust(x) = cust(x).GetCustomer(CStr(ds.Tables(0).Rows(x)("CustomerID")))
            comp(x) = comp(x).GetCompany(CStr(ds.Tables(0).Rows(x)("CompanyID")))
            bk(x) = bk(x).GetBank(CStr(ds.Tables(0).Rows(x)("BankID")))
            check(x) = check(x).GetCheck(CStr(ds.Tables(0).Rows(x)("CheckID")))
            ' Only UserName and the four linked objects are copied onto the Transaction; no other
            ' column of the row is read.
            trans(x).UserName = ds.Tables(0).Rows(x)("UserName")
            trans(x).Customer = cust(x)
            trans(x).Company = comp(x)
            trans(x).Bank = bk(x)
            trans(x).Check = check(x)
        Next

        Return trans
    End Function

    ''' <summary>
    ''' Every lookup in Find, including the ones on the linked objects, uses this helper.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        data = DataObject
    End Sub
End Class
