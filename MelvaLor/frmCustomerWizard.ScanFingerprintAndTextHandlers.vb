' Partial form class for a customer wizard. It reads card or barcode input typed into txtCustMI,
' scans checks through an attached MICR reader or an external image scanner, and handles
' fingerprint enrollment results. It also fills customer, company and bank fields from lookups
' when the user edits or leaves those fields. The shared bInternal flag is set around text changes
' made by code, so the TextChanged handlers skip their own logic and do not re-enter. Enrollment
' results are passed through Me.Invoke to OnEnrollmentComplete, which runs on the form's thread
' and writes the fingerprint to the customer record.
Partial Public Class frmCustomerWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The reader types its data into txtCustMI as keystrokes, so this runs on every character and
    ''' only parses once a complete record has arrived.
    ''' </summary>
    Private Sub txtCustMI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustMI.TextChanged
        ' bInternal is raised below while the text box is reset, so that reset does not start
        ' another parse.
        If bInternal Then Exit Sub

        Try
            lblSwipeCard.Text = TranslateText("Reading... Please wait...")
            Cursor = Cursors.WaitCursor

            ' The MSRReader setting is compared after ToUpper, so any casing of "barcode" selects
            ' the barcode parser; every other value uses the magnetic-stripe parser.
            If My.Settings.MSRReader.ToUpper.Contains("BARCODE") Then
                Dim bcinfo As TCReader.BarCodeInfo
                If txtCustMI.Text.Contains(vbCrLf & vbCrLf) Then
                    Dim sTemp As String
                    ' The substring starts one character past the first blank-line marker, so a
                    ' second marker must follow. For example, "A\r\n\r\nB\r\n\r\n" gives sTemp
                    ' "\n\r\nB\r\n\r\n", which contains the marker, so the record is parsed.
                    sTemp = txtCustMI.Text.Substring(txtCustMI.Text.IndexOf(vbCrLf & vbCrLf) + 1)

                    'Only process when the entire string is available
                    If sTemp.Contains(vbCrLf & vbCrLf) Then
                        ' The whole text box content is parsed here, not sTemp.
                        bcinfo = mdlMain.ParseBarCodeString(txtCustMI.Text)
                        If bcinfo.ReadStatus = TCReader.ReadStatus.Valid Then
                            SetMagInfo(bcinfo)
                            ' After a valid read, the cancel link's click handler is reused with
                            ' this sender and no event args.
                            lnkCancel_LinkClicked(sender, Nothing)
                            Cursor = Cursors.Default
                        Else
                            lblSwipeCard.Text = TranslateText("Bad Read... Try Again...")
                            ' bInternal brackets ResetText so the cleared text does not run this
                            ' handler again. The user can then swipe or scan again into an empty
                            ' box.
                            bInternal = True
                            txtCustMI.ResetText()
                            bInternal = False
                            Cursor = Cursors.Default
                        End If
                    End If
                End If
            Else
                Dim mInfo As TCReader.MagInfo

                ' A magnetic record counts as complete at its first CRLF; no second marker is
                ' needed, unlike the barcode path.
                If txtCustMI.Text.Contains(vbCrLf) Then
                    mInfo = mdlMain.ParseMAGString(txtCustMI.Text)
                    If mInfo.ReadStatus = TCReader.ReadStatus.Valid Then
                        SetMagInfo(mInfo)
                        lnkCancel_LinkClicked(sender, Nothing)
                    Else
                        lblSwipeCard.Text = TranslateText("Bad Read... Try Again...")
                        bInternal = True
                        txtCustMI.ResetText()
                        bInternal = False
                        Cursor = Cursors.Default
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any parse failure is logged and shown on the swipe label. The text box is not
            ' cleared in this path.
            lblSwipeCard.Text = TranslateText("An Error Occured... Try Again...")
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub btnScanCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanCheck.Click
        Try
            ' answer starts as None, so each exit path below depends only on what the dialogs
            ' return.
            Dim answer As MsgBoxResult = DialogResult.None
            Dim bcontinue As Boolean = False

            'If using an M8100, H5000 or MelvaLor type reader (with a scanner)
            If My.Settings.RS232Port.Contains("STX") Or My.Settings.RS232Port.Contains("ImageSafe") Or My.Settings.RS232Port.Contains("MDX") Then
                ' Stops before ProcessDocument when the scanner was not initialized, and tells the
                ' user where to reselect it.
                If mdlMain.IsScannerInitialized = False Then
                    MessageBox.Show("Your scanner has not been properly initialized." & vbCrLf & vbCrLf & _
                                    "Please verify that you have selected the correct scanner in Tools | Setup" & vbCrLf & _
                                    "and that the scanner is properly configured and plugged in.", _
                                    "Scanner Initialization Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                'Get the image, if they select to retry, we should send them back here
                'Otherwise, we shouldn't continue anyway
                Dim cr_results As ZaldaLia.CheckReader

                ' ProcessDocument returns the result status together with the raw MICR line and
                ' both check images.
                cr_results = mdlMain.ChkReader.ProcessDocument()


                If cr_results.Result = ZaldaLia.CheckReader.Results.Success Then
                    Dim chkinfo As TCReader.CheckInfo

                    'Now that we have all of the correctly read data, we need to parse
                    chkinfo = mdlMain.ParseMICRString(Me, cr_results.MICRData.RawMICRData)
                    ' Valid and Incomplete reads follow the same steps: store the images, show
                    ' them, and pass the data to CatchCheckRead only on Yes. Any other status does
                    ' nothing.
                    If chkinfo.ReadStatus = TCReader.ReadStatus.Valid Then
                        'Take the check images from the reader properly, not from the scanner
                        'as this is actually File images, not the MICR signature line!
                        picCheckImageS1 = cr_results.MICRData.ImageS1
                        picCheckImageS2 = cr_results.MICRData.ImageS2

                        'Place the images into the container
                        chkinfo.CheckImageS1 = picCheckImageS1
                        chkinfo.CheckImageS2 = picCheckImageS2

                        'Display check image for user with Yes/No answer options
                        answer = mdlMain.DisplayCheckImage(Me, picCheckImageS1, picCheckImageS2)
                        ' Yes accepts the read. No only asks the user to reinsert the check;
                        ' nothing is rescanned until the button is clicked again.
                        If answer = MsgBoxResult.Yes Then
                            CatchCheckRead(chkinfo)
                        ElseIf answer = MsgBoxResult.No Then
                            MessageBox.Show("Place the check in the check reader and press OK", "MelvaLor", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            Exit Sub
                        End If
                    ElseIf chkinfo.ReadStatus = TCReader.ReadStatus.Incomplete Then

                        'Take the check images from the reader properly, not from the scanner
                        'as this is actually File images, not the MICR signature line!
                        picCheckImageS1 = cr_results.MICRData.ImageS1
                        picCheckImageS2 = cr_results.MICRData.ImageS2

                        'Place the images into the container
                        chkinfo.CheckImageS1 = picCheckImageS1
                        chkinfo.CheckImageS2 = picCheckImageS2

                        'Display check image for user with Yes/No answer options
                        answer = mdlMain.DisplayCheckImage(Me, picCheckImageS1, picCheckImageS2)
                        If answer = MsgBoxResult.Yes Then
                            CatchCheckRead(chkinfo)
                        ElseIf answer = MsgBoxResult.No Then
                            MessageBox.Show("Place the check in the check reader and press OK", "MelvaLor", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                Else
                    ' When the reader reports failure, the user may still keep the images without
                    ' any MICR data.
                    answer = MessageBox.Show("NO MICR DATA WAS PRESENT ON THIS CHECK" & vbCrLf & _
                                  "Would you like to save the check images anyway?", _
                                  "Input Read Failure", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    'Let's give them the option to ignore the problem
                    If answer = MsgBoxResult.Yes Then
                        ' A new CheckInfo carries only the two images. Its ReadStatus is set to
                        ' Valid so it goes through the same CatchCheckRead path as a parsed check.
                        Dim chkinfo As New TCReader.CheckInfo

                        picCheckImageS1 = cr_results.MICRData.ImageS1
                        picCheckImageS2 = cr_results.MICRData.ImageS2
                        chkinfo.CheckImageS1 = picCheckImageS1
                        chkinfo.CheckImageS2 = picCheckImageS2
                        chkinfo.ReadStatus = TCReader.ReadStatus.Valid

                        answer = mdlMain.DisplayCheckImage(Me, picCheckImageS1, picCheckImageS2)
                        If answer = MsgBoxResult.Yes Then
                            CatchCheckRead(chkinfo)
                        ElseIf answer = MsgBoxResult.No Then
                            MessageBox.Show("Place the check in the check reader and press OK", "MelvaLor", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        MessageBox.Show("Please re-scan the document", "Input Read Failure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            Else
                'Then by default the scanner will be using the check scanner profile
                'and we no longer read the image from the MICR reader itself!
                Dim img As Image

                'Set to ViewonlyScan mode (Pixel type Gray = 1)
                Do
                    ' The scan is requested with the configured scanner, the UI-visibility
                    ' setting, the value 75 and the Gray pixel type.
                    img = mdlMain.ScanExternalImage(Me, My.Settings.CheckImageScanner, My.Settings.ShowCheckScannerUI, 75, TelvoMex.TelvoMexHelper.PixelTypes.Gray)
                    If Not IsNothing(img) Then
                        ' Only the first image field is filled here, with a compressed copy; the
                        ' second side is passed as Nothing to the preview.
                        picCheckImageS1 = mdlMain.CompressImage(img)
                        answer = mdlMain.DisplayCheckImage(Me, picCheckImageS1, Nothing)
                        If answer = MsgBoxResult.Yes Then
                            ' Yes or any answer other than No leaves the loop and keeps the image.
                            ' No shows the reinsert prompt and the loop scans again. The loop is
                            ' left only through its Exit Do branches.
                            Exit Do
                        ElseIf answer = MsgBoxResult.No Then
                            MessageBox.Show("Place the check in the check reader and hit OK", "MelvaLor", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            Exit Do
                        End If
                    Else
                        ' A scan that returns no image ends the loop after the error message, and
                        ' picCheckImageS1 is not changed.
                        MessageBox.Show("Image did not properly scan." & vbCrLf & _
                                        "Please try again", "Scan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Do
                    End If
                Loop Until answer = True Or bcontinue = True
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The result code "0" loads the registered image and marks the fingerprint as taken. "-1" and
    ''' every other code show the same duplicate prompt.
    ''' </summary>
    Public Sub RegisterM2SYSFingerprint(ByVal result As String)
        Try
            Dim answer As MsgBoxResult

            Select Case result
                Case "0"
                    Dim filepath As String
                    Dim bmp As Bitmap

                    filepath = System.IO.Path.GetTempFileName
                    ' The picture is loaded from the path returned by Path.GetTempFileName.
                    bmp = Image.FromFile(filepath)
                    picFingerprint.Image = bmp
                    ' bFingerPrint records that a fingerprint was captured for this wizard
                    ' session.
                    bFingerPrint = True
                    MessageBox.Show(TranslateText("Biometric Fingerprint sucessfully saved") & "!", TranslateText("Success!"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Case "-1"
                    answer = MessageBox.Show(TranslateText("A user already exists that matches this fingerprint") & vbCrLf & _
                                    TranslateText("Would you like to remove the existing fingerprint?"), _
                                    TranslateText("Existing Fingerprint"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    ' A Yes answer only clears the picture box; no stored record is changed here.
                    If answer = DialogResult.Yes Then
                        picFingerprint.Image = Nothing
                    End If
                    MessageBox.Show(TranslateText("Please re-try the fingerprint registration process"), TranslateText("Retry"), MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Case Else
                    answer = MessageBox.Show(TranslateText("A user already exists that matches this fingerprint") & vbCrLf & _
                                    TranslateText("Would you like to remove the existing fingerprint?"), _
                                    TranslateText("Existing Fingerprint"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If answer = DialogResult.Yes Then
                        picFingerprint.Image = Nothing
                    End If
                    MessageBox.Show(TranslateText("Please re-try the fingerprint registration process"), TranslateText("Retry"), MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            End Select
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

    End Sub

    Private Sub btnClearImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearImage.Click
        ' The preview window is closed before the picture is cleared, and ShowPreview then starts
        ' it again. bTookPicture is reset so the wizard treats the photo as not yet taken.
        ClosePreviewWindow()

        Me.picPicture.Image = Nothing
        bTookPicture = False
        ShowPreview()
    End Sub

    Private Sub btnClearCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCustomer.Click
        ClearCustomerInfo()
    End Sub

    Private Sub btnClearCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCompany.Click
        ClearCompanyInfo()
    End Sub

    Private Sub btnClearMaker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearMaker.Click
        ClearCheckMakerInfo()
    End Sub

    Private Sub btnClearBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearBank.Click
        ClearBankInfo()
    End Sub

    Private Sub txtCustST_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustST.TextChanged
        ' The issuer list is rebuilt only while nothing past the first item is selected (index -1
        ' or 0), so a chosen DMV, SSA or Armed Forces entry survives later state edits.
        If cboIssuedBy.SelectedIndex < 1 Then
            cboIssuedBy.Items.Clear()
            ' If the state lookup returns a name, the first item becomes "State of " plus that
            ' name. If it returns an empty string, the first item is blank.
            Select Case GetStateNameFromAbbreviation(txtCustST.Text)
                Case ""
                    cboIssuedBy.Items.Add("")
                Case Else
                    cboIssuedBy.Items.Add("State of " & GetStateNameFromAbbreviation(txtCustST.Text))
            End Select
            cboIssuedBy.Items.Add("DMV")
            cboIssuedBy.Items.Add("SSA")
            cboIssuedBy.Items.Add("US Armed Forces")
            ' Selecting index 0 keeps the list open to rebuilding on the next state change.
            cboIssuedBy.SelectedIndex = 0
        End If
    End Sub

    Private Sub txtCompanyST_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyST.TextChanged
        ' The officer ID issuer list is rebuilt only for company customers, under the same index
        ' rule as the customer list.
        If optCompany.Checked Then
            If cboOfficerIDIssuedBy.SelectedIndex < 1 Then
                cboOfficerIDIssuedBy.Items.Clear()
                Select Case GetStateNameFromAbbreviation(txtCompanyST.Text)
                    Case ""
                        cboOfficerIDIssuedBy.Items.Add("")
                    Case Else
                        cboOfficerIDIssuedBy.Items.Add("State of " & GetStateNameFromAbbreviation(txtCompanyST.Text))
                End Select
                cboOfficerIDIssuedBy.Items.Add("DMV")
                cboOfficerIDIssuedBy.Items.Add("SSA")
                cboOfficerIDIssuedBy.Items.Add("US Armed Forces")
                cboOfficerIDIssuedBy.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub frmCustomerWizard_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Move
    End Sub

    Private Sub frmCustomerWizard_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Using blackPen As New Pen(Color.Black, 1), grayPen As New Pen(Color.DimGray, 1)
            ' A black line and then a dim-gray line one pixel lower are drawn from PictureBox1's
            ' width to the form's width, at PictureBox1's height. Together they form a two-tone
            ' rule.
            e.Graphics.DrawLine(blackPen, PictureBox1.Width, PictureBox1.Height, Me.Width, PictureBox1.Height)
            e.Graphics.DrawLine(grayPen, PictureBox1.Width, PictureBox1.Height + 1, Me.Width, PictureBox1.Height + 1)
        End Using
    End Sub

    Private Sub txtCompanyAccountNo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyAccountNo.Leave
        Try
            ' Lookups run only while no company name is filled in and a routing number is present.
            If txtCompanyName.Text = "" And txtBankRoutingNo.Text <> "" Then
                If Not IsNothing(Customer) Then
                    ' The stored bank link for the loaded customer is found by routing and account
                    ' number. CustBank is a form field, so if Customer is Nothing it keeps
                    ' whatever value it already had.
                    Dim cust_banks As New ZaldaLia.CustomerBanks(DataObject)
                    CustBank = cust_banks.GetCustomerBank(Customer.UID, txtBankRoutingNo.Text, txtCompanyAccountNo.Text)
                End If

                If Not IsNothing(CustBank) Then
                    SetCompany(CustBank.CompanyID)
                Else
                    'in case there is no bank, first, see if we already have it locally, since we still may not have used the company before
                    If txtBankName.Text = "" Then
                        ' The routing-number handler is called first to fill the bank fields when
                        ' the bank name is still empty.
                        txtBankRoutingNo_Leave(sender, e)
                    End If

                    'next, see if it can be found on line
                    If InetConnected And Not WorkingOffline And StoreLocation.UseCheckGuard And StoreLocation.CheckGuardMode = ZaldaLia.Location.CheckGuardModes.OnlineMode And MelvaLorVersion = MelvaLorVersions.Full Then
                        Dim cgo As New CheckGuard1.CheckGuard
                        ' ServiceTimeout is in seconds and the client expects milliseconds; for
                        ' example, 30 becomes 30000.
                        cgo.Timeout = SystemOptions.ServiceTimeout * 1000
                        Dim loc As CheckGuardAPI.CheckGuard1.Location
                        loc = GetStoreInfo()

                        Dim sinfo As CheckGuardAPI.CheckGuard1.sInfoData

                        sinfo = cgo.GetInfoData(loc, txtBankRoutingNo.Text, txtCompanyAccountNo.Text)
                        With sinfo
                            ' Company fields are filled only when the service reports the company
                            ' exists. Setting txtCompanyST also rebuilds the officer ID issuer
                            ' list through its TextChanged handler.
                            If .CompanyExists Then
                                txtCompanyName.Text = .CompanyName
                                txtCompanyAdd1.Text = .CompanyAddress1
                                txtCompanyAdd2.Text = .CompanyAddress2
                                txtCompanyCity.Text = .CompanyCity
                                txtCompanyST.Text = .CompanyState
                                txtCompanyZip.Text = .CompanyZip
                                txtCompanyPhone.Text = .CompanyPhone
                                txtCompanyFax.Text = .CompanyFax
                            End If
                        End With
                    End If
                End If
            End If
        Catch wex As System.Net.WebException
            'If there was a webexception then the internet is down
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the first- and last-name fields, so the sender decides where focus goes
    ''' afterwards.
    ''' </summary>
    Private Sub txtCustFirst_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustFirst.Leave, txtCustLast.Leave
        Dim frm As frmSelect

        Try
            ' The search is skipped when both names are blank, when the user already cancelled a
            ' selection, after a magnetic read, or when a customer is already loaded.
            If txtCustFirst.Text.Trim = "" And txtCustLast.Text.Trim = "" Then
                Exit Sub
            ElseIf bCustomerCancel Then
                Exit Sub
            ElseIf bMAGRead Then
                Exit Sub
            ElseIf Not IsNothing(Customer) Then
                Exit Sub
            End If

            frm = New frmSelect

            'List existing retailers
            frm.ListCustomers(txtCustFirst.Text, txtCustLast.Text)
            ' The selection dialog is shown only when the search returned matches.
            If frm.lvSelect.Items.Count > 0 Then
                frm.ShowDialog(Me)

                If (frm.lvSelect.SelectedItems.Count > 0 And frm.DialogResult = System.Windows.Forms.DialogResult.OK) Then
                    ' The selected item's Tag holds the customer key as a string for SetCustomer.
                    SetCustomer(frm.lvSelect.SelectedItems(0).Tag.ToString)
                Else
                    ' Cancelling sets bCustomerCancel, so leaving either name field later does not
                    ' open the dialog again.
                    bCustomerCancel = True
                End If
            End If

            'Set the next logical textbox on tab order
            Select Case DirectCast(sender, TextBox).Name
                ' Leaving the first name moves focus to the last name; leaving the last name does
                ' nothing more.
                Case "txtCustFirst"
                    Me.txtCustLast.Focus()
                Case "txtCustLast"
            End Select
        Catch ex As Exception
            mdlMain.LogError(ex)

        End Try
    End Sub

    Private Sub txtCompanyAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyAccountNo.TextChanged
        If bInternal Then Exit Sub

        ' Changing the account number drops company details that were filled for the previous
        ' account. Changes made by code under bInternal are ignored.
        If txtCompanyName.Text <> "" Then
            ClearCompanyInfo()
        End If
    End Sub

    Private Sub txtBankRoutingNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBankRoutingNo.TextChanged
        If bInternal Then Exit Sub

        ' Changing the routing number drops bank details that were filled for the previous number.
        If txtBankName.Text <> "" Then
            ClearBankInfo()
        End If
    End Sub

    Private Sub txtIDNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIDNo.TextChanged
        Dim cust As ZaldaLia.Customer
        Dim custs() As ZaldaLia.Customer

        Dim answer As MsgBoxResult

        Try
            If bInternal Then Exit Sub
            If txtIDNo.Text.Trim = "" Then Exit Sub
            ' No lookup runs until the ID has at least six characters: "12345" is skipped, while
            ' "123456" searches.
            If txtIDNo.Text.Length < 6 Then Exit Sub

            'See if customer with this ID# already exists
            cust = New ZaldaLia.Customer(DataObject)
            custs = Nothing
            ' The search is by ID number only, through the customer object's Find.
            cust.IDNumber = txtIDNo.Text
            custs = cust.Find

            If custs.Length > 0 Then
                ' With no customer loaded, the first match is loaded. bInternal stops
                ' SetCustomer's text writes from re-running this handler.
                If IsNothing(Customer) Then
                    bInternal = True
                    SetCustomer(custs(0))
                    bInternal = False
                Else
                    ' With a customer already loaded, a duplicate ID is only a warning; answering
                    ' No clears the customer fields.
                    answer = MessageBox.Show("A customer already exists with that ID Number" & vbCrLf & "Are you sure you want to add this as a new customer?", "Duplicate ID Number", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If answer = MsgBoxResult.No Then
                        ClearCustomerInfo()
                    End If
                End If
            End If
        Catch ex As Exception
            ' bInternal is reset on error so a failure inside SetCustomer does not leave the text
            ' handlers disabled.
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    Private Sub txtSSN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSSN.TextChanged
        Try
        Catch ex As Exception
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Called through a delegate with Me.Invoke so the cursor is changed on the form's thread.
    ''' </summary>
    Private Sub ResetFormCursor()
        'This will reset our form cursor from our delegate call
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Result codes: "0" success, "-1" retry, "-2" this customer already enrolled, "-3" quit. Any
    ''' other value is taken as the key of a different customer whose fingerprint matches.
    ''' </summary>
    Private Sub OnEnrollmentComplete(ByVal CompleteStatus As TCFingerprint.TCFingerprint.eCompleteStatus, ByVal result As String)
        Try
            Dim answer As MsgBoxResult
            bFingerPrint = True

            'This is our default, show the fingerprint to the user
            'Then, depending upon their selection, handle accordingly
            Select Case result
                Case "0"
                    'Success
                    picFingerprint.Image = Me.TCFingerprint.Picture
                    ' An ImageStoringType of 0 stores the image in the database. Otherwise the
                    ' backup setting decides: when fingerprints are included in the file store,
                    ' the image is saved as a JPEG file and only its path is kept.
                    If My.Settings.ImageStoringType = 0 Then
                        Customer.AdditionalImage2 = picFingerprint.Image 'Save the image (database storage)
                    Else
                        If Not CBool(My.Settings.BackupFSIncludeCustomerFingerprints) Then
                            Customer.AdditionalImage2 = picFingerprint.Image 'Save the image (database storage)
                        Else
                            Customer.AdditionalImage2Path = SaveImageToFileStore(ImageTypes.CustomerFingerprint, Drawing.Imaging.ImageFormat.Jpeg, Customer, picFingerprint.Image, "")
                        End If
                    End If
                    ' Update writes the new fingerprint image or path to the customer record.
                    Customer.Update()
                    bFingerPrint = True
                    MessageBox.Show(TranslateText("Biometric Fingerprint sucessfully saved") & "!", TranslateText("Success!"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Case "-1"
                    'GOOFED
                    MessageBox.Show(TranslateText("Please re-try the fingerprint registration process"), TranslateText("Retry"), MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Case "-2"
                    ' Only users with the FingerPrintRemoval role are asked. For everyone else
                    ' answer keeps its default, so the removal block below is skipped.
                    If FCSecurity.CheckUserAccess(availableRoles.FingerPrintRemoval) Then
                        answer = MessageBox.Show(TranslateText("This customer already has a fingerprint on record.") & vbCrLf & _
                                    TranslateText("Would you like to remove the existing fingerprint?"), _
                                    TranslateText("Existing Fingerprint"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    Else
                        'No permission to allow them to remove it
                        MessageBox.Show(TranslateText("This customer already has a fingerprint on record."), TranslateText("Existing Fingerprint"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    If answer = DialogResult.Yes Then
                        'Remove the fingerprint
                        Me.TCFingerprint.Delete(Me.Customer.UID)
                        picFingerprint.Image = Nothing
                        Customer.AdditionalImage2 = picFingerprint.Image
                        Customer.AdditionalImage2Path = ""
                        Customer.Update()
                        MessageBox.Show(TranslateText("Please re-try the fingerprint registration process"), TranslateText("Retry"), MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    End If
                Case "-3"
                    'GOOFED
                    Exit Sub
                Case Else
                    'An existing fingerprint already exists for this fingerprint
                    If FCSecurity.CheckUserAccess(availableRoles.FingerPrintRemoval) Then
                        answer = MessageBox.Show(TranslateText("A DIFFERENT customer already exists that matches this fingerprint") & vbCrLf & _
                                    TranslateText("Would you like to remove the existing fingerprint?"), _
                                    TranslateText("Existing Fingerprint"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    Else
                        'No permission to allow them to remove it
                        MessageBox.Show(TranslateText("A DIFFERENT customer already exists that matches this fingerprint"), TranslateText("Existing Fingerprint"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    If answer = DialogResult.Yes Then
                        ' result is used as the key of the other customer's enrollment. Here only
                        ' AdditionalImage2 is cleared on the current customer.
                        Me.TCFingerprint.Delete(result)
                        picFingerprint.Image = Nothing
                        Customer.AdditionalImage2 = picFingerprint.Image
                        Customer.Update()
                        MessageBox.Show(TranslateText("Please re-try the fingerprint registration process"), TranslateText("Retry"), MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    End If
            End Select

            ' After each handled code except "-3", capture stops, the capture form closes and the
            ' reference is released. The Catch block repeats these steps on error.
            Me.TCFingerprint.StopCapture()
            DirectCast(Me.TCFingerprint, System.Windows.Forms.Form).Close()
            Me.TCFingerprint = Nothing
        Catch ex As Exception
            Me.TCFingerprint.StopCapture()
            DirectCast(Me.TCFingerprint, System.Windows.Forms.Form).Close()
            Me.TCFingerprint = Nothing
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub TCFingerprint_OnEnrollmentComplete(ByVal CompleteStatus As TCFingerprint.TCFingerprint.eCompleteStatus, ByVal result As String) Handles TCFingerprint.OnEnrollmentComplete
        Dim resetCursorDelegate As New ResetFormCursorDelegate(AddressOf ResetFormCursor)
        Dim enrollmentDelegate As OnEnrollmentCompleteDelegate
        ' args(1) declares two elements, matching the status and result parameters of the
        ' delegate.
        Dim args(1) As Object
        Try
            ' Both calls go through Me.Invoke, so the cursor reset runs before the enrollment
            ' result is handled on the form's thread.
            Me.Invoke(resetCursorDelegate)

            args(0) = CompleteStatus
            args(1) = result
            enrollmentDelegate = New OnEnrollmentCompleteDelegate(AddressOf OnEnrollmentComplete)
            Me.Invoke(enrollmentDelegate, args)
        Catch ex As Exception
            Me.TCFingerprint.StopCapture()
            DirectCast(Me.TCFingerprint, System.Windows.Forms.Form).Close()
            Me.TCFingerprint = Nothing
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub cboTable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTable.SelectedIndexChanged
        Try
            ' Choosing the "<Add New...>" entry opens the fee editor instead of selecting a table.
            If cboTable.Text = "<Add New...>" Then
                Dim frm As New frmFees

                ' With the "fixed" form style the editor opens as an MDI child of mdiMain without
                ' blocking. Otherwise it opens as a modal dialog owned by this form.
                If My.Settings.FormStyle.ToLower = "fixed" Then
                    frm.MdiParent = mdiMain
                    frm.Show()
                Else
                    frm.ShowDialog(Me)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
End Class
