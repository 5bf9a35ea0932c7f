''' <summary>
''' Adds or edits the customer of a gold exchange. SetCustomer loads one to edit; without it the
''' form adds a new one. After Save, Customer holds the saved customer; after Cancel a new
''' customer stays Nothing.
''' </summary>
Public Class frmGoldCustomer

    Public Customer As GXAPI.Customer

    Public Sub SetCustomer(ByVal GoldCustomer As GXAPI.Customer)
        Try
            Customer = GoldCustomer
            If IsNothing(Customer) Then Exit Sub
            txtCustFirst.Text = Customer.First
            txtCustLast.Text = Customer.Last
            txtCustAdd1.Text = Customer.Address1
            txtCustCity.Text = Customer.City
            txtCustST.Text = Customer.State
            txtCustZip.Text = Customer.ZipCode
            txtCustPhone.Text = Customer.HomePhone
            If IsDate(Customer.DLExpireDate) Then
                txtDLExpireDate.Text = CDate(Customer.DLExpireDate).ToShortDateString
            Else
                txtDLExpireDate.Text = ""
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If txtCustFirst.Text.Trim = "" And txtCustLast.Text.Trim = "" Then
                MessageBox.Show(Me, "Enter the customer's name.", "Gold Customer", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCustFirst.Focus()
                Exit Sub
            End If
            Dim IsNew As Boolean = IsNothing(Customer)
            Dim c As GXAPI.Customer = Customer
            If IsNew Then c = New GXAPI.Customer(DataObject)
            c.First = txtCustFirst.Text.Trim
            c.Last = txtCustLast.Text.Trim
            c.Address1 = txtCustAdd1.Text.Trim
            c.City = txtCustCity.Text.Trim
            c.State = txtCustST.Text.Trim
            c.ZipCode = txtCustZip.Text.Trim
            c.HomePhone = txtCustPhone.Text.Trim
            If IsDate(txtDLExpireDate.Text) Then c.DLExpireDate = CDate(txtDLExpireDate.Text).ToShortDateString
            If IsNew Then
                c.AddNew()
            Else
                c.Update()
            End If
            ' Customer is set only once the save went through, so a failed add leaves it Nothing.
            Customer = c
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
