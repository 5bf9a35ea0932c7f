Partial Class frmFastCash

    ''' <summary>The loan entry: the loan panel in the middle, empty, with the loan statistics.</summary>
    Private Sub mnuLoan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLoan.Click
        Try
            ' The module's bump code gates it, however the click is raised (the start-up screen raises it too).
            If Not CheckSystemAccess(65536) Then Exit Sub
            ShowXObject(frmLoan)
            frmLoan.ClearAll()
            ctlLoan.SetLoanStats()
            frmLoan.txtFirstName.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
