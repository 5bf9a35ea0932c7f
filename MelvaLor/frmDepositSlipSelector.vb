''' <summary>
''' Shows a dialog that lists check transactions dated between two date pickers, with sortable
''' columns and checkable rows, closed by OK or Cancel. Here ResetGrid runs only from the Refresh
''' button. Each row keeps its check's UID in Tag. The theme is applied on load and saved on close.
''' </summary>
Public Class frmDepositSlipSelector

  Sub ResetGrid()

    Try
      Me.Cursor = Cursors.WaitCursor

      Dim S As New ZaldaLia.Transaction(DataObject)
      ' The query applies only the start bound, as a ">=" prefixed date string, and the results
      ' come back newest first.
      S.SearchDate = ">=" & DT1.Value.Date
      Dim arr() As ZaldaLia.Transaction = S.Find("Transactions.TransDate", ZaldaLia.Transaction.Direction.Desc)
      Dim x As Integer = 0
      lvItems.Items.Clear()

      For x = 0 To arr.Count - 1
        ' The end bound is applied here in memory against DT2's full value, including its time
        ' part.
        If arr(x).TransDate <= DT2.Value Then

          Dim lItem As New ListViewItem
          ' The check UID is the only identifier stored on each row.
          lItem.Tag = arr(x).Check.UID
          lItem.Text = arr(x).Check.TransDate
          lItem.SubItems.Add(arr(x).TransactionNumber) 'TRANSACTION NUMBER
          lItem.SubItems.Add(arr(x).Check.CheckNo)
          lItem.SubItems.Add(arr(x).Customer.LastName & ", " & arr(x).Customer.FirstName)
          lItem.SubItems.Add(arr(x).Company.CompanyName)
          lItem.SubItems.Add(arr(x).Check.TransAmount.ToString("C2"))

          Me.lvItems.Items.Add(lItem)
        Else
          Continue For
        End If
      Next
    Catch ex As Exception
      LogError(ex)
    End Try
    ' This sits outside the Try, so the cursor is restored even after a logged error.
    Me.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Holds the last sorted column, with -1 meaning none. Clicking column 2 sorts it normally, a
  ''' second click uses AltSort and resets this to -1, and a third click sorts normally again.
  ''' </summary>
  Private mIntSelectedCol As Integer = -1

  Private Sub lvItems_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvItems.ColumnClick

    Try
      Dim s As New SortClass
      s.column = e.Column

      Try
        ' The sort type is inferred from the first row only. An empty list throws here, and the
        ' inner Catch logs it and leaves the sort unchanged.
        If IsNumeric(lvItems.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
          s.Numeric = True
        ElseIf IsDate(lvItems.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
          s.IsDate = True
        Else
          s.Numeric = False
        End If
        If mIntSelectedCol = e.Column Then
          s.AltSort = True
          mIntSelectedCol = -1
        Else
          mIntSelectedCol = e.Column
        End If

        lvItems.ListViewItemSorter = s

      Catch ex As Exception
        LogError(ex)
      End Try
    Catch ex As Exception
      LogError(ex)
    End Try

  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

  Private Sub chkCheckAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckAll.CheckedChanged

    Try
      If chkCheckAll.Checked = True Then
        For x As Integer = 0 To lvItems.Items.Count - 1
          lvItems.Items(x).Checked = True
        Next
        chkCheckAll.Text = "Uncheck All"
      Else
        For x As Integer = 0 To lvItems.Items.Count - 1
          lvItems.Items(x).Checked = False
        Next
        chkCheckAll.Text = "Check All"
      End If
    Catch ex As Exception
      LogError(ex)
    End Try

  End Sub

  Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

    Try
      Call ResetGrid()
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub

  Private Sub frmDepositSlipSelector_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    SaveTheme(Me)

  End Sub

  Private Sub frmDepositSlipSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    SetTheme(Me)
  End Sub
End Class
