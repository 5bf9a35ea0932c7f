Imports PeldaLin

''' <summary>
''' A sale at the point of sale: one row of the Invoices table, with its lines (InvoiceDetail) in
''' InvoiceDetails. Every read and write goes through the data helper passed to the constructor.
''' </summary>
Public Class Invoice
    ''' <summary>
    ''' Shared with every Invoice and InvoiceDetail built by Read and GetInvoice, so loaded objects
    ''' save and load through the same helper.
    ''' </summary>
    Private data As PeldaLinHelper

    ''' <summary>A completed sale is closed; a voided one has status 99, as a voided transaction has.</summary>
    Public Enum StatusTypes
        ''' <summary>
        ''' Find treats a Status of 0 as no filter; 0 is not a member here, so a new Invoice whose
        ''' Status is never set matches every status, and AddNew would store 0.
        ''' </summary>
        Completed = 2
        Closed = Completed
        Void = 99
        Voided = Void
    End Enum

    ''' <summary>
    ''' Empty until AddNew or Read sets it; only those two give it a value.
    ''' </summary>
    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property InvoiceNo As Long
    Public Property LocationID As String = ""
    Public Property DrawerID As String = ""
    Public Property CashierName As String = ""
    Public Property Description As String = ""
    Public Property Status As StatusTypes
    ''' <summary>Set to the time of saving by AddNew when left empty; Find matches its whole day.</summary>
    Public Property SaleDate As Date
    Public Property Subtotal As Double
    Public Property Total As Double
    Public Property ItemDetails As InvoiceDetail() = {}

    ''' <summary>
    ''' OrderBy is joined into the SQL text, so Find adds ORDER BY only for a name listed here; the
    ''' match is case-sensitive, so any other text, including a different case, gives unsorted
    ''' results.
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"UID", "InvoiceNo", "LocationID", "DrawerID", "CashierName", "Description", "Status", "SaleDate", "Subtotal", "Total"}

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub

    ''' <summary>Saves the invoice and its lines.</summary>
    Public Sub AddNew()
        ' Each call makes a fresh GUID, so calling AddNew twice inserts two invoices rather than
        ' updating one.
        strUID = Guid.NewGuid.ToString
        ' Date.MinValue is the unset default; an unset SaleDate becomes the current local time.
        If SaleDate = Date.MinValue Then SaleDate = Now
        ' Values bind to @p0 to @p9 by position in the array, so the array must keep the column
        ' order of the statement.
        Run("INSERT INTO Invoices (UID, InvoiceNo, LocationID, DrawerID, CashierName, Description, Status, SaleDate, Subtotal, Total) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)", _
            New Object() {strUID, InvoiceNo, LocationID, DrawerID, CashierName, Description, CInt(Status), SaleDate, Subtotal, Total})
        ' Lines are inserted after the header, each with the new UID, in separate calls; a failing
        ' line throws and stops the loop, leaving the header and earlier lines written.
        For Each item As InvoiceDetail In ItemDetails
            item.AddNew(strUID)
        Next
    End Sub

    ''' <summary>Marks the invoice void.</summary>
    Public Sub Void(ByVal Invoice As Invoice)
        ' Works on the Invoice passed in, not on Me: the row with its UID gets status 99, then its
        ' Status in memory is set to match.
        Run("UPDATE Invoices SET Status = @p0 WHERE UID = @p1", New Object() {CInt(StatusTypes.Void), Invoice.UID})
        Invoice.Status = StatusTypes.Void
    End Sub

    ''' <summary>The invoice with its lines, or Nothing when no invoice has this UID.</summary>
    Public Function GetInvoice(ByVal InvoiceUID As String) As Invoice
        Dim found() As Invoice = Read("SELECT * FROM Invoices WHERE UID = @p0", New Object() {InvoiceUID})
        If found.Length = 0 Then Return Nothing
        ' Lines are loaded only here; invoices from Find keep an empty ItemDetails.
        found(0).ItemDetails = New InvoiceDetail(data).GetInvoiceDetails(InvoiceUID)
        Return found(0)
    End Function

    ''' <summary>
    ''' The invoices (without lines) that match what is set here: the day of SaleDate, the location,
    ''' the cashier and the status; what is left empty matches all. Sorted by a column of Invoices.
    ''' </summary>
    Public Function Find(ByVal OrderBy As String, ByVal Direction As PeldaLinHelper.SortDirections) As Invoice()
        Dim where As New List(Of String)
        Dim values As New List(Of Object)
        If SaleDate <> Date.MinValue Then
            ' Placeholders are numbered by values.Count: with SaleDate and LocationID set this
            ' gives SaleDate >= @p0 AND SaleDate < @p1 and LocationID = @p2. The day range runs
            ' from midnight of SaleDate's day up to, not including, the next midnight.
            where.Add("SaleDate >= @p" & values.Count & " AND SaleDate < @p" & values.Count + 1)
            values.Add(SaleDate.Date)
            values.Add(SaleDate.Date.AddDays(1))
        End If
        If LocationID <> "" Then
            where.Add("LocationID = @p" & values.Count)
            values.Add(LocationID)
        End If
        If CashierName <> "" Then
            where.Add("CashierName = @p" & values.Count)
            values.Add(CashierName)
        End If
        If Status <> 0 Then
            where.Add("Status = @p" & values.Count)
            values.Add(CInt(Status))
        End If
        Dim sql As String = "SELECT * FROM Invoices"
        ' Conditions join with AND; with none set, every invoice is returned.
        If where.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", where.ToArray)
        If Array.IndexOf(Columns, OrderBy) >= 0 Then
            sql &= " ORDER BY " & OrderBy & If(Direction = PeldaLinHelper.SortDirections.Descending, " DESC", " ASC")
        End If
        Return Read(sql, values.ToArray)
    End Function

    Private Function Read(ByVal sql As String, ByVal values() As Object) As Invoice()
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, sql, values)
        ' With no rows the bound is -1, which gives an empty array rather than an error.
        Dim result(ds.Tables(0).Rows.Count - 1) As Invoice
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim row As DataRow = ds.Tables(0).Rows(i)
            result(i) = New Invoice(data)
            result(i).strUID = row("UID").ToString
            result(i).InvoiceNo = CLng(row("InvoiceNo"))
            result(i).LocationID = row("LocationID").ToString
            result(i).DrawerID = row("DrawerID").ToString
            result(i).CashierName = row("CashierName").ToString
            result(i).Description = row("Description").ToString
            ' A stored status that is not a named member is kept as its number.
            result(i).Status = CType(CInt(row("Status")), StatusTypes)
            result(i).SaleDate = CDate(row("SaleDate"))
            result(i).Subtotal = CDbl(row("Subtotal"))
            result(i).Total = CDbl(row("Total"))
        Next
        Return result
    End Function

    Private Sub Run(ByVal sql As String, ByVal values() As Object)
        ' ExecuteNonQuery reports failure by returning False; Run turns that into the helper's
        ' last error and throws it.
        If Not data.ExecuteNonQuery(data.GetConnectionString, sql, values) Then Throw data.LastDataError.GetException
    End Sub
