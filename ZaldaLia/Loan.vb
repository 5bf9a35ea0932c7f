Imports System.Data
Imports System.Drawing
Imports PeldaLin

''' <summary>
''' A payday or title loan: the customer, co-applicant, employers, bank or vehicle, the terms and
''' the check that secures it. Rows of the Loan table.
''' </summary>
<Serializable()> Public Class Loan
    ''' <summary>
    ''' Holds a payday or title loan and reads and writes it through the shared helper, with each
    ''' instance serving as the loan being edited, the search criteria and the finder. Load builds a
    ''' new Loan from a row on the same helper, and GetLoan, GetLoans and Find all pass their rows
    ''' through it. The three images are kept as byte arrays that the image properties convert on
    ''' each access, while AddNew and Update send every column, images included, as one Columns and
    ''' Values() pair. Find narrows in SQL by number, type and status, then filters dates in memory.
    ''' </summary>
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property CustomerUID As String = ""
    Public Property CustomerEmployerUID As String = ""
    Public Property CoApplicantUID As String = ""
    Public Property CoApplicantEmployerUID As String = ""
    Public Property BankUID As String = ""
    Public Property VehicleUID As String = ""
    Public Property LocationID As String = ""
    Public Property UserName As String = ""
    Public Property LoanNumber As String = ""
    ''' <summary>
    ''' The default PaydayLoan doubles as "no type" in Find, which adds a type filter only for other
    ''' values.
    ''' </summary>
    Public Property LoanType As LoanTypes = LoanTypes.PaydayLoan
    Public Property LoanDate As Date = Today
    Public Property EndDate As Date = Today
    Public Property LoanAmount As Double
    Public Property LoanTerm As Integer
    ''' <summary>Rate and fee as typed: an amount, or a percentage with "%".</summary>
    Public Property LoanRate As String = ""
    Public Property LoanFee As String = ""
    Public Property LoanFrequency As String = ""
    Public Property RateTable As String = ""
    Public Property InterestCharge As Double
    Public Property TotalLoanRepayment As Double
    Public Property APR As Double
    Public Property DPR As Double
    Public Property Status As Integer
    Public Property BankAccountNo As String = ""
    Public Property BankCheckNo As String = ""
    Public Property Notes As String = ""
    Public Property CheckImageS1Path As String = ""
    Public Property CheckImageS2Path As String = ""
    Public Property AdditionalImage1Path As String = ""
    Private binCheckS1() As Byte = New Byte() {}
    Private binCheckS2() As Byte = New Byte() {}
    Private binImage1() As Byte = New Byte() {}
    Public Property CheckImageS1() As Image
        Get
            Return ToImage(binCheckS1)
        End Get
        Set(ByVal Value As Image)
            ' A Nothing image is ignored, leaving the bytes from Load or an earlier set in place.
            If Not IsNothing(Value) Then binCheckS1 = ImageBytes(Value)
        End Set
    End Property
    Public Property CheckImageS2() As Image
        Get
            Return ToImage(binCheckS2)
        End Get
        Set(ByVal Value As Image)
            If Not IsNothing(Value) Then binCheckS2 = ImageBytes(Value)
        End Set
    End Property
    Public Property AdditionalImage1() As Image
        Get
            Return ToImage(binImage1)
        End Get
        Set(ByVal Value As Image)
            If Not IsNothing(Value) Then binImage1 = ImageBytes(Value)
        End Set
    End Property
    ''' <summary>The loan's customer, read with the loan.</summary>
    Public ReadOnly Property Customer As Customer
        Get
            ' Each get builds a new Customer and reads it again; with no CustomerUID a blank
            ' Customer comes back instead of a lookup.
            If CustomerUID = "" Then Return New Customer(data)
            Return New Customer(data).GetCustomer(CustomerUID)
        End Get
    End Property

    ''' <summary>
    ''' Stored as its integer value: Values() writes CInt(LoanType) and Load converts the integer
    ''' column back.
    ''' </summary>
    Public Enum LoanTypes As Integer
        PaydayLoan = 0
        TitleLoan = 1
    End Enum

    ''' <summary>
    ''' Matched index for index with Values(); the last three entries are the image bytes, separate
    ''' from the three path columns before them.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"CustomerUID", "CustomerEmployerUID", "CoApplicantUID", "CoApplicantEmployerUID", "BankUID", "VehicleUID", "LocationID", "UserName", "LoanNumber", "LoanType", "LoanDate", "EndDate", "LoanAmount", "LoanTerm", "LoanRate", "LoanFee", "LoanFrequency", "RateTable", "InterestCharge", "TotalLoanRepayment", "APR", "DPR", "Status", "BankAccountNo", "BankCheckNo", "Notes", "CheckImageS1Path", "CheckImageS2Path", "AdditionalImage1Path", "CheckImageS1", "CheckImageS2", "AdditionalImage1"}
    Private Function Values() As Object()
        Return New Object() {CustomerUID, CustomerEmployerUID, CoApplicantUID, CoApplicantEmployerUID, BankUID, VehicleUID, LocationID, UserName, LoanNumber, CInt(LoanType), LoanDate, EndDate, LoanAmount, LoanTerm, LoanRate, LoanFee, LoanFrequency, RateTable, InterestCharge, TotalLoanRepayment, APR, DPR, Status, BankAccountNo, BankCheckNo, Notes, CheckImageS1Path, CheckImageS2Path, AdditionalImage1Path, binCheckS1, binCheckS2, binImage1}
    End Function

    Private Function Load(ByVal row As DataRow) As Loan
        Dim l As New Loan(data)
        l.strUID = Text(row, "UID")
        l.CustomerUID = Text(row, "CustomerUID")
        l.CustomerEmployerUID = Text(row, "CustomerEmployerUID")
        l.CoApplicantUID = Text(row, "CoApplicantUID")
        l.CoApplicantEmployerUID = Text(row, "CoApplicantEmployerUID")
        l.BankUID = Text(row, "BankUID")
        l.VehicleUID = Text(row, "VehicleUID")
        l.LocationID = Text(row, "LocationID")
        l.UserName = Text(row, "UserName")
        l.LoanNumber = Text(row, "LoanNumber")
        l.LoanType = CInt(row("LoanType"))
        l.LoanDate = CDate(row("LoanDate"))
        l.EndDate = CDate(row("EndDate"))
        l.LoanAmount = CDbl(row("LoanAmount"))
        l.LoanTerm = CInt(row("LoanTerm"))
        l.LoanRate = Text(row, "LoanRate")
        l.LoanFee = Text(row, "LoanFee")
        l.LoanFrequency = Text(row, "LoanFrequency")
        l.RateTable = Text(row, "RateTable")
        l.InterestCharge = CDbl(row("InterestCharge"))
        l.TotalLoanRepayment = CDbl(row("TotalLoanRepayment"))
        l.APR = CDbl(row("APR"))
        l.DPR = CDbl(row("DPR"))
        l.Status = CInt(row("Status"))
        l.BankAccountNo = Text(row, "BankAccountNo")
        l.BankCheckNo = Text(row, "BankCheckNo")
        l.Notes = Text(row, "Notes")
        l.CheckImageS1Path = Text(row, "CheckImageS1Path")
        l.CheckImageS2Path = Text(row, "CheckImageS2Path")
        l.AdditionalImage1Path = Text(row, "AdditionalImage1Path")
        l.binCheckS1 = Bytes(row, "CheckImageS1")
        l.binCheckS2 = Bytes(row, "CheckImageS2")
        l.binImage1 = Bytes(row, "AdditionalImage1")
        Return l
    End Function

    Public Function GetLoan(ByVal UID As String) As Loan
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Loan WHERE UID = @p0", New Object() {UID})
        ' GetLoans and Find keep only rows with Active = 1, but this lookup does not, so any row
        ' with the UID loads.
        If found.Count = 0 Then Throw New ApplicationException("Loan does not exist!")
        Return Load(found(0))
    End Function

    ''' <summary>The customer's loans, newest first.</summary>
    Public Function GetLoans(ByVal CustomerUID As String) As Loan()
        Dim found As DataRowCollection = Rows(data, "SELECT * FROM Loan WHERE CustomerUID = @p0 AND Active = 1 ORDER BY LoanDate DESC", New Object() {CustomerUID})
        Dim result(found.Count - 1) As Loan
        For i As Integer = 0 To found.Count - 1
            result(i) = Load(found(i))
        Next
        Return result
    End Function

    ''' <summary>
    ''' Loans by number (start of it), and by start date, end date, type and status when set.
    ''' </summary>
    Public Function Find(ByVal MaxRecords As Integer) As Loan()
        Dim extra As New List(Of String)
        extra.Add("Active = 1")
        ' Status 0 and type PaydayLoan both mean "any": with defaults only "Active = 1" reaches
        ' FindRows, while TitleLoan with Status 2 gives "Active = 1 AND LoanType = 1 AND Status =
        ' 2".
        If LoanType <> LoanTypes.PaydayLoan Then extra.Add("LoanType = " & CInt(LoanType))
        If Status <> 0 Then extra.Add("Status = " & Status)
        ' MaxRecords caps the rows before the date check below, so the result can be shorter than
        ' MaxRecords even when more loans match.
        Dim found As DataRowCollection = FindRows(data, "Loan", New String() {"LoanNumber"}, New String() {LoanNumber}, String.Join(" AND ", extra), "LoanDate DESC", MaxRecords)
        Dim result As New List(Of Loan)
        For i As Integer = 0 To found.Count - 1
            Dim l As Loan = Load(found(i))
            ' A LoanDate or EndDate still exactly equal to Today counts as unset and matches any
            ' date; any other value must match on the date part only. So a search cannot narrow to
            ' loans dated today.
            If (LoanDate = Today OrElse l.LoanDate.Date = LoanDate.Date) AndAlso (EndDate = Today OrElse l.EndDate.Date = EndDate.Date) Then result.Add(l)
        Next
        Return result.ToArray
    End Function

    Public Sub AddNew()
        strUID = InsertRow(data, "Loan", "UID", Columns, Values())
    End Sub

    Public Sub Update()
        UpdateRow(data, "Loan", "UID", strUID, Columns, Values())
    End Sub

    Public Sub Delete(ByVal MakePermanent As Boolean)
        ' MakePermanent is handed to DeleteRow unchanged.
        DeleteRow(data, "Loan", "UID", strUID, MakePermanent)
    End Sub

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
