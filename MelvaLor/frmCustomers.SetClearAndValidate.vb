Imports System.IO
Imports ZaldaLia

''' <summary>
''' The routines that the other pieces of frmCustomers call on the form itself: loading a
''' customer, company, check maker and bank onto the screen, clearing them, the individual and
''' company layouts, validation before a save, and the reader callbacks.
''' </summary>
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

#Region " Loading records "

    ''' <summary>
    ''' Looks the customer up by UID and passes the result on; when nothing is found the overload
    ''' below returns at once, so the screen keeps what it already shows.
    ''' </summary>
    Public Sub SetCustomer(ByVal UID As String)
        Dim oCust As New Customer(DataObject)
        SetCustomer(oCust.GetCustomer(UID))
    End Sub

    ''' <summary>
    ''' Shows the customer with the company, bank and check maker of its first account. Every
    ''' company and bank the customer has an account with is kept for the Next buttons.
    ''' </summary>
    Public Sub SetCustomer(ByVal NewCustomer As Customer)
        ' The order matters: ClearAll drops the old records and the Next lists first, the layout
        ' is chosen next so the right boxes are visible, and then the fields are filled.
        Try
            If IsNothing(NewCustomer) Then Exit Sub
            ClearAll()
            Customer = NewCustomer
            ' Raised after ClearAll, because ClearAll lowers the flag on its way out. It stays up
            ' until the last line of the method, which runs even when an exception is logged.
            bInternal = True

            ' Only the Other customer type gets the company layout; every other type is shown as
            ' an individual.
            If Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Other Then
                optCompany.Checked = True
                SetupScreen(ScreenType.stCompany)
            Else
                optIndividual.Checked = True
                SetupScreen(ScreenType.stIndividual)
            End If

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
            ' Dates that do not parse leave the picker empty instead of throwing. The DOB is shown
            ' as MM/dd/yyyy and the licence expiry as MM/yyyy.
            If IsDate(Customer.DOB) Then dtDOB.Text = CDate(Customer.DOB).ToString("MM/dd/yyyy") Else dtDOB.ResetText()
            If IsDate(Customer.DLExpireDate) Then txtDLExpireDate.Text = CDate(Customer.DLExpireDate).ToString("MM/yyyy") Else txtDLExpireDate.ResetText()
            ' The enum value is used directly as the list index, so the items in cboSex must stay
            ' in the same order as the Sex values.
            cboSex.SelectedIndex = CInt(Customer.Sex)
            txtSSN.Text = Customer.SSN
            cboCheckType.Text = Customer.DefaultCheckType
            txtConductor.Text = Customer.DefaultConductor
            OFACVerified = Customer.OFACVerified
            ' An empty fee table leaves chkApplyFee unchecked, as ClearAll left it.
            If Customer.FeeTable <> "" Then
                chkApplyFee.Checked = True
                cboTable.Text = Customer.FeeTable
            End If

            ' A company customer's photo and ID image belong to the officer, and SetCompany loads
            ' them into these same fields. The fingerprint below is loaded for both layouts.
            If optIndividual.Checked Then
                CustPicture = StoredImage(Customer.Picture, Customer.PicturePath, My.Settings.BackupFSIncludeCustomerPictures)
                AddImage1 = StoredImage(Customer.AdditionalImage1, Customer.AdditionalImage1Path, My.Settings.BackupFSIncludeCustomerIDs)
            End If
            Fingerprint = StoredImage(Customer.AdditionalImage2, Customer.AdditionalImage2Path, My.Settings.BackupFSIncludeCustomerFingerprints)

            ' The customer's accounts give its companies and banks; the first account is shown.
            Dim cb As New CustomerBanks(DataObject)
            cb.CustomerID = Customer.UID
            Dim accounts() As CustomerBanks = cb.Find()
            MultiCompanies = New ArrayList
            MultiBanks = New ArrayList
            For Each acct As CustomerBanks In accounts
                ' Duplicates are skipped, so each company and bank appears once. For example, the
                ' accounts (C1,B1), (C1,B2) and (C2,B1) give the companies [C1, C2] and the banks
                ' [B1, B2], and both Next controls come on.
                If acct.CompanyID <> "" AndAlso Not MultiCompanies.Contains(acct.CompanyID) Then MultiCompanies.Add(acct.CompanyID)
                If acct.BankID <> "" AndAlso Not MultiBanks.Contains(acct.BankID) Then MultiBanks.Add(acct.BankID)
            Next
            ' With no usable accounts, the company and bank stored on the customer record become
            ' the only entries.
            If MultiCompanies.Count = 0 And Customer.CompanyID <> "" Then MultiCompanies.Add(Customer.CompanyID)
            If MultiBanks.Count = 0 And Customer.BankID <> "" Then MultiBanks.Add(Customer.BankID)
            ' The Next buttons step from these indexes; they start at 0 to match the first company
            ' and bank shown below.
            CurrentCompany = 0
            CurrentBank = 0
            If accounts.Length > 0 Then
                CustBank = accounts(0)
                ' SetCompany runs before SetBank, so SetBank can narrow its account search by the
                ' company just loaded.
                SetCompany(CustBank.CompanyID)
                SetBank(CustBank.BankID)
                ' The check maker box is visible only in the company layout, so an individual's
                ' maker is not loaded.
                If optCompany.Checked And CustBank.MakerID <> "" Then SetCheckMaker(CustBank.MakerID)
            Else
                If MultiCompanies.Count > 0 Then SetCompany(MultiCompanies(0).ToString)
                If MultiBanks.Count > 0 Then SetBank(MultiBanks(0).ToString)
            End If
            btnNextCompany.Visible = MultiCompanies.Count > 1
            ' The bank button is enabled rather than hidden, and it stays disabled in the Lite
            ' edition even when there are several banks.
            btnNextBank.Enabled = MultiBanks.Count > 1 And MelvaLorVersion <> MelvaLorVersions.Lite

            ' These menu states run after SetCompany, so for a company customer they reflect the
            ' officer's images that SetCompany loaded.
            btnShowPicture.Enabled = Not IsNothing(CustPicture)
            mnuShowPicture.Enabled = Not IsNothing(CustPicture)
            mnuRemoveCustomerPhoto.Enabled = Not IsNothing(CustPicture)
            mnuShowExternalImage.Enabled = Not IsNothing(AddImage1)
            mnuRemoveIDCard.Enabled = Not IsNothing(AddImage1)
            mnuShowFingerprint.Enabled = Not IsNothing(Fingerprint) And MelvaLorVersion <> MelvaLorVersions.Lite
            mnuRemoveFingerprint.Enabled = Not IsNothing(Fingerprint)
            mnuRemoveRFIDCard.Enabled = Customer.RFID <> ""
            mnuRemoveMaxDailyLimit.Enabled = Customer.MaxDailyLimit > 0
            mnuRemoveCustomerCredit.Enabled = Customer.Credit > 0 And FCSecurity.CheckUserAccess(4398046511104L)

            ' A deleted customer can be brought back from the same menu item.
            If Customer.Active Then
                mnuDelete.Text = "Delete Customer"
            Else
                mnuDelete.Text = "Undelete Customer"
            End If
            mnuDelete.Enabled = True
            ' The customer is kept in these two fields as well; ClearCustomerInfo clears all three
            ' together.
            strCurCustomerID = Customer.UID
            oCustomer = Customer
        Catch ex As Exception
            LogError(ex)
        End Try
        bInternal = False
    End Sub

    ''' <summary>
    ''' Looks the company up by UID; a missing company leaves the company box as it is.
    ''' </summary>
    Public Sub SetCompany(ByVal UID As String)
        Dim oComp As New Company(DataObject)
        SetCompany(oComp.GetCompany(UID))
    End Sub

    ''' <summary>
    ''' For an individual the company is the check maker; for a company customer it is the officer,
    ''' whose ID fields and images are shown as well.
    ''' </summary>
    Public Sub SetCompany(ByVal oCompany As Company)
        ' The caller's flag is saved and put back at the end, so a call from SetCustomer does not
        ' lower the flag that SetCustomer raised.
        Dim bWasInternal As Boolean = bInternal
        Try
            If IsNothing(oCompany) Then Exit Sub
            Company = oCompany
            bInternal = True
            txtCompanyName.Text = Company.CompanyName
            txtCompanyAdd1.Text = Company.Address1
            txtCompanyAdd2.Text = Company.Address2
            txtCompanyCity.Text = Company.City
            txtCompanyST.Text = Company.State
            txtCompanyZip.Text = Company.ZipCode
            txtCompanyPhone.Text = Company.Phone
            txtCompanyFax.Text = Company.Fax
            chkCompanyActive.Checked = Company.Active
            ' A company's fee table replaces the customer's table in the list and unchecks
            ' chkApplyFee.
            If Company.FeeTable <> "" Then
                chkApplyFee.Checked = False
                cboTable.Text = Company.FeeTable
            End If
            ' Officer fields are filled only in the company layout, where SetupScreen makes them
            ' visible.
            If optCompany.Checked Then
                txtOfficerIDNo.Text = Company.IDNumber
                cboOfficerIDType.Text = Company.IDType
                cboOfficerIDIssuedBy.Text = Company.IssuedBy
                If IsDate(Company.DOB) Then dtOfficerDOB.Text = CDate(Company.DOB).ToString("MM/dd/yyyy") Else dtOfficerDOB.ResetText()
                If IsDate(Company.DLExpireDate) Then txtOfficerDLExpireDate.Text = CDate(Company.DLExpireDate).ToString("MM/yyyy") Else txtOfficerDLExpireDate.ResetText()
                cboOfficerSex.SelectedIndex = Company.Sex
                txtOfficerSSN.Text = Company.SSN
                ' An empty default conductor on the company keeps the customer's conductor.
                If Company.DefaultConductor <> "" Then txtConductor.Text = Company.DefaultConductor
                CustPicture = StoredImage(Company.Picture, Company.PicturePath, My.Settings.BackupFSIncludeCustomerPictures)
                AddImage1 = StoredImage(Company.AdditionalImage1, Company.AdditionalImage1Path, My.Settings.BackupFSIncludeCustomerIDs)
                btnShowPicture.Enabled = Not IsNothing(CustPicture)
                mnuShowPicture.Enabled = Not IsNothing(CustPicture)
                mnuShowExternalImage.Enabled = Not IsNothing(AddImage1)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
        bInternal = bWasInternal
    End Sub

    Public Sub SetCheckMaker(ByVal UID As String)
        Try
            ' CheckMaker takes the lookup result even when it is Nothing; in that case the maker
            ' boxes keep their old text.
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
    ''' Looks the bank up by UID; a missing bank leaves the bank box unchanged.
    ''' </summary>
    Public Sub SetBank(ByVal UID As String)
        Dim oBank As New Bank(DataObject)
        SetBank(oBank.GetBank(UID))
    End Sub

    ''' <summary>
    ''' Shows the bank and, when the customer has an account there, its account number and memo.
    ''' </summary>
    Public Sub SetBank(ByVal oBank As Bank)
        ' Saved and restored for the same reason as in SetCompany.
        Dim bWasInternal As Boolean = bInternal
        Try
            If IsNothing(oBank) Then Exit Sub
            Bank = oBank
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
            txtBankNSFCharge.Text = Bank.NSFCharge.ToString
            chkIsTreasuryBank.Checked = Bank.IsTreasuryBank

            ' The account number and memo come from this customer's first account at this bank,
            ' limited to the loaded company when there is one. When no account matches, both boxes
            ' keep their current text.
            If Not IsNothing(Customer) Then
                Dim cb As New CustomerBanks(DataObject)
                cb.CustomerID = Customer.UID
                cb.BankID = Bank.UID
                If Not IsNothing(Company) Then cb.CompanyID = Company.UID
                Dim accounts() As CustomerBanks = cb.Find()
                If accounts.Length > 0 Then
                    CustBank = accounts(0)
                    txtCompanyAccountNo.Text = CustBank.AccountNumber
                    txtBankMemo.Text = CustBank.Memo
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
        bInternal = bWasInternal
    End Sub

    ''' <summary>
    ''' Finds the companies whose accounts at a bank with this routing number carry the account
    ''' number on screen, and shows the first; the Next button steps through the others.
    ''' </summary>
    Private Sub MatchCompany(ByVal RoutingNo As String)
        Try
            ' Runs only when an account number has been typed and no company is loaded yet, so it
            ' never replaces a company already on screen.
            If txtCompanyAccountNo.Text.Trim = "" Or Not IsNothing(Company) Then Exit Sub
            Dim oBank As New Bank(DataObject)
            oBank.RoutingNo = RoutingNo
            MultiCompanies = New ArrayList
            ' Several bank records can share a routing number, so each one is searched for
            ' accounts with the typed number, and each company is kept once.
            For Each b As Bank In oBank.Find()
                Dim cb As New CustomerBanks(DataObject)
                cb.BankID = b.UID
                cb.AccountNumber = txtCompanyAccountNo.Text.Trim
                For Each acct As CustomerBanks In cb.Find()
                    If acct.CompanyID <> "" AndAlso Not MultiCompanies.Contains(acct.CompanyID) Then MultiCompanies.Add(acct.CompanyID)
                Next
            Next
            If MultiCompanies.Count > 0 Then
                CurrentCompany = 0
                SetCompany(MultiCompanies(0).ToString)
            End If
            ' The company index is reset only when a match is found, but the Next button is always
            ' updated to match the new list.
            btnNextCompany.Visible = MultiCompanies.Count > 1
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored image, or the file-store copy when that kind of image goes to the file
    ''' store and the file exists.
    ''' </summary>
    Private Function StoredImage(ByVal Stored As Image, ByVal FilePath As String, ByVal InFileStore As Boolean) As Image
        ' The file copy is used only when images are stored outside the database (ImageStoringType
        ' is not 0), this kind of image is included, and a path is set. For example, with storing
        ' type 1, InFileStore True and a path whose file exists, the file is loaded. A missing
        ' file falls back to the stored image, which may be Nothing.
        If CInt(My.Settings.ImageStoringType) <> 0 And InFileStore And FilePath <> "" Then
            If File.Exists(FilePath) Then Return Image.FromFile(FilePath)
        End If
        Return Stored
    End Function

#End Region

#Region " Screen "

    ''' <summary>
    ''' The individual screen has the customer, the check maker (the company box) and the bank.
    ''' The company screen adds the officer's ID fields to the company box and shows the check
    ''' maker box.
    ''' </summary>
    Private Sub SetupScreen(ByVal Screen As ScreenType)
        ' Every officer field and the maker box share this single flag, so the two layouts are
        ' exact opposites.
        Dim bCompany As Boolean = (Screen = ScreenType.stCompany)
        Try
            xMaker.Visible = bCompany
            lblOfficerIDNo.Visible = bCompany : txtOfficerIDNo.Visible = bCompany
            lblOfficerSSN.Visible = bCompany : txtOfficerSSN.Visible = bCompany
            lblOfficerDOB.Visible = bCompany : dtOfficerDOB.Visible = bCompany
            lblOfficerSex.Visible = bCompany : cboOfficerSex.Visible = bCompany
            lblOfficerIssuedBy.Visible = bCompany : cboOfficerIDIssuedBy.Visible = bCompany
            lblOfficerDLExpireDate.Visible = bCompany : txtOfficerDLExpireDate.Visible = bCompany
            cboOfficerIDType.Visible = bCompany
            mnuCopyIndividualToOfficer.Enabled = bCompany
            mnuCopyOfficerToMaker.Enabled = bCompany
            lblMakerName2.Visible = bCompany
            If bCompany Then
                xCompany.CaptionText = "Corporate Information"
                xCustomer.CaptionText = "Company Information"
            Else
                xCompany.CaptionText = "Check Maker Information"
                xCustomer.CaptionText = "Customer Information"
            End If
            ' The conductor follows the names again until it is typed over.
            bChangeConductor = True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the fee table list; the default table is selected, and the last entry opens the fee
    ''' tables form.
    ''' </summary>
    Public Sub GetFeeTables()
        Try
            Dim ioFee As New Fee(DataObject)
            ' The current text is kept so that a table that still exists stays selected after the
            ' list is rebuilt.
            Dim sCurrent As String = cboTable.Text
            Dim iDefaultIndex As Integer = 0
            cboTable.Items.Clear()
            Dim FeeTables() As Fee.FeeTable = ioFee.EnumerateFeeTables
            For i As Integer = 0 To FeeTables.Length - 1
                cboTable.Items.Add(FeeTables(i).Name)
                ' When several tables are marked default, the last one wins.
                If FeeTables(i).IsDefault Then iDefaultIndex = i
            Next
            ' An empty list still gets one entry, so index 0 below is valid.
            If cboTable.Items.Count = 0 Then cboTable.Items.Add("Default")
            ' Choosing the "<Add New...>" entry does not survive a refill. For example, with
            ' tables A, B (default) and C: the text C keeps C selected, while an empty text or
            ' "<Add New...>" selects B.
            If sCurrent <> "" And sCurrent <> "<Add New...>" And cboTable.Items.Contains(sCurrent) Then
                cboTable.SelectedItem = sCurrent
            Else
                cboTable.SelectedIndex = iDefaultIndex
            End If
            ' Added after the selection is made, so it is always the last item and can never be
            ' the default.
            cboTable.Items.Add("<Add New...>")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the rights of the user who is logged on onto the menus and buttons of this form.
    ''' </summary>
    Private Sub SetScreenSecurity()
        Try
            ' 512 is the right to add or edit customers (NortaViaHelper.ePermissions.AddCustomer).
            Dim bEdit As Boolean = FCSecurity.CheckUserAccess(NortaVia.NortaViaHelper.ePermissions.AddCustomer)
            btnOK.Enabled = bEdit
            btnApply.Enabled = bEdit
            mnuSave.Enabled = bEdit
            mnuDelete.Enabled = bEdit And Not IsNothing(Customer)
            ' The fingerprint and credit removal items are combined with their current state, so
            ' an item disabled because nothing is loaded stays disabled even for users who have
            ' the right.
            mnuRemoveFingerprint.Enabled = mnuRemoveFingerprint.Enabled And FCSecurity.CheckUserAccess(NortaVia.NortaViaHelper.ePermissions.FingerPrintRemoval)
            mnuSetCustomerCredit.Enabled = FCSecurity.CheckUserAccess(4398046511104L)
            mnuRemoveCustomerCredit.Enabled = mnuRemoveCustomerCredit.Enabled And FCSecurity.CheckUserAccess(4398046511104L)
            lnkVerifyCustomer.Visible = FCSecurity.CheckSystemAccess(NortaVia.NortaViaHelper.eSystemOptions.UseIDVerification)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region " Clearing "

    ''' <summary>
    ''' Empties the whole screen and drops the loaded records, so the next save makes new ones.
    ''' </summary>
    Private Sub ClearAll()
        ' Each of these clearers restores the flag it found, so the flag ends as it was before
        ' ClearAll, and ClearAll then leaves it False.
        ClearCustomerInfo()
        ClearCompanyInfo()
        ClearCheckMakerInfo()
        ClearBankInfo()
        bInternal = True
        ' The routing number is reset here because ClearBankInfo skips it while that box has
        ' focus.
        txtBankRoutingNo.ResetText()
        bInternal = False
        lvResults.Items.Clear()
        ' The Next lists are set to Nothing, not emptied; SetCustomer and MatchCompany build new
        ' lists before using them.
        MultiCompanies = Nothing
        MultiBanks = Nothing
        btnNextCompany.Visible = False
        mnuDelete.Text = "Delete Customer"
        ' The delete item stays disabled until SetCustomer loads a customer.
        mnuDelete.Enabled = False
    End Sub

    Private Sub ClearCustomerInfo()
        Dim bWasInternal As Boolean = bInternal
        bInternal = True
        ' The customer, its shown copy, its current account and its ID are dropped together, so
        ' nothing from the previous customer is left for a save to use.
        Customer = Nothing
        oCustomer = Nothing
        CustBank = Nothing
        strCurCustomerID = ""
        For Each txt As TextBox In New TextBox() {txtCustFirst, txtCustMI, txtCustLast, txtCustAdd1, txtCustAdd2, txtCustCity, txtCustST, txtCustZip, txtCustPhone, txtCustWork, txtIDNo, txtSSN, txtConductor}
            txt.ResetText()
        Next
        cboIDType.SelectedIndex = -1 : cboIDType.ResetText()
        cboIssuedBy.SelectedIndex = -1 : cboIssuedBy.ResetText()
        cboSex.SelectedIndex = -1
        dtDOB.ResetText()
        txtDLExpireDate.ResetText()
        chkApplyFee.Checked = False
        CustPicture = Nothing
        AddImage1 = Nothing
        Fingerprint = Nothing
        OFACVerified = False
        ' Card reads, OFAC checks and the conductor's link to the names start over for the next
        ' customer.
        bMAGRead = False
        bChangeConductor = True
        btnShowPicture.Enabled = False
        For Each mnu As ToolStripMenuItem In New ToolStripMenuItem() {mnuShowPicture, mnuShowExternalImage, mnuShowFingerprint, mnuRemoveIDCard, mnuRemoveFingerprint, mnuRemoveCustomerPhoto, mnuRemoveRFIDCard, mnuRemoveMaxDailyLimit, mnuRemoveCustomerCredit}
            mnu.Enabled = False
        Next
        bInternal = bWasInternal
    End Sub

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
        ' A cleared company defaults to active, so a new company is saved as active unless the box
        ' is unchecked.
        chkCompanyActive.Checked = True
        bInternal = bWasInternal
    End Sub

    ''' <summary>
    ''' Unlike the other clearers, this one does not raise bInternal while it resets the maker
    ''' boxes.
    ''' </summary>
    Private Sub ClearCheckMakerInfo()
        CheckMaker = Nothing
        For Each txt As TextBox In New TextBox() {txtMakerName, txtMakerAdd1, txtMakerAdd2, txtMakerCity, txtMakerST, txtMakerZip, txtMakerPhone, txtMakerFax}
            txt.ResetText()
        Next
    End Sub

    ''' <summary>
    ''' Clears the bank details and, unless ClearAccount is False, the customer's account number. The
    ''' routing number is left alone while it is the field being typed in, because typing there is
    ''' what clears the bank.
    ''' </summary>
    Private Sub ClearBankInfo(Optional ByVal ClearAccount As Boolean = True)
        Dim bWasInternal As Boolean = bInternal
        bInternal = True
        Bank = Nothing
        For Each txt As TextBox In New TextBox() {txtBankName, txtBankAdd1, txtBankAdd2, txtBankCity, txtBankST, txtBankZip, txtBankPhone, txtBankFax, txtBankNSFCharge, txtBankMemo}
            txt.ResetText()
        Next
        ' Resetting the box the user is typing in would erase their own typing, so a focused
        ' routing number is left alone.
        If Not txtBankRoutingNo.Focused Then txtBankRoutingNo.ResetText()
        chkIsTreasuryBank.Checked = False
        ' With ClearAccount False, the account number and its account record survive a change of
        ' bank.
        If ClearAccount Then
            CustBank = Nothing
            txtCompanyAccountNo.ResetText()
        End If
        bInternal = bWasInternal
    End Sub

#End Region

#Region " Validation and saving "

    ''' <summary>
    ''' Checks the screen before a save: the names, the Do-Not-Cash list, a nine-digit routing number
    ''' with its account number, and the watch list for a new individual.
    ''' </summary>
    Private Function Validation() As Boolean
        Try
            ' The checks run in order, and the first failure shows its message, moves focus to the
            ' field and returns False.
            If txtCustFirst.Text.Trim = "" Then
                MessageBox.Show(TranslateText("Customer must have a first name."), TranslateText("Validation Failed"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustFirst.Focus()
                Return False
            End If
            ' A last name is required only for individuals; in the company layout the first name
            ' box is the only customer name checked.
            If optIndividual.Checked And txtCustLast.Text.Trim = "" Then
                MessageBox.Show(TranslateText("Customer must have a last name."), TranslateText("Validation Failed"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustLast.Focus()
                Return False
            End If
            If optCompany.Checked And txtCompanyName.Text.Trim = "" Then
                MessageBox.Show(TranslateText("A company must have an officer."), TranslateText("Validation Failed"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCompanyName.Focus()
                Return False
            End If
            If txtBankRoutingNo.Text.Trim <> "" Then
                ' A routing number is optional, but when one is given it must be 9 characters and
                ' numeric, and an account number then becomes required. For example, "12345678"
                ' fails on length.
                If txtBankRoutingNo.Text.Trim.Length <> 9 Or Not IsNumeric(txtBankRoutingNo.Text.Trim) Then
                    MessageBox.Show(TranslateText("The routing number must have 9 digits."), TranslateText("Validation Failed"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtBankRoutingNo.Focus()
                    Return False
                End If
                If txtCompanyAccountNo.Text.Trim = "" Then
                    MessageBox.Show(TranslateText("You must enter the account number."), TranslateText("Validation Failed"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtCompanyAccountNo.Focus()
                    Return False
                End If
            End If
            If txtBankNSFCharge.Text.Trim <> "" And Not IsNumeric(txtBankNSFCharge.Text) Then
                MessageBox.Show(TranslateText("The NSF charge must be an amount."), TranslateText("Validation Failed"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtBankNSFCharge.Focus()
                Return False
            End If
            ' CheckDNCList returning True blocks the save. The customer is checked as "first
            ' last", and the company and bank only when they have a name.
            If CheckDNCList(txtCustFirst.Text.Trim & " " & txtCustLast.Text.Trim, DNCList.Types.Customer) Then Return False
            If txtCompanyName.Text.Trim <> "" AndAlso CheckDNCList(txtCompanyName.Text.Trim, DNCList.Types.Company) Then Return False
            If txtBankName.Text.Trim <> "" AndAlso CheckDNCList(txtBankName.Text.Trim, DNCList.Types.Bank) Then Return False
            ' Runs only for individuals not yet verified. A customer loaded as verified skips it,
            ' and a pass sets the flag, so later saves in the same session skip it too.
            If optIndividual.Checked And Not OFACVerified And Not SystemOptions.DisableOFAC Then
                Select Case ValidateOFAC(Me, txtCustFirst.Text, txtCustLast.Text)
                    Case OFACResults.Failed
                        Return False
                    Case OFACResults.Error
                        ' A lookup error does not block the save; it leaves the customer
                        ' unverified, so the check runs again on the next validation.
                        OFACVerified = False
                    Case Else
                        OFACVerified = True
                End Select
            End If
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends the saved company with its bank account to the check service, which keeps the store's
    ''' makers (file: the request written to sABAXMLFile).
    ''' </summary>
    Private Function ProcessCompanySave(ByVal sABAXMLFile As String, ByVal AccountNumber As String, ByVal oCompany As Company, ByVal oBank As Bank) As TCProcessor.TCProcessorHelper.Results
        Dim proc As New TCProcessor.TCProcessorHelper
        Dim chk As New TCProcessor.TCProcessorHelper.Check
        Try
            ' With the check service off or no service address set, an empty Results is returned
            ' without a call. An empty Results is also the answer when the call throws.
            If Not StoreLocation.UseCheckGuard Or StoreLocation.ServiceURL = "" Then Return New TCProcessor.TCProcessorHelper.Results
            proc.URL = StoreLocation.ServiceURL
            proc.UserName = StoreLocation.ServiceUserName
            proc.Password = StoreLocation.ServicePassword
            proc.StoreID = StoreLocation.UID
            proc.FilePath = sABAXMLFile
            chk.RoutingNumber = oBank.RoutingNo
            chk.AccountNumber = AccountNumber
            proc.CheckDetails = chk
            proc.CompanyName = oCompany.CompanyName
            proc.Address = oCompany.Address1
            proc.Address2 = oCompany.Address2
            proc.City = oCompany.City
            proc.State = oCompany.State
            proc.Zip = oCompany.ZipCode
            proc.Phone = oCompany.Phone
            proc.Fax = oCompany.Fax
            ' The service details, the account and the company's name, address and phones all go
            ' out in one request.
            Return proc.ProcessSaveCompany(True)
        Catch ex As Exception
            LogError(ex)
            Return New TCProcessor.TCProcessorHelper.Results
        End Try
    End Function

#End Region

#Region " Readers "

    Public Sub CatchMAGRead(ByVal MagInfo As TCReader.MagInfo)
        Try
            ' Failed reads are dropped; only a successful card read reaches SetMagInfo.
            If MagInfo.ReadStatus = TCReader.ReadStatus.Success Then SetMagInfo(MagInfo)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub CatchBarCodeRead(ByVal BarInfo As TCReader.BarCodeInfo)
        Try
            ' Barcode reads follow the same path as card reads, through the SetMagInfo overload
            ' that takes barcode data.
            If BarInfo.ReadStatus = TCReader.ReadStatus.Success Then SetMagInfo(BarInfo)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A check read fills the routing and account numbers and looks up the bank and its maker.
    ''' </summary>
    Public Sub CatchCheckRead(ByVal CheckInfo As TCReader.CheckInfo)
        Try
            ' Both numbers are written while bInternal is raised.
            bInternal = True
            txtBankRoutingNo.Text = CheckInfo.RoutingNumber
            txtCompanyAccountNo.Text = CheckInfo.AccountNumber
            bInternal = False
            ' The Leave handler is then called directly, so a scanned check runs the same bank
            ' lookup as a typed routing number.
            txtBankRoutingNo_Leave(txtBankRoutingNo, EventArgs.Empty)
        Catch ex As Exception
            ' The flag is lowered here as well, so a failed read does not leave it raised.
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a card read that could not be used in BadMAG.log in the data folder, so the reader
    ''' can be checked.
    ''' </summary>
    Private Sub LogBadMAG(ByVal RawMAG As String)
        Try
            ' Each bad read is added as one line, "[time] raw data". AppendAllText creates the
            ' file when it does not exist.
            File.AppendAllText(Path.Combine(CommonDataPath, "BadMAG.log"), "[" & Now.ToString & "] " & RawMAG & vbNewLine)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks the check maker up on the research web site set under Setup.
    ''' </summary>
    Private Sub ResearchCheckMaker(ByVal MakerName As String)
        Try
            ' Nothing is opened when there is no maker name or no research address.
            If MakerName.Trim = "" Or SystemOptions.CheckMakerResearchURL = "" Then Exit Sub
            Dim sURL As String = SystemOptions.CheckMakerResearchURL
            ' The first parameter joins with "?" when the address has no query yet and with "&"
            ' when it has one. The name is escaped, so "Acme Co" is sent as Acme%20Co.
            sURL &= If(sURL.Contains("?"), "&", "?") & SystemOptions.CheckMakerResearchField & "=" & Uri.EscapeDataString(MakerName.Trim)
            ' The optional submit and extra parameters are always joined with "&", since the name
            ' parameter has already started the query.
            If SystemOptions.CheckMakerResearchSubmit <> "" Then sURL &= "&" & SystemOptions.CheckMakerResearchSubmit
            If SystemOptions.CheckMakerResearchParams <> "" Then sURL &= "&" & SystemOptions.CheckMakerResearchParams
            LaunchBrowser(sURL)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' The boxes that look a record up when they are left, and their labels, say so in a balloon
    ''' (TT) while the mouse is over them.
    ''' </summary>
    Private Sub FieldHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label18.MouseEnter, Label19.MouseEnter, Label20.MouseEnter, Label33.MouseEnter, lblMakerName.MouseEnter, txtBankName.MouseEnter, txtBankRoutingNo.MouseEnter, txtCompanyAccountNo.MouseEnter, txtCompanyName.MouseEnter, txtCustFirst.MouseEnter, txtCustLast.MouseEnter
        Try
            Dim ctl As Control = CType(sender, Control)
            Dim sHelp As String
            ' The help text is chosen by the control's Name, so renaming a control sends it to a
            ' different case. lblMakerName and txtCompanyName fall through to Case Else.
            Select Case ctl.Name
                Case "Label33", "txtCustFirst", "txtCustLast"
                    sHelp = "Type a first or last name and leave the box to list the customers who match."
                Case "Label19", "txtBankRoutingNo"
                    sHelp = "Type the 9 digit routing number and leave the box to look the bank up."
                Case "Label20", "txtCompanyAccountNo"
                    sHelp = "Type the account number and leave the box to find the company that has this account."
                Case "Label18", "txtBankName"
                    sHelp = "With no routing number, type part of the bank's name and leave the box to choose the bank."
                Case Else
                    sHelp = "Type part of the name and leave the box to choose from the companies on file. Click the label to research the check maker."
            End Select
            ' The balloon is created on the first hover and reused after that.
            If IsNothing(TT) Then TT = New BalloonToolTips
            TT.ToolTipTitle = TranslateText("Look up")
            ' The balloon is anchored at the bottom centre of the control.
            TT.Show(TranslateText(sHelp), ctl, ctl.Width \ 2, ctl.Height)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub FieldHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label18.MouseLeave, Label19.MouseLeave, Label20.MouseLeave, Label33.MouseLeave, lblMakerName.MouseLeave, txtBankName.MouseLeave, txtBankRoutingNo.MouseLeave, txtCompanyAccountNo.MouseLeave, txtCompanyName.MouseLeave, txtCustFirst.MouseLeave, txtCustLast.MouseLeave
        ' Hides the balloon for the control the mouse has left; before any hover there is no
        ' balloon to hide.
        If Not IsNothing(TT) Then TT.Hide(CType(sender, Control))
    End Sub

    ''' <summary>Closes the form; in the fixed (MDI) style Cancel's dialog result does not.</summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, mnuExit.Click
        ' The same handler serves the Cancel button and the Exit menu item.
        Me.Close()
    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        ClearCustomerInfo()
        ClearCompanyInfo()
        ClearCheckMakerInfo()
        ClearBankInfo()
        ' ClearAll alone already runs the four clearers above and also empties the results list
        ' and the Next lists.
        ClearAll()
        ' A new record always starts in the individual layout with focus in the first name box.
        optIndividual.Checked = True
        SetupScreen(ScreenType.stIndividual)
        txtCustFirst.Focus()
    End Sub

    ''' <summary>
    ''' Shortly after the form opens, or a customer is loaded, the customer's notes pop up in a
    ''' balloon (m_AlertOnLoad) beside the form.
    ''' </summary>
    Private Sub tmrPopup_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPopup.Tick
        ' The timer is stopped first, so the popup fires once for each start of the timer, even
        ' when there are no notes.
        tmrPopup.Enabled = False
        Try
            If IsNothing(Customer) OrElse Customer.UID = "" Then Exit Sub
            Dim notes() As CustomerNotes = New CustomerNotes(DataObject).GetCustomerNotes(Customer.UID)
            If notes.Length = 0 Then Exit Sub
            Dim sText As String = ""
            For Each n As CustomerNotes In notes
                ' The notes are joined one per line as "[date] note".
                sText &= "[" & n.NoteDate.ToString & "] " & n.Note & vbNewLine
            Next
            ' Only one notes balloon is open at a time; an earlier one is closed before the new
            ' one is made.
            If Not IsNothing(m_AlertOnLoad) Then m_AlertOnLoad.Close()
            m_AlertOnLoad = New DevComponents.DotNetBar.Balloon
            m_AlertOnLoad.Text = TranslateText("Customer Notes") & ": " & Customer.FirstName & " " & Customer.LastName
            m_AlertOnLoad.FormBorderStyle = FormBorderStyle.FixedToolWindow
            m_AlertOnLoad.StartPosition = FormStartPosition.Manual
            m_AlertOnLoad.Size = New Size(320, 160)
            ' The balloon is 320 by 160 and placed 340 pixels left of the form's right edge and 40
            ' pixels below its top, so it sits inside the form's top right corner.
            m_AlertOnLoad.Location = New Point(Me.Right - 340, Me.Top + 40)
            m_AlertOnLoad.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill, .BackColor = Color.LightYellow, .Text = sText})
            m_AlertOnLoad.Show(Me)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub m_AlertOnLoad_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles m_AlertOnLoad.FormClosed
        ' Clearing the field when the balloon closes keeps the next tick from closing a form that
        ' is already gone.
        m_AlertOnLoad = Nothing
    End Sub

    ''' <summary>
    ''' A new account number is another account: the loaded one is dropped, so leaving the box
    ''' looks it up again and a save adds it.
    ''' </summary>
    Private Sub txtCompanyAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompanyAccountNo.KeyPress
        ' Every key pressed in the account box drops the loaded account, so a save cannot reuse
        ' the old account under a new number.
        CustBank = Nothing
    End Sub

    ''' <summary>
    ''' With a routing number and no company yet, the customer's account with this routing and
    ''' account number gives the company; else the bank is looked up and the check service asked
    ''' for the company.
    ''' </summary>
    Private Sub txtCompanyAccountNo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyAccountNo.Leave
        Try
            ' Runs only when the company box is empty and both the routing and the account numbers
            ' are present.
            If txtCompanyName.Text = "" And txtBankRoutingNo.Text <> "" And txtCompanyAccountNo.Text <> "" Then
                If Not IsNothing(Customer) Then
                    ' The customer's stored account for this routing and account number is tried
                    ' first; with no customer loaded, CustBank stays as it was.
                    CustBank = New CustomerBanks(DataObject).GetCustomerBank(Customer.UID, txtBankRoutingNo.Text, txtCompanyAccountNo.Text)
                End If
                If Not IsNothing(CustBank) Then
                    SetCompany(CustBank.CompanyID)
                Else
                    ' With no bank shown yet, the routing lookup runs first so the bank is filled
                    ' before the check service is asked.
                    If txtBankName.Text = "" Then txtBankRoutingNo_Leave(sender, e)
                    ' The online lookup needs all of these: a connection, online work, the check
                    ' service turned on in online mode, and the Full edition.
                    If txtCompanyName.Text = "" And InetConnected And Not WorkingOffline And StoreLocation.UseCheckGuard And StoreLocation.CheckGuardMode = ZaldaLia.Location.CheckGuardModes.OnlineMode And MelvaLorVersion = MelvaLorVersions.Full Then
                        Dim cgo As New CheckGuard1.CheckGuard
                        ' The service timeout setting is in seconds and the client takes
                        ' milliseconds, so 30 becomes 30000.
                        cgo.Timeout = SystemOptions.ServiceTimeout * 1000
                        Dim sinfo As CheckGuardAPI.CheckGuard1.sInfoData = cgo.GetInfoData(GetStoreInfo(), txtBankRoutingNo.Text, txtCompanyAccountNo.Text)
                        ' Only the company text boxes are filled here; no Company record is
                        ' loaded, so Company stays Nothing.
                        If sinfo.CompanyExists Then
                            txtCompanyName.Text = sinfo.CompanyName
                            txtCompanyAdd1.Text = sinfo.CompanyAddress1
                            txtCompanyAdd2.Text = sinfo.CompanyAddress2
                            txtCompanyCity.Text = sinfo.CompanyCity
                            txtCompanyST.Text = sinfo.CompanyState
                            txtCompanyZip.Text = sinfo.CompanyZip
                            txtCompanyPhone.Text = sinfo.CompanyPhone
                            txtCompanyFax.Text = sinfo.CompanyFax
                        End If
                    End If
                End If
            End If
        Catch wex As System.Net.WebException
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

End Class
