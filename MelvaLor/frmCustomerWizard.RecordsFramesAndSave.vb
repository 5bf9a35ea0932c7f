Imports System.IO
Imports ZaldaLia

''' <summary>
''' What the other pieces of frmCustomerWizard use on the form itself: the records it edits, the
''' frames it steps through, loading and clearing a customer, company, check maker and bank, the
''' checks before each step and the save at the end. frmCustomers holds the same routines for its
''' one-screen layout.
''' </summary>
Partial Public Class frmCustomerWizard
    Inherits System.Windows.Forms.Form

#Region " Records and flags "
    ''' <summary>
    ''' The bank, company and account records being edited. A caller may set them before the form
    ''' loads. Each Set routine replaces them, and each Clear routine sets them to Nothing.
    ''' SaveChanges creates a new record for any that is still Nothing, then adds it when its UID is
    ''' empty or updates it otherwise.
    ''' </summary>
    Public Bank As ZaldaLia.Bank
    Public Company As ZaldaLia.Company
    ''' <summary>
    ''' This account ties the customer, company, check maker and bank together. When it is preset,
    ''' Load shows its account number and loads its check maker. When only a customer is given,
    ''' SetCustomer fills it from that customer's first account.
    ''' </summary>
    Public CustBank As ZaldaLia.CustomerBanks
    ''' <summary>
    ''' Set by callers that already have the customer (a transaction, several checks): the wizard
    ''' then asks only for the bank, the company and the check maker.
    ''' </summary>
    Public MinimumMode As Boolean
    ''' <summary>The image of the check being added, handed in by frmMultiCheck.</summary>
    Public MultiCheckImage As Image
    ''' <summary>
    ''' Filled by SetCheckMaker. SaveChanges writes it only in the company layout, because in the
    ''' individual layout the company record is itself the check maker.
    ''' </summary>
    Private CheckMaker As ZaldaLia.Company
    ''' <summary>
    ''' Stopped, closed and released in FormClosed.
    ''' </summary>
    Private WithEvents TCFingerprint As TCFingerprint.TCFingerprint

    ''' <summary>
    ''' Each routine that fills fields from code saves this flag, sets it to True, and puts the
    ''' saved value back at the end. Because of that, a nested call (SetCustomer calling SetCompany)
    ''' leaves it True until the outer routine finishes.
    ''' </summary>
    Private bInternal As Boolean
    ''' <summary>
    ''' Set by SetMagInfo on every card or barcode read, and cleared with the customer.
    ''' </summary>
    Private bMAGRead As Boolean
    ''' <summary>
    ''' These cancel flags are only reset to False by their matching Clear routine.
    ''' </summary>
    Private bCustomerCancel As Boolean
    Private bCompanyCancel As Boolean
    Private bMakerCancel As Boolean
    Private bBankCancel As Boolean
    ''' <summary>
    ''' These three record whether a fingerprint, ID scan or picture is present. SetCustomer derives
    ''' them from the images it loads, GetSummary reports them as Yes or No, and SaveChanges stores
    ''' the picture and ID scan only when their flag is set.
    ''' </summary>
    Private bFingerPrint As Boolean
    Private bScannedID As Boolean
    Private bTookPicture As Boolean
    ''' <summary>
    ''' Loaded from the customer record, set by the OFAC check in Validation, and saved with the
    ''' customer. A customer already verified is therefore not checked again.
    ''' </summary>
    Private OFACVerified As Boolean
    ''' <summary>
    ''' CatchCheckRead fills these with the check images. When no front image has arrived by load
    ''' time, Load uses MultiCheckImage for the front.
    ''' </summary>
    Private picCheckImageS1 As Image
    Private picCheckImageS2 As Image
    ''' <summary>
    ''' Holds the live camera preview while one is running, and is Nothing otherwise. ShowPreview
    ''' uses it to avoid a second capture, and ClosePreviewWindow disposes it.
    ''' </summary>
    Private cam As TCVideo.Capture
    Private PicStream As MemoryStream
    ''' <summary>
    ''' The design-time position of the customer frame. ShowFrame moves every frame it shows to this
    ''' spot, so all frames occupy the same place.
    ''' </summary>
    Private FrameLocation As Point
    ''' <summary>
    ''' The frame shown last. ShowFrame compares the requested frame with it to decide which way to
    ''' skip frames that do not apply.
    ''' </summary>
    Private LastFrame As eCurrentFrame
#End Region

#Region " Form "

    ''' <summary>
    ''' Fills the fee table and ID type lists, loads any preset records with bInternal held True,
    ''' then opens the first frame and starts the document timer. Because SetCustomer runs first and
    ''' checks the Company and Bank fields, a company or bank preset by the caller stops the
    ''' first-account lookup. SetCompany and SetBank then show the preset records.
    ''' </summary>
    Private Sub frmCustomerWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            frmActive = Me.Name
            ' Taken before any frame is moved, so it is still the position from the designer.
            FrameLocation = XCustomer.Location
            GetFeeTables()
            GetIDTypes()
            ' The default check type; SetCustomer replaces it when the customer has a default of
            ' its own.
            cboCheckType.Text = "Payroll"
            SetTheme(Me, CharacterCasing.Upper, False)

            ' A preset customer, bank or company is shown; numbers typed in by the caller stay.
            bInternal = True
            ' SetCustomer chooses the layout itself from the customer type. Without a customer,
            ' the individual layout is set up here.
            If Not IsNothing(Customer) Then SetCustomer(Customer) Else SetupScreen(ScreenType.stIndividual)
            If Not IsNothing(Company) Then SetCompany(Company)
            If Not IsNothing(Bank) Then SetBank(Bank)
            ' Runs after SetCompany and SetBank, so the account number and check maker from the
            ' preset account are what the screen shows.
            If Not IsNothing(CustBank) Then
                txtCompanyAccountNo.Text = CustBank.AccountNumber
                If CustBank.MakerID <> "" Then SetCheckMaker(CustBank.MakerID)
            End If
            ' This fallback applies only to the front side.
            If IsNothing(picCheckImageS1) And Not IsNothing(MultiCheckImage) Then picCheckImageS1 = MultiCheckImage
            bInternal = False

            ' Starting from Customer makes the first ShowFrame count as forward travel. In
            ' MinimumMode the wizard therefore opens on Bank, and skipping moves onward from
            ' there.
            LastFrame = eCurrentFrame.Customer
            If MinimumMode Then ShowFrame(eCurrentFrame.Bank) Else ShowFrame(eCurrentFrame.Customer)
            ' The timer ticks once every 1000 ms and is disabled in FormClosed.
            tmrCheckForDocument = New System.Windows.Forms.Timer
            tmrCheckForDocument.Interval = 1000
            tmrCheckForDocument.Enabled = True
        Catch ex As Exception
            ' Cleared here too, so a failure part-way through loading does not leave the flag
            ' stuck at True.
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stops the timer, the camera preview and the fingerprint capture before the form goes, then
    ''' saves the theme and clears frmActive, which Load set.
    ''' </summary>
    Private Sub frmCustomerWizard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not IsNothing(tmrCheckForDocument) Then tmrCheckForDocument.Enabled = False
        ClosePreviewWindow()
        If Not IsNothing(TCFingerprint) Then
            TCFingerprint.StopCapture()
            TCFingerprint.Close()
            TCFingerprint = Nothing
        End If
        SaveTheme(Me)
        frmActive = ""
    End Sub

    ''' <summary>
    ''' Both ID type lists get the same items, with an empty first entry so that no type need be
    ''' chosen. The names pass through TranslateText.
    ''' </summary>
    Private Sub GetIDTypes()
        For Each cbo As ComboBox In New ComboBox() {cboIDType, cboOfficerIDType}
            cbo.Items.Clear()
            cbo.Items.AddRange(New Object() {"", TranslateText("Drivers License"), TranslateText("State ID Card"), TranslateText("Account Number"), TranslateText("Passport"), TranslateText("Resident Alien Card"), TranslateText("Other")})
        Next
    End Sub

    ''' <summary>
    ''' Fills the fee table list; the default table is selected, and the last entry opens the fee
    ''' tables form (frmFees calls this again when it closes).
    ''' </summary>
    Public Sub GetFeeTables()
        ' Keeps the table already selected when it is still in the list; otherwise it selects the
        ' default table. Example: with tables A, B (default) and C, a current "C" stays C, while
        ' "" or "<Add New...>" selects index 1 (B). If no table is marked default, index 0 is
        ' used, and if several are, the last one wins. With no tables at all, "Default" is added
        ' and selected.
        Try
            Dim ioFee As New Fee(DataObject)
            Dim sCurrent As String = cboTable.Text
            Dim iDefaultIndex As Integer = 0
            cboTable.Items.Clear()
            Dim FeeTables() As Fee.FeeTable = ioFee.EnumerateFeeTables
            For i As Integer = 0 To FeeTables.Length - 1
                cboTable.Items.Add(FeeTables(i).Name)
                If FeeTables(i).IsDefault Then iDefaultIndex = i
            Next
            If cboTable.Items.Count = 0 Then cboTable.Items.Add("Default")
            If sCurrent <> "" And sCurrent <> "<Add New...>" And cboTable.Items.Contains(sCurrent) Then
                cboTable.SelectedItem = sCurrent
            Else
                cboTable.SelectedIndex = iDefaultIndex
            End If
            ' Added after the selection is made, so this entry is never chosen as the default.
            cboTable.Items.Add("<Add New...>")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region " Frames "

    ''' <summary>
    ''' Sets the requested frame and shows it. Direction is judged against LastFrame.
    ''' </summary>
    Private Sub ShowFrame(ByVal Frame As eCurrentFrame)
        CurrentFrame = Frame
        ShowFrame()
    End Sub

    ''' <summary>
    ''' Shows the frame of CurrentFrame in the frame spot and hides the others. Frames that do not
    ''' apply are passed over in the direction of travel: the check maker for an individual (its
    ''' company is the maker), and the customer, picture, ID and fingerprint frames in MinimumMode.
    ''' </summary>
    Private Sub ShowFrame()
        ' The forward direction is recorded before skipping. Example: in MinimumMode with an
        ' individual, Next from Company (3) passes over CheckMaker, Picture, ID and Fingerprint (4
        ' to 7) to reach Summary (8), while Back from Summary passes over the same frames down to
        ' Company.
        Try
            Dim bForward As Boolean = CurrentFrame >= LastFrame
            Do While Skipped(CurrentFrame)
                If bForward Then CurrentFrame += 1 Else CurrentFrame -= 1
                ' Stepping back below the first frame reverses the direction. Example: in
                ' MinimumMode, Back from Bank reaches Customer, which is skipped, so the frame
                ' drops below Customer, is reset to it and moves forward again, and Bank is shown
                ' once more.
                If CurrentFrame < eCurrentFrame.Customer Then CurrentFrame = eCurrentFrame.Customer : bForward = True
            Loop
            ' A step past the last frame lands on Summary.
            If CurrentFrame > eCurrentFrame.Summary Then CurrentFrame = eCurrentFrame.Summary

            ' This array must stay in the order of the eCurrentFrame values. Customer is 1, so
            ' element i is the frame whose value is i + 1.
            Dim Frames() As Control = {XCustomer, XBank, XCompany, XMaker, XPicture, XID, XFingerprint, XSummary}
            For i As Integer = 0 To Frames.Length - 1
                Frames(i).Visible = (i + 1 = CurrentFrame)
                If Frames(i).Visible Then
                    Frames(i).Location = FrameLocation
                    Frames(i).BringToFront()
                End If
            Next

            ' The camera runs only on the Picture frame, and only until a picture exists. Every
            ' other frame closes it, which frees the device.
            If CurrentFrame = eCurrentFrame.Picture And Not bTookPicture Then ShowPreview() Else ClosePreviewWindow()
            ' Rebuilt each time it is shown, so it reflects the latest edits.
            If CurrentFrame = eCurrentFrame.Summary Then txtSummary.Text = GetSummary()

            ' Back is disabled on the first frame that applies. On Summary, Finish is disabled and
            ' Next becomes Save.
            btnBack.Enabled = CurrentFrame > FirstFrame()
            btnFinish.Enabled = CurrentFrame <> eCurrentFrame.Summary
            If CurrentFrame = eCurrentFrame.Summary Then btnNext.Text = TranslateText("Save") Else btnNext.Text = TranslateText("Next")
            ' Updated last, so the next call compares against the frame actually shown.
            LastFrame = CurrentFrame
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In MinimumMode the customer frame is skipped, so Bank comes first.
    ''' </summary>
    Private Function FirstFrame() As eCurrentFrame
        If MinimumMode Then Return eCurrentFrame.Bank
        Return eCurrentFrame.Customer
    End Function

    ''' <summary>
    ''' The check maker frame is skipped for an individual, because there the company frame holds
    ''' the maker. Customer, Picture, ID and Fingerprint are skipped in MinimumMode. No other frame
    ''' is ever skipped.
    ''' </summary>
    Private Function Skipped(ByVal Frame As eCurrentFrame) As Boolean
        Select Case Frame
            Case eCurrentFrame.CheckMaker
                Return optIndividual.Checked
            Case eCurrentFrame.Customer, eCurrentFrame.Picture, eCurrentFrame.ID, eCurrentFrame.Fingerprint
                Return MinimumMode
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Plain-text lines for the summary frame. In the individual layout the company name is
    ''' labelled as the check maker; in the company layout it is the officer, followed by a separate
    ''' maker line. The Yes and No flags come from the boolean fields, not from the image boxes.
    ''' </summary>
    Private Function GetSummary() As String
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine(TranslateText("Customer") & ": " & (txtCustFirst.Text & " " & txtCustLast.Text).Trim)
        sb.AppendLine("    " & txtCustAdd1.Text & " " & txtCustAdd2.Text & ", " & txtCustCity.Text & " " & txtCustST.Text & " " & txtCustZip.Text)
        sb.AppendLine(TranslateText("ID") & ": " & cboIDType.Text & " " & txtIDNo.Text & " " & cboIssuedBy.Text)
        If optIndividual.Checked Then
            sb.AppendLine(TranslateText("Check Maker") & ": " & txtCompanyName.Text)
        Else
            sb.AppendLine(TranslateText("Officer") & ": " & txtCompanyName.Text)
            sb.AppendLine(TranslateText("Check Maker") & ": " & txtMakerName.Text)
        End If
        sb.AppendLine(TranslateText("Bank") & ": " & txtBankName.Text & " (" & txtBankRoutingNo.Text & ")  " & TranslateText("Account") & ": " & txtCompanyAccountNo.Text)
        sb.AppendLine(TranslateText("Fee Table") & ": " & cboTable.Text)
        sb.AppendLine(TranslateText("Picture") & ": " & If(bTookPicture, TranslateText("Yes"), TranslateText("No")) & "   " & _
                      TranslateText("ID Scan") & ": " & If(bScannedID, TranslateText("Yes"), TranslateText("No")) & "   " & _
                      TranslateText("Fingerprint") & ": " & If(bFingerPrint, TranslateText("Yes"), TranslateText("No")))
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Starts the camera preview in the picture box when a camera is set up.
    ''' </summary>
    Private Sub ShowPreview()
        ' Does nothing when a preview is already running, or when the Camera setting is "None" or
        ' empty. A failure leaves cam as Nothing, so the next visit to the Picture frame tries
        ' again.
        Try
            If Not IsNothing(cam) Then Exit Sub
            If My.Settings.Camera.ToString = "None" Or My.Settings.Camera.ToString = "" Then Exit Sub
            cam = New TCVideo.Capture(My.Settings.Camera.ToString, picPicture)
        Catch ex As Exception
            cam = Nothing
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when no preview is running. Clearing cam after disposal lets ShowPreview start
    ''' a fresh one.
    ''' </summary>
    Private Sub ClosePreviewWindow()
        If Not IsNothing(cam) Then
            cam.Dispose()
            cam = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The individual layout has the customer and the check maker (the company frame); the company
    ''' layout adds the officer's ID fields to the company frame and a check maker frame.
    ''' </summary>
    Private Sub SetupScreen(ByVal Screen As ScreenType)
        ' The officer's ID fields are shown only in the company layout. The two frame captions are
        ' swapped to match the layout.
        Dim bCompany As Boolean = (Screen = ScreenType.stCompany)
        lblOfficerIDNo.Visible = bCompany : txtOfficerIDNo.Visible = bCompany
        lblOfficerSSN.Visible = bCompany : txtOfficerSSN.Visible = bCompany
        lblOfficerDOB.Visible = bCompany : dtOfficerDOB.Visible = bCompany
        lblOfficerSex.Visible = bCompany : cboOfficerSex.Visible = bCompany
        lblOfficerIssuedBy.Visible = bCompany : cboOfficerIDIssuedBy.Visible = bCompany
        lblOfficerDLExpireDate.Visible = bCompany : txtOfficerDLExpireDate.Visible = bCompany
        cboOfficerIDType.Visible = bCompany
        If bCompany Then
            XCompany.CaptionText = TranslateText("Corporate Information")
            XCustomer.CaptionText = TranslateText("Company Information")
        Else
            XCompany.CaptionText = TranslateText("Check Maker Information")
            XCustomer.CaptionText = TranslateText("Customer Information")
        End If
        ' Raised on every layout change, as ClearCustomerInfo also does.
        bChangeConductor = True
    End Sub

#End Region

#Region " Loading records "

    ''' <summary>
    ''' Looks the customer up by UID and passes the result on. The other overload returns without
    ''' changes when it gets Nothing.
    ''' </summary>
    Public Sub SetCustomer(ByVal UID As String)
        Dim oCust As New Customer(DataObject)
        SetCustomer(oCust.GetCustomer(UID))
    End Sub

    ''' <summary>
    ''' Fills every customer field and image from the record, with bInternal held True and then
    ''' restored to the caller's value. When neither a company nor a bank is loaded yet, the
    ''' customer's first account supplies both.
    ''' </summary>
    Public Sub SetCustomer(ByVal NewCustomer As Customer)
        Dim bWasInternal As Boolean = bInternal
        Try
            ' Returns before bInternal or any field is touched, so there is nothing to restore.
            If IsNothing(NewCustomer) Then Exit Sub
            Customer = NewCustomer
            bInternal = True
            ' Customer type Other means the company layout. The option button is set before
            ' SetupScreen, and SetCompany reads it later.
            If Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Other Then optCompany.Checked = True Else optIndividual.Checked = True
            SetupScreen(If(optCompany.Checked, ScreenType.stCompany, ScreenType.stIndividual))
            txtCustFirst.Text = Customer.FirstName
            txtCustMI.Text = Customer.MiddleInitial
            txtCustLast.Text = Customer.LastName
            txtCustAdd1.Text = Customer.Address1
            txtCustAdd2.Text = Customer.Address2
            txtCustCity.Text = Customer.City
            txtCustST.Text = Customer.State
            txtCustZip.Text = Customer.ZipCode
            txtCustPhone.Text = Customer.HomePhone
            txtCustWork.Text = Customer.WorkPhone
            txtIDNo.Text = Customer.IDNumber
            cboIDType.Text = Customer.IDType
            cboIssuedBy.Text = Customer.IssuedBy
            ' The birth date is shown as MM/dd/yyyy and the licence expiry as month and year only.
            ' Text that is not a date resets the field.
            If IsDate(Customer.DOB) Then dtDOB.Text = CDate(Customer.DOB).ToString("MM/dd/yyyy") Else dtDOB.ResetText()
            If IsDate(Customer.DLExpireDate) Then txtDLExpireDate.Text = CDate(Customer.DLExpireDate).ToString("MM/yyyy") Else txtDLExpireDate.ResetText()
            ' Sex is stored as a number that serves directly as the list index.
            cboSex.SelectedIndex = CInt(Customer.Sex)
            txtSSN.Text = Customer.SSN
            If Customer.DefaultCheckType <> "" Then cboCheckType.Text = Customer.DefaultCheckType
            txtConductor.Text = Customer.DefaultConductor
            ' Shown as currency only when above zero. Validation and SaveChanges strip the
            ' formatting again with Unformat.
            If Customer.MaxDailyLimit > 0 Then txtMaxDailyLimit.Text = Customer.MaxDailyLimit.ToString("C2")
            ' A fee table on the customer checks chkApplyFee, while one on the company clears it.
            ' In SaveChanges the box decides which of the two records receives the table.
            If Customer.FeeTable <> "" Then
                chkApplyFee.Checked = True
                cboTable.Text = Customer.FeeTable
            End If
            OFACVerified = Customer.OFACVerified
            ' Each image comes from the file store or from the record, as StoredImage decides.
            ' Each flag follows whether an image was found.
            picPicture.Image = StoredImage(Customer.Picture, Customer.PicturePath, My.Settings.BackupFSIncludeCustomerPictures)
            picExternal.Image = StoredImage(Customer.AdditionalImage1, Customer.AdditionalImage1Path, My.Settings.BackupFSIncludeCustomerIDs)
            picExternal.Visible = Not IsNothing(picExternal.Image)
            picFingerprint.Image = StoredImage(Customer.AdditionalImage2, Customer.AdditionalImage2Path, My.Settings.BackupFSIncludeCustomerFingerprints)
            bTookPicture = Not IsNothing(picPicture.Image)
            bScannedID = Not IsNothing(picExternal.Image)
            bFingerPrint = Not IsNothing(picFingerprint.Image)

            ' With no company or bank handed in, the customer's first account gives them.
            If IsNothing(Company) And IsNothing(Bank) Then
                ' Only the first account found is used. Its company, bank, account number and
                ' check maker are all loaded.
                Dim cb As New CustomerBanks(DataObject)
                cb.CustomerID = Customer.UID
                Dim accounts() As CustomerBanks = cb.Find()
                If accounts.Length > 0 Then
                    CustBank = accounts(0)
                    SetCompany(CustBank.CompanyID)
                    SetBank(CustBank.BankID)
                    txtCompanyAccountNo.Text = CustBank.AccountNumber
                    If CustBank.MakerID <> "" Then SetCheckMaker(CustBank.MakerID)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
        ' Restored even after a logged error, because this line is outside the Try.
        bInternal = bWasInternal
    End Sub

    ''' <summary>
    ''' Looks the company up by UID and hands it to the record overload.
    ''' </summary>
    Public Sub SetCompany(ByVal UID As String)
        Dim oComp As New Company(DataObject)
        SetCompany(oComp.GetCompany(UID))
    End Sub

    ''' <summary>
    ''' The officer's ID details are filled only while the company layout is selected. Callers must
    ''' therefore set the layout first, as SetCustomer does.
    ''' </summary>
    Public Sub SetCompany(ByVal NewCompany As Company)
        Dim bWasInternal As Boolean = bInternal
        Try
            If IsNothing(NewCompany) Then Exit Sub
            Company = NewCompany
            bInternal = True
            txtCompanyName.Text = Company.CompanyName
            txtCompanyAdd1.Text = Company.Address1
            txtCompanyAdd2.Text = Company.Address2
            txtCompanyCity.Text = Company.City
            txtCompanyST.Text = Company.State
            txtCompanyZip.Text = Company.ZipCode
            txtCompanyPhone.Text = Company.Phone
            txtCompanyFax.Text = Company.Fax
            If Company.FeeTable <> "" Then
                ' The company's own fee table wins the box. Since Load calls SetCompany after
                ' SetCustomer, the table shown is the company's when both records have one.
                chkApplyFee.Checked = False
                cboTable.Text = Company.FeeTable
            End If
            If optCompany.Checked Then
                txtOfficerIDNo.Text = Company.IDNumber
                cboOfficerIDType.Text = Company.IDType
                cboOfficerIDIssuedBy.Text = Company.IssuedBy
                If IsDate(Company.DOB) Then dtOfficerDOB.Text = CDate(Company.DOB).ToString("MM/dd/yyyy") Else dtOfficerDOB.ResetText()
                If IsDate(Company.DLExpireDate) Then txtOfficerDLExpireDate.Text = CDate(Company.DLExpireDate).ToString("MM/yyyy") Else txtOfficerDLExpireDate.ResetText()
                cboOfficerSex.SelectedIndex = Company.Sex
                txtOfficerSSN.Text = Company.SSN
                ' Replaces the customer's conductor only when the company has one.
                If Company.DefaultConductor <> "" Then txtConductor.Text = Company.DefaultConductor
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
        bInternal = bWasInternal
    End Sub

    ''' <summary>
    ''' CheckMaker is replaced by the lookup result. When nothing is found it ends as Nothing and
    ''' the maker fields keep their previous text. Unlike the other Set routines, this one does not
    ''' touch bInternal.
    ''' </summary>
    Public Sub SetCheckMaker(ByVal UID As String)
        Try
            CheckMaker = New Company(DataObject)
            CheckMaker = CheckMaker.GetCompany(UID)
            If IsNothing(CheckMaker) Then Exit Sub
            txtMakerName.Text = CheckMaker.CompanyName
            txtMakerAdd1.Text = CheckMaker.Address1
            txtMakerAdd2.Text = CheckMaker.Address2
            txtMakerCity.Text = CheckMaker.City
            txtMakerST.Text = CheckMaker.State
            txtMakerZip.Text = CheckMaker.ZipCode
            txtMakerPhone.Text = CheckMaker.Phone
            txtMakerFax.Text = CheckMaker.Fax
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks the bank up by UID and hands it to the record overload.
    ''' </summary>
    Public Sub SetBank(ByVal UID As String)
        Dim oBank As New Bank(DataObject)
        SetBank(oBank.GetBank(UID))
    End Sub

    Public Sub SetBank(ByVal NewBank As Bank)
        Dim bWasInternal As Boolean = bInternal
        Try
            If IsNothing(NewBank) Then Exit Sub
            Bank = NewBank
            bInternal = True
            txtBankRoutingNo.Text = Bank.RoutingNo
            txtBankName.Text = Bank.BankName
            txtBankAdd1.Text = Bank.Address1
            txtBankAdd2.Text = Bank.Address2
            txtBankCity.Text = Bank.City
            txtBankST.Text = Bank.State
            txtBankZip.Text = Bank.ZipCode
            txtBankPhone.Text = Bank.Phone
            txtBankFax.Text = Bank.Fax
            ' Shown as plain numeric text, so Validation's IsNumeric check accepts it as it
            ' stands.
            txtBankNSFCharge.Text = Bank.NSFCharge.ToString
            chkIsTreasuryBank.Checked = Bank.IsTreasuryBank
        Catch ex As Exception
            LogError(ex)
        End Try
        bInternal = bWasInternal
    End Sub

    ''' <summary>
    ''' Finds a company whose account at a bank with this routing number carries the account number
    ''' entered, and shows it.
    ''' </summary>
    Private Sub MatchCompany(ByVal RoutingNo As String)
        ' Runs only when an account number is entered and no company is loaded yet. It searches
        ' every bank with this routing number and, in each, every account with the entered number.
        ' The first account that names a company wins, and its check maker is loaded too. The bank
        ' itself is not loaded here.
        Try
            If txtCompanyAccountNo.Text.Trim = "" Or Not IsNothing(Company) Then Exit Sub
            Dim oBank As New Bank(DataObject)
            oBank.RoutingNo = RoutingNo
            For Each b As Bank In oBank.Find()
                Dim cb As New CustomerBanks(DataObject)
                cb.BankID = b.UID
                cb.AccountNumber = txtCompanyAccountNo.Text.Trim
                For Each acct As CustomerBanks In cb.Find()
                    If acct.CompanyID <> "" Then
                        SetCompany(acct.CompanyID)
                        If acct.MakerID <> "" Then SetCheckMaker(acct.MakerID)
                        Exit Sub
                    End If
                Next
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The file is used only when ImageStoringType is not 0, the file-store setting for that kind
    ''' of image is on, a path is given and the file exists. Otherwise the image held in the record
    ''' is returned, which may be Nothing. Example: with ImageStoringType 0, the file path is never
    ''' read.
    ''' </summary>
    Private Function StoredImage(ByVal Stored As Image, ByVal FilePath As String, ByVal InFileStore As Boolean) As Image
        If CInt(My.Settings.ImageStoringType) <> 0 And InFileStore And FilePath <> "" Then
            If File.Exists(FilePath) Then Return Image.FromFile(FilePath)
        End If
        Return Stored
    End Function

#End Region

#Region " Clearing "

    ''' <summary>
    ''' Empties the customer fields, the ID scan, the fingerprint and their flags, and resets the
    ''' OFAC state. bInternal is held True and then restored, so this can run inside a Set routine.
    ''' </summary>
    Private Sub ClearCustomerInfo()
        Dim bWasInternal As Boolean = bInternal
        bInternal = True
        Customer = Nothing
        For Each txt As TextBox In New TextBox() {txtCustFirst, txtCustMI, txtCustLast, txtCustAdd1, txtCustAdd2, txtCustCity, txtCustST, txtCustZip, txtCustPhone, txtCustWork, txtIDNo, txtSSN, txtConductor, txtMaxDailyLimit}
            txt.ResetText()
        Next
        ' For each list, the selection and the typed text are cleared separately.
        cboIDType.SelectedIndex = -1 : cboIDType.ResetText()
        cboIssuedBy.SelectedIndex = -1 : cboIssuedBy.ResetText()
        cboSex.SelectedIndex = -1
        dtDOB.ResetText()
        txtDLExpireDate.ResetText()
        picExternal.Image = Nothing
        picExternal.Visible = False
        picFingerprint.Image = Nothing
        bScannedID = False
        bFingerPrint = False
        bMAGRead = False
        bCustomerCancel = False
        OFACVerified = False
        bChangeConductor = True
        bInternal = bWasInternal
    End Sub

    ''' <summary>
    ''' Clears the company and officer fields and sets Company to Nothing, holding bInternal as the
    ''' other Clear routines do.
    ''' </summary>
    Private Sub ClearCompanyInfo()
        Dim bWasInternal As Boolean = bInternal
        bInternal = True
        Company = Nothing
        For Each txt As TextBox In New TextBox() {txtCompanyName, txtCompanyAdd1, txtCompanyAdd2, txtCompanyCity, txtCompanyST, txtCompanyZip, txtCompanyPhone, txtCompanyFax, txtOfficerIDNo, txtOfficerSSN}
            txt.ResetText()
        Next
        cboOfficerIDType.SelectedIndex = -1 : cboOfficerIDType.ResetText()
        cboOfficerIDIssuedBy.SelectedIndex = -1 : cboOfficerIDIssuedBy.ResetText()
        cboOfficerSex.SelectedIndex = -1
        dtOfficerDOB.ResetText()
        txtOfficerDLExpireDate.ResetText()
        bCompanyCancel = False
        bInternal = bWasInternal
    End Sub

    ''' <summary>
    ''' Clears the maker fields and record, leaving bInternal unchanged.
    ''' </summary>
    Private Sub ClearCheckMakerInfo()
        CheckMaker = Nothing
        For Each txt As TextBox In New TextBox() {txtMakerName, txtMakerAdd1, txtMakerAdd2, txtMakerCity, txtMakerST, txtMakerZip, txtMakerPhone, txtMakerFax}
            txt.ResetText()
        Next
        bMakerCancel = False
    End Sub

    ''' <summary>
    ''' Clears the bank and the account number; the routing number stays while it is being typed,
    ''' because typing there is what clears the bank.
    ''' </summary>
    Private Sub ClearBankInfo()
        ' The account number goes with the bank because it belongs to the bank account. CustBank
        ' is cleared as well, so SaveChanges writes a new account record.
        Dim bWasInternal As Boolean = bInternal
        bInternal = True
        Bank = Nothing
        CustBank = Nothing
        For Each txt As TextBox In New TextBox() {txtBankName, txtBankAdd1, txtBankAdd2, txtBankCity, txtBankST, txtBankZip, txtBankPhone, txtBankFax, txtBankNSFCharge, txtBankMemo, txtCompanyAccountNo}
            txt.ResetText()
        Next
        ' While the user is typing in the routing field, their text is kept.
        If Not txtBankRoutingNo.Focused Then txtBankRoutingNo.ResetText()
        chkIsTreasuryBank.Checked = False
        bBankCancel = False
        bInternal = bWasInternal
    End Sub

