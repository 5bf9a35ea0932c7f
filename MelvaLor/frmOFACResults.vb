' Shows an array of sOFACData records in a list view and lets the user sort it by clicking column
' headers. A caller hands the records to SetOFACData, which keeps the array and adds one row per
' record. The column-click handler picks a sort kind from the first row and uses mIntSelectedCol
' to alternate between normal and AltSort sorts. Load and close pass the form to mdlMain's theme
' routines.
Imports MelvaLor.CheckGuard1
Public Class frmOFACResults
    ''' <summary>
    ''' Column of the last normal sort; -1 means the next click on any column sorts normally.
    ''' </summary>
    Dim mIntSelectedCol As Integer = -1
    Dim mOFACData() As sOFACData = Nothing

    Public Sub SetOFACData(ByVal results() As sOFACData)
        Try
            mOFACData = results

            Dim lviEntry As ListViewItem = Nothing

            ' An empty array has upper bound -1, so no rows are added; a Nothing array throws here
            ' and is only logged. Rows are appended after any already in the list.
            For intIndex As Integer = 0 To results.GetUpperBound(0)
                lviEntry = New ListViewItem
                ' The UID rides on Tag, and the subitems below must keep this order to line up
                ' with the list view's columns.
                lviEntry.Tag = results(intIndex).UID
                lviEntry.Text = results(intIndex).FirstName & " " & results(intIndex).LastName
                lviEntry.SubItems.Add(results(intIndex).AKAFirstName & " " & results(intIndex).AKALastName)
                lviEntry.SubItems.Add(results(intIndex).Address1)
                lviEntry.SubItems.Add(results(intIndex).Address2)
                lviEntry.SubItems.Add(results(intIndex).City)
                lviEntry.SubItems.Add(results(intIndex).State)
                lviEntry.SubItems.Add(results(intIndex).Zip)
                lviEntry.SubItems.Add(results(intIndex).Country)
                lviEntry.SubItems.Add(results(intIndex).DOB)
                lviEntry.SubItems.Add(results(intIndex).IDNumber)
                lviEntry.SubItems.Add(results(intIndex).IDType)
                lviEntry.SubItems.Add(results(intIndex).Remarks)

                lvResults.Items.Add(lviEntry)
            Next intIndex

        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub lvResults_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvResults.ColumnClick
        Dim objSort As New SortClass

        objSort.column = e.Column

        ' Row 0 alone decides the kind for the whole column, and numeric is tested before date;
        ' with no rows, Item(0) throws and the click is only logged.
        Try
            'see if the column being sorted is numeric
            If IsNumeric(lvResults.Items.Item(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSort.Numeric = True
            ElseIf IsDate(lvResults.Items.Item(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSort.IsDate = True
            Else
                objSort.Numeric = False
            End If

            'check if the column being sorted is the one that
            'was already sorted last time.  And if so, we sort
            'backwards.
            If mIntSelectedCol = e.Column Then
                ' Example: three clicks on column 3 give normal, AltSort, then normal again,
                ' because the second click resets the marker to -1.
                objSort.AltSort = True
                'reset the selected col so that the next time
                'it is clicked it will sort normally.
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If

            'finally sort the data
            Me.lvResults.ListViewItemSorter = objSort
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub frmOFACResults_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Any error here is swallowed without logging, so the form still closes.
            mdlMain.SaveTheme(Me)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmOFACResults_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Unlike on close, a theme error on load is logged.
            mdlMain.SetTheme(Me)
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub
End Class