End Class

''' <summary>A line of an invoice: one row of the InvoiceDetails table.</summary>
Public Class InvoiceDetail
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property ProductUID As String = ""
    Public Property ItemName As String = ""
    Public Property ItemDescription As String = ""
    Public Property Quantity As Integer
    Public Property PriceEa As Double
    Public Property PriceExt As Double
    Public Property Discount As Double
    Public Property Tax As Double
    Public Property Total As Double

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub

    ''' <summary>
    ''' Friend, so it is reachable only inside this assembly, where Invoice.AddNew calls it with the
    ''' parent invoice's UID.
    ''' </summary>
    Friend Sub AddNew(ByVal InvoiceUID As String)
        strUID = Guid.NewGuid.ToString
        ' A Nothing ProductUID is sent as an empty string; the other values bind to @p0 to @p10 by
        ' position.
        Dim ok As Boolean = data.ExecuteNonQuery(data.GetConnectionString, _
            "INSERT INTO InvoiceDetails (UID, InvoiceUID, ProductUID, ItemName, ItemDescription, Quantity, PriceEa, PriceExt, Discount, Tax, Total) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10)", _
            New Object() {strUID, InvoiceUID, If(ProductUID, ""), ItemName, ItemDescription, Quantity, PriceEa, PriceExt, Discount, Tax, Total})
        If Not ok Then Throw data.LastDataError.GetException
    End Sub

    Friend Function GetInvoiceDetails(ByVal InvoiceUID As String) As InvoiceDetail()
        ' No ORDER BY, so lines come back in whatever order the database returns them.
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM InvoiceDetails WHERE InvoiceUID = @p0", New Object() {InvoiceUID})
        Dim result(ds.Tables(0).Rows.Count - 1) As InvoiceDetail
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim row As DataRow = ds.Tables(0).Rows(i)
            result(i) = New InvoiceDetail(data)
            result(i).strUID = row("UID").ToString
            result(i).ProductUID = row("ProductUID").ToString
            result(i).ItemName = row("ItemName").ToString
            result(i).ItemDescription = row("ItemDescription").ToString
            result(i).Quantity = CInt(row("Quantity"))
            result(i).PriceEa = CDbl(row("PriceEa"))
            result(i).PriceExt = CDbl(row("PriceExt"))
            result(i).Discount = CDbl(row("Discount"))
            result(i).Tax = CDbl(row("Tax"))
            result(i).Total = CDbl(row("Total"))
        Next
        Return result
    End Function
End Class
