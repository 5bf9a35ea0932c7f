Imports MelvaLor.TCInHouse
Imports NortaVia
Imports Microsoft.Win32

Partial Public Class frmMakePayment
    Inherits System.Windows.Forms.Form

#Region " Event Procedures "

    ''' <summary>
    ''' Handles the Process button. It totals the payment and retention amounts, validates the form
    ''' and asks the user to confirm. It then fills account data and either card or check data and
    ''' sends them to the remote payment service. If the payment is approved, it updates the local
    ''' license state for the chosen payment type, offers a receipt, and then either closes the
    ''' dialog or refreshes the form. Errors show the server's message when one came back; otherwise
    ''' they are logged.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        Me.Cursor = Cursors.AppStarting
        Dim bSuccess As Boolean
        ' Created before the Try so the Catch can read ExtraData_ServerError even when the failure
        ' happens before ProcessPayment returns; in that case it is still this freshly constructed
        ' result.
        Dim mResult As New TCInHouse.PF_Results
        bSuccess = False
        Try
            ' The charged amount is the sum of both boxes after each passes through Unformat; if
            ' they yield 100 and 25.5, dPayAmount is 125.5, held as a Single.
            Dim dPayAmount As Single = Unformat(txtPayAmount.Text) + Unformat(txtRetentionAmount.Text)
            ' ToEven sends exact midpoints to the even digit, so 2.125 becomes 2.12 rather than
            ' 2.13.
            dPayAmount = Math.Round(dPayAmount, 2, MidpointRounding.ToEven)

            'Validate Form Data
            If Validation() = True Then

                ' Holds a DialogResult from MessageBox.Show, compared against MsgBoxResult values;
                ' the comparison works because Yes and No have the same numeric values (6 and 7)
                ' in both enums.
                Dim mbrAffirm As MsgBoxResult
                ' For "Other" the prompt names the free-text description in txtType; every other
                ' selection names the chosen item itself.
                If cboPaymentFor.Text = "Other" Then
                    If cboPayVia.Text = "Credit Card" Then
                        'Prompt to verify card info
                        mbrAffirm = MessageBox.Show("Are you sure you wish to make a payment on your " & cboNewCCCardType.Text & " for the amount of " & dPayAmount.ToString("C2") & " for " & txtType.Text & "?", "Confirm Payment", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Else
                        'Prompt to verify payment info
                        mbrAffirm = MessageBox.Show("Are you sure you wish to make a electronic check payment for the amount of " & dPayAmount.ToString("C2") & " for " & txtType.Text & "?", "Confirm Payment", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                Else
                    ' Any pay-via value other than "Credit Card" gets the electronic check
                    ' wording, including "Mail Check".
                    If cboPayVia.Text = "Credit Card" Then
                        'Prompt to verify card info
                        mbrAffirm = MessageBox.Show("Are you sure you wish to make a payment on your " & cboNewCCCardType.Text & " for the amount of " & dPayAmount.ToString("C2") & " for " & cboPaymentFor.Text & "?", "Confirm Payment", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Else
                        'Prompt to verify payment info
                        mbrAffirm = MessageBox.Show("Are you sure you wish to make a electronic check payment for the amount of " & dPayAmount.ToString("C2") & " for " & cboPaymentFor.Text & "?", "Confirm Payment", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                End If

                ' Declining stops before any payment data is built or sent, so nothing is charged.
                If mbrAffirm = MsgBoxResult.No Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' Both thisCard and thisCheck are always created and passed to ProcessPayment;
                ' only the one that matches payMethod is filled, and the other keeps its default
                ' field values.
                Dim thisAccount As New AccountInfo
                Dim thisCard As New CardData
                Dim thisCheck As New CheckData
                Dim payMethod As PaymentMethods

                ' The account identity comes from the shared StoreLocation and CorporateLocation
                ' objects: CustomerID is the corporate UID and LocationID is the store UID.
                thisAccount.AccountNumber = StoreLocation.AccountNumber
                thisAccount.CustomerID = CorporateLocation.UID
                thisAccount.LocationID = StoreLocation.UID
                thisAccount.ZipCode = StoreLocation.ZipCode

                ' Every method other than "Credit Card", including "Mail Check", is sent as a
                ' check built from the bank text boxes.
                If cboPayVia.Text = "Credit Card" Then
                    'CREDIT CARD

                    Select Case cboNewCCCardType.Text
                        ' A card type name not listed here leaves CardType at its default value.
                        Case "Visa"
                            thisCard.CardType = CardTypes.VISA
                        Case "MasterCard"
                            thisCard.CardType = CardTypes.MC
                        Case "Discover"
                            thisCard.CardType = CardTypes.DISC
                        Case "American Express"
                            thisCard.CardType = CardTypes.AMEX
                    End Select

                    thisCard.ChargeAmount = Math.Round(dPayAmount, 2)

                    thisCard.CardHolderName = txtNewCCName.Text
                    thisCard.BillingAddress = txtNewCCAddress.Text
                    thisCard.BillingCity = txtNewCCCity.Text
                    thisCard.BillingState = txtNewCCState.Text
                    thisCard.BillingZip = txtNewCCZip.Text
                    ' A non-empty ActualCCNumber is used in place of the text box. Dashes are
                    ' stripped before CLng, so "4111-1111-1111-1111" becomes 4111111111111111,
                    ' which fits in a Long. Non-numeric text makes CLng throw, and the Catch then
                    ' logs it.
                    If ActualCCNumber <> "" Then
                        thisCard.CardNumber = CLng(ActualCCNumber.Replace("-", ""))
                    Else
                        thisCard.CardNumber = CLng(txtNewCCNumber.Text.Replace("-", ""))
                    End If
                    ' The expiry date and CVV are passed exactly as typed; no format check happens
                    ' here.
                    thisCard.CardExpDate = txtNewCCExpireDate.Text
                    thisCard.CardCVVCode = txtNewCCCode.Text
                    thisCard.EmailAddress = txtEmailTo.Text

                    payMethod = PaymentMethods.CreditCard
                Else
                    'BANK CHECK
                    thisCheck.CheckingAccountName = txtBankCheckName.Text
                    thisCheck.RoutingNumber = txtBankRoutingNo.Text
                    thisCheck.AccountNumber = txtBankAccountNo.Text

                    ' The address fields, check number and reference are sent empty. The check is
                    ' always described as a company checking account with CCD entry class and
                    ' AuthType 0.
                    thisCheck.BillingAddress = String.Empty
                    thisCheck.BillingCity = String.Empty
                    thisCheck.BillingState = String.Empty
                    thisCheck.BillingZip = String.Empty
                    thisCheck.CheckNumber = String.Empty
                    thisCheck.CheckType = CheckTypes.CompanyCheck
                    thisCheck.AccountType = AccountTypes.Checking
                    thisCheck.AuthType = 0
                    thisCheck.EntryClass = EntryClasses.CCD
                    ' The already rounded Single passes through Unformat again and is then widened
                    ' to Double for the check charge.
                    thisCheck.ChargeAmount = CDbl(Unformat(dPayAmount))
                    thisCheck.ReferenceNo = String.Empty
                    thisCheck.EmailAddress = txtEmailTo.Text

                    payMethod = PaymentMethods.Check
                End If

                ' iSecurity is used only in the approved branches, to encrypt the registration
                ' code and expiry values before they are stored.
                Dim iSecurity As New NortaViaHelper
                Dim thisProcess As New TCInHouse.Process

                ' The service endpoint comes from the RenewURL value under the product's
                ' Configuration key in LocalMachine. In VB a Nothing string compares equal to "",
                ' so both a missing and an empty value fall back to the built-in address.
                Dim processURL As String = CType(GetRegistryValue(Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Configuration", "RenewURL"), String)
                If processURL = "" Then
                    thisProcess.Url = "https://secure.payments.example/process.asmx"
                Else
                    thisProcess.Url = processURL
                End If

                ' If the combo text matches no case below, payType stays RentalPayment and
                ' ptDescription stays empty.
                Dim payType As PaymentTypes
                payType = PaymentTypes.RentalPayment
                Dim ptDescription As String = String.Empty

                ' Each fixed item maps to its enum value and uses its own text as the description;
                ' only "Other" takes the description from txtType.
                Select Case cboPaymentFor.Text
                    Case "Rental Payment"
                        payType = PaymentTypes.RentalPayment
                        ptDescription = "Rental Payment"
                    Case "Lease Payment"
                        payType = PaymentTypes.LeasePayment
                        ptDescription = "Lease Payment"
                    Case "MelvaLor AVX Purchase"
                        payType = PaymentTypes.MelvaLorAVXPurchase
                        ptDescription = "MelvaLor AVX Purchase"
                    Case "MelvaLor Lite Purchase"
                        payType = PaymentTypes.MelvaLorLitePurchase
                        ptDescription = "MelvaLor Lite Purchase"
                    Case "New MelvaLor AVX Rental"
                        payType = PaymentTypes.NewMelvaLorRental
                        ptDescription = "New MelvaLor AVX Rental"
                    Case "New MelvaLor AVX Lease"
                        payType = PaymentTypes.NewMelvaLorAVXLease
                        ptDescription = "New MelvaLor AVX Lease"
                    Case "New MelvaLor LITE Lease"
                        payType = PaymentTypes.NewMelvaLorLITELease
                        ptDescription = "New MelvaLor LITE Lease"
                    Case "New CheckGuard Service"
                        payType = PaymentTypes.NewCheckGuardService
                        ptDescription = "New CheckGuard Service"
                    Case "CheckGuard Service Renewal"
                        payType = PaymentTypes.CheckGuardServiceRenewal
                        ptDescription = "CheckGuard Service Renewal"
                    Case "CheckGuard Retention"
                        payType = PaymentTypes.CheckGuardRetention
                        ptDescription = "CheckGuard Retention"
                    Case "Annual Maintenance"
                        payType = PaymentTypes.AnnualMaintenance
                        ptDescription = "Annual Maintenance"
                    Case "Other"
                        payType = PaymentTypes.Other
                        ptDescription = txtType.Text
                End Select

                ' The Single amount is widened to Double. txtType.Text is sent for every payment
                ' type, alongside the ptDescription chosen above.
                mResult = thisProcess.ProcessPayment(payMethod, GetCyviNiaCustomerAccount(), thisAccount, thisCard, thisCheck, payType, CType(dPayAmount, Double), txtType.Text, ptDescription)

                If mResult.Overview_TransactionStatus = "A" Then
                    ' The saved card and bank details are stored or cleared on every approval,
                    ' whatever method was used to pay.
                    If chkSaveCreditCard.Checked = True Then
                        Call SaveCreditCardInfo()
                    Else
                        Call ClearCreditCardInfo()
                    End If

                    If chkSaveBankInfo.Checked = True Then
                        Call SaveBankInfo()
                    Else
                        Call ClearBankInfo()
                    End If

                    Select Case cboPaymentFor.Text
                        Case "New MelvaLor AVX Lease"
                            bSuccess = True

                            'Update MelvaLor Renewal Table
                            Dim payDate As Date = thisProcess.GetNextRentalPayDate(thisAccount)
                            ' The message below reads ExpireDate after UpdateRentalLicense has run
                            ' with the service's next pay date, so these two calls must stay
                            ' before the MessageBox.
                            UpdateRentalLicense(payDate)

                            'Update MelvaLor Version
                            StoreLocation.MelvaLorVersion = 0 'AVX
                            ' Persists the version change before SetScreenSecurity runs, so the
                            ' screen security is applied after the store record is saved.
                            StoreLocation.Update()

                            frmFastCash.SetScreenSecurity()

                            'Display Message
                            MessageBox.Show("MelvaLor AVX Leased Successfully!" & vbNewLine & "Your next rewal date is scheduled for " & ExpireDate & vbNewLine + vbNewLine + "From now on, use the Lease Payment option from the drop-down to make payments on your account.", "MelvaLor AVX Lease Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Same steps as the AVX lease, except the stored version is 1.
                        Case "New MelvaLor LITE Lease"
                            bSuccess = True

                            'Update MelvaLor Renewal Table
                            Dim payDate As Date = thisProcess.GetNextRentalPayDate(thisAccount)
                            UpdateRentalLicense(payDate)

                            'Update MelvaLor Version
                            StoreLocation.MelvaLorVersion = 1 'LITE
                            StoreLocation.Update()

                            frmFastCash.SetScreenSecurity()

                            'Display Message
                            MessageBox.Show("MelvaLor LITE Leased Successfully!" & vbNewLine & "Your next rewal date is scheduled for " & ExpireDate & vbNewLine + vbNewLine + "From now on, use the Lease Payment option from the drop-down to make payments on your account.", "MelvaLor LITE Lease Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' A new rental stores version 0, the same value as the AVX lease.
                        Case "New MelvaLor AVX Rental"
                            bSuccess = True

                            'Update MelvaLor Renewal Table
                            Dim payDate As Date = thisProcess.GetNextRentalPayDate(thisAccount)
                            UpdateRentalLicense(payDate)

                            'Update MelvaLor Version
                            StoreLocation.MelvaLorVersion = 0 'AVX
                            StoreLocation.Update()

                            frmFastCash.SetScreenSecurity()

                            'Display Message
                            MessageBox.Show("MelvaLor AVX Rented Successfully!" & vbNewLine & "Your next rewal date is scheduled for " & ExpireDate & vbNewLine + vbNewLine + "From now on, use the Rent Payment option from the drop-down to make payments on your account.", "MelvaLor Rental Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' A plain renewal moves the license date forward but changes no version
                        ' and leaves bSuccess False.
                        Case "Rental Payment"
                            'Update MelvaLor Renewal Table
                            Dim payDate As Date = thisProcess.GetNextRentalPayDate(thisAccount)
                            UpdateRentalLicense(payDate)

                            frmFastCash.SetScreenSecurity()

                            'Display Message
                            MessageBox.Show("MelvaLor Renewal Successful!" & vbNewLine & "Your next rewal date is scheduled for " & ExpireDate, "MelvaLor Renewal Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case "Lease Payment"
                            ' The service decides whether this payment finished the lease; only a
                            ' paid-off lease converts to a permanent registration.
                            If thisProcess.IsLeasePaidOff(thisAccount) = True Then
                                bSuccess = True
                                'Get expire date
                                Dim expDate As Date = DateAdd(DateInterval.Year, 100, Today)

                                'Update Registration
                                StoreLocation.RegistrationCode = iSecurity.Encrypt3DES(thisProcess.GetMelvaLorSerialNumber(thisAccount))

                                ' Stores 0 for AVX and 1 for LITE; any other lease type the
                                ' service returns also falls back to 1.
                                Select Case thisProcess.GetLeaseType(thisAccount)
                                    Case TCInHouse.MelvaLorVersions.AVX
                                        StoreLocation.MelvaLorVersion = 0
                                    Case TCInHouse.MelvaLorVersions.LITE
                                        StoreLocation.MelvaLorVersion = 1
                                    Case Else
                                        StoreLocation.MelvaLorVersion = 1
                                End Select

                                ' CType of a Date to String formats it with the current culture
                                ' before encryption, so reading it back depends on the same
                                ' culture.
                                StoreLocation.AddParams = iSecurity.Encrypt3DES(CType(expDate, String))
                                StoreLocation.Update()

                                ' Writes today's date code to the value named "5" under the
                                ' Registration key, the same write the purchase branches make.
                                Call WriteRegistryValue(Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Registration", "5", GenerateDateCode(Today))
                                Call SaveConfig("ExpireDate", iSecurity.Encrypt3DES(CType(expDate, String)))

                                'Display Message
                                MessageBox.Show("You have paid off your MelvaLor AVX lease and will now be permanently registered!", "MelvaLor AVX Lease Terminated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                'Update MelvaLor Renewal Table
                                Dim payDate As Date = thisProcess.GetNextRentalPayDate(thisAccount)
                                ' An unfinished lease is handled like a rental renewal, using the
                                ' next pay date from the service.
                                UpdateRentalLicense(payDate)

                                'Display Message
                                MessageBox.Show("MelvaLor Renewal Successful!" & vbNewLine & "Your next rewal date is scheduled for " & ExpireDate, "MelvaLor Renewal Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                            ' Runs after both the payoff path and the installment path.
                            frmFastCash.SetScreenSecurity()
                        ' A purchase takes the serial number and expiration from the payment
                        ' result itself. AddParams stores the service's expiration, while
                        ' ExpireDate and the config get 100 years from today.
                        Case "MelvaLor AVX Purchase"
                            bSuccess = True
                            'Update Registration
                            StoreLocation.RegistrationCode = iSecurity.Encrypt3DES(mResult.ExtraData_SerialNumber)
                            StoreLocation.MelvaLorVersion = 0 'AVX
                            StoreLocation.AddParams = iSecurity.Encrypt3DES(CType(mResult.ExtraData_ExpirationDate, String))
                            StoreLocation.Update()

                            Call WriteRegistryValue(Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Registration", "5", GenerateDateCode(Today))
                            ExpireDate = CType(DateAdd(DateInterval.Year, 100, Today), String)
                            SaveConfig("ExpireDate", iSecurity.Encrypt3DES(ExpireDate))

                            'Display Message
                            MessageBox.Show("You have successfully registered your copy of MelvaLor AVX!", "MelvaLor AVX Registration Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Same as the AVX purchase with version 1, but the date code is also kept
                        ' in LastRegisteredDate before it is written to the registry.
                        Case "MelvaLor Lite Purchase"
                            bSuccess = True

                            'Update Registration
                            StoreLocation.RegistrationCode = iSecurity.Encrypt3DES(mResult.ExtraData_SerialNumber)
                            StoreLocation.MelvaLorVersion = 1 'LITE
                            StoreLocation.AddParams = iSecurity.Encrypt3DES(CType(mResult.ExtraData_ExpirationDate, String))
                            StoreLocation.Update()

                            LastRegisteredDate = GenerateDateCode(Today)
                            Call WriteRegistryValue(Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Registration", "5", LastRegisteredDate)
                            ExpireDate = CType(DateAdd(DateInterval.Year, 100, Today), String)
                            SaveConfig("ExpireDate", iSecurity.Encrypt3DES(ExpireDate))

                            'Display Message
                            MessageBox.Show("You have successfully registered your copy of MelvaLor Lite!", "MelvaLor Lite Registration Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The service returns new CheckGuard credentials in ExtraData_1 and
                        ' ExtraData_2, which are stored on StoreLocation. The message then makes
                        ' two more service calls for the balance and the expiry date.
                        Case "New CheckGuard Service"
                            Dim strUsername As String = mResult.ExtraData_1
                            Dim strPassword As String = mResult.ExtraData_2

                            'Set UseCheckGuard flag
                            StoreLocation.UseCheckGuard = True
                            StoreLocation.ServiceUserName = strUsername
                            StoreLocation.ServicePassword = strPassword
                            StoreLocation.Update()

                            'Display Message
                            MessageBox.Show("Your CheckGuard Account has been successfully created!" & vbNewLine & _
                            "Your current retention balance is " & CType(thisProcess.GetCheckGuardRetentionBalance(thisAccount), Double).ToString("C2") & vbNewLine & _
                            "Your next rewal date is scheduled for " & thisProcess.GetCheckGuardExpirationDate(thisAccount), "CheckGuard Account Created Successfully", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The renewal, retention and maintenance cases change no local state; they
                        ' only display figures fetched again from the service.
                        Case "CheckGuard Service Renewal"
                            'Display Message
                            MessageBox.Show("CheckGuard Renewal Successful!" & vbNewLine & "Your next rewal date is scheduled for " & thisProcess.GetCheckGuardExpirationDate(thisAccount), "CheckGuard Renewal Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case "CheckGuard Retention"
                            'Display Message
                            MessageBox.Show("Retention Amount Added!" & vbNewLine & "Your current retention balance is now " & CType(thisProcess.GetCheckGuardRetentionBalance(thisAccount), Double).ToString("C2"), "Retention Amount Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Case "Annual Maintenance"
                            'Display Message
                            MessageBox.Show("Annual Maintenance Renewal Successful!" & vbNewLine & "Your next rewal date is scheduled for " & thisProcess.GetMaintenanceExpirationDate(thisAccount), "Annual Maintenance Renewal Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' "Other" gives the user the authorization code to quote, since nothing is
                        ' applied locally.
                        Case "Other"
                            'Display Message
                            MessageBox.Show("Payment Posted Successfully!" & vbNewLine & "Please contact CyviNia with your authorization code: " & mResult.Overview_AuthCode, "Other Purchase", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select

                    'Print a receipt
                    mbrAffirm = MessageBox.Show("Would you like to print a receipt for this transaction?", "Print Recceipt", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    ' The receipt is offered for every approved payment type.
                    If mbrAffirm = MsgBoxResult.Yes Then
                        ' Dim (9) creates ten elements, indexes 0 to 9. The keys and values are
                        ' parallel arrays that PrintTCReceipt pairs by index, so both must keep
                        ' the same order and length.
                        Dim strKeys(9), strValues(9) As String

                        strKeys(0) = "ReceiptFor"
                        strKeys(1) = "PaidVia"
                        strKeys(2) = "AuthNo"
                        strKeys(3) = "Payment"
                        strKeys(4) = "Balance"
                        strKeys(5) = "Description"
                        strKeys(6) = "ReceiptDate"
                        strKeys(7) = "Notes"
                        strKeys(8) = "OrderID"
                        strKeys(9) = "InvoiceNo"

                        strValues(0) = cboPaymentFor.Text
                        strValues(1) = cboPayVia.Text
                        ' IIf evaluates both branches before choosing, then substitutes "N/A" when
                        ' the result field is Nothing.
                        strValues(2) = IIf(IsNothing(mResult.Overview_AuthCode), "N/A", mResult.Overview_AuthCode)
                        strValues(3) = IIf(IsNothing(mResult.CurrentTotals_Total), "N/A", mResult.CurrentTotals_Total)

                        ' A remaining balance is fetched only for the three lease types;
                        ' everything else prints zero in currency format, such as "$0.00" under a
                        ' US culture.
                        Select Case cboPaymentFor.Text
                            Case "Lease Payment", "New MelvaLor AVX Lease", "New MelvaLor LITE Lease"
                                strValues(4) = Math.Round(thisProcess.GetBalanceRemaining(thisAccount), 2).ToString("C2")
                            Case Else
                                strValues(4) = 0.ToString("C2")
                        End Select

                        strValues(5) = ptDescription
                        ' Assigning a Date to a String element converts it using the current
                        ' culture's short date format.
                        strValues(6) = Today
                        strValues(7) = "Thank you for purchasing from CyviNia!"
                        strValues(8) = IIf(IsNothing(mResult.Overview_OrderID), "N/A", mResult.Overview_OrderID)
                        strValues(9) = mResult.ExtraData_InvoiceNo.ToString

                        'Print our receipt
                        PrintTCReceipt(strKeys, strValues)
                    End If

                    Me.Cursor = Cursors.Default

                    ' Setting DialogResult closes the form when it was shown modally and returns
                    ' Yes to the caller. Otherwise the form refreshes itself and restarts only
                    ' after the bSuccess cases.
                    If CloseAfterPayment Then
                        Me.DialogResult = DialogResult.Yes
                    Else
                        Call RefreshDetails(True)

                        If bSuccess = True Then
                            Restart(True)
                        End If
                    End If
                Else
                    ' This branch handles every non-approved status, for checks as well as cards;
                    ' the service's return message is logged and then shown to the user.
                    LogBadCreditCard(mResult.CardProcResp_CcReturnMsg)

                    MessageBox.Show("The card did not process properly." + vbNewLine + "The error returned was: " & mResult.CardProcResp_CcReturnMsg & vbNewLine + vbNewLine + "Please verify the information and try again.", "Error Processing Card", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            ' The server error text is shown when present. Because Nothing compares equal to "" in
            ' VB, a result without that text goes to LogError.
            If mResult.ExtraData_ServerError <> "" Then
                MessageBox.Show(mResult.ExtraData_ServerError)
            Else
                LogError(ex)
            End If
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows exactly one of the three input groups for each known payment method; any other text
    ''' leaves the current visibility unchanged.
    ''' </summary>
    Private Sub cboPayVia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPayVia.SelectedIndexChanged
        Try
            Select Case cboPayVia.Text
                Case "Credit Card"
                    grpECheck.Visible = False
                    grpCheck.Visible = False
                    grpCreditCard.Visible = True
                Case "Electronic Check"
                    grpECheck.Visible = True
                    grpCheck.Visible = False
                    grpCreditCard.Visible = False
                Case "Mail Check"
                    grpECheck.Visible = False
                    grpCheck.Visible = True
                    grpCreditCard.Visible = False
            End Select
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region
End Class
