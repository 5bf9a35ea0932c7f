''' <summary>
''' Shows the change due (or, with another caption, the amount due) for a sale before it is
''' saved. OK confirms the sale; Cancel leaves it unsaved.
''' </summary>
Public Class frmChangeDue

    ''' <summary>A negative change due is a tender short of the total: OK is refused and the sale stays unsaved.</summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If Unformat(txtAmountDue.Text) < 0 Then
            MessageBox.Show(Me, TranslateText("The amount tendered is less than the total due."), TranslateText("Change Due"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
