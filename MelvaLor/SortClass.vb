''' <summary>
''' Sorts a ListView by one column: set column, then Numeric or IsDate for the kind of values
''' (text otherwise), and AltSort for descending order. Callers assign it to ListViewItemSorter.
''' </summary>
Public Class SortClass
    Implements IComparer

    Public column As Integer
    Public Numeric As Boolean
    Public IsDate As Boolean
    Public AltSort As Boolean

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim sx As String = CellText(x), sy As String = CellText(y)
        Dim result As Integer
        If Numeric AndAlso IsNumeric(sx) AndAlso IsNumeric(sy) Then
            result = CDbl(sx).CompareTo(CDbl(sy))
        ElseIf IsDate AndAlso Information.IsDate(sx) AndAlso Information.IsDate(sy) Then
            result = CDate(sx).CompareTo(CDate(sy))
        Else
            result = String.Compare(sx, sy, StringComparison.CurrentCultureIgnoreCase)
        End If
        If AltSort Then result = -result
        Return result
    End Function

    Private Function CellText(ByVal item As Object) As String
        Dim itm As ListViewItem = CType(item, ListViewItem)
        If column < itm.SubItems.Count Then Return itm.SubItems(column).Text.Trim
        Return ""
    End Function
End Class
