Imports System.Text, System.Xml, System.IO
''' <summary>
''' Holds one row of the OtherCharges table and also runs the queries for that table through the
''' helper given to the constructor; instances built by the Get methods share that same helper.
''' </summary>
Public Class OtherCharges
    ''' <summary>
    ''' Used by every query; assigned only in the constructor.
    ''' </summary>
    Private data As PeldaLin.PeldaLinHelper
    ''' <summary>
    ''' Set only by AddNew and the Get methods, which is why UID has no setter.
    ''' </summary>
    Private strUID As String
    Private strTransID As String
    Private strItemName As String
    Private strItemDescription As String
    Private intQuantity As Integer
    Private dblPriceEach As Double

#Region " Public Properties "
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property

    Public Property TransactionID() As String
        Get
            Return strTransID
        End Get
        Set(ByVal Value As String)
            strTransID = Value
        End Set
    End Property

    Public Property ItemName() As String
        Get
            Return strItemName
        End Get
        Set(ByVal Value As String)
            strItemName = Value
        End Set
    End Property

    Public Property ItemDescription() As String
        Get
            Return strItemDescription
        End Get
        Set(ByVal Value As String)
            strItemDescription = Value
        End Set
    End Property

    Public Property Quantity() As Integer
        Get
            Return intQuantity
        End Get
        Set(ByVal Value As Integer)
            intQuantity = Value
        End Set
    End Property

    Public Property PriceEach() As Double
        Get
            Return dblPriceEach
        End Get
        Set(ByVal Value As Double)
            dblPriceEach = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Returns the matching row as a new instance, or Nothing when no row has this UID. i is never
    ''' assigned, so it stays 0 and the first row is read.
    ''' </summary>
    Public Function GetOtherCharge(ByVal strUID As String) As OtherCharges
        Dim strSQL As String
        Dim ds As DataSet
        Dim i As Integer
        Dim OtherCharge As OtherCharges = Nothing

        strSQL = "SELECT * FROM OtherCharges WHERE UID = '" & rq(strUID) & "'"

        ds = data.ExecuteDataset(data.GetConnectionString, strSQL)

        If ds.Tables(0).Rows.Count > 0 Then
            OtherCharge = New OtherCharges(data)
            ' strUID is private but reachable because this code is inside the same class; columns
            ' convert implicitly, so a DBNull value throws an InvalidCastException.
            OtherCharge.strUID = ds.Tables(0).Rows(i)("UID")
            OtherCharge.TransactionID = ds.Tables(0).Rows(i)("TransactionID")
            OtherCharge.ItemName = ds.Tables(0).Rows(i)("ItemName")
            OtherCharge.ItemDescription = ds.Tables(0).Rows(i)("ItemDescription")
            OtherCharge.Quantity = ds.Tables(0).Rows(i)("Quantity")
            ' The database column is PriceEa while the property is PriceEach.
            OtherCharge.PriceEach = ds.Tables(0).Rows(i)("PriceEa")
        End If

        Return OtherCharge
    End Function


    ''' <summary>
    ''' Returns the transaction's charges in row order, or Nothing rather than an empty array when
    ''' none exist, so callers must test for Nothing before using Length.
    ''' </summary>
    Public Function GetOtherCharges(ByVal TransactionID As String) As OtherCharges()
        Dim strSQL As String
        Dim ds As DataSet
        Dim i As Integer
        Dim OtherCharges() As OtherCharges = Nothing

        strSQL = "SELECT * FROM OtherCharges WHERE TransactionID = '" & rq(TransactionID) & "'"

        ds = data.ExecuteDataset(data.GetConnectionString, strSQL)

        For i = 0 To ds.Tables(0).Rows.Count - 1
            ' Grows the array by one slot per row, with ReDim Preserve copying the earlier
            ' elements each time.
            ReDim Preserve OtherCharges(i)
            OtherCharges(i) = New OtherCharges(data)
            OtherCharges(i).strUID = ds.Tables(0).Rows(i)("UID")
            OtherCharges(i).TransactionID = ds.Tables(0).Rows(i)("TransactionID")
            OtherCharges(i).ItemName = ds.Tables(0).Rows(i)("ItemName")
            OtherCharges(i).ItemDescription = ds.Tables(0).Rows(i)("ItemDescription")
            OtherCharges(i).Quantity = ds.Tables(0).Rows(i)("Quantity")
            OtherCharges(i).PriceEach = ds.Tables(0).Rows(i)("PriceEa")
        Next


        Return OtherCharges
    End Function


    'Calculates total OtherCharges charges for this transaction
    Public Function GetOtherChargesTotal() As Double
        Dim strSQL As String
        Dim ds As DataSet
        Dim i As Integer
        Dim OtherChargesTotal As Double = 0

        ' Uses this instance's TransactionID, so it must be set first; sums Quantity × PriceEa,
        ' e.g. 2 × 4.50 plus 1 × 10 gives 19, and no rows gives 0.
        strSQL = "SELECT * FROM OtherCharges WHERE TransactionID = '" & rq(TransactionID) & "'"

        ds = data.ExecuteDataset(data.GetConnectionString, strSQL)
        For i = 0 To ds.Tables(0).Rows.Count - 1
            OtherChargesTotal = OtherChargesTotal + (Convert.ToInt32(ds.Tables(0).Rows(i)("Quantity")) * Convert.ToDouble(ds.Tables(0).Rows(i)("PriceEa")))
        Next
        Return OtherChargesTotal
    End Function

    ''' <summary>
    ''' Inserts the current field values under a new GUID and copies that GUID into strUID only
    ''' after the insert returns, so a failed insert leaves UID unchanged.
    ''' </summary>
    Public Sub AddNew()
        Dim strSQL As String
        Dim newUID As String

        newUID = System.Guid.NewGuid.ToString
        strSQL = "INSERT INTO OtherCharges (UID, TransactionID, ItemName, ItemDescription, Quantity, PriceEa)"
        ' The price uses the invariant culture so the decimal separator is always a period, e.g.
        ' 4.5 rather than 4,5, which would add a value to the VALUES list.
        strSQL = strSQL & " VALUES('" & newUID & "','" & rq(strTransID) & "','" & rq(strItemName) & "','" & rq(strItemDescription) & "'," & intQuantity & "," & dblPriceEach.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"

        data.ExecuteNonQuery(data.GetConnectionString, strSQL)

        strUID = newUID

    End Sub

    ''' <summary>
    ''' Writes the passed object's values, not this instance's, to the row whose UID matches that
    ''' object's UID.
    ''' </summary>
    Public Sub Update(ByVal OtherCharges As OtherCharges)
        Dim strSQL As String

        strSQL = "UPDATE OtherCharges SET TransactionID = '" & rq(OtherCharges.TransactionID) & "', ItemName = '" & rq(OtherCharges.ItemName) & "', ItemDescription = '" & rq(OtherCharges.ItemDescription) & "', Quantity = " & OtherCharges.Quantity & ", PriceEa = " & OtherCharges.PriceEach.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE UID = '" & rq(OtherCharges.UID) & "'"

        data.ExecuteNonQuery(data.GetConnectionString, strSQL)

    End Sub

    ''' <summary>
    ''' Removes the row with the passed object's UID; Throw ex rethrows the same exception,
    ''' resetting its stack trace to this method.
    ''' </summary>
    Public Sub Delete(ByVal OtherCharges As OtherCharges)
        Dim strSQL As String

        Try

            strSQL = "DELETE FROM OtherCharges WHERE UID = '" & rq(OtherCharges.UID) & "'"
            data.ExecuteNonQuery(data.GetConnectionString, strSQL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Every method dereferences this helper without a check, so it must not be Nothing.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        data = DataObject
    End Sub
End Class
