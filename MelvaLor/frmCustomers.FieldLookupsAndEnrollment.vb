' Fills the customer form's identity fields from a parsed card record, reads a check's MICR line
' from a scanner, and looks up existing customers as an ID number is typed. It also opens the
' wizard, history, picture and report dialogs, and stores a fingerprint once enrollment finishes.
' The shared flag bInternal lets code that fills fields itself stop the text-changed handlers from
' reacting. Catch blocks reset that flag so a failure does not leave the handlers muted.
' Enrollment results arrive through the fingerprint event and are passed to the UI thread with
' Invoke. Every result except "-3" then ends by stopping capture and releasing the fingerprint
' object.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.IO
Imports TCPrint.TCPrintHelper
Imports TCReader
Imports PeldaLin

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

#Region "Local Variables"

    ''' <summary>
    ''' Copies a late-bound identity record into either the individual fields or the company and
    ''' officer fields, depending on whether the individual option is checked. A Nothing record
    ''' leaves the form unchanged, and any failure is only logged.
    ''' </summary>
    Private Sub PopulateMAG(ByVal MagInfo)
        Try
            If Not IsNothing(MagInfo) Then

                Select Case optIndividual.Checked
                    Case True 'individual populate
                        txtCustFirst.Text = MagInfo.FirstName
                        txtCustLast.Text = MagInfo.LastName
                        txtCustAdd1.Text = MagInfo.Address
                        txtCustCity.Text = MagInfo.City
                        txtCustST.Text = MagInfo.State
                        txtCustZip.Text = MagInfo.ZipCode
                        ' The birth date is copied only when it parses as a date, so an empty or
                        ' malformed value leaves the picker's current date in place.
                        If IsDate(MagInfo.BirthDay) Then dtDOB.Text = MagInfo.BirthDay
                        txtIDNo.Text = MagInfo.IDNumber

                        ' Index 0 of the sex list stays free for no selection. Male maps to 1 and
                        ' female to 2, and any other value leaves the current selection untouched.
                        Select Case MagInfo.Sex
                            Case Sexes.Male : cboSex.SelectedIndex = 1
                            Case Sexes.Female : cboSex.SelectedIndex = 2
                        End Select

                        ' The ID type is set to the driver's license entry every time a record is
                        ' applied in this branch.
                        cboIDType.SelectedItem = "Drivers License"

                    Case Else
                        ' For a company, the first and last names joined by one space become the
                        ' company name. For example, "A" and "B" give "A B". The remaining values
                        ' go to the officer fields.
                        txtCompanyName.Text = MagInfo.FirstName & " " & MagInfo.LastName
                        txtCompanyAdd1.Text = MagInfo.Address
                        txtCompanyCity.Text = MagInfo.City
                        txtCompanyST.Text = MagInfo.State
                        txtCompanyZip.Text = MagInfo.ZipCode
                        If IsDate(MagInfo.BirthDay) Then dtOfficerDOB.Text = MagInfo.BirthDay
                        txtOfficerIDNo.Text = MagInfo.IDNumber

                        Select Case MagInfo.Sex
                            Case Sexes.Male : cboOfficerSex.SelectedIndex = 1
                            Case Sexes.Female : cboOfficerSex.SelectedIndex = 2
                        End Select

                        cboOfficerIDType.SelectedItem = "Drivers License"
                End Select

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Frame Events"


    ''' <summary>
    ''' Scans a check and, when the MICR line is read fully, hands the parsed result to
    ''' CatchCheckRead. Every other outcome ends in a message that asks for a rescan or explains why
    ''' nothing happened.
    ''' </summary>
    Private Sub btnScanCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanCheck.Click
        Dim ChkResult As ZaldaLia.CheckReader
        Dim MICRInfo As TCReader.CheckInfo

        Try

            ' The scan runs only when the configured scanner setting contains one of three device
            ' names. For any other setting, an information message is shown and no scan takes
            ' place.
            If _
            My.Settings.RS232Port.Contains("STX") _
            Or My.Settings.RS232Port.Contains("ImageSafe") _
            Or My.Settings.RS232Port.Contains("MDX") _
            Then

                ' IsScannerInitialized must be true before ProcessDocument is called; otherwise
                ' only an error message is shown.
                If Not IsScannerInitialized Then
                    MessageBox.Show(
                        "Your scanner has not been properly initialized." & vbNewLine & vbNewLine _
                        & "Please verify that you have selected the correct scanner in Tools | Setup" & vbNewLine _
                        & "and that the scanner is properly configured and plugged in.", "Scanner Initialization Failed",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)

                Else
                    ChkResult = ChkReader.ProcessDocument

                    ' Two checks guard the result: the device must report success, and the parsed
                    ' MICR string must have a Completed read status. A failure at either stage
                    ' shows the same rescan message.
                    If ChkResult.Result = ZaldaLia.CheckReader.Results.Successful Then
                        'set requested check from MICR image
                        MICRInfo = ParseMICRString(Me, ChkResult.MICRData.RawMICRData)

                        Select Case MICRInfo.ReadStatus
                            Case ReadStatus.Completed
                                CatchCheckRead(MICRInfo)
                            Case Else
                                MessageBox.Show("Unable to read input" & vbNewLine & _
                                "Please re-scan the document", "Input Read Failure", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End Select

                    Else
                        MessageBox.Show("Unable to read input" & vbNewLine & _
                                "Please re-scan the document", "Input Read Failure", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If

                End If

            Else
                MessageBox.Show("This feature is only necessary when using an Excella scanner", "Feature Disabled", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hides this form and opens the customer wizard modally, handing it the current customer,
    ''' bank, company and customer-bank objects. After a non-cancel result, the form takes back only
    ''' the customer, bank and company objects.
    ''' </summary>
    Private Sub btnWizard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnWizard.Click, mnuWizardMode.Click
        Try

            frmCustomerWizards = New frmCustomerWizard
            Me.Hide()
            frmCustomerWizards.Customer = Customer
            frmCustomerWizards.Bank = Bank
            frmCustomerWizards.Company = Company
            frmCustomerWizards.CustBank = CustBank
            ' ShowDialog blocks until the wizard closes, so the result check below sees the
            ' wizard's final state.
            frmCustomerWizards.ShowDialog(Me)

            If frmCustomerWizards.DialogResult <> DialogResult.Cancel Then
                ' The form is cleared first; then the wizard's objects are stored and pushed into
                ' the fields by the three Set calls.
                ClearAll()

                Customer = frmCustomerWizards.Customer
                Bank = frmCustomerWizards.Bank
                Company = frmCustomerWizards.Company

                SetCustomer(Customer)
                SetBank(Bank)
                SetCompany(Company)
            End If

            ' The form is shown again whether the wizard was cancelled or not.
            Me.Show()

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored fingerprint in the picture dialog with its capture button disabled and
    ''' hidden, sizing both the dialog and its picture box to the image's size. With no fingerprint,
    ''' an error message is shown instead.
    ''' </summary>
    Private Sub mnuShowFingerprint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowFingerprint.Click
        Try

            Dim picView As New frmPicture

            If Not IsNothing(Fingerprint) Then
                picView.picPicture.Image = Fingerprint
                picView.btnTakePicture.Enabled = False
                picView.Size = Fingerprint.Size
                picView.picPicture.Size = Fingerprint.Size
                picView.btnTakePicture.Visible = False

                picView.ShowDialog(Me)

            Else
                MessageBox.Show("There is no fingerprint to display.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the issued-by list from the typed state abbreviation. This happens only while no
    ''' entry past the first is selected and the combo text is empty, so an entry picked from the
    ''' list is not replaced.
    ''' </summary>
    Private Sub txtCustST_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustST.TextChanged
        Try

            Dim sState As String

            If Me.cboIssuedBy.SelectedIndex < 1 And cboIssuedBy.Text = "" Then
                Me.cboIssuedBy.Items.Clear()
                sState = GetStateNameFromAbbreviation(txtCustST.Text)
                ' A known abbreviation makes the first item "State of" plus its name; selecting it
                ' makes the combo text non-empty, which stops further rebuilds. An unknown one
                ' adds a blank first item, so the text stays empty and the next keystroke rebuilds
                ' the list again.
                If sState <> "" Then Me.cboIssuedBy.Items.Add("State of " & sState) Else Me.cboIssuedBy.Items.Add("")
                Me.cboIssuedBy.Items.Add("DMV")
                Me.cboIssuedBy.Items.Add("SSA")
                Me.cboIssuedBy.Items.Add("US Armed Forces")
                Me.cboIssuedBy.SelectedIndex = 0
            End If
        Catch ex As Exception
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same rebuild rule as the customer state handler, applied to the officer's
    ''' issued-by list and driven by the company state field.
    ''' </summary>
    Private Sub txtCompanyST_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyST.TextChanged
        Try
            Dim sState As String

            If Me.cboOfficerIDIssuedBy.SelectedIndex < 1 And cboOfficerIDIssuedBy.Text = "" Then
                Me.cboOfficerIDIssuedBy.Items.Clear()
                sState = GetStateNameFromAbbreviation(txtCompanyST.Text)
                If sState <> "" Then Me.cboOfficerIDIssuedBy.Items.Add("State of " & sState) Else Me.cboOfficerIDIssuedBy.Items.Add("")
                Me.cboOfficerIDIssuedBy.Items.Add("DMV")
                Me.cboOfficerIDIssuedBy.Items.Add("SSA")
                Me.cboOfficerIDIssuedBy.Items.Add("US Armed Forces")
                Me.cboOfficerIDIssuedBy.SelectedIndex = 0
            End If
        Catch ex As Exception
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    Private Sub txtCompanyAccountNo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCompanyAccountNo.TextChanged
    End Sub

    ''' <summary>
    ''' A manual edit of the routing number clears the bank details once a bank name is filled in,
    ''' so the shown bank is not left beside a different routing number. Changes made while
    ''' bInternal is set are ignored.
    ''' </summary>
    Private Sub txtBankRoutingNo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtBankRoutingNo.TextChanged
        If bInternal Then
            'do nothing
        Else
            If txtBankName.Text <> "" Then
                ClearBankInfo()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches for existing customers by ID number as it is typed. It loads the first match into
    ''' an empty form, or asks about a duplicate when a customer is already loaded.
    ''' </summary>
    Private Sub txtIDNo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtIDNo.TextChanged
        Try
            ' The search is skipped while bInternal is set, for blank text, and for fewer than six
            ' characters. For example, "12345" does nothing and "123456" triggers the first
            ' search.
            If bInternal = True Then Exit Sub
            If txtIDNo.Text.Trim = "" Then Exit Sub
            If txtIDNo.Text.Length < 6 Then Exit Sub

            Dim cust As New ZaldaLia.Customer(mdlMain.DataObject)
            Dim pCust() As ZaldaLia.Customer = Nothing
            Dim msg As MsgBoxResult

            cust.IDNumber = txtIDNo.Text
            ' Find searches by the ID number set on the probe object; only the first element of
            ' its result is used.
            pCust = cust.Find()

            If pCust.Length > 0 Then
                If IsNothing(Customer) Then
                    ' bInternal is raised around SetCustomer so the field changes it causes do not
                    ' start another lookup.
                    bInternal = True
                    SetCustomer(pCust(0))
                    bInternal = False
                Else
                    ' The default button is No, so pressing Enter clears the customer details
                    ' rather than keeping a duplicate ID.
                    msg = MessageBox.Show("A customer already exists with that ID " _
                        & "Number" & vbNewLine _
                        & "Are you sure you want to add this as a new customer?", "Duplicate ID Number", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                    If msg = MsgBoxResult.No Then
                        ClearCustomerInfo()
                    End If
                End If
            End If

        Catch ex As Exception
            bInternal = False
            LogError(ex)
        End Try

    End Sub

    Private Sub txtSSN_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSSN.TextChanged
        Try

        Catch ex As Exception
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Previews the customer list report for today's date range on the configured report printer,
    ''' logging in with the module's connection settings. Without a report printer, an error message
    ''' is shown.
    ''' </summary>
    Private Sub mnuPrintCustomerList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintCustomerList.Click
        Try

            If My.Settings.ReportPrinter <> "" Then
                Dim sKeys(1), vValues(1) As String
                Dim pLoginInfo As LoginInfo
                Dim rptsObj As TCPrint.TCPrintHelper
                Dim pPrinter As PrinterInfo
                Dim rpt As New TCPrint.TCPrintHelper

                ' The range runs from the start of today to 11:59:59 PM the same day. For example,
                ' if today's short date string is D, the values are "D" and "D 11:59:59 PM".
                sKeys(0) = "StartDate" : vValues(0) = GetToday.ToShortDateString
                sKeys(1) = "EndDate" : vValues(1) = GetToday.ToShortDateString & " 11:59:59 PM"

                With pLoginInfo
                    .ServerName = Server
                    .DatabaseName = Database
                    .UserName = UserName
                    .Password = Password
                    .DatabaseType = DatabaseVersion
                    .ServerPort = DatabasePort
                    .UseTrusted = UseTrusted
                    .UseDSN = UseDSN
                    .ConnectionString = ConnectionString
                End With

                rptsObj = New TCPrint.TCPrintHelper

                With pPrinter
                    .PrinterName = My.Settings.ReportPrinter
                End With

                With rpt
                    .Preview = True
                    .Copies = 1
                    .Layout = TCPrint.TCPrintHelper.PaperLayout.Landscape
                    .PrintDetails = False
                    .ReportLoginInfo = pLoginInfo
                    .ReportPath = System.IO.Path.Combine(ApplicationPath, "Reports\Customer List.rpt")
                    .Printer = pPrinter
                    .IgnoreDoNotPrint = True
                    .PrintReport(True, sKeys, vValues)
                End With

            Else
                MessageBox.Show("You have not specified a report printer." & vbNewLine & vbNewLine & _
                            "Please specify your report printer under Tools | Setup | Devices", "Invalid Printer Specified", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            bInternal = False
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Delegate Functions"

    ''' <summary>
    ''' Opens the history dialog for the current customer's UID with the dialog's own switch button
    ''' hidden. Nothing happens when no customer is loaded.
    ''' </summary>
    Private Sub btnSwitch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSwitch.Click, mnuViewHistory.Click
        Dim frmHistoryTx As frmHistory

        Try
            If Not IsNothing(Customer) Then
                frmHistoryTx = New frmHistory
                frmHistoryTx.GetHistoryByCustomer(Customer.UID)

                frmHistoryTx.btnSwitch.Visible = False

                frmHistoryTx.ShowDialog(Me)
            End If

        Catch ex As Exception
            bInternal = False
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Thumbprint Functions"

    Private Sub ResetFormCursor()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after enrollment and acts on the result code. "0" saves the captured
    ''' image to the customer, "-1" asks for a retry, "-2" means this customer already has a print,
    ''' and "-3" returns at once. Any other value is taken as the UID of a different customer whose
    ''' print matched.
    ''' </summary>
    Private Sub OnEnrollmentComplete(ByVal CompleteStatus As Global.TCFingerprint.TCFingerprint.eCompleteStatus, ByVal result As String)
        Try
            Select Case result
                Case "0" 'success!
                    'update customer 
                    Fingerprint = TCFingerprint.Picture
                    ' Setting 0 stores the image in the customer record. Any other setting writes
                    ' it to the file store and keeps only the path, unless the backup setting
                    ' excludes customer fingerprints; then the image still goes into the record.
                    If My.Settings.ImageStoringType = 0 Then
                        Customer.AdditionalImage2 = Fingerprint
                    Else
                        If Not CBool(My.Settings.BackupFSIncludeCustomerFingerprints) Then
                            Customer.AdditionalImage2 = Fingerprint
                        Else
                            Customer.AdditionalImage2Path = SaveImageToFileStore(ImageTypes.CustomerFingerprint, System.Drawing.Imaging.ImageFormat.Jpeg, Customer, Fingerprint, "")
                        End If
                    End If
                    ' Update saves whichever field was set above.
                    Customer.Update()

                    MessageBox.Show(TranslateText("Biometric Fingerprint sucessfully saved") & "!", TranslateText("Success!"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                Case "-1" 'Error occured, try again?
                    MessageBox.Show(TranslateText("Please re-try the fingerprint registration process"), TranslateText("Retry"), MessageBoxButtons.OK, MessageBoxIcon.Information)

                Case "-2" 'error fingerprint already exists?
                    Dim answer As MsgBoxResult
                    ' Only users with the fingerprint-removal role get a Yes/No choice. For
                    ' others, answer keeps its default value, which is not Yes, so the removal
                    ' block below is skipped.
                    If FCSecurity.CheckUserAccess(availableRoles.FingerPrintRemoval) Then
                        answer = MessageBox.Show(TranslateText("This customer already has a fingerprint on record.") & vbNewLine & TranslateText("Would you like to remove the existing fingerprint?"), TranslateText("Existing Fingerprint"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    Else
                        MessageBox.Show(TranslateText("This customer already has a fingerprint on record."), TranslateText("Existing Fingerprint"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    If answer = MsgBoxResult.Yes Then
                        ' Removal deletes this customer's enrolled print by UID and clears both
                        ' the stored image and its file path before asking for a new attempt.
                        TCFingerprint.Delete(Customer.UID)
                        Fingerprint = Nothing
                        Customer.AdditionalImage2 = Fingerprint
                        Customer.AdditionalImage2Path = ""
                        Customer.Update()
                        MessageBox.Show(TranslateText("Please re-try the fingerprint registration process"), TranslateText("Retry"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                Case "-3"
                    ' Returning here skips the StopCapture, Close and release steps at the end of
                    ' the method, so the fingerprint object is left as it is.
                    Return

                Case Else 'misrecognition of person with a different fingerprint
                    Dim answer As MsgBoxResult

                    If FCSecurity.CheckUserAccess(availableRoles.FingerPrintRemoval) Then
                        answer = MessageBox.Show(TranslateText("A DIFFERENT customer already exists that matches this fingerprint") & vbNewLine & TranslateText("Would you like to remove the existing fingerprint?"), TranslateText("Existing Fingerprint"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                    Else
                        MessageBox.Show(TranslateText("A DIFFERENT customer already exists that matches this fingerprint"), TranslateText("Existing Fingerprint"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    If answer = MsgBoxResult.Yes Then
                        ' The result string itself is passed to Delete, removing the other
                        ' customer's print. Only the current customer's stored image is cleared;
                        ' its path is left unchanged.
                        TCFingerprint.Delete(result)
                        Fingerprint = Nothing
                        Customer.AdditionalImage2 = Fingerprint
                        Customer.Update()
                        MessageBox.Show(TranslateText("Please re-try the fingerprint registration process"), TranslateText("Retry"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

            End Select

            ' The catch block repeats these stop, close and release steps, so an error while
            ' handling a result still ends capture.
            TCFingerprint.StopCapture()
            TCFingerprint.Close()
            TCFingerprint = Nothing

        Catch ex As Exception
            TCFingerprint.StopCapture()
            TCFingerprint.Close()
            TCFingerprint = Nothing
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Receives the enrollment event and forwards it to OnEnrollmentComplete through Invoke. Invoke
    ''' runs the delegate on the thread that owns this form and waits for it to finish, so the
    ''' message boxes and control updates happen on the UI thread.
    ''' </summary>
    Private Sub TCFingerprint_OnEnrollmentComplete(ByVal CompleteStatus As Global.TCFingerprint.TCFingerprint.eCompleteStatus, ByVal result As String) Handles TCFingerprint.OnEnrollmentComplete
        Try
            Dim d As New OnEnrollmentCompleteDelegate(AddressOf OnEnrollmentComplete)
            ' The array order must match the delegate's parameters: status first, then result.
            Dim args(1) As Object

            args(0) = CompleteStatus
            args(1) = result

            Me.Invoke(d, args)

        Catch ex As Exception
            TCFingerprint.StopCapture()
            TCFingerprint.Close()
            TCFingerprint = Nothing
            LogError(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Previews the customer report for the loaded customer only, showing the busy cursor while it
    ''' works. A missing printer or missing customer produces an error message instead.
    ''' </summary>
    Private Sub mnuPrintCustomerReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintCustomerReport.Click
        Try

            If My.Settings.ReportPrinter <> "" Then
                Me.Cursor = Cursors.AppStarting
                Dim sKeys(1), vValues(1) As String
                Dim pLoginInfo As LoginInfo
                Dim rptsObj As TCPrint.TCPrintHelper
                Dim pPrinter As PrinterInfo
                Dim rpt As TCPrint.TCPrintHelper

                If IsNothing(Customer) Then
                    MessageBox.Show("You must have a customer selected before printing out a SAR report on them", "Select Customer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                sKeys(0) = "StartDate" : vValues(0) = GetToday.ToShortDateString
                sKeys(1) = "EndDate" : vValues(1) = GetToday.ToShortDateString & " 11:59:59 PM"

                With pLoginInfo
                    .ServerName = Server
                    .DatabaseName = Database
                    .UserName = UserName
                    .Password = Password
                    .DatabaseType = DatabaseVersion
                    .ServerPort = DatabasePort
                    .UseTrusted = UseTrusted
                    .UseDSN = UseDSN
                    .ConnectionString = ConnectionString
                End With

                rptsObj = New TCPrint.TCPrintHelper

                With pPrinter
                    .PrinterName = My.Settings.ReportPrinter
                End With

                rpt = New TCPrint.TCPrintHelper

                With rpt
                    ' The selection formula keeps only rows whose CustomerID equals the loaded
                    ' customer's UID, compared as quoted text.
                    .SelectionFormula = "{Customers.CustomerID} = '" & Customer.UID & "'"
                    .Preview = True
                    .Copies = 1
                    .Layout = TCPrint.TCPrintHelper.PaperLayout.Landscape
                    .PrintDetails = False
                    .ReportLoginInfo = pLoginInfo
                    .ReportPath = System.IO.Path.Combine(ApplicationPath, "Reports\Customer Report.rpt")
                    .Printer = pPrinter
                    .IgnoreDoNotPrint = True
                    .PrintReport(True, sKeys, vValues)
                End With

            Else
                MessageBox.Show("You have not specified a report printer." & vbNewLine & vbNewLine & _
                                "Please specify your report printer under Tools | Setup | Devices", "Invalid Printer Specified", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LogError(ex)
        End Try
        ' The cursor is also reset in the early exit and the catch block, so every path that set
        ' the busy cursor returns to the default.
        Me.Cursor = Cursors.Default

    End Sub
End Class
