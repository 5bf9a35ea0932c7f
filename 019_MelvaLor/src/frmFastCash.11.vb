Partial Class frmFastCash

    ''' <summary>The loan entry: the loan panel in the middle, empty, with the loan statistics.</summary>
    Private Sub mnuLoan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLoan.Click
        Try
            ShowXObject(frmLoan)
            frmLoan.ClearAll()
            ctlLoan.SetLoanStats()
            frmLoan.txtFirstName.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
