''' <summary>
''' The log-on: the user picks their name; the store's log-on password (System Options), when one is
''' set, must be typed. The last user is offered again when Remember Login is on.
''' </summary>
Public Class frmLogin
    Public User As ZaldaLia.UserSecurity

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetTheme(Me, CharacterCasing.Normal, False)
        For Each u As ZaldaLia.UserSecurity In New ZaldaLia.UserSecurity(DataObject).GetUsers
            cboUser.Items.Add(u.UserName)
            cboUser.Tag = If(cboUser.Tag, New List(Of ZaldaLia.UserSecurity))
            CType(cboUser.Tag, List(Of ZaldaLia.UserSecurity)).Add(u)
        Next
        If cboUser.Items.Count > 0 Then cboUser.SelectedIndex = 0
        If My.Settings.RememberLogin.ToLower = "true" AndAlso cboUser.Items.Contains(My.Settings.LastLogin) Then cboUser.SelectedItem = My.Settings.LastLogin
        lblPassword.Visible = SystemOptions.LogonPassword <> ""
        txtPassword.Visible = lblPassword.Visible
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cboUser.SelectedIndex < 0 Then Exit Sub
        If SystemOptions.LogonPassword <> "" And txtPassword.Text <> SystemOptions.LogonPassword Then
            MessageBox.Show(TranslateText("The password is not correct."), Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPassword.SelectAll()
            txtPassword.Focus()
            Exit Sub
        End If
        User = CType(cboUser.Tag, List(Of ZaldaLia.UserSecurity))(cboUser.SelectedIndex)
        SaveConfig("LastLogin", User.UserName)
        DialogResult = DialogResult.OK
    End Sub
End Class
