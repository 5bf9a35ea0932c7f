' Event handlers for a multi-step customer entry wizard. Back and Next move CurrentFrame through
' the frames, Validation gates each forward step, and SaveChanges runs from the Summary frame.
' Company, check maker and bank fields are tied to stored records in two ways: through search or
' select dialogs, whose chosen item's Tag is passed to SetCompany, SetCheckMaker or SetBank, or
' through a lookup when the field is left. Form-level state coordinates the handlers: typing
' clears Company or CheckMaker, the cancel flags stop repeat prompts, and bInternal is raised
' around text changes made by code. ID data comes from readers, scanners, a camera and a
' fingerprint device, and a Timer1-driven prompt waits for card input typed into txtCustMI.
Imports System.Net
Imports CheckGuardAPI
Imports TCPOS
Imports TCFingerprint
Imports System.IO
Imports TelvoMex
Imports TCReader
Imports ZaldaLia
Imports TCVideo

Partial Public Class frmCustomerWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies parsed card or ID data into the form, and does nothing when MagInfo is Nothing.
    ''' MagInfo is late-bound, so a missing member surfaces as an exception that is caught and
    ''' logged. In individual mode it fills the customer fields; otherwise it fills the company and
    ''' officer fields.
    ''' </summary>
    Private Sub PopulateMAG(ByVal MagInfo As Object)
        Try
            If IsNothing(MagInfo) = False Then
                If optIndividual.Checked Then
                    txtCustFirst.Text = MagInfo.FirstName
                    txtCustLast.Text = MagInfo.LastName
                    txtCustAdd1.Text = MagInfo.Address
                    txtCustCity.Text = MagInfo.City
                    txtCustST.Text = MagInfo.State
                    txtCustZip.Text = MagInfo.ZipCode
                    ' The birth date is copied only when it parses as a date, so a blank or
                    ' malformed value leaves the current DOB untouched.
                    If IsDate(MagInfo.BirthDay) = True Then
                        dtDOB.Text = MagInfo.BirthDay
                    End If
                    txtIDNo.Text = MagInfo.IDNumber
                    ' Only Male and Female change the combo, to index 1 and 2. Any other value
                    ' keeps whatever selection the combo already had.
                    Select Case MagInfo.Sex
                        Case Sexes.Male
                            cboSex.SelectedIndex = 1
                        Case Sexes.Female
                            cboSex.SelectedIndex = 2
                    End Select
                    cboIDType.SelectedItem = "Drivers License"
                Else
                    ' In company mode the card holder's first and last names are joined with a
                    ' space to form the company name. For example, "ANN" and "LEE" become "ANN
                    ' LEE".
                    txtCompanyName.Text = MagInfo.FirstName & " " & MagInfo.LastName
                    txtCompanyAdd1.Text = MagInfo.Address
                    txtCompanyCity.Text = MagInfo.City
                    txtCompanyST.Text = MagInfo.State
                    txtCompanyZip.Text = MagInfo.ZipCode
                    If IsDate(MagInfo.BirthDay) = True Then
                        dtOfficerDOB.Text = MagInfo.BirthDay
                    End If
                    txtOfficerIDNo.Text = MagInfo.IDNumber
                    Select Case MagInfo.Sex
                        Case Sexes.Male
                            cboOfficerSex.SelectedIndex = 1
                        Case Sexes.Female
                            cboOfficerSex.SelectedIndex = 2
                    End Select
                    cboOfficerIDType.SelectedItem = "Drivers License"

                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim iRet As MsgBoxResult

        ' Button2 (No) is the default, so pressing Enter keeps the wizard open. The DialogResult
        ' returned is compared against MsgBoxResult.Yes; the two enums share numeric values, so
        ' the comparison holds.
        iRet = MessageBox.Show(TranslateText("Are you sure you want to cancel without saving changes?"), _
                                TranslateText("Discard Changes?"), MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)



        If iRet = MsgBoxResult.Yes Then
            ' Setting DialogResult to Cancel tells the calling code that nothing was saved.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If


    End Sub

    Private Sub btnFindCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCompany.Click
        Try
            Dim frmC As New frmSearch

            ' The search mode depends on the radio button: individual mode searches companies, and
            ' company mode searches officers.
            If optIndividual.Checked Then
                frmC.SearchCompanies()
            Else
                frmC.SearchOfficers()
            End If

            ' ShowDialog cannot be called on a form that is already visible, so the form is hidden
            ' first in case the search call showed it.
            frmC.Visible = False
            frmC.ShowDialog(Me)

            ' Both a selected row and an OK result are required. The row's Tag carries the key
            ' that SetCompany loads.
            If frmC.lvResults.SelectedItems.Count > 0 And frmC.DialogResult = Windows.Forms.DialogResult.OK Then
                SetCompany(frmC.lvResults.SelectedItems(0).Tag.ToString)
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindMaker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindMaker.Click
        Try

            Dim frmC As New frmSearch

            frmC.SearchMakers()
            frmC.Visible = False
            frmC.ShowDialog(Me)

            ' Same pattern as the company search: the selected row's Tag key goes to SetCheckMaker
            ' only when the dialog ends with OK.
            If frmC.lvResults.SelectedItems.Count > 0 And frmC.DialogResult = Windows.Forms.DialogResult.OK Then
                SetCheckMaker(frmC.lvResults.SelectedItems(0).Tag.ToString)
            End If


        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtCompanyName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompanyName.KeyPress
        ' Any keystroke drops the previously linked company, so leaving the field will trigger a
        ' fresh name lookup against the edited text.
        Company = Nothing
    End Sub

    ''' <summary>
    ''' Resolves a typed company or officer name to a record when the field is left. It is skipped
    ''' for blank text, after the user has already declined a match, or when a company is already
    ''' linked.
    ''' </summary>
    Private Sub txtCompanyName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.Leave
        Try
            If txtCompanyName.Text.Trim = "" Then Exit Sub
            If bCompanyCancel = True Then Exit Sub

            If Company Is Nothing Then
                Dim frmC As New frmSelect
                If optIndividual.Checked Then
                    frmC.ListCompaniesByName(txtCompanyName.Text)
                Else
                    frmC.ListOfficersByName(txtCompanyName.Text)
                End If

                ' The selection dialog appears only when the name matches at least one record.
                ' With no matches, the typed name is simply kept.
                If frmC.lvSelect.Items.Count > 0 Then
                    frmC.ShowDialog(Me)
                    If frmC.lvSelect.SelectedItems.Count > 0 And frmC.DialogResult = Windows.Forms.DialogResult.OK Then
                        SetCompany(frmC.lvSelect.SelectedItems(0).Tag.ToString)
                    Else
                        ' Dismissing the list sets bCompanyCancel, which suppresses further
                        ' prompts from this handler while the flag stays set.
                        bCompanyCancel = True
                    End If
                End If
                ' Focus moves to the address field whether or not a match was chosen.
                txtCompanyAdd1.Focus()

            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtMakerName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMakerName.KeyPress
        CheckMaker = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors the company-name lookup for the check maker, except that it always lists companies
    ''' and records a decline in bMakerCancel.
    ''' </summary>
    Private Sub txtMakerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMakerName.Leave
        Try
            If txtMakerName.Text.Trim = "" Then Exit Sub
            If bMakerCancel = True Then Exit Sub

            If CheckMaker Is Nothing Then
                Dim frmC As New frmSelect
                frmC.ListCompaniesByName(txtMakerName.Text)
                If frmC.lvSelect.Items.Count > 0 Then
                    frmC.ShowDialog(Me)
                    If frmC.lvSelect.SelectedItems.Count > 0 And frmC.DialogResult = Windows.Forms.DialogResult.OK Then
                        SetCheckMaker(frmC.lvSelect.SelectedItems(0).Tag.ToString)
                    Else
                        bMakerCancel = True
                    End If
                End If
                txtMakerAdd1.Focus()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtBankName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankName.Leave
        Try
            If bBankCancel = True Then Exit Sub

            ' A name lookup runs only when no bank is linked, no routing number has been entered,
            ' and a name has been typed. An entered routing number is handled by the
            ' routing-number Leave handler instead.
            If Bank Is Nothing And txtBankRoutingNo.Text.Trim = "" And txtBankName.Text.Trim <> "" Then
                Dim frmB As New frmSelect
                frmB.ListBanksByName(txtBankName.Text)
                ' Unlike the company lookup, this dialog is shown even when the list is empty.
                ' Closing it without a choice therefore counts as a decline.
                frmB.ShowDialog(Me)
                If frmB.lvSelect.SelectedItems.Count > 0 And frmB.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' bInternal is raised around SetBank so that text changes made while loading
                    ' the bank are marked as coming from code.
                    bInternal = True
                    SetBank(frmB.lvSelect.SelectedItems(0).Tag.ToString)
                    bInternal = False
                    ' Focus goes to the account number after a successful pick, or to the bank
                    ' address for manual entry after a decline.
                    txtCompanyAccountNo.Focus()
                Else
                    bBankCancel = True
                    txtBankAdd1.Focus()
                End If

            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindBank.Click
        Try
            Dim frmS As New frmSearch

            frmS.SearchBanks()
            frmS.Visible = False
            frmS.ShowDialog(Me)

            If frmS.lvResults.SelectedItems.Count > 0 And frmS.DialogResult = Windows.Forms.DialogResult.OK Then
                SetBank(frmS.lvResults.SelectedItems(0).Tag.ToString)
                txtCompanyAccountNo.Focus()
            Else
                txtBankAdd1.Focus()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' The frame is moved through the clipboard: the camera's current image is placed there, the
    ''' camera is released, and then the clipboard is read back as a Bitmap. After a capture, cam is
    ''' Nothing, so another click does nothing until a camera is assigned again.
    ''' </summary>
    Private Sub btnTakePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakePicture.Click
        Try
            If Not IsNothing(cam) Then
                Clipboard.SetDataObject(cam.GetCurrentImage())

                cam.Dispose()
                cam = Nothing

                Dim data As IDataObject
                Dim bmap As Image

                data = Clipboard.GetDataObject()

                ' Check for image.
                If data.GetDataPresent(GetType(Bitmap)) Then

                    ' Yes -> use the returned bitmap.
                    bmap = data.GetData(GetType(Bitmap))

                    If Not IsNothing(bmap) Then
                        PlaySound("camera.wav", 0, &H20000)

                        'save the picture
                        picPicture.Image = bmap
                        ' A new stream replaces any earlier one and holds the photo as JPEG,
                        ' separate from the Bitmap shown on screen.
                        PicStream = New IO.MemoryStream
                        bmap.Save(PicStream, Imaging.ImageFormat.Jpeg)

                        picPicture.Image = bmap
                        ' bTookPicture records that a photo exists.
                        bTookPicture = True
                    Else
                        MessageBox.Show( _
                            "Unable to capture image." & vbCrLf & _
                            "Please check your camera and try again.", "Capture Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    'no image
                    MessageBox.Show( _
                        "Unable to capture image." & vbCrLf & _
                        "Please check your camera and try again.", "Capture Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' No lower-bound check happens here; ShowFrame renders whatever frame CurrentFrame now
        ' names.
        CurrentFrame -= 1
        ShowFrame()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Try
            ' On the Summary frame, Next acts as Finish. The form closes with OK only if
            ' SaveChanges succeeds; otherwise it stays open on the summary.
            If CurrentFrame = eCurrentFrame.Summary Then
                If SaveChanges() Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
                Exit Sub
            End If

            ' Forward movement is gated by Validation; a failed check leaves CurrentFrame
            ' unchanged.
            If Validation() Then
                CurrentFrame += 1
                ShowFrame()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtBankRoutingNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankRoutingNo.Leave
        Try
            ' Only an entry of exactly 9 characters triggers any lookup; shorter or longer text is
            ' ignored.
            If txtBankRoutingNo.Text.Length = 9 Then

                If IsNothing(Bank) Then
                    MatchCompany(txtBankRoutingNo.Text)
                End If

                ' The local bank table is searched by routing number only when no bank name is
                ' filled in. The first match found is linked.
                If txtBankName.Text = "" Then
                    Dim bnk As New Bank(DataObject)

                    bnk.RoutingNo = txtBankRoutingNo.Text

                    Dim arr As Bank() = bnk.Find


                    If arr.Length > 0 Then
                        SetBank(arr(0).UID)
                    Else
                        ' With no local match, the remote service is queried only when all of
                        ' these hold: online, not working offline, the store uses the service in
                        ' website mode, and the full version is licensed.
                        If InetConnected And Not WorkingOffline And StoreLocation.UseCheckGuard And StoreLocation.CheckGuardMode = ZaldaLia.Location.CheckGuardModes.WebSite And MelvaLorVersion = MelvaLorVersions.Full Then
                            Dim cg As New CheckGuard1.CheckGuard
                            ' ServiceTimeout is in seconds and is converted to milliseconds. For
                            ' example, 30 becomes 30000.
                            cg.Timeout = SystemOptions.ServiceTimeout * 1000

                            Dim CGLoc As CheckGuardAPI.CheckGuard1.Location
                            CGLoc = GetStoreInfo()

                            Dim cgi As CheckGuardAPI.CheckGuard1.sInfoData
                            cgi = cg.GetInfoData(CGLoc, txtBankRoutingNo.Text, txtCompanyAccountNo.Text)

                            ' The bank fields are filled only when the service reports that the
                            ' bank exists. No bank record is linked here; the fields simply hold
                            ' the returned text.
                            If cgi.BankExists = True Then
                                'we can verify this bank, and pull all the info
                                txtBankName.Text = cgi.BankName
                                txtBankAdd1.Text = cgi.BankAddress1
                                txtBankAdd2.Text = cgi.BankAddress2
                                txtBankCity.Text = cgi.BankCity
                                txtBankST.Text = cgi.BankState
                                txtBankZip.Text = cgi.BankZip
                                txtBankPhone.Text = cgi.BankPhone
                                txtBankFax.Text = cgi.BankFax
                                txtBankNSFCharge.Text = cgi.BankNSFCharge
                            End If
                        End If
                    End If
                End If
            End If

        Catch exp As WebException
            'Product Server needs to be checked
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFingerprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFingerprint.Click
        Try
            ' Enrollment needs a customer UID, so a new customer record is created first if none
            ' exists yet.
            If IsNothing(Customer) Then
                Customer = New Customer(DataObject)
                Customer.AddNew()
            End If

            If mdlMain.BioProvider = BioProvider.M2SYS Then

            ElseIf mdlMain.BioProvider = BioProvider.DigitalPersona Then
                ' Any earlier fingerprint session is closed before a new one is created, so only
                ' one device session is held at a time.
                If Not IsNothing(Me.TCFingerprint) Then
                    Me.TCFingerprint.Close()
                    Me.TCFingerprint = Nothing
                End If

                Cursor = Windows.Forms.Cursors.WaitCursor

                Me.TCFingerprint = New TCFingerprint.TCFingerprint(DataObject, Me)

                Me.TCFingerprint.Enroll(Customer.UID)

                Cursor = Windows.Forms.Cursors.Default

            Else
                MessageBox.Show("You have not selected a fingerprint provider." & vbCrLf _
                                & "Please select your fingerprint provider under setup.", _
                                "No Provider Selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Private Sub optIndividual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optIndividual.CheckedChanged
        SetupScreen(ScreenType.stIndividual)
    End Sub


    Private Sub optCompany_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCompany.CheckedChanged
        SetupScreen(ScreenType.stCompany)
    End Sub


    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        Try
            ' Scanners or ports matching these names go through CheckReader as an external-image
            ' read. Other scanners use ScanExternalImage, and the setting "None" falls back to a
            ' picture dialog.
            If My.Settings.Scanner.Contains("STX") = True Or My.Settings.Scanner.Contains("ImageSafe") = True Or My.Settings.RS232Port.Contains("MDX") = True Then
                'We need to use TCDocProc to scan the back of the tops
                Dim ckrData As New CheckReader
                ckrData.ReadType = CheckReader.ReadTypes.ExternalImage
                ckrData.DeviceName = My.Settings.Scanner

                ckrData.ColorOption = CInt(My.Settings.ImageColorOptions)


                Dim sColors As String = ckrData.GetDeviceCapabilities("Color")

                ' If color is requested but the device reports "NONE" for color capability, the
                ' read is forced to grayscale instead of failing.
                If ckrData.ColorOption = CheckReader.ColorOptions.Color And sColors = "NONE" Then
                    'No color option support so force gray
                    ckrData.ColorOption = CheckReader.ColorOptions.Grayscale
                End If

                ckrData = ckrData.ProcessDocument


                ' The preview is hidden before the result is checked, so a failed read leaves it
                ' hidden unless an earlier image is still present.
                picExternal.Visible = False
                If ckrData.Result = CheckReader.Results.Success Then
                    picExternal.Image = ckrData.MICRData.ImageS1
                    bScannedID = True
                End If
            Else
                If My.Settings.Scanner = "None" Then
                    Dim frmP As New frmPicture

                    If frmP.ShowPictureDialog = False Then Exit Sub
                    frmP.ShowDialog(Me)

                    If frmP.DialogResult = Windows.Forms.DialogResult.OK Then
                        picExternal.Image = frmP.picPicture.Image
                        bScannedID = True
                    End If

                Else
                    picExternal.Image = ScanExternalImage(Me, My.Settings.Scanner, My.Settings.ShowOtherScannerUI, 100, TelvoMexHelper.PixelTypes.Gray)
                    bScannedID = True
                End If

            End If

            If IsNothing(picExternal.Image) = False Then

                ' The preview is sized from the image width only. For example, a 900-pixel-wide
                ' landscape image gives 450 by 300, and a 600-pixel-wide portrait image gives 200
                ' by 300.
                If picExternal.Image.Width > picExternal.Image.Height Then
                    'wide landscape
                    picExternal.Width = CInt(picExternal.Image.Width / 2)
                    picExternal.Height = CInt(picExternal.Image.Width / 3)

                Else
                    'portrait
                    picExternal.Width = CInt(picExternal.Image.Width / 3)
                    picExternal.Height = CInt(picExternal.Image.Width / 2)
                End If

                ' The preview is centred horizontally inside XPicture.
                picExternal.Left = CInt((XPicture.Width / 2) - (picExternal.Width / 2))

                picExternal.Visible = True
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnScanMAG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanMAG.Click

        ' bCustomerCancel stays raised for the whole read. Because exceptions are caught inside,
        ' it is always cleared again at the end.
        bCustomerCancel = True
        Try
            ' Readers matching these names are read directly as a magnetic stripe, and the raw
            ' data is parsed by ParseMAGString. Any other reader is assumed to type its data into
            ' txtCustMI.
            If My.Settings.MSRReader.Contains("STX") = True Or My.Settings.MSRReader.Contains("ImageSafe") = True Or My.Settings.RS232Port.Contains("MDX") = True Then
                'We need to use TCDocProc to scan the back of the tops
                Dim ckrData As New CheckReader
                ckrData.ReadType = CheckReader.ReadTypes.MagneticStripe
                ckrData.DeviceName = My.Settings.MSRReader
                ckrData.ProcessDocument()

                If ckrData.Result = CheckReader.Results.Success Then
                    Dim MagData As MagInfo

                    MagData = ParseMAGString(ckrData.MICRData.RawMICRData)

                    ' Only a successful parse is passed on to CatchMAGRead. A parse failure and a
                    ' device failure show the same re-scan message.
                    If MagData.ReadStatus = ReadStatus.Success Then
                        CatchMAGRead(MagData)
                    Else
                        MessageBox.Show(TranslateText("Unable to read input") + vbCrLf + TranslateText("Please re-scan the document"), TranslateText("Input Read Failure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Else

                    MessageBox.Show(TranslateText("Unable to read input") + vbCrLf + TranslateText("Please re-scan the document"), TranslateText("Input Read Failure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else
                'We can use TCReader to read the back of the ID
                If InStr(My.Settings.MSRReader.ToUpper, "BARCODE") Then
                    txtCustMI.Focus()
                    bInternal = True
                    txtCustMI.ResetText()
                    bInternal = False
                    lblSwipeCard.Text = TranslateText("Scan the barcode now...")

                    Timer1.Enabled = True

                Else
                    txtCustMI.Focus()
                    bInternal = True
                    txtCustMI.ResetText()
                    bInternal = False
                    lblSwipeCard.Text = TranslateText("Swipe your card now...")

                    Timer1.Enabled = True

                End If

            End If
        Catch ex As Exception
            LogError(ex)
        End Try


        bCustomerCancel = False
    End Sub
    ''' <summary>
    ''' Each tick shows the prompt and cancel link and gives the prompt a random color, which makes
    ''' it flash while input is awaited.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblSwipeCard.Visible = True
        lnkCancel.Visible = True

        lblSwipeCard.ForeColor = RandomRGBColor()

    End Sub

    ''' <summary>
    ''' Ends the wait for card input: stops the flashing, clears the capture box, hides the prompt,
    ''' resets its text, and makes btnNext the Enter-key button again.
    ''' </summary>
    Private Sub lnkCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCancel.LinkClicked
        Timer1.Enabled = False

        bInternal = True
        txtCustMI.ResetText()
        bInternal = False

        lblSwipeCard.Visible = False
        lblSwipeCard.ResetText()
        lnkCancel.Visible = False

        lblSwipeCard.Text = TranslateText("Swipe your card now...")
        Me.AcceptButton = btnNext
    End Sub

    Private Sub txtCustMI_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustMI.GotFocus
        ' While the capture box has focus, Enter is detached from btnNext, so an Enter keystroke
        ' arriving with card data does not advance the wizard.
        Me.AcceptButton = Nothing
    End Sub

    Private Sub txtCustMI_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustMI.LostFocus
        ' Leaving the capture box for any reason cancels the wait, which also restores btnNext as
        ' the accept button.
        lnkCancel_LinkClicked(sender, Nothing)
    End Sub

End Class
