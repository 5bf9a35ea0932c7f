Imports PeldaLin

''' <summary>
''' A product sold at the point of sale: one row of the Products table. Every read and write goes
''' through the data helper passed to the constructor.
''' </summary>
Public Class Product
    ''' <summary>
    ''' Shared with every Product that Read builds, so found products update and delete through the
    ''' same helper.
    ''' </summary>
    Private data As PeldaLinHelper

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property SKU As String = ""
    Public Property Name As String = ""
    Public Property Description As String = ""
    Public Property Price As Double
    ''' <summary>An amount charged on top of the price, such as a deposit.</summary>
    Public Property ExtPrice As Double
    Public Property Taxable As Boolean
    ''' <summary>The age a buyer must have reached; 0 for none.</summary>
    Public Property MinimumAge As Integer

    ''' <summary>
    ''' OrderBy goes into the SQL text, so Find sorts only by a name listed here, matched
    ''' case-sensitively; Name is stored in column ProductName, so sorting by name needs
    ''' "ProductName".
    ''' </summary>
    Private Shared ReadOnly Columns() As String = {"UID", "SKU", "ProductName", "Description", "Price", "ExtPrice", "Taxable", "MinimumAge"}

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub

    Public Sub AddNew()
        ' A fresh GUID on each call; a second AddNew inserts a second row.
        strUID = Guid.NewGuid.ToString
        Dim ok As Boolean = data.ExecuteNonQuery(data.GetConnectionString, _
            "INSERT INTO Products (UID, SKU, ProductName, Description, Price, ExtPrice, Taxable, MinimumAge) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)", _
            New Object() {strUID, SKU, Name, Description, Price, ExtPrice, If(Taxable, 1, 0), MinimumAge})
        If Not ok Then Throw data.LastDataError.GetException
    End Sub

    Public Sub Update()
        ' @p0 is the UID in the WHERE clause and the values keep AddNew's order, so the same array
        ' layout fills both statements. The UID comes from AddNew or Read and is empty on an
        ' object that has been through neither.
        Dim ok As Boolean = data.ExecuteNonQuery(data.GetConnectionString, _
            "UPDATE Products SET SKU = @p1, ProductName = @p2, Description = @p3, Price = @p4, ExtPrice = @p5, Taxable = @p6, MinimumAge = @p7 WHERE UID = @p0", _
            New Object() {strUID, SKU, Name, Description, Price, ExtPrice, If(Taxable, 1, 0), MinimumAge})
        If Not ok Then Throw data.LastDataError.GetException
    End Sub

    Public Sub Delete()
        ' Deletes by UID only; the properties in memory are left as they were.
        If Not data.ExecuteNonQuery(data.GetConnectionString, "DELETE FROM Products WHERE UID = @p0", New Object() {strUID}) Then Throw data.LastDataError.GetException
    End Sub

    ''' <summary>Returns Nothing when no product has this UID.</summary>
    Public Function GetProduct(ByVal ProductUID As String) As Product
        ' Read gives an empty array when no row matches, which First turns into Nothing.
        Return First(Read("SELECT * FROM Products WHERE UID = @p0", New Object() {ProductUID}))
    End Function

    ''' <summary>Returns Nothing when no product has this SKU.</summary>
    Public Function GetProductBySKU(ByVal ProductSKU As String) As Product
        ' A Nothing or blank SKU returns Nothing without a query; otherwise the SKU is trimmed
        ' before it is matched.
        If ProductSKU Is Nothing OrElse ProductSKU.Trim = "" Then Return Nothing
        Return First(Read("SELECT * FROM Products WHERE SKU = @p0", New Object() {ProductSKU.Trim}))
    End Function

    Public Function Find() As Product()
        ' An empty OrderBy is not in Columns, so this overload returns unsorted results.
        Return Find("", PeldaLinHelper.SortDirections.Ascending)
    End Function

    Public Function Find(ByVal OrderBy As String) As Product()
        Return Find(OrderBy, PeldaLinHelper.SortDirections.Ascending)
    End Function

    ''' <summary>
    ''' The products whose name and SKU equal the ones set here (an empty one matches all), sorted
    ''' by a column of Products.
    ''' </summary>
    Public Function Find(ByVal OrderBy As String, ByVal Direction As PeldaLinHelper.SortDirections) As Product()
        Dim where As New List(Of String)
        Dim values As New List(Of Object)
        ' Name and SKU match exactly, not as patterns, and are numbered by values.Count: with both
        ' set, ProductName = @p0 AND SKU = @p1.
        If Name <> "" Then
            where.Add("ProductName = @p" & values.Count)
            values.Add(Name)
        End If
        If SKU <> "" Then
            where.Add("SKU = @p" & values.Count)
            values.Add(SKU)
        End If
        Dim sql As String = "SELECT * FROM Products"
        If where.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", where.ToArray)
        If Array.IndexOf(Columns, OrderBy) >= 0 Then
            sql &= " ORDER BY " & OrderBy & If(Direction = PeldaLinHelper.SortDirections.Descending, " DESC", " ASC")
        End If
        Return Read(sql, values.ToArray)
    End Function

    Private Function Read(ByVal sql As String, ByVal values() As Object) As Product()
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, sql, values)
        ' Zero rows give a bound of -1, an empty array.
        Dim result(ds.Tables(0).Rows.Count - 1) As Product
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim row As DataRow = ds.Tables(0).Rows(i)
            result(i) = New Product(data)
            result(i).strUID = row("UID").ToString
            result(i).SKU = row("SKU").ToString
            result(i).Name = row("ProductName").ToString
            result(i).Description = row("Description").ToString
            result(i).Price = CDbl(row("Price"))
            result(i).ExtPrice = CDbl(row("ExtPrice"))
            result(i).Taxable = CBool(row("Taxable"))
            result(i).MinimumAge = CInt(row("MinimumAge"))
        Next
        Return result
    End Function

    ''' <summary>
    ''' With several rows, the rest are dropped.
    ''' </summary>
    Private Shared Function First(ByVal products() As Product) As Product
        If products.Length = 0 Then Return Nothing
        Return products(0)
    End Function
End Class
