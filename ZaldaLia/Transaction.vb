Imports System.Data
Imports PeldaLin

''' <summary>
''' A teller's transaction: the customer, the company, the bank and account, and the check it was
''' for. Rows of the Transactions table; the check is a row of Checks.
''' </summary>
<Serializable()> Public Class Transaction
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Private intTransactionNumber As Integer
    ''' <summary>Numbered one past the highest when the transaction is added.</summary>
    Public ReadOnly Property TransactionNumber() As Integer
        Get
            Return intTransactionNumber
        End Get
    End Property
    Public Property Customer As Customer
    Public Property Company As Company
    Public Property Bank As Bank
    Public Property CustomerBanks As CustomerBanks
    Public Property Check As Check
    Public Property TransDate As Date
    Public Property UserName As String = ""
    Public Property LocationID As String = ""
    Public Property DrawerID As String = ""
    Public Property CurrentStatus As StatusTypes = StatusTypes.Pending
    Public Property Printed As Boolean
    Public Property Conductor As String = ""
    Public Property Check21ID As String = ""
    ''' <summary>The note that AddNote appends to the transaction's notes.</summary>
    Public Property Note As String = ""
    ''' <summary>A date filter for Find with its operator in front, e.g. "&gt;=3/7/2024".</summary>
    Public Property SearchDate As String = ""
    ''' <summary>Find leaves TransDate out of its filter.</summary>
    Public Property IgnoreDateSearch As Boolean

    Public Enum StatusTypes As Integer
        Pending = 0
        Bad = 5
        ' History's Flag Good: TCExtensionClasses' AllNormal (50), a check with nothing wrong with
        ' it, the opposite of BadCheck. Its 1-7 (Approved, Submitted, Hold ...) are steps of the
        ' check's processing, as TCProcessor's statuses are, not a teller's verdict.
        Good = 50
        Void = 99
    End Enum

    Public Enum Direction As Integer
        Ascending = 1
        Desc = 2
    End Enum

    Private Shared ReadOnly Columns() As String = {"CheckID", "CustomerID", "CompanyID", "BankID", "CustBankID", "LocationID", "DrawerID", "UserName", "TransDate", "CurrentStatus", "Printed", "Conductor", "Check21ID"}
    Private Function Values() As Object()
        Return New Object() {If(Check.UID, ""), If(Customer.UID, ""), Company.UID, Bank.UID, If(CustomerBanks.UID, ""), LocationID, DrawerID, UserName, TransDate, CInt(CurrentStatus), Printed, Conductor, Check21ID}
    End Function

    Private Function Load(ByVal row As DataRow, ByVal WithImages As Boolean) As Transaction
        Dim t As New Transaction(data)
        t.strUID = Text(row, "TransID")
        t.intTransactionNumber = CInt(row("TransactionNumber"))
        If Text(row, "CustomerID") <> "" Then t.Customer = t.Customer.GetCustomer(Text(row, "CustomerID"))
        If Text(row, "CompanyID") <> "" Then
            If WithImages Then t.Company = t.Company.GetCompany(Text(row, "CompanyID")) Else t.Company = t.Company.GetCompanyNoImages(Text(row, "CompanyID"))
        End If
        If Text(row, "BankID") <> "" Then t.Bank = t.Bank.GetBank(Text(row, "BankID"))
        If Text(row, "CustBankID") <> "" Then t.CustomerBanks = t.CustomerBanks.GetCustomerBank(Text(row, "CustBankID"))
        If Text(row, "CheckID") <> "" Then t.Check = t.Check.GetCheck(Text(row, "CheckID"))
        t.LocationID = Text(row, "LocationID")
        t.DrawerID = Text(row, "DrawerID")
        t.UserName = Text(row, "UserName")
        t.TransDate = CDate(row("TransDate"))
        t.CurrentStatus = CInt(row("CurrentStatus"))
        t.Printed = CBool(row("Printed"))
        t.Conductor = Text(row, "Conductor")
        t.Check21ID = Text(row, "Check21ID")
        Return t
    End Function

    ''' <summary>
    ''' Nothing when no transaction has this UID.
    ''' </summary>
    Public Function GetTransaction(ByVal UID As String) As Transaction
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Transactions WHERE TransID = @p0", New Object() {UID})
        If found.Count = 0 Then Return Nothing
        Return Load(found(0), True)
    End Function

    Public Function Find() As Transaction()
        Return Find("", Direction.Ascending)
    End Function

    ''' <summary>
    ''' Transactions matching what is set: the customer, the company, the bank's routing number, the
    ''' account number, the check number, the day of TransDate (unless IgnoreDateSearch), SearchDate
    ''' and Check21ID.
    ''' </summary>
    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction) As Transaction()
        Return Find(OrderBy, Direction, True)
    End Function

    ''' <summary>
    ''' The transactions of Customer with Company on the day of TransDate, voided ones left out,
    ''' with their company and check.
    ''' </summary>
    Public Function FindNoImages() As Transaction()
        Dim found As DataRowCollection = Rows(data, _
            "SELECT * FROM Transactions WHERE CustomerID = @p0 AND CompanyID = @p1 AND TransDate >= @p2 AND TransDate < @p3 AND CurrentStatus <> 99 ORDER BY TransDate", _
            New Object() {Customer.UID, Company.UID, TransDate.Date, TransDate.Date.AddDays(1)})
        Dim result(found.Count - 1) As Transaction
        For x As Integer = 0 To found.Count - 1
            result(x) = Load(found(x), False)
        Next
        Return result
    End Function

    Private Function Find(ByVal OrderBy As String, ByVal Direction As Direction, ByVal WithImages As Boolean) As Transaction()
        Dim where As New List(Of String)
        Dim args As New List(Of Object)
        Dim add As Action(Of String, Object) = Sub(condition As String, value As Object)
                                                   where.Add(condition.Replace("@p", "@p" & args.Count))
                                                   args.Add(value)
                                               End Sub
        If If(Customer.UID, "") <> "" Then add("Transactions.CustomerID = @p", Customer.UID)
        If Company.UID <> "" Then add("Transactions.CompanyID = @p", Company.UID)
        If Bank.RoutingNo <> "" Then add("Transactions.BankID IN (SELECT BankID FROM Banks WHERE RoutingNo = @p)", Bank.RoutingNo)
        If If(CustomerBanks.AccountNumber, "") <> "" Then add("Transactions.CustBankID IN (SELECT UID FROM CustBanks WHERE AcctNo = @p)", CustomerBanks.AccountNumber)
        If Check.CheckNo <> 0 Then add("Checks.CheckNo = @p", Check.CheckNo)
        If Check21ID <> "" Then add("Transactions.Check21ID = @p", Check21ID)
        If TransDate <> Nothing And Not IgnoreDateSearch Then
            add("Transactions.TransDate >= @p", TransDate.Date)
            add("Transactions.TransDate < @p", TransDate.Date.AddDays(1))
        End If
        If SearchDate <> "" Then
            Dim op As String = SearchDate.Substring(0, SearchDate.Length - SearchDate.TrimStart("<"c, ">"c, "="c, "!"c).Length)
            If op = "" Then op = "="
            add("Transactions.TransDate " & op.Replace("!", "<>") & " @p", CDate(SearchDate.Substring(op.Length)))
        End If
        Dim sql As String = "SELECT Transactions.* FROM Transactions LEFT JOIN Checks ON Checks.CheckID = Transactions.CheckID"
        If where.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", where)
        If OrderBy <> "" Then sql &= " ORDER BY " & OrderBy & If(Direction = Direction.Desc, " DESC", " ASC")
        Dim found As DataRowCollection = Rows(data, sql, args.ToArray)
        Dim result(found.Count - 1) As Transaction
        For x As Integer = 0 To found.Count - 1
            result(x) = Load(found(x), WithImages)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Adds the transaction under the next transaction number. The check is saved first by the
    ''' caller, so that its UID is known.
    ''' </summary>
    Public Sub AddNew()
        Dim number As Object = data.ExecuteScalar(data.GetConnectionString, "SELECT MAX(TransactionNumber) FROM Transactions")
        intTransactionNumber = If(IsDBNull(number) OrElse number.ToString = "", 0, CInt(number)) + 1
        Dim cols As New List(Of String)(Columns)
        cols.Add("TransactionNumber")
        Dim vals As New List(Of Object)(Values())
        vals.Add(intTransactionNumber)
        strUID = InsertRow(data, "Transactions", "TransID", cols.ToArray, vals.ToArray)
    End Sub

    Public Sub Update()
        UpdateRow(data, "Transactions", "TransID", strUID, Columns, Values())
    End Sub

    ''' <summary>
    ''' Appends Note to the transaction's notes, one note a line.
    ''' </summary>
    Public Sub AddNote()
        Dim notes As String = data.ExecuteScalar(data.GetConnectionString, "SELECT Note FROM Transactions WHERE TransID = @p0", New Object() {strUID}).ToString
        If notes <> "" Then notes &= vbCrLf
        Run(data, "UPDATE Transactions SET Note = @p0 WHERE TransID = @p1", New Object() {notes & Note, strUID})
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
        Customer = New Customer(data)
        Company = New Company(data)
        Bank = New Bank(data)
        CustomerBanks = New CustomerBanks(data)
        Check = New Check(data)
    End Sub
End Class
