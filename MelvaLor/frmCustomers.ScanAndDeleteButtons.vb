' Handles this partial customer form's buttons and menus for fingerprint enrollment, switching
' between the individual and company layouts, deleting bank and company links, getting an ID
' image, viewing it, opening the SAR form, and reading ID data from a card stripe or barcode. The
' state these handlers share lives on the form: Customer, Company, AddImage1, bInternal, Timer1
' and txtCustMI. A card or barcode read that is not handled by a CheckReader device works in
' stages. btnScanMAG_Click clears txtCustMI and starts Timer1. The reader's text then lands in
' txtCustMI, where txtCustMI_TextChanged parses it once it looks complete. SetMagInfo then fills
' the form or loads a matching customer, and lnkCancel_LinkClicked ends the capture.
Imports System.Xml.Serialization
Imports ZaldaLia
Imports MelvaLor.ActiveDevices
Imports MelvaLor.HelperFunctions
Imports System.Data.Odbc
Imports MelvaLor.Validation
Imports System.Math
Imports TCReader

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

#Region " Properties Declaration "

    'Add the flags to control when it displayed the mag or not


    Private Sub btnFingerprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFingerprint.Click, mnuScanFingerprint.Click
        Try



            Dim iResults As Integer


            ' Enrollment is keyed by Customer.UID, so an unsaved customer must be saved first.
            ' Answering No, or failing Validation, leaves without enrolling. After SaveChanges the
            ' code goes on to read Customer.UID.
            If IsNothing(Customer) Then
                iResults = MsgBox("This customer must be saved before adding a fingerprint" _
                                        & ControlChars.NewLine & "Would you like to save this customer now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                                        "Save Customer?")

                If iResults = MsgBoxResult.No Then
                    Exit Sub
                Else
                    If Validation() Then
                        SaveChanges(sender, e)
                    Else
                        Exit Sub
                    End If
                End If
            End If


            ' M2SYS does nothing; only DigitalPersona enrolls a fingerprint.
            If My.Settings.BioProvider = BioProvider.M2SYS Then
                ' This is not supported UNDER DEVELOPMENT
            ElseIf My.Settings.BioProvider = BioProvider.DigitalPersona Then


                Me.Cursor = Cursors.AppStarting
                ' A new TCFingerprint is built on each click from the form's DataObject and the
                ' form itself, then asked to enroll the current customer's UID.
                TCFingerprint = New TCFingerprint.TCFingerprint(DataObject, Me)
                TCFingerprint.Enroll(Customer.UID)
                Me.Cursor = Cursors.Default

            Else
                ' Any BioProvider setting other than the two checked above reaches this message.
                MessageBox.Show("You have not selected a fingerprint provider." _
                                                & ControlChars.NewLine & "Please select your fingerprint provider under setup.", "No Provider Selected", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch exp As Exception
            LogError(exp)
        End Try

    End Sub

    Private Sub optIndividual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optIndividual.CheckedChanged

        ' CheckedChanged fires when this option is cleared as well as when it is checked, and the
        ' handler does not look at Checked, so SetupScreen runs for this layout in both cases.
        SetupScreen(ScreenType.stIndividual)
    End Sub

    Private Sub optCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCompany.CheckedChanged
        SetupScreen(ScreenType.stCompany)
    End Sub

    Private Sub btnDelBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelBank.Click
        Try


            Dim iResults As DialogResult
            Dim TempBank As CustomerBanks
            Dim iTemp As Integer
            Dim CustBanks() As CustomerBanks

            ' Nothing is deleted unless a bank row is selected.
            If IsNothing(CustBank) = True Then
                Exit Sub
            End If

            iResults = MessageBox.Show("Are you sure you want to delete this bank?", "Delete Bank?", _
                                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If iResults = Windows.Forms.DialogResult.Yes Then
                ' TempBank is only a search template. The bank, customer, company and the account
                ' number in the text box narrow Find to matching link records, and each record
                ' found is deleted. An empty result gives a loop of 0 To -1, which does not run.
                TempBank = New ZaldaLia.CustomerBanks(DataObject)
                TempBank.BankID = Bank.UID
                TempBank.CustomerID = Customer.UID
                TempBank.CompanyID = Company.UID
                TempBank.AccountNumber = txtCompanyAccountNo.Text
                CustBanks = TempBank.Find()
                For iTemp = 0 To CustBanks.Length - 1
                    CustBanks(iTemp).Delete()
                Next
                ' The bank fields are cleared and the screen is rebuilt from the customer, so the
                ' lists show what remains after the delete.
                ClearBankInfo()
                SetCustomer(Customer)
            End If


        Catch exp As Exception
            LogError(exp)
        End Try
    End Sub

    Private Sub btnDelCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelCompany.Click
        Try


            Dim iResults As DialogResult
            Dim TempBank As CustomerBanks
            Dim iTemp As Integer
            Dim CustBanks() As CustomerBanks

            If IsNothing(Company) = True Then
                Exit Sub
            End If

            iResults = MessageBox.Show("Are you sure you want to delete this company?" & ControlChars.NewLine & "Doing so will also delete any banks associated with this company", _
                                                            "Delete Company?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If iResults = Windows.Forms.DialogResult.Yes Then
                ' This template leaves BankID and AccountNumber unset, so Find matches every bank
                ' link of this customer under this company. All of them are removed before the
                ' company itself, as the prompt warns.
                TempBank = New ZaldaLia.CustomerBanks(DataObject)
                TempBank.CustomerID = Customer.UID
                TempBank.CompanyID = Company.UID
                CustBanks = TempBank.Find()
                For iTemp = 0 To CustBanks.Length - 1
                    CustBanks(iTemp).Delete()
                Next
                Company.Delete(Company)
                ClearCompanyInfo()
                SetCustomer(Customer)
            End If


        Catch exp As Exception
            LogError(exp)
        End Try
    End Sub

    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click, mnuScanID.Click
        Try


            Dim check As ZaldaLia.CheckReader
            Dim sCaps As String

            ' Scanner names containing either of the first two markers, or a serial port setting
            ' containing the third, go through CheckReader. The value "None" opens frmPicture
            ' instead. Any other name is handed to ScanExternalImage.
            If My.Settings.Scanner.Contains("STX") Or _
                My.Settings.Scanner.Contains("ImageSafe") Or _
                My.Settings.RS232Port.Contains("MDX") Then

                check = New ZaldaLia.CheckReader
                'Try to find out if the scanner supports color scanning
                check.ReadType = CheckReader.ReadTypes.Scan

                check.DeviceName = My.Settings.Scanner
                check.ColorOption = My.Settings.ImageColorOptions

                ' If color is requested but the device reports "NONE" for the Color capability,
                ' the read falls back to black and white.
                sCaps = check.GetDeviceCapabilities("Color")
                If check.ColorOption = CheckReader.ColorOptions.clrColor And sCaps = "NONE" Then
                    check.ColorOption = CheckReader.ColorOptions.clrBW
                End If
                ' ProcessDocument returns the reader whose Result and MICRData are checked, and
                ' only an Accepted read stores the image.
                check = check.ProcessDocument
                If check.Result = CheckReader.Results.Accepted Then AddImage1 = check.MICRData.ImageS1

            ElseIf My.Settings.Scanner = "None" Then
                Dim picSelect As New frmPicture()
                ' If ShowPictureDialog does not return True, the handler leaves before showing the
                ' form and no error message appears.
                If Not (picSelect.ShowPictureDialog() = True) Then Exit Sub
                picSelect.ShowDialog(Me)
                If picSelect.DialogResult = Windows.Forms.DialogResult.OK Then AddImage1 = picSelect.picPicture.Image
            Else
                ' The Scanner setting and the ShowOtherScannerUI option decide which external
                ' device is driven and whether its own interface is shown.
                AddImage1 = ScanExternalImage(Me, My.Settings.Scanner, My.Settings.ShowOtherScannerUI, 100, TelvoMex.TelvoMexHelper.PixelTypes.Color)


            End If

            ' AddImage1 keeps its value between calls, so an image from an earlier scan still
            ' counts here when this scan stored nothing. An image enables the view and remove menu
            ' items and opens the viewer.
            If Not IsNothing(AddImage1) Then
                mnuShowExternalImage.Enabled = True
                mnuRemoveIDCard.Enabled = True
                mnuViewExternal_Click(sender, e)
            Else
                MessageBox.Show("Picture did not properly scan." _
                                                    & ControlChars.NewLine & "Please try again", "Scan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch exp As Exception
            LogError(exp)
        End Try
    End Sub


    Private Sub mnuViewExternal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowExternalImage.Click
        Try


            Dim check As New frmPicture
            ' The viewer form takes the image size and then grows by 100 pixels in height and 5 in
            ' width, while the picture box keeps the exact image size. For a 600x400 image the
            ' form becomes 605x500. The take-picture button is disabled and hidden because the
            ' form only displays.
            If Not IsNothing(AddImage1) Then
                check.picPicture.Image = AddImage1
                check.btnTakePicture.Enabled = False
                check.Size = AddImage1.Size()
                check.Height = check.Height + 100
                check.Width = check.Width + 5
                check.picPicture.Size = AddImage1.Size
                check.btnTakePicture.Visible = False
                check.ShowDialog(Me)
            Else
                MessageBox.Show("There is no image to display.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch exp As Exception
            LogError(exp)
        End Try

    End Sub

    Private Sub mnuSARReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSAR.Click
        Try
            Me.Cursor = Cursors.AppStarting
            ' The wait cursor is put back on every path: the early exit, the Catch, and the line
            ' after the dialog closes.
            If IsNothing(Customer) Then
                MessageBox.Show("You must have a customer selected before printing out a SAR report on them", "Select Customer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim frmActivity As New frmActivityReason


            frmActivity.Customer = Customer
            frmActivity.ShowDialog(Me)

        Catch exp As Exception
            Me.Cursor = Cursors.Default
            LogError(exp)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnScanMAG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanMAG.Click, mnuScanMAG.Click
        Try

            Dim Check As CheckReader
            Dim MagInfo As MagInfo

            ' This uses the same device test as the image scan, but on the MSRReader setting. A
            ' device read is parsed at once: a success goes to CatchMAGRead and returns, while a
            ' rejected read or a failed parse falls through to the error message.
            If My.Settings.MSRReader.Contains("STX") Or _
                    My.Settings.MSRReader.Contains("ImageSafe") Or _
                My.Settings.RS232Port.Contains("MDX") Then
                Check = New ZaldaLia.CheckReader()
                Check.ReadType = CheckReader.ReadTypes.MaGRead
                Check.DeviceName = My.Settings.MSRReader
                Check.ProcessDocument()
                If Check.Result = ZaldaLia.CheckReader.Results.Accepted Then
                    MagInfo = ParseMAGString(Check.MICRData.RawMICRData)
                    If MagInfo.ReadStatus = ReadStatus.Success Then
                        CatchMAGRead(MagInfo)
                        Exit Sub
                    End If
                End If
                MessageBox.Show(TranslateText("Unable to read input") & ControlChars.NewLine _
                                    & TranslateText("Please re-scan the document"), TranslateText("Input Read Failure") _
                                    , MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf InStr(My.Settings.MSRReader.ToUpper, "BARCODE") <> 0 Then
                'If custom work, prompt to scan barcode and catch string
                'If custom work, prompt to scan barcode and catch string
                txtCustMI.Focus()
                ' Barcode mode reads nothing here. The box is cleared with bInternal set so that
                ' clearing it is not parsed, the prompt text is set, and Timer1 starts. The data
                ' later arrives as text typed into txtCustMI.
                bInternal = True
                txtCustMI.ResetText()
                bInternal = False
                lblSwipeCard.Text = TranslateText("Scan the barcode now...")
                Timer1.Enabled = True
            Else
                'This is for swiping the mag
                txtCustMI.Focus()
                ' Swipe mode prepares capture the same way as barcode mode, differing only in the
                ' prompt text.
                bInternal = True
                txtCustMI.ResetText()
                bInternal = False
                lblSwipeCard.Text = TranslateText("Swipe your card now...")
                Timer1.Enabled = True

            End If

        Catch exp As Exception
            LogError(exp)
        End Try
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Each tick shows the prompt and the cancel link and gives the prompt a new color, so it
        ' flashes until lnkCancel_LinkClicked stops the timer.
        lblSwipeCard.Visible = True
        lnkCancel.Visible = True
        lblSwipeCard.ForeColor = RandomRGBColor()
    End Sub

    Private Sub lnkCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCancel.LinkClicked
        ' Ends a capture by turning off the timer, clearing the box without parsing, hiding the
        ' prompt and resetting it to the swipe text, and making Enter click btnOK again. This also
        ' runs after a successful read and whenever txtCustMI loses focus.
        Timer1.Enabled = False
        bInternal = True
        txtCustMI.ResetText()
        bInternal = False
        lblSwipeCard.Visible = False
        lblSwipeCard.ResetText()
        lnkCancel.Visible = False
        lblSwipeCard.Text = TranslateText("Swipe your card now...")

        Me.AcceptButton = btnOK
    End Sub

    Private Sub txtCustMI_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustMI.GotFocus
        ' While the input box has focus, no AcceptButton is set, so pressing Enter there does not
        ' click btnOK. lnkCancel_LinkClicked puts btnOK back.
        Me.AcceptButton = Nothing
    End Sub

    Private Sub txtCustMI_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustMI.LostFocus
        ' Leaving the box cancels the capture, so a read only completes while the box keeps focus.
        lnkCancel_LinkClicked(sender, Nothing)
    End Sub

    Private Sub txtCustMI_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCustMI.TextChanged
        'bInternal flag wont let it proceed on txtBox reset

        If bInternal = True Then
            Exit Sub
        End If
        Try

            ' TextChanged fires as each character arrives, so each branch waits for input that
            ' looks complete before parsing.
            lblSwipeCard.Text = TranslateText("Reading... Please wait...")
            Me.Cursor = Cursors.WaitCursor

            If My.Settings.MSRReader.ToUpper.Contains("BARCODE") Then
                Dim BarCodeInfo As BarCodeInfo
                ' Barcode text counts as complete once it holds two double line breaks, the second
                ' found by searching from one past the first. For "A\r\n\r\nB\r\n\r\n" the first
                ' is at index 1, the search resumes at index 2, and it finds the second at index
                ' 6.
                If txtCustMI.Text.Contains(vbCrLf & vbCrLf) _
                    AndAlso txtCustMI.Text.Substring(txtCustMI.Text.IndexOf(vbCrLf & vbCrLf) + 1).Contains(vbCrLf & vbCrLf) Then
                    BarCodeInfo = ParseBarCodeString(txtCustMI.Text)

                    If BarCodeInfo.ReadStatus = ReadStatus.Success Then
                        'do custom work with barcode mag object MagInfo
                        SetMagInfo(BarCodeInfo)
                        lnkCancel_LinkClicked(sender, Nothing)
                        Me.Cursor = Cursors.Default
                    Else
                        ' A bad parse clears the box under bInternal, so the next scan starts from
                        ' empty text while the capture stays active.
                        lblSwipeCard.Text = TranslateText("Bad Read... Try Again...")
                        bInternal = True
                        txtCustMI.ResetText()
                        bInternal = False
                        Me.Cursor = Cursors.Default
                    End If
                End If
            Else
                Dim MagInfo As MagInfo
                ' Card stripe text is parsed as soon as any line break appears.
                If txtCustMI.Text.Contains(vbCrLf) Then

                    MagInfo = ParseMAGString(txtCustMI.Text)

                    If MagInfo.ReadStatus = ReadStatus.Success Then
                        SetMagInfo(MagInfo)
                        lnkCancel_LinkClicked(sender, Nothing)

                    Else
                        lblSwipeCard.Text = TranslateText("Bad Read... Try Again...")
                        bInternal = True
                        txtCustMI.ResetText()
                        bInternal = False
                    End If
                End If
            End If
        Catch ex As Exception
            lblSwipeCard.Text = TranslateText("An Error Occured... Try Again...")
            LogError(ex)
        End Try
        ' The cursor is reset here after success, a bad read, or the Catch.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' MagInfo has no declared type, so it is Object and its members are bound late. Both MagInfo
    ''' and BarCodeInfo are passed in here, and each is used through ExpirationDate, IDNumber and
    ''' RawMAG.
    ''' </summary>
    Public Sub SetMagInfo(ByVal MagInfo)

        Try

            ' make sure lookup was successful
            If Not IsNothing(MagInfo) Then
                'If originally scanned pic empty, set readMAG flag true
                bMAGRead = True

                ' Expiration dates whose year is 9999 are skipped. A past date shows a warning
                ' only when WarnOnExpiredID is on. Either way, the month and year go to the
                ' officer field on the company layout and to the customer field on the individual
                ' layout.
                If Not IsNothing(MagInfo.ExpirationDate) Then
                    If IsDate(MagInfo.ExpirationDate) Then
                        If Not Year(MagInfo.ExpirationDate) = 9999 Then
                            Dim ExpDate As DateTime = MagInfo.ExpirationDate
                            If DateTime.Compare(ExpDate.ToString("MM/dd/yyyy"), GetToday) < 0 And SystemOptions.WarnOnExpiredID = True Then
                                MessageBox.Show("WARNING: " & ControlChars.NewLine & ControlChars.NewLine & "This identification card has expired", "Expired Card", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                If optCompany.Checked = True Then
                                    txtOfficerDLExpireDate.Text = CDate(MagInfo.ExpirationDate).ToString("MM/yyyy")
                                Else
                                    txtDLExpireDate.Text = CDate(MagInfo.ExpirationDate).ToString("MM/yyyy")
                                End If
                            Else
                                If optIndividual.Checked Then
                                    txtDLExpireDate.Text = CDate(MagInfo.ExpirationDate).ToString("MM/yyyy")
                                Else
                                    txtOfficerDLExpireDate.Text = CDate(MagInfo.ExpirationDate).ToString("MM/yyyy")
                                End If
                            End If
                        End If
                    End If
                    ' IDs of 6 or more characters after trimming are looked up, and the first
                    ' matching customer is loaded by UID instead of filling the form. Shorter IDs,
                    ' a Nothing result or an empty result go to PopulateMAG. For "12345 " the
                    ' trimmed length is 5, so no lookup is made.
                    If MagInfo.IDNumber.Trim.Length >= 6 Then
                        Dim Cust As Customer = New Customer(DataObject)

                        Cust.IDNumber = MagInfo.IDNumber
                        Dim Custs As Customer() = Cust.Find
                        If Not IsNothing(Custs) Then
                            If Custs.Length > 0 Then SetCustomer(Custs(0).UID) Else PopulateMAG(MagInfo)
                        Else
                            PopulateMAG(MagInfo)
                        End If
                    Else
                        PopulateMAG(MagInfo)
                    End If
                End If
            End If
        Catch ex As Exception
            ' When raw stripe data exists, it is logged through LogBadMAG before the error itself.
            If Not IsNothing(MagInfo.RawMAG) Then
                ' If there is no raw MAG, dont log.
                'Checking for the RawMAG is null or not
                LogBadMAG(MagInfo.RawMAG)
            End If
            LogError(ex)
        End Try
    End Sub

#End Region

End Class
