' Loads, shows and records the payment details on the payment form. On load, the form fills its
' selectors and restores any saved bank details. It then asks the in-house web service for the
' amounts and dates that match the chosen payment type and sets the mailing address and check
' wording. RefreshDetails does the per-type work and can run again later; its flag tells it
' whether to replace the amount the user may have typed. The shared bInternal flag is raised while
' the code itself changes controls, and the last payment method is saved when the form closes.
Imports Microsoft.Win32

Partial Public Class frmMakePayment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the stored bank details for the current store location and, if there are any, fills
    ''' the electronic-check fields with them. If no row or an empty value is found, every field is
    ''' left as it was.
    ''' </summary>
    Private Sub PopulateBankInfo()
        Try
            Dim ts As New NortaVia.NortaViaHelper
            Dim ds As New DataSet
            Dim sData As String = ""
            ' Single quotes in the location ID are doubled so the value sits inside a SQL string
            ' literal.
            ds = DataObject.ExecuteDataset(DataObject.GetConnectionString, _
                                           "SELECT BankInfo FROM Location WHERE LocationID = '" & CStr(StoreLocation.UID).Replace("'", "''") & "'")
            If ds.Tables(0).Rows.Count > 0 Then sData = ds.Tables(0).Rows(0).Item(0)
            ' An empty value means no bank details were saved, so the decrypt and field fill-in
            ' are skipped.
            If Not sData = "" Then
                sData = ts.Decrypt3DES(sData)
                ' The decrypted text is split on '|' and read by position: check name, routing
                ' number, account number, then e-mail. A value with fewer than four parts throws
                ' at the missing index and is logged by the catch. Fields assigned before that
                ' point keep their new values.
                Dim vData() As String = sData.Split("|"c)
                ' Switching the method to electronic check makes the restored bank details the
                ' active choice. The Load handler later overwrites this with the last method the
                ' user saved.
                cboPayVia.Text = "Electronic Check"
                txtBankCheckName.Text = vData(0)
                txtBankRoutingNo.Text = vData(1)
                txtBankAccountNo.Text = vData(2)
                txtEmailTo.Text = vData(3)
                chkSaveBankInfo.Checked = True
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the detail fields for the type chosen in cboPaymentFor by querying the web service.
    ''' When OverwritePaymentAmount is False, a pay amount the user already entered is kept, and
    ''' only the derived fields are rewritten.
    ''' </summary>
    Private Sub RefreshDetails(ByVal OverwritePaymentAmount As Boolean)
        ' bInternal is cleared again after the catch. Every exception is caught here, so the flag
        ' and the cursor are always restored.
        bInternal = True
        Me.Cursor = Cursors.AppStarting
        Try
            ' Every service call below identifies the account with this account number, customer
            ' ID, location ID and ZIP code.
            Dim ai As New MelvaLor.TCInHouse.AccountInfo
            With ai
                .AccountNumber = StoreLocation.AccountNumber
                .CustomerID = CorporateLocation.UID
                .LocationID = StoreLocation.UID
                .ZipCode = StoreLocation.ZipCode
            End With
            Dim p As New MelvaLor.TCInHouse.Process

            ' A RenewURL value under HKLM points the service somewhere else. An empty or missing
            ' value falls back to the built-in endpoint.
            Dim renew_url As String = GetRegistryValue(Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Configuration", "RenewURL")
            If renew_url = "" Then
                p.Url = "https://secure.vendor.example/process.asmx"
            Else
                p.Url = renew_url
            End If

            ' The retention controls are hidden for every type, and only the new-service branch
            ' shows them again.
            lblRetention.Visible = False
            txtRetentionAmount.Visible = False
            If OverwritePaymentAmount Then
                txtRetentionAmount.Text = 0R.ToString("C2")
            End If
            ' Text that matches no case leaves the detail fields as they were, except for the
            ' retention reset above.
            Select Case cboPaymentFor.Text
                Case "Rental Payment"
                    cboOther.Visible = False
                    ' An amount is shown only if the service reports this account as a standard
                    ' rental. Otherwise the fields are zeroed and the date is set to the 1/1/1900
                    ' placeholder.
                    If p.GetRentalType(ai) = "Standard Rental" Then
                        Dim amount As Double = p.GetRentalPaymentDue(ai)
                        If OverwritePaymentAmount Then
                            txtPayAmount.Text = amount.ToString("C2")
                        End If
                        txtAccountNo.Text = StoreLocation.AccountNumber
                        txtLocationID.Text = StoreLocation.UID
                        txtType.Text = p.GetRentalType(ai)
                        txtPayment.Text = amount.ToString("C2")
                        txtBalance.Text = p.GetBalanceRemaining(ai).ToString("C2")
                        dtExpirationDate.Value = p.GetNextRentalPayDate(ai)
                        txtPayAmount.ReadOnly = True
                        txtType.ReadOnly = True
                    Else
                        Dim amount As Double = 0
                        If OverwritePaymentAmount Then
                            txtPayAmount.Text = amount.ToString("C2")
                        End If
                        txtAccountNo.Text = StoreLocation.AccountNumber
                        txtLocationID.Text = StoreLocation.UID
                        txtType.Text = p.GetRentalType(ai)
                        txtPayment.Text = amount.ToString("C2")
                        txtBalance.Text = 0.ToString("C2")
                        dtExpirationDate.Value = #1/1/1900#
                        txtPayAmount.ReadOnly = True
                        txtType.ReadOnly = True
                    End If
                Case "Lease Payment"
                    cboOther.Visible = False
                    ' Works like the rental branch but checks for "Lease". A lease is the only
                    ' service-priced type here whose pay amount the user may edit (ReadOnly
                    ' False).
                    If p.GetRentalType(ai) = "Lease" Then
                        Dim amount As Double = p.GetRentalPaymentDue(ai)
                        If OverwritePaymentAmount Then
                            txtPayAmount.Text = amount.ToString("C2")
                        End If
                        txtAccountNo.Text = StoreLocation.AccountNumber
                        txtLocationID.Text = StoreLocation.UID
                        txtType.Text = p.GetRentalType(ai)
                        txtPayment.Text = amount.ToString("C2")
                        txtBalance.Text = p.GetBalanceRemaining(ai).ToString("C2")
                        dtExpirationDate.Value = p.GetNextRentalPayDate(ai)
                        txtPayAmount.ReadOnly = False
                        txtType.ReadOnly = True
                    Else
                        Dim amount As Double = 0
                        If OverwritePaymentAmount Then
                            txtPayAmount.Text = amount.ToString("C2")
                        End If
                        txtAccountNo.Text = StoreLocation.AccountNumber
                        txtLocationID.Text = StoreLocation.UID
                        txtType.Text = p.GetRentalType(ai)
                        txtPayment.Text = amount.ToString("C2")
                        txtBalance.Text = 0.ToString("C2")
                        dtExpirationDate.Value = #1/1/1900#
                        txtPayAmount.ReadOnly = True
                        txtType.ReadOnly = True
                    End If
                Case "New MelvaLor AVX Rental"
                    cboOther.Visible = False
                    ' For a new rental the first payment is also the balance shown, and the next
                    ' date is one month from today.
                    Dim amount As Double = p.GetMelvaLorRentalPrice(ai)
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    txtType.Text = "Standard Rental"
                    txtPayment.Text = amount.ToString("C2")
                    txtBalance.Text = amount.ToString("C2")
                    dtExpirationDate.Value = DateAdd(DateInterval.Month, 1, Today)
                    txtPayAmount.ReadOnly = True
                    txtType.ReadOnly = True
                Case "New MelvaLor AVX Lease"
                    cboOther.Visible = False
                    ' The payment is the periodic lease amount, while the balance shows the full
                    ' lease price from a separate call.
                    Dim amount As Double = p.GetMelvaLorAVXLeasePayment(ai)
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    txtType.Text = "New MelvaLor AVX Lease"
                    txtPayment.Text = amount.ToString("C2")
                    txtBalance.Text = p.GetMelvaLorAVXLeasePrice(ai).ToString("C2")
                    dtExpirationDate.Value = DateAdd(DateInterval.Month, 1, Today)
                    txtPayAmount.ReadOnly = True
                    txtType.ReadOnly = True
                Case "New MelvaLor LITE Lease"
                    cboOther.Visible = False
                    Dim amount As Double = p.GetMelvaLorLITELeasePayment(ai)
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    txtType.Text = "New MelvaLor LITE Lease"
                    txtPayment.Text = amount.ToString("C2")
                    txtBalance.Text = p.GetMelvaLorLITELeasePrice(ai).ToString("C2")
                    dtExpirationDate.Value = DateAdd(DateInterval.Month, 1, Today)
                    txtPayAmount.ReadOnly = True
                    txtType.ReadOnly = True
                Case "MelvaLor AVX Purchase"
                    cboOther.Visible = False
                    ' For a purchase, the payment, the balance and the date all describe a single
                    ' payment made today.
                    Dim amount As Double = p.GetMelvaLorAVXPrice(ai)
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    txtType.Text = "MelvaLor AVX Purchase"
                    txtPayment.Text = amount.ToString("C2")
                    txtBalance.Text = p.GetMelvaLorAVXPrice(ai).ToString("C2")
                    dtExpirationDate.Value = Today
                    txtPayAmount.ReadOnly = True
                    txtType.ReadOnly = True
                Case "MelvaLor Lite Purchase"
                    cboOther.Visible = False
                    Dim amount As Double = p.GetMelvaLorLITEPrice(ai)
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    txtType.Text = "MelvaLor LITE Purchase"
                    txtPayment.Text = amount.ToString("C2")
                    txtBalance.Text = p.GetMelvaLorLITEPrice(ai).ToString("C2")
                    dtExpirationDate.Value = Today
                    txtPayAmount.ReadOnly = True
                    txtType.ReadOnly = True
                Case "New CheckGuard Service"
                    cboOther.Visible = False
                    Dim amount As Double = p.GetCheckGuardServicePrice(ai)
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    ' The default retention is only filled in when amounts are being overwritten,
                    ' so a retention the user edited survives a refresh.
                    If OverwritePaymentAmount Then
                        txtRetentionAmount.Text = p.GetCheckGuardDefaultRetention.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    txtType.Text = "New CheckGuard Service"
                    ' The payment is the sum of the Unformat results of the pay amount and
                    ' retention boxes. For example, $100.00 plus $25.00 shows $125.00, and the
                    ' balance copies it.
                    txtPayment.Text = CDbl(Unformat(txtPayAmount.Text) + Unformat(txtRetentionAmount.Text)).ToString("C2")
                    txtBalance.Text = txtPayment.Text
                    dtExpirationDate.Value = Today
                    txtPayAmount.ReadOnly = True
                    txtType.ReadOnly = True
                    lblRetention.Visible = True
                    txtRetentionAmount.Visible = True
                Case "CheckGuard Service Renewal"
                    cboOther.Visible = False
                    Dim amount As Double = p.GetCheckGuardPaymentDue(ai)
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    txtType.Text = "CheckGuard Service Renewal"
                    txtPayment.Text = amount.ToString("C2")
                    ' The balance is fetched again with the same call as the amount, so it always
                    ' equals the payment due.
                    txtBalance.Text = p.GetCheckGuardPaymentDue(ai).ToString("C2")
                    dtExpirationDate.Value = p.GetCheckGuardExpirationDate(ai)
                    txtPayAmount.ReadOnly = True
                    txtType.ReadOnly = True
                Case "CheckGuard Retention"
                    cboOther.Visible = False
                    ' 20.0! is a Single literal widened to Double, giving a default of $20.00 when
                    ' amounts are overwritten.
                    Dim amount As Double = 20.0!
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    txtType.Text = "CheckGuard Replenishment"
                    ' The payment follows whatever the pay amount box holds. The user may edit
                    ' that box in this branch, so it can differ from the $20.00 default.
                    txtPayment.Text = CDbl(txtPayAmount.Text).ToString("C2")
                    txtBalance.Text = p.GetCheckGuardRetentionBalance(ai).ToString("C2")
                    dtExpirationDate.Value = Today
                    txtPayAmount.ReadOnly = False
                    txtType.ReadOnly = True
                Case "Annual Maintenance"
                    cboOther.Visible = False
                    ' The maintenance price is requested without account details, so it is the
                    ' same for every account.
                    Dim amount As Double = p.GetAnnualMaintenancePrice
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    txtType.Text = "MelvaLor Annual Maintenance Renewal"
                    txtPayment.Text = amount.ToString("C2")
                    txtBalance.Text = p.GetAnnualMaintenancePrice.ToString("C2")
                    dtExpirationDate.Value = p.GetMaintenanceExpirationDate(ai)
                    txtPayAmount.ReadOnly = True
                    txtType.ReadOnly = True
                Case "Other"
                    ' The price comes from the charge selected in cboOther. A zero price means the
                    ' charge has no fixed amount.
                    Dim amount As Double = p.GetOtherChargePrice(ai, cboOther.Text)
                    If OverwritePaymentAmount Then
                        txtPayAmount.Text = amount.ToString("C2")
                    End If
                    txtAccountNo.Text = StoreLocation.AccountNumber
                    txtLocationID.Text = StoreLocation.UID
                    ' A priced charge takes its description from the service. Otherwise a
                    ' placeholder asks the user to type one.
                    If amount > 0 Then
                        txtType.Text = p.GetOtherDescription(ai, cboOther.Text)
                    Else
                        txtType.Text = "<Enter Charge Description Here>"
                    End If
                    ' Payment and balance mirror the pay amount text, which is either the service
                    ' price or what the user left in the box.
                    txtPayment.Text = txtPayAmount.Text
                    txtBalance.Text = txtPayAmount.Text
                    dtExpirationDate.Value = Today
                    ' At zero price the user supplies both the amount and the description, so both
                    ' boxes unlock. A priced charge locks them.
                    If amount = 0 Then
                        txtPayAmount.ReadOnly = False
                        txtType.ReadOnly = False
                    Else
                        txtPayAmount.ReadOnly = True
                        txtType.ReadOnly = True
                    End If
                    ' cboOther is visible only for "Other", and every other branch hides it.
                    cboOther.Visible = True
            End Select
            ' The check wording uses the payment text the selected branch just computed.
            lblMakeCheckOut.Text = "Make the check out in the amount of: " & txtPayment.Text
        Catch ex As Exception
            LogError(ex)
        End Try
        Me.Cursor = Cursors.Default
        bInternal = False
    End Sub

    ''' <summary>
    ''' The chosen method is saved under LastPaymentMethod, and Load reads it back the next time the
    ''' form opens.
    ''' </summary>
    Private Sub frmMakePayment_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveUserConfig("LastPaymentMethod", cboPayVia.Text)
    End Sub

    Private Sub frmMakePayment_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' e.Cancel is set so the form's default help-button behaviour does not follow the help
        ' page being opened.
        Help.ShowHelp(Me, HelpURL, "MakePayment")
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' The order matters here: selectors get defaults before saved details are restored, and the
    ''' details are refreshed before the saved payment method replaces the one PopulateBankInfo
    ''' chose.
    ''' </summary>
    Private Sub frmMakePayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim i As Integer = 0
            ' Adds fifteen years starting with the current one, so for current year Y the list
            ' runs from Y to Y+14.
            Do Until i = 15
                cboYear.Items.Add(Today.Year + i)
                i += 1
            Loop
            cboMonth.SelectedIndex = 0
            cboYear.SelectedIndex = 0
            cboPayVia.SelectedIndex = 0
            ' Only picks the first entry if no payment type was set before the form loaded.
            If cboPaymentFor.Text = "" Then cboPaymentFor.SelectedIndex = 0
            PopulateBankInfo()
            PopulateCreditCardInfo()
            RefreshDetails(True)
            ' Falls back to "Credit Card" when no method was saved before.
            cboPayVia.Text = GetUserConfig("LastPaymentMethod", "Credit Card")
            ' Both save boxes are checked after the restores, whether or not details were found.
            chkSaveBankInfo.Checked = True
            chkSaveCreditCard.Checked = True

            Dim ai As New MelvaLor.TCInHouse.AccountInfo
            With ai
                .AccountNumber = StoreLocation.AccountNumber
                .CustomerID = CorporateLocation.UID
                .LocationID = StoreLocation.UID
                .ZipCode = StoreLocation.ZipCode
            End With

            Dim p As New MelvaLor.TCInHouse.Process
            ' The service endpoint is chosen the same way as in RefreshDetails.
            Dim renew_url As String = GetRegistryValue(Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Configuration", "RenewURL")
            If renew_url = "" Then
                p.Url = "https://secure.vendor.example/process.asmx"
            Else
                p.Url = renew_url
            End If

            Dim sPayTo As String = ""
            sPayTo = "Sample Vendor Enterprises, Inc." & vbCrLf
            sPayTo &= "C/O: Payment Processing Department" & vbCrLf
            sPayTo &= "100 Main St" & vbCrLf
            sPayTo &= "Ste #100" & vbCrLf
            sPayTo &= "Springfield, ST 00000"
            Dim sPaymentAddress As String = ""
            ' Any failure of the address call is treated like an empty answer, so the built-in
            ' address stays in place.
            Try
                sPaymentAddress = p.getPaymentAddress
            Catch
                sPaymentAddress = ""
            End Try
            If Not sPaymentAddress = "" Then
                sPayTo = sPaymentAddress
            End If
            lblPayTo.Text = sPayTo
            ' The check wording is set again here from the payment text produced by
            ' RefreshDetails.
            lblMakeCheckOut.Text = "Make the check out in the amount of: " & txtPayment.Text
            ' The account number is built into the reminder so it matches the account used for the
            ' service calls.
            lblWarning.Text = "*** NOTE: Be sure to include your account number (" & _
                StoreLocation.AccountNumber & ") and your phone number on your check or money order!"

            cboOther.Items.Clear()
            ' The other-charge list is rebuilt from the service each time the form loads. An empty
            ' array has an upper bound of -1, so the loop adds nothing.
            Dim vOther() As String = p.GetOtherCharges(ai)
            For i = 0 To vOther.GetUpperBound(0)
                cboOther.Items.Add(vOther(i))
            Next
            ' The first charge is selected with bInternal raised, in the same way RefreshDetails
            ' brackets its own control changes.
            bInternal = True
            cboOther.SelectedIndex = 0
            bInternal = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Try
            ' Any height other than MinFormHeight, such as a size the user dragged to, counts as
            ' expanded, so the next click collapses the form.
            If Me.Height = MinFormHeight Then
                Me.Height = MaxFormHeight
                btnDetails.Text = "Hide Details"
            Else
                Me.Height = MinFormHeight
                btnDetails.Text = "Show Details"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
End Class