#End Region

#Region " Validation and saving "

    ''' <summary>
    ''' Checks the frame currently shown.
    ''' </summary>
    Private Function Validation() As Boolean
        Return Validation(CurrentFrame)
    End Function

    ''' <summary>
    ''' Checks one frame before the wizard moves on, or every frame for eCurrentFrame.All.
    ''' </summary>
    Private Function Validation(ByVal Frame As eCurrentFrame) As Boolean
        ' Checks Customer through Fingerprint, skipping frames that do not apply. The first frame
        ' that fails is shown and checking stops there. Summary is never checked, and Picture, ID
        ' and Fingerprint have no rules, so they always pass.
        Try
            If Frame = eCurrentFrame.All Then
                For f As Integer = eCurrentFrame.Customer To eCurrentFrame.Fingerprint
                    If Not Skipped(f) AndAlso Not Validation(CType(f, eCurrentFrame)) Then
                        ShowFrame(CType(f, eCurrentFrame))
                        Return False
                    End If
                Next
                Return True
            End If

            Select Case Frame
                Case eCurrentFrame.Customer
                    ' A first name is always required. A last name is required only for an
                    ' individual, because in the company layout these fields hold the company.
                    If txtCustFirst.Text.Trim = "" Then Return Failed(TranslateText("Customer must have a first name."), txtCustFirst)
                    If optIndividual.Checked And txtCustLast.Text.Trim = "" Then Return Failed(TranslateText("Customer must have a last name."), txtCustLast)
                    ' A name found on the do-not-cash list blocks the frame.
                    If CheckDNCList(txtCustFirst.Text.Trim & " " & txtCustLast.Text.Trim, DNCList.Types.Customer) Then Return False
                    ' The OFAC check applies only to individuals not yet verified, and is skipped
                    ' when disabled in the system options. Failed blocks the frame. Error lets the
                    ' wizard go on unverified, so the check runs again at the next validation. Any
                    ' other result marks the customer verified.
                    If optIndividual.Checked And Not OFACVerified And Not SystemOptions.DisableOFAC Then
                        Select Case ValidateOFAC(Me, txtCustFirst.Text, txtCustLast.Text)
                            Case OFACResults.Failed
                                Return False
                            Case OFACResults.Error
                                OFACVerified = False
                            Case Else
                                OFACVerified = True
                        End Select
                    End If
                    ' The daily limit is optional, but once entered it must be numeric after
                    ' Unformat removes the currency formatting.
                    If txtMaxDailyLimit.Text.Trim <> "" AndAlso Not IsNumeric(Unformat(txtMaxDailyLimit.Text)) Then Return Failed(TranslateText("The maximum daily limit must be an amount."), txtMaxDailyLimit)
                Case eCurrentFrame.Bank
                    ' The routing number is required in MinimumMode and optional otherwise. Once
                    ' given, it must be 9 numeric characters. Example: "12345678" fails for its
                    ' length, while an empty field passes outside MinimumMode.
                    If (MinimumMode Or txtBankRoutingNo.Text.Trim <> "") And (txtBankRoutingNo.Text.Trim.Length <> 9 Or Not IsNumeric(txtBankRoutingNo.Text.Trim)) Then Return Failed(TranslateText("The routing number must have 9 digits."), txtBankRoutingNo)
                    ' Once a routing number is given, the account number is required too.
                    If txtBankRoutingNo.Text.Trim <> "" And txtCompanyAccountNo.Text.Trim = "" Then Return Failed(TranslateText("You must enter the account number."), txtCompanyAccountNo)
                    If txtBankNSFCharge.Text.Trim <> "" And Not IsNumeric(txtBankNSFCharge.Text) Then Return Failed(TranslateText("The NSF charge must be an amount."), txtBankNSFCharge)
                    If txtBankName.Text.Trim <> "" AndAlso CheckDNCList(txtBankName.Text.Trim, DNCList.Types.Bank) Then Return False
                Case eCurrentFrame.Company
                    ' A company name is required in MinimumMode or in the company layout. For an
                    ' individual it is the check maker and may be left empty.
                    If (MinimumMode Or optCompany.Checked) And txtCompanyName.Text.Trim = "" Then Return Failed(TranslateText("You must enter the company name."), txtCompanyName)
                    If txtCompanyName.Text.Trim <> "" AndAlso CheckDNCList(txtCompanyName.Text.Trim, DNCList.Types.Company) Then Return False
                Case eCurrentFrame.CheckMaker
                    ' The check maker has no required fields, only the do-not-cash check.
                    If txtMakerName.Text.Trim <> "" AndAlso CheckDNCList(txtMakerName.Text.Trim, DNCList.Types.Company) Then Return False
            End Select
            ' Any frame without a rule passes.
            Return True
        Catch ex As Exception
            LogError(ex)
            ' A thrown error fails the check, so nothing is saved after an unexpected fault.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Always returns False, so callers can report and fail in one statement. Focus goes to the
    ''' field at fault.
    ''' </summary>
    Private Function Failed(ByVal Message As String, ByVal Field As Control) As Boolean
        MessageBox.Show(Message, TranslateText("Validation Failed"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Field.Focus()
        Return False
    End Function

    ''' <summary>
    ''' Saves company, check maker, bank, customer and the account that joins them, in that order
    ''' (as frmCustomers.SaveChanges), with the picture, ID scan and fingerprint taken here.
    ''' </summary>
    Private Function SaveChanges() As Boolean
        ' Validates every frame first. The order of saving matters because each AddNew gives the
        ' record the UID that later records need: the customer stores the bank and company UIDs,
        ' and the account stores all four.
        Cursor = Cursors.AppStarting
        Try
            ' On failure the frame at fault is already shown, and nothing is saved.
            If Not Validation(eCurrentFrame.All) Then
                Cursor = Cursors.Default
                Return False
            End If
            If Customer Is Nothing Then Customer = New ZaldaLia.Customer(DataObject)
            If Bank Is Nothing Then Bank = New ZaldaLia.Bank(DataObject)
            If Company Is Nothing Then Company = New ZaldaLia.Company(DataObject)
            If CustBank Is Nothing Then CustBank = New ZaldaLia.CustomerBanks(DataObject)
            If CheckMaker Is Nothing Then CheckMaker = New ZaldaLia.Company(DataObject)

            Company.CompanyName = txtCompanyName.Text
            Company.Address1 = txtCompanyAdd1.Text
            Company.Address2 = txtCompanyAdd2.Text
            Company.City = txtCompanyCity.Text
            Company.State = txtCompanyST.Text
            Company.ZipCode = txtCompanyZip.Text
            Company.Phone = txtCompanyPhone.Text
            Company.Fax = txtCompanyFax.Text
            Company.DummyMode = StoreLocation.DummyMode
            ' When chkApplyFee is checked, the fee table goes on the customer and the company's is
            ' cleared; when it is unchecked, the reverse happens.
            If chkApplyFee.Checked Then
                Company.FeeTable = ""
                Customer.FeeTable = cboTable.Text
            Else
                Company.FeeTable = cboTable.Text
                Customer.FeeTable = ""
            End If
            If optCompany.Checked Then
                Company.IDNumber = txtOfficerIDNo.Text
                Company.IDType = cboOfficerIDType.Text
                Company.IssuedBy = cboOfficerIDIssuedBy.Text
                If IsDate(dtOfficerDOB.Text) Then Company.DOB = CDate(dtOfficerDOB.Text) Else Company.DOB = Nothing
                If IsDate(txtOfficerDLExpireDate.Text) Then Company.DLExpireDate = CDate(txtOfficerDLExpireDate.Text).ToString("MM/yyyy") Else Company.DLExpireDate = ""
                ' With no sex selected, the first entry is chosen, and it also appears on screen.
                If cboOfficerSex.SelectedIndex = -1 Then cboOfficerSex.SelectedIndex = 0
                Company.Sex = cboOfficerSex.SelectedIndex
                Company.SSN = txtOfficerSSN.Text
                Company.DefaultConductor = txtConductor.Text
                Company.CompanyType = ZaldaLia.Company.CompanyTypes.Check_Casser_Owner
            End If
            ' The company is saved in both layouts. For an individual it is the check maker.
            If Company.UID = "" Then Company.AddNew() Else Company.Update()

            ' A separate check maker record exists only in the company layout.
            If optCompany.Checked Then
                CheckMaker.CompanyName = txtMakerName.Text
                CheckMaker.Address1 = txtMakerAdd1.Text
                CheckMaker.Address2 = txtMakerAdd2.Text
                CheckMaker.City = txtMakerCity.Text
                CheckMaker.State = txtMakerST.Text
                CheckMaker.ZipCode = txtMakerZip.Text
                CheckMaker.Phone = txtMakerPhone.Text
                CheckMaker.Fax = txtMakerFax.Text
                CheckMaker.CompanyType = ZaldaLia.Company.CompanyTypes.Other
                If CheckMaker.UID = "" Then CheckMaker.AddNew() Else CheckMaker.Update()
            End If

            ' An empty routing field leaves the routing number already on the record.
            If txtBankRoutingNo.Text <> "" Then Bank.RoutingNo = txtBankRoutingNo.Text
            Bank.BankName = txtBankName.Text
            Bank.Address1 = txtBankAdd1.Text
            Bank.Address2 = txtBankAdd2.Text
            Bank.City = txtBankCity.Text
            Bank.State = txtBankST.Text
            Bank.ZipCode = txtBankZip.Text
            Bank.Phone = txtBankPhone.Text
            Bank.Fax = txtBankFax.Text
            ' Validation has already required numeric text here. An empty field keeps the record's
            ' NSF charge.
            If txtBankNSFCharge.Text <> "" Then Bank.NSFCharge = Convert.ToDouble(txtBankNSFCharge.Text)
            Bank.DummyMode = StoreLocation.DummyMode
            Bank.IsTreasuryBank = chkIsTreasuryBank.Checked
            If Bank.UID = "" Then Bank.AddNew() Else Bank.Update()

            ' In MinimumMode an existing customer is not rewritten, but a new customer is still
            ' added.
            If Not MinimumMode Or Customer.UID = "" Then
                Customer.BankID = Bank.UID
                Customer.CompanyID = Company.UID
                If optCompany.Checked Then
                    Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Other
                Else
                    Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Customer
                End If
                Customer.FirstName = txtCustFirst.Text
                Customer.MiddleInitial = txtCustMI.Text
                Customer.LastName = txtCustLast.Text
                Customer.Address1 = txtCustAdd1.Text
                Customer.Address2 = txtCustAdd2.Text
                Customer.City = txtCustCity.Text
                Customer.State = txtCustST.Text
                Customer.ZipCode = txtCustZip.Text
                Customer.HomePhone = txtCustPhone.Text
                Customer.WorkPhone = txtCustWork.Text
                Customer.IDNumber = txtIDNo.Text
                Customer.IDType = cboIDType.Text
                Customer.IssuedBy = cboIssuedBy.Text
                If IsDate(dtDOB.Text) Then Customer.DOB = CDate(dtDOB.Text) Else Customer.DOB = Nothing
                If IsDate(txtDLExpireDate.Text) Then Customer.DLExpireDate = CDate(txtDLExpireDate.Text).ToString("MM/yyyy") Else Customer.DLExpireDate = ""
                ' With no sex selected, the first entry is chosen, as for the officer.
                If cboSex.SelectedIndex = -1 Then cboSex.SelectedIndex = 0
                Customer.Sex = cboSex.SelectedIndex
                Customer.SSN = txtSSN.Text
                Customer.DummyMode = StoreLocation.DummyMode
                Customer.OFACVerified = OFACVerified
                Customer.DefaultCheckType = cboCheckType.Text
                Customer.DefaultConductor = txtConductor.Text
                If txtMaxDailyLimit.Text.Trim <> "" Then Customer.MaxDailyLimit = Unformat(txtMaxDailyLimit.Text)
                If Customer.UID = "" Then Customer.AddNew() Else Customer.Update()

                ' The images go on the customer, or on the officer's company record for a company.
                Dim ci As Object = If(optIndividual.Checked, CObj(Customer), CObj(Company))
                If bTookPicture Then
                    ' ImageStoringType 0, or a file store turned off for pictures, keeps the image
                    ' in the record. Otherwise the image goes to the file store and only its path
                    ' is kept, which is the reverse of what StoredImage reads back.
                    If My.Settings.ImageStoringType = 0 Or Not CBool(My.Settings.BackupFSIncludeCustomerPictures) Then
                        ci.Picture = picPicture.Image
                    Else
                        ci.PicturePath = SaveImageToFileStore(ImageTypes.CustomerPicture, Imaging.ImageFormat.Jpeg, ci, picPicture.Image, "")
                    End If
                End If
                If bScannedID Then
                    If My.Settings.ImageStoringType = 0 Or Not CBool(My.Settings.BackupFSIncludeCustomerIDs) Then
                        ci.AdditionalImage1 = picExternal.Image
                    Else
                        ci.AdditionalImage1Path = SaveImageToFileStore(ImageTypes.CustomerID, Imaging.ImageFormat.Jpeg, ci, picExternal.Image, "")
                    End If
                End If
                ci.Update()
            End If

            ' The account is always written last, using the UIDs the saves above produced. MakerID
            ' changes only in the company layout; otherwise it keeps its loaded value.
            CustBank.CustomerID = Customer.UID
            CustBank.CompanyID = Company.UID
            If optCompany.Checked Then CustBank.MakerID = CheckMaker.UID
            CustBank.BankID = Bank.UID
            CustBank.AccountNumber = txtCompanyAccountNo.Text
            CustBank.Memo = txtBankMemo.Text
            CustBank.DummyMode = StoreLocation.DummyMode
            If CustBank.UID = "" Then CustBank.AddNew() Else CustBank.Update()

            ' The cursor is reset on every way out, including the failure paths.
            Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            Cursor = Cursors.Default
            LogError(ex)
            Return False
        End Try
    End Function

#End Region

#Region " Readers "

    ''' <summary>
    ''' Only successful reads are passed on; any other read status is ignored.
    ''' </summary>
    Public Sub CatchMAGRead(ByVal MagInfo As TCReader.MagInfo)
        Try
            If MagInfo.ReadStatus = TCReader.ReadStatus.Success Then SetMagInfo(MagInfo)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A check read fills the routing and account numbers and looks up the bank and the company.
    ''' </summary>
    Public Sub CatchCheckRead(ByVal CheckInfo As TCReader.CheckInfo)
        ' Check images are replaced only when the reader supplies them. The numbers are written
        ' with bInternal set True, and then both Leave handlers are called directly, as if the
        ' user had left each field.
        Try
            If Not IsNothing(CheckInfo.CheckImageS1) Then picCheckImageS1 = CheckInfo.CheckImageS1
            If Not IsNothing(CheckInfo.CheckImageS2) Then picCheckImageS2 = CheckInfo.CheckImageS2
            bInternal = True
            If CheckInfo.RoutingNumber <> "" Then txtBankRoutingNo.Text = CheckInfo.RoutingNumber
            If CheckInfo.AccountNumber <> "" Then txtCompanyAccountNo.Text = CheckInfo.AccountNumber
            bInternal = False
            txtBankRoutingNo_Leave(txtBankRoutingNo, EventArgs.Empty)
            txtCompanyAccountNo_Leave(txtCompanyAccountNo, EventArgs.Empty)
        Catch ex As Exception
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A card or barcode read: a customer with that ID number is loaded, otherwise the fields are
    ''' filled from the card. An expired card is warned about when the store asks for it.
    ''' </summary>
    Public Sub SetMagInfo(ByVal MagInfo As Object)
        ' MagInfo is late-bound, so any reader result with these members works. A card's ID number
        ' either loads the matching customer or leaves the fields to PopulateMAG.
        Try
            If IsNothing(MagInfo) Then Exit Sub
            bMAGRead = True
            ' An expiration whose year is 9999 is neither checked nor shown.
            If IsDate(MagInfo.ExpirationDate) AndAlso Year(MagInfo.ExpirationDate) <> 9999 Then
                Dim ExpDate As Date = CDate(MagInfo.ExpirationDate)
                ' The warning appears only when the date is before today and the option is on. The
                ' expiry is filled in either way, as month and year, in the customer or officer
                ' field by layout.
                If ExpDate.Date < GetToday.Date And SystemOptions.WarnOnExpiredID Then
                    MessageBox.Show("WARNING: " & vbNewLine & vbNewLine & "This identification card has expired", "Expired Card", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                If optIndividual.Checked Then txtDLExpireDate.Text = ExpDate.ToString("MM/yyyy") Else txtOfficerDLExpireDate.Text = ExpDate.ToString("MM/yyyy")
            End If
            ' The ID number is looked up only for an individual and only when it has at least 6
            ' characters after trimming. Example: "12345" skips the lookup and goes to
            ' PopulateMAG. The first match is loaded, and the card's own data is then not applied.
            If Not IsNothing(MagInfo.IDNumber) AndAlso CStr(MagInfo.IDNumber).Trim.Length >= 6 And optIndividual.Checked Then
                Dim Cust As New Customer(DataObject)
                Cust.IDNumber = MagInfo.IDNumber
                Dim Custs() As Customer = Cust.Find
                If Not IsNothing(Custs) AndAlso Custs.Length > 0 Then
                    SetCustomer(Custs(0).UID)
                    Exit Sub
                End If
            End If
            PopulateMAG(MagInfo)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks the check maker up on the research web site set under Setup.
    ''' </summary>
    Private Sub ResearchCheckMaker(ByVal MakerName As String)
        ' Builds the query from the Setup options. A base address without "?" gets "?field=name",
        ' and one with "?" gets "&field=name". The submit and extra parameters are each appended
        ' after "&". The name is escaped, so "A & B" becomes "A%20%26%20B". Nothing happens when
        ' the name or the base address is empty.
        Try
            If MakerName.Trim = "" Or SystemOptions.CheckMakerResearchURL = "" Then Exit Sub
            Dim sURL As String = SystemOptions.CheckMakerResearchURL
            sURL &= If(sURL.Contains("?"), "&", "?") & SystemOptions.CheckMakerResearchField & "=" & Uri.EscapeDataString(MakerName.Trim)
            If SystemOptions.CheckMakerResearchSubmit <> "" Then sURL &= "&" & SystemOptions.CheckMakerResearchSubmit
            If SystemOptions.CheckMakerResearchParams <> "" Then sURL &= "&" & SystemOptions.CheckMakerResearchParams
            LaunchBrowser(sURL)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

End Class
