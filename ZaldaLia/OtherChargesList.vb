Imports System.Text, System.Xml, System.IO
Public Class OtherChargesList
    Private data As PeldaLin.PeldaLinHelper
    ''' <summary>
    ''' Set only from a fetched row or by AddNew, so it stays Nothing for an item that was never
    ''' saved or was not found.
    ''' </summary>
    Private strUID As String
    Private strItemName As String
    Private strItemDescription As String
    Private dblDefaultPrice As Double

#Region " Public Properties "
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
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

    Public Property DefaultPrice() As Double
        Get
            Return dblDefaultPrice
        End Get
        Set(ByVal Value As Double)
            dblDefaultPrice = Value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Builds a new item on this instance's helper rather than filling this one. When no row has
    ''' the UID, the result comes back with no UID and its fields at their defaults, not Nothing.
    ''' </summary>
    Public Function GetOtherCharge(ByVal UID As String) As OtherChargesList
        Dim strSQL As String
        Dim ds As DataSet

        Try
            Dim OtherCharge As OtherChargesList = New OtherChargesList(data)
            strSQL = "SELECT * FROM OtherChargesList WHERE UID = '" & rq(UID) & "'"

            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)

            ' Only the first row is read. The assignments convert each column from Object, whereas
            ' Find reads its text columns through Text, which turns null into an empty string.
            If ds.Tables(0).Rows.Count > 0 Then
                OtherCharge.strUID = ds.Tables(0).Rows(0)("UID")
                OtherCharge.ItemName = ds.Tables(0).Rows(0)("ItemName")
                OtherCharge.ItemDescription = ds.Tables(0).Rows(0)("ItemDescription")
                OtherCharge.DefaultPrice = ds.Tables(0).Rows(0)("DefaultPrice")
            End If

            Return OtherCharge
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetAllOtherCharges() As OtherChargesList()
        Dim strSQL As String
        Dim ds As DataSet
        Dim i As Integer

        Try
            ' Starts as Nothing and grows by one slot per row with ReDim Preserve. An empty table
            ' therefore returns Nothing rather than the empty array that Find returns.
            Dim OtherChargesList() As OtherChargesList = Nothing
            strSQL = "SELECT * FROM OtherChargesList"

            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)

            For i = 0 To ds.Tables(0).Rows.Count - 1
                ReDim Preserve OtherChargesList(i)
                OtherChargesList(i) = New OtherChargesList(data)
                OtherChargesList(i).strUID = ds.Tables(0).Rows(i)("UID")
                OtherChargesList(i).ItemName = ds.Tables(0).Rows(i)("ItemName")
                OtherChargesList(i).ItemDescription = ds.Tables(0).Rows(i)("ItemDescription")
                OtherChargesList(i).DefaultPrice = ds.Tables(0).Rows(i)("DefaultPrice")
            Next

            Return OtherChargesList
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The items whose name and description start with the ones set; an empty array when none does.
    ''' </summary>
    Public Function Find() As OtherChargesList()
        ' An empty or unset name or description is left out of the filter, and MaxRecords 0 keeps
        ' every row. For example, ItemName "Fax" with no description gives ItemName LIKE @p0 bound
        ' to "Fax%", ordered by ItemName.
        Dim found As DataRowCollection = FindRows(data, "OtherChargesList", New String() {"ItemName", "ItemDescription"}, New String() {strItemName, strItemDescription}, "", "ItemName", 0)
        ' With no match found.Count is 0, so the upper bound is -1 and the array is empty.
        Dim Items(found.Count - 1) As OtherChargesList
        For i As Integer = 0 To found.Count - 1
            Items(i) = New OtherChargesList(data)
            Items(i).strUID = Text(found(i), "UID")
            Items(i).ItemName = Text(found(i), "ItemName")
            Items(i).ItemDescription = Text(found(i), "ItemDescription")
            Items(i).DefaultPrice = CDbl(found(i)("DefaultPrice"))
        Next
        Return Items
    End Function

    Public Sub AddNew()
        Dim strSQL As String
        Dim newUID As String

        Try

            ' The key is made here rather than by the database, so it can be kept once the insert
            ' has run.
            newUID = System.Guid.NewGuid.ToString

            strSQL = "INSERT INTO OtherChargesList (UID, ItemName, ItemDescription, DefaultPrice)"
            ' The price is written with the invariant culture so its decimal separator is always a
            ' period. Under a culture that uses commas, 12.5 would become 12,5 and split into two
            ' values of the list.
            strSQL = strSQL & " VALUES('" & newUID & "','" & rq(strItemName) & "','" & rq(strItemDescription) & "'," & dblDefaultPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"

            data.ExecuteNonQuery(data.GetConnectionString, strSQL)

            ' Reached only when ExecuteNonQuery returns without throwing, so an exception leaves
            ' UID as it was.
            strUID = newUID

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves the item passed in, not this instance, matching its row by that item's UID. Only the
    ''' name, description and price change.
    ''' </summary>
    Public Sub Update(ByVal OtherChargesList As OtherChargesList)
        Dim strSQL As String

        Try
            strSQL = "UPDATE OtherChargesList SET ItemName = '" & rq(OtherChargesList.ItemName) & "', ItemDescription = '" & rq(OtherChargesList.ItemDescription) & "', DefaultPrice = " & OtherChargesList.DefaultPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE UID = '" & rq(OtherChargesList.UID) & "'"
            data.ExecuteNonQuery(data.GetConnectionString, strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the passed item's row outright, matched by its UID.
    ''' </summary>
    Public Sub Delete(ByVal OtherChargesList As OtherChargesList)
        Dim strSQL As String

        Try
            strSQL = "DELETE FROM OtherChargesList WHERE UID = '" & rq(OtherChargesList.UID) & "'"
            data.ExecuteNonQuery(data.GetConnectionString, strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        ' Every query of this instance, and of each item it builds, runs through this helper.
        data = DataObject
    End Sub

End Class
