' Registers or renews the store's license through a dialog whose Register button accepts either
' the literal word RENTAL or a 20-character serial key. RENTAL asks a remote service for the next
' rental pay date once a service code check passes. A serial key is validated against the
' uppercased store UID under two product codes, and the first match saves the encrypted key, the
' edition and a 100-year expiry to the store record, the registry and the config. The other
' buttons e-mail the store's details, open a registration request page for the current edition, or
' open a payment form. The text-box handlers switch the input mask on and off so that typed keys
' and chosen rental entries both fit.
Imports DevComponents.DotNetBar
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class frmRegister

    ''' <summary>
    ''' Setting Cancel stops the form from entering its click-for-help mode after the topic has been
    ''' opened.
    ''' </summary>
    Private Sub frmRegister_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        Help.ShowHelp(Me, HelpURL, "PurchaseHelp")
        e.Cancel = True
    End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These are the same uppercased values that the serial key is bound to and that the
        ' request page receives, so the user can read them out exactly.
        txtAccountNumber.Text = StoreLocation.AccountNumber.ToUpper
        txtProductID.Text = StoreLocation.UID.ToUpper
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' Any exception is only logged, and the form stays open with its current input.
        Try
            Dim ts As New NortaVia.NortaViaHelper
            Dim tl As New TCLicense.TCLicenseHelper
            Dim l As String = txtSerialNumber.Text
            ' The match is exact and case-sensitive, with no trimming, so a value such as "
            ' rental" falls through to key validation.
            If l = "RENTAL" Then
                ' Renewal goes ahead only on Succeeded. Any other result just returns focus to the
                ' serial box.
                If ServiceCodeVerified(Me, "Please give your representative the number EXACTLY as it is shown above.") = ServiceCodeResult.Succeeded Then
                    Dim account As New TCInHouse.AccountInfo
                    account.AccountNumber = StoreLocation.AccountNumber
                    account.CustomerID = CorporateLocation.UID
                    account.LocationID = StoreLocation.UID
                    Dim x As New TCInHouse.Process
                    ' A registry RenewURL value overrides the service endpoint. A missing value
                    ' comes back as Nothing, which VB's string comparison treats as equal to "",
                    ' so the default endpoint is used.
                    Dim url As String = CType(GetRegistryValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Configuration", "RenewURL"), String)
                    If url = "" Then
                        x.Url = "https://secure.registration.example/process.asmx"
                    Else
                        x.Url = url
                    End If
                    ' The message below shows the shared ExpireDate as it stands after
                    ' UpdateRentalLicense has run with this date.
                    Dim NextDate As Date = x.GetNextRentalPayDate(account)
                    UpdateRentalLicense(NextDate)
                    MessageBox.Show("Renewal Sucessfull!" + Chr(13) + Chr(10) + "Your next rewal date is scheduled for " + ExpireDate, "Renewal Sucessfull", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    DialogResult = Windows.Forms.DialogResult.OK
                    Close()
                Else
                    txtSerialNumber.Focus()
                End If
            Else
                ' Blank or whitespace-only input does nothing at all, not even an error message.
                If Not l.Trim = "" Then
                    ' The key is bound to the uppercased store UID that the Product ID box shows.
                    ' It is tried first against code 16533 and then against 26533. The first match
                    ' decides the edition: 16533 stores MelvaLorVersion 0 and 26533 stores 1.
                    If tl.ValidateKey(l, pKey, StoreLocation.UID.ToUpper, 16533, #1/1/9999#, pUserData) = True Then
                        ' The key is stored encrypted. AddParams and the ExpireDate config both
                        ' get the date 100 years from today as a string, and Update persists the
                        ' record before the registry date code is written.
                        StoreLocation.RegistrationCode = ts.Encrypt3DES(l)
                        StoreLocation.MelvaLorVersion = 0
                        StoreLocation.AddParams = ts.Encrypt3DES(CType(DateAdd(DateInterval.Year, 100, Today), String))
                        StoreLocation.Update()
                        WriteRegistryValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Registration", "5", GenerateDateCode(Today))
                        ExpireDate = CType(DateAdd(DateInterval.Year, 100, Today), String)
                        SaveConfig("ExpireDate", ts.Encrypt3DES(ExpireDate))
                        MessageBox.Show("You have sucessfully registered your copy of MelvaLor AVX!", "MelvaLor AVX Registration Sucessfull", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        DialogResult = Windows.Forms.DialogResult.OK
                        Close()
                    ElseIf tl.ValidateKey(l, pKey, StoreLocation.UID.ToUpper, 26533, #1/1/9999#, pUserData) = True Then
                        StoreLocation.RegistrationCode = ts.Encrypt3DES(l)
                        StoreLocation.MelvaLorVersion = 1
                        StoreLocation.AddParams = ts.Encrypt3DES(CType(DateAdd(DateInterval.Year, 100, Today), String))
                        StoreLocation.Update()
                        ' Only this branch also keeps the date code in LastRegisteredDate before
                        ' it writes the value to the registry.
                        LastRegisteredDate = GenerateDateCode(Today)
                        WriteRegistryValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Registration", "5", LastRegisteredDate)
                        ExpireDate = CType(DateAdd(DateInterval.Year, 100, Today), String)
                        SaveConfig("ExpireDate", ts.Encrypt3DES(ExpireDate))
                        MessageBox.Show("You have sucessfully registered your copy of MelvaLor Lite!", "MelvaLor Lite Registration Sucessfull", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        DialogResult = Windows.Forms.DialogResult.OK
                        Close()
                    Else
                        ' The message appears only when neither product code accepts the key, and
                        ' focus goes back so the user can retype it.
                        MessageBox.Show("The serial number you entered is not valid" + Chr(13) + Chr(10) + "Please enter a valid serial number", "Invalid Serial Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtSerialNumber.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnEmailRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailRegistration.Click
        Try
            ' The cursor stays AppStarting during the service call and is reset after the Try
            ' block, so it is restored whether the call succeeds or fails.
            Cursor = Windows.Forms.Cursors.AppStarting
            Dim s As New MelvaLor.TCLogins.Service
            Dim ts As New NortaVia.NortaViaHelper
            Dim mailto As String = ""
            Dim message As String = ""
            If Not StoreLocation.Email.Trim = "" Then
                mailto = StoreLocation.Email.Trim
            Else
                mailto = RemoveNonAlphaNumericChars(StoreLocation.CompanyName)
            End If
            ' Each line ends with both CRLF and a br tag, so the body reads line by line both as
            ' HTML and as plain text.
            message += "<b><font color='#FF0000'>Account Number: " + StoreLocation.AccountNumber.ToUpper.Replace(" ", " ") + Chr(13) + Chr(10) + Chr(13) + Chr(10) + "</font></b><br><br>"
            ' The product ID sent is always 16533, whatever the current edition.
            message += "<b>Product ID: " + CStr(16533) + Chr(13) + Chr(10) + "</b><br><br>"
            message += "<b>Product Code: " + StoreLocation.UID.ToUpper.Replace(" ", " ") + Chr(13) + Chr(10) + "</b><br><br>"
            message += "Computer ID: " + StoreLocation.ComputerID.ToUpper.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "Version: " + CurrentVersion.ToString.Replace(" ", " ") + " " + ReleaseFlag + Chr(13) + Chr(10) + "<br>"
            message += "Company: " + StoreLocation.CompanyName.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "Address1: " + StoreLocation.Address1.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "City: " + StoreLocation.City.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "State: " + StoreLocation.State.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "Zip Code: " + StoreLocation.ZipCode.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "Phone: " + StoreLocation.Phone.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "Fax: " + StoreLocation.Fax.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "Owner: " + StoreLocation.Owner1.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "Owner2: " + StoreLocation.Owner2.Replace(" ", " ") + Chr(13) + Chr(10) + "<br>"
            message += "Email: " + StoreLocation.Email.Replace(" ", " ") + Chr(13) + Chr(10)

            ' The service answers with a string. Only the exact text "True" counts as success, and
            ' any other text is logged as the error message.
            Dim res As String = s.EmailRegistrationData(StoreLocation.CompanyName, ProductName, CurrentVersion.ToString, message)
            If res = "True" Then
                MessageBox.Show("Your registration request has been sent", "Registration Request", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                LogError(Me, New Exception(res), res, "Registration Request", True, True, True)
                MessageBox.Show("Unable to send registration request.", "Registration Request", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            LogError(Me, ex, "Unable to send registration request.", "Registration Request", True, False, True)
        End Try
        Cursor = Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnLocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocate.Click
        Try
            ' The request page gets the product code for the running edition, which is 26533 for
            ' Lite and 16533 otherwise, plus the account number and product ID from the read-only
            ' boxes. They are appended to the query without encoding.
            If MelvaLorVersion = MelvaLorVersions.Lite Then
                LaunchBrowser("https://secure.registration.example/regrequest.aspx?PC=" + CStr(26533) + "&AN=" + txtAccountNumber.Text + "&PK=" + txtProductID.Text)
            Else
                LaunchBrowser("https://secure.registration.example/regrequest.aspx?PC=" + CStr(16533) + "&AN=" + txtAccountNumber.Text + "&PK=" + txtProductID.Text)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        Dim x As New frmMakePayment
        ' The designer's items are replaced with this fixed list of payment purposes.
        x.cboPaymentFor.Items.Clear()
        x.cboPaymentFor.Items.Add("Rental Payment")
        x.cboPaymentFor.Items.Add("Lease Payment")
        x.cboPaymentFor.Items.Add("MelvaLor AVX Purchase")
        x.cboPaymentFor.Items.Add("MelvaLor Lite Purchase")
        x.cboPaymentFor.Items.Add("New MelvaLor AVX Rental")
        x.cboPaymentFor.Items.Add("New MelvaLor AVX Lease")
        x.cboPaymentFor.Items.Add("New MelvaLor LITE Lease")
        x.cboPaymentFor.Items.Add("Other")
        x.ShowDialog()
        ' Any result other than Yes, including closing the payment form, ends the whole
        ' application through End.
        If Not x.DialogResult = Windows.Forms.DialogResult.Yes Then
            End
        End If
    End Sub

    Private Sub txtSerialNumber_ButtonClearClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSerialNumber.ButtonClearClick
        txtSerialNumber.Text = ""
        ' The mask uppercases input and requires 4 digits followed by four groups of 4
        ' alphanumerics, which is 20 key characters.
        txtSerialNumber.Mask = ">0000-AAAA-AAAA-AAAA-AAAA"
        txtSerialNumber.SelectionStart = 0
    End Sub

    Private Sub txtSerialNumber_ButtonDropDownClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSerialNumber.ButtonDropDownClick
        ' The mask is restored only when the box is empty, so text chosen from the rental list is
        ' not reformatted.
        If txtSerialNumber.Text = "" Then
            txtSerialNumber.Mask = ">0000-AAAA-AAAA-AAAA-AAAA"
            txtSerialNumber.SelectionStart = 0
        End If
    End Sub

    Private Sub txtSerialNumber_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtSerialNumber.MaskInputRejected

    End Sub

    Private Sub txtRentalDropDown_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRentalDropDown.SelectedIndexChanged
        If Not IsNothing(txtRentalDropDown.SelectedItems) Then
            ' The mask is cleared first so that free text such as RENTAL fits, since it would not
            ' match the key pattern.
            txtSerialNumber.Mask = ""
            txtSerialNumber.Text = sender.text
            txtSerialNumber.Text = txtRentalDropDown.Text
        End If
        txtSerialNumber.CloseDropDown()
        ' If the selection left the box empty, the key mask is put back for typing.
        If txtSerialNumber.Text = "" Then
            txtSerialNumber.Mask = ">0000-AAAA-AAAA-AAAA-AAAA"
            txtSerialNumber.SelectionStart = 0
        End If
    End Sub

    Private Sub frmRegister_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The caret is placed at the start so that masked input fills from the first position.
        txtSerialNumber.Focus()
        txtSerialNumber.SelectionStart = 0
    End Sub

    Private Sub txtSerialNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerialNumber.TextChanged
        ' The hyphens are stripped before counting, so a complete masked key like
        ' 1234-ABCD-EFGH-JKLM-NPQR gives 20 and enables Register, while a partial key keeps it
        ' disabled.
        If txtSerialNumber.Text = "RENTAL" Or RemoveNonAlphaNumericChars(txtSerialNumber.Text).Length = 20 Then
            btnRegister.Enabled = True
        Else
            btnRegister.Enabled = False
        End If

    End Sub
End Class
