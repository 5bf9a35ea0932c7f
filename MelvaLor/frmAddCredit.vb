''' <summary>
''' Dialog for entering a store credit amount that may not exceed the amount shown in txtChangeDue.
''' The credit box shows a plain number while being edited and a two-decimal currency string
''' otherwise. The Add button is enabled only while the amount is in range, and confirming sets
''' DialogResult to OK for the caller. The theme is applied on load and saved on close.
''' </summary>
Public Class frmAddCredit

    Private Sub frmAddCredit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveTheme(Me)
    End Sub

    Private Sub frmAddCredit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetTheme(Me, CharacterCasing.Upper, True)
    End Sub

    Private Sub txtCredit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCredit.GotFocus
        ' Strips the currency formatting so the user edits a plain number; LostFocus reformats it.
        txtCredit.Text = CStr(Unformat(txtCredit.Text))
    End Sub

    Private Sub txtCredit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCredit.LostFocus
        txtCredit.Text = FormatCurrency(Unformat(txtCredit.Text), 2)
    End Sub

    Private Sub txtCredit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCredit.TextChanged
        ' Both bounds are inclusive, so with 5.00 change due an entry of 5 enables Add but 6
        ' disables it.
        If Unformat(txtCredit.Text) >= 0.0 And Unformat(txtCredit.Text) <= Unformat(txtChangeDue.Text) Then
            btnAdd.Enabled = True
        Else
            btnAdd.Enabled = False
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim S As MsgBoxResult

        ' A zero amount means removing all applied credits, so it gets its own prompt.
        If Unformat(txtCredit.Text) = 0.0 Then
            S = CType(MessageBox.Show(TranslateText("Are you sure you wish remove all credits applied to this transaction?"), TranslateText("Remove Credit?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
        Else
            S = CType(MessageBox.Show(TranslateText("Are you sure you wish to apply") & " " & txtCredit.Text & " " & TranslateText("to this customer's store credit account?"), TranslateText("Apply Store Credit?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
        End If

        If S = MsgBoxResult.Yes Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without setting DialogResult to OK, so the caller does not apply the credit.
        Me.Close()
    End Sub

End Class
