Imports System.IO
Imports TCExtensionClasses.Classes

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>True when the form was opened for the database settings alone (first tab tagged "DB").</summary>
    Private ReadOnly Property DatabaseOnly() As Boolean
        Get
            ' CStr of the Tag is compared with "DB", so a first tab with no Tag or any other Tag
            ' counts as full setup, and every check and save below then runs.
            Return CStr(TabControl1.TabPages(0).Tag) = "DB"
        End Get
    End Property

    ''' <summary>
    ''' Checks the screen before it is saved: the database connection, the store's required fields
    ''' (the validators the designer sets on them), and the values that the save converts.
    ''' </summary>
    Private Function Validation() As Boolean
        ' Trim makes a server or database name of only spaces count as empty; both fields are
        ' tested before any connection attempt.
        If txtDBServer.Text.Trim = "" Or txtDBName.Text.Trim = "" Then
            MessageBox.Show(TranslateText("Please enter the database server and the database name."), TranslateText("Database"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtDBServer.Focus()
            Return False
        End If
        ' The connection is tested only while bCheckConnection is set, as optDB_CheckedChanged
        ' does when the database type changes. A failed test still lets the save go on if the user
        ' answers Yes.
        If bCheckConnection AndAlso Not TestDBConnection() Then
            If MessageBox.Show(TranslateText("The database connection could not be made.") & vbNewLine & TranslateText("Save these settings anyway?"), TranslateText("Test Connection"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                txtDBServer.Focus()
                Return False
            End If
        End If
        ' Only the numeric form of the port is tested here: "8080" passes, while "80a" or an empty
        ' box stops the save.
        If Not IsNumeric(txtBioPort.Text) Then
            MessageBox.Show(TranslateText("Please enter a numeric fingerprint server port."), TranslateText("Devices"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtBioPort.Focus()
            Return False
        End If
        ' The checks after this point cover the store and the options, which SaveChanges does not
        ' write for a database-only setup.
        If DatabaseOnly Then Return True

        ' The array alternates a control with the validator for it, so it must keep an even length
        ' with each pair adjacent. The pair order sets which failing field the user is sent to
        ' first.
        Dim checks() As Object = {txtCompanyName, RequiredFieldValidator5, txtCity, RequiredFieldValidator9, txtST, RequiredFieldValidator10, _
                                  txtZip, RequiredFieldValidator11, txtOwner1, RequiredFieldValidator6}
        ' Step 2 walks the pairs: for i = 4, checks(4) is txtST and checks(5) is
        ' RequiredFieldValidator10.
        For i As Integer = 0 To checks.Length - 1 Step 2
            ' The loop stops at the first failing field, so each save attempt shows at most one
            ' message.
            If Not ValidField(CType(checks(i), Control), CType(checks(i + 1), DevComponents.DotNetBar.Validator.ValidatorBase)) Then Return False
        Next
        ' Email and phone are optional: their pattern validators run only when the field has text,
        ' and an empty field passes.
        If txtEmail.Text <> "" AndAlso Not ValidField(txtEmail, RegularExpressionValidator3) Then Return False
        If txtPhone.Text <> "" AndAlso Not ValidField(txtPhone, RegularExpressionValidator4) Then Return False

        ' With the limit switched on, the amount after Unformat must be above zero. A blank, zero
        ' or negative amount stops the save, and SaveChanges stores 0 when the limit is off.
        If chkMaxAmount.Checked AndAlso Unformat(txtMaxAmount.Text) <= 0 Then
            MessageBox.Show(TranslateText("Please enter the maximum check amount."), TranslateText("Options"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtMaxAmount.Focus()
            Return False
        End If
        ' A password is required only when the option is checked; SaveChanges stores an empty
        ' password when it is unchecked.
        If chkLogonPassword.Checked AndAlso txtLogonPassword.Text = "" Then
            MessageBox.Show(TranslateText("Please enter the logon password."), TranslateText("Options"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtLogonPassword.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>Runs one designer validator on its field; a failing field shows its tab, the message and takes focus.</summary>
    Private Function ValidField(ByVal ctl As Control, ByVal validator As DevComponents.DotNetBar.Validator.ValidatorBase) As Boolean
        ' A passing field has its error icon cleared by setting an empty message, so an earlier
        ' failure does not stay marked.
        If validator.Validate(ctl) Then
            ErrorProvider1.SetError(ctl, "")
            Return True
        End If
        Dim message As String = validator.ErrorMessage
        ' A validator with no ErrorMessage of its own still gives the user a message, the
        ' translated generic text.
        If message = "" Then message = TranslateText("Please check this field.")
        ErrorProvider1.SetError(ctl, message)
        ' The Company tab is selected only if it is still one of the TabControl's pages, so the
        ' failing field is on the visible tab before it takes focus.
        If TabControl1.TabPages.Contains(tbCompany) Then TabControl1.SelectedTab = tbCompany
        MessageBox.Show(message, TranslateText("Setup"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ctl.Focus()
        Return False
    End Function

    ''' <summary>
    ''' Saves the whole screen: the settings (SaveConfigSettings), then, unless only the database is
    ''' set up, the shown location and the system options. Returns False when a save failed.
    ''' </summary>
    Private Function SaveChanges() As Boolean
        Try
            ' The connection settings are written first and before anything can fail below, so
            ' they stay saved even when the location or options save then returns False.
            SaveConfigSettings()
            If DatabaseOnly Then Return True

            ' A location is written only when one is shown on the Company tab; SaveLocation(True)
            ' updates it in place.
            If Not IsNothing(CurrentLocation) Then
                ' A failed location save returns before any system option is written.
                If Not SaveLocation(True) Then Return False
            End If

            ' The options object is created on the first save when none is loaded yet.
            If IsNothing(SystemOptions) Then SystemOptions = New ZaldaLia.SystemOptions(DataObject)
            With SystemOptions
                .BackupReminderDays = CInt(txtBackupReminderDays.Value)
                .CTRMinimumAmount = Unformat(txtCTRMin.Text)
                .CTRReminder = chkCTRReminder.Checked
                .IRSMinimumAmount = Unformat(txtIRSMin.Text)
                ' An unchecked limit is stored as 0 rather than the text in the box.
                If chkMaxAmount.Checked Then .MaxAmount = Unformat(txtMaxAmount.Text) Else .MaxAmount = 0
                .WarnOnSequentialCheck = chkWarnSequential.Checked
                .WarnOnDuplicateCheck = chkWarnDuplicate.Checked
                .WarnOnExpiredID = chkWarnOnExpiredID.Checked
                .SequentialCheckCount = CInt(txtSEQCount.Value)
                .ReceiptNotes = txtReceiptNotes.Text
                .AutoClearDays = CInt(txtAutoClear.Value)
                .ResetTransactionsAfterDeposit = chkResetTransactions.Checked
                .AutoDetectMultipleChecksFromSameCustomer = chkAutoDetectMultiChecks.Checked
                .AutoDetectMultiCheckDays = CInt(txtAutoDetectMultiCheckDays.Value)
                .AutoDetectMultipleChecksFromSameCompany = chkAutoDetectMultiChecksFromCompany.Checked
                .AutoDetectMultiCompanyCheckDays = CInt(txtAutoDetectMultiCompanyCheckDays.Value)
                ' An unchecked logon password is stored as an empty string, whatever the box
                ' holds.
                If chkLogonPassword.Checked Then .LogonPassword = txtLogonPassword.Text Else .LogonPassword = ""
                .MaxSearch = CInt(txtMaxSearch.Value)
                .MaxRecordsPerPage = CInt(txtMaxRecordsPerPage.Value)
                .UsePrePaid = chkUsePrePaid.Checked
                .MCURL = txtMCURL.Text
                .MCTerminalID = txtMCTerminalID.Text
                .MCUserName = txtMCUserName.Text
                .MCPassword = txtMCPassword.Text
                .GetFingerprintForEachCheck = chkGetFingerprintForEachCheck.Checked
                .MinimumFingerprintAmountToPrintOnCheck = Unformat(txtMinimumFingerprintAmountToPrintOnCheck.Text)
                .SuperimposeFingerPrintOnCheck = chkSuperimposeFingerprint.Checked
                ' Any combo text other than exactly "Back" maps to Front.
                If cboSuperimposeSide.Text = "Back" Then .SuperimposeSide = ZaldaLia.SystemOptions.SuperimposeSides.Back Else .SuperimposeSide = ZaldaLia.SystemOptions.SuperimposeSides.Front
                .VerificationMultiplier = CDbl(txtVerificationMultiplier.Value)
                .ServiceTimeout = CInt(txtServiceTimeout.Value)
                .OnlyCheckNationalDatabases = chkCGNationalOnly.Checked
                .AutoFeedDocument = chkAutoFeed.Checked
                .PreloadData = chkPreloadData.Checked
                .AutoAddOnBarCodeScan = chkAutoAddAfterBarcodeScan.Checked
                .DefaultSalesTaxRate = CDbl(txtDefaultSalesTaxRate.Value)
                .DisableLoginScreen = chkDisableLogon.Checked
                .AllowZeroDollarFees = chkAllowZeroDollarFees.Checked
                .CheckMakerResearchURL = txtCheckMakerResearchURL.Text
                .CheckMakerResearchField = txtCheckMakerResearchField.Text
                .CheckMakerResearchSubmit = txtCheckMakerResearchSubmit.Text
                .CheckMakerResearchParams = txtCheckMakerResearchParams.Text
                .UseUPCLookup = chkUseUPCLookup.Checked
                .UPCURL = txtUPCUrl.Text
                .AlwaysSelectCompany = chkAlwaysSelectCompany.Checked
                .AlwaysSelectOfficer = chkAlwaysSelectOfficer.Checked
                .DoNotDisplayCheckImage = chkDoNotDisplayCheckImage.Checked
                .DisableOFAC = chkDisableOFAC.Checked
                .CurrencySymbol = txtCurrencySymbol.Text
                ' All options are written by this one Update call. An exception from any step in
                ' the Try, including the conversions above, is logged and makes the method return
                ' False.
                .Update()
            End With
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Enables what the chosen database type uses: SQL Server types take a trusted login; ODBC types
    ''' (Oracle, MySQL, SQLite) take a data source or connection string, and a SQLite file can be
    ''' located. A SQLite file has no port.
    ''' </summary>
    Private Sub SetDBOptions()
        ' The three ODBC types share one set of controls; both SQL Server versions leave them
        ' disabled.
        Dim bDSN As Boolean = optDBOracle.Checked Or optDBMySQL.Checked Or optDBSQLite.Checked
        txtConnectionString.Enabled = bDSN
        cboDataSources.Enabled = bDSN
        ' The locate button is enabled only for SQLite, and the port is disabled for it.
        btnDBLocate.Enabled = optDBSQLite.Checked
        lblDBPort.Enabled = Not optDBSQLite.Checked
        txtDBPort.Enabled = Not optDBSQLite.Checked
        ' Trusted login is unchecked before it is disabled, so an ODBC type never stays set to a
        ' trusted login on this form.
        If bDSN Then chkUseTrusted.Checked = False
        chkUseTrusted.Enabled = Not bDSN
    End Sub

    ''' <summary>
    ''' One handler serves all five database radio buttons. Each change marks the connection for
    ''' testing at the next Validation and re-runs SetDBOptions for the newly chosen type.
    ''' </summary>
    Private Sub optDB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDBv2000.CheckedChanged, optDBv2008.CheckedChanged, optDBOracle.CheckedChanged, optDBMySQL.CheckedChanged, optDBSQLite.CheckedChanged
        bCheckConnection = True
        SetDBOptions()
    End Sub

    Private Sub frmSetup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form's theme is saved each time it closes, whether or not the settings were saved.
        SaveTheme(Me)
    End Sub

    ''' <summary>Shows the location with this UID on the Company tab; an unknown UID clears the tab.</summary>
    Private Sub SetLocation(ByVal LocationID As String)
        Try
            ' GetLocation returning Nothing for an unknown UID sends the tab to ClearLocation and
            ' leaves CurrentLocation as Nothing, so SaveChanges then skips the location save.
            CurrentLocation = New ZaldaLia.Location(DataObject).GetLocation(LocationID)
            If IsNothing(CurrentLocation) Then
                ClearLocation()
                Exit Sub
            End If
            With CurrentLocation
                txtStoreNo.Text = .StoreNumber
                txtCompanyName.Text = .CompanyName
                txtAddress.Text = .Address1
                txtCity.Text = .City
                txtST.Text = .State
                txtZip.Text = .ZipCode
                txtPhone.Text = .Phone
                txtFax.Text = .Fax
                txtOwner1.Text = .Owner1
                txtOwner2.Text = .Owner2
                txtEmail.Text = .Email
                txtEIN.Text = .FEIN
                txtSEIN.Text = .sEIN
                txtFinCENTIN.Text = .FinCENTIN
                txtFinCENTCC.Text = .FinCENTCC
                txtPermitNo.Text = .PermitNumber
                ' A stored BusinessType beyond the list keeps the current selection: with 5 items,
                ' a value of 5 is skipped and indexes 0 to 4 are shown.
                If .BusinessType < cboBizType.Items.Count Then cboBizType.SelectedIndex = .BusinessType
                txtRoutingNo.Text = .BankRoutingNo
                txtAcctNo.Text = .BankAcctNo
                txtBankName.Text = .BankName
                txtBankAddress.Text = .BankAddress
                txtBankCity.Text = .BankCity
                txtBankState.Text = .BankState
                txtBankZip.Text = .BankZip
                chkUseCheckGuard.Checked = .UseCheckGuard
                txtServiceID.Text = .AccountNumber
                txtServiceURL.Text = .ServiceURL
                txtServiceUserID.Text = .ServiceUserName
                txtServicePassword.Text = .ServicePassword
                ' Any mode other than RealTime shows as Cached.
                If .CheckGuardMode = ZaldaLia.Location.CheckGuardModes.RealTime Then optRealTime.Checked = True Else optCached.Checked = True
                ' A drawer count outside the control's Minimum to Maximum range leaves the
                ' control's value as it was instead of being assigned.
                If .DrawerCount >= txtDrawerCount.Minimum And .DrawerCount <= txtDrawerCount.Maximum Then txtDrawerCount.Value = .DrawerCount
                ' These flags are stored as numbers, and any nonzero value shows as checked.
                chkDummyMode.Checked = (.DummyMode <> 0)
                chkUseCheck21.Checked = (.UseCheck21 <> 0)
                txtCheck21URL.Text = .Check21URL
                txtCheck21UserID.Text = .Check21UserName
                txtCheck21Password.Text = .Check21Password
                ' My Location is checked when this location's UID matches the one saved as this
                ' computer's location.
                chkMyLocation.Checked = (.UID = strCurrentLocation)
            End With
        Catch ex As Exception
            ' Any error while filling the tab is logged, and the fields set before the error keep
            ' their new values.
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the Company tab to the shown location (Update) or to a new one; "My Location" makes
    ''' it this computer's location, and the running store keeps the bump code the Bump Codes tab
    ''' gave it. Returns False when the store name is missing or the save failed.
    ''' </summary>
    Private Function SaveLocation(ByVal Update As Boolean) As Boolean
        Try
            ' The company name is checked here as well as in Validation, so a direct call cannot
            ' save a location without a name.
            If Not ValidField(txtCompanyName, RequiredFieldValidator5) Then Return False
            Dim loc As ZaldaLia.Location = CurrentLocation
            ' An update with no shown location falls back to a new record; Update is reset so that
            ' AddNew runs below.
            If Not Update Or IsNothing(loc) Then
                loc = New ZaldaLia.Location(DataObject)
                Update = False
            End If
            With loc
                .StoreNumber = txtStoreNo.Text
                .CompanyName = txtCompanyName.Text
                .Address1 = txtAddress.Text
                .City = txtCity.Text
                .State = txtST.Text
                .ZipCode = txtZip.Text
                .Phone = txtPhone.Text
                .Fax = txtFax.Text
                .Owner1 = txtOwner1.Text
                .Owner2 = txtOwner2.Text
                .Email = txtEmail.Text
                ' The DBA name is always saved as the company name.
                .DBA = txtCompanyName.Text
                .FEIN = txtEIN.Text
                .sEIN = txtSEIN.Text
                .FinCENTIN = txtFinCENTIN.Text
                .FinCENTCC = txtFinCENTCC.Text
                .PermitNumber = txtPermitNo.Text
                ' With nothing selected in the combo, the location keeps its previous
                ' BusinessType.
                If cboBizType.SelectedIndex >= 0 Then .BusinessType = cboBizType.SelectedIndex
                .BankRoutingNo = txtRoutingNo.Text
                .BankAcctNo = txtAcctNo.Text
                .BankName = txtBankName.Text
                .BankAddress = txtBankAddress.Text
                .BankCity = txtBankCity.Text
                .BankState = txtBankState.Text
                .BankZip = txtBankZip.Text
                .UseCheckGuard = chkUseCheckGuard.Checked
                .AccountNumber = txtServiceID.Text
                .ServiceURL = txtServiceURL.Text
                .ServiceUserName = txtServiceUserID.Text
                .ServicePassword = txtServicePassword.Text
                If optRealTime.Checked Then .CheckGuardMode = ZaldaLia.Location.CheckGuardModes.RealTime Else .CheckGuardMode = ZaldaLia.Location.CheckGuardModes.Cached
                .DrawerCount = CInt(txtDrawerCount.Value)
                ' CInt(True) is -1 in Visual Basic, so Math.Abs stores 1 for checked and 0 for
                ' unchecked, which SetLocation reads back through its nonzero test.
                .DummyMode = Math.Abs(CInt(chkDummyMode.Checked))
                .UseCheck21 = Math.Abs(CInt(chkUseCheck21.Checked))
                .Check21URL = txtCheck21URL.Text
                .Check21UserName = txtCheck21UserID.Text
                .Check21Password = txtCheck21Password.Text
                If Not IsNothing(StoreLocation) AndAlso StoreLocation.UID = .UID Then .BumpCode = StoreLocation.BumpCode
                If Update Then .Update() Else .AddNew()
            End With
            ' The saved object becomes the shown location, so the next SaveChanges updates this
            ' record instead of adding another.
            CurrentLocation = loc
            If chkMyLocation.Checked Then
                strCurrentLocation = loc.UID
                ' The choice is kept both in memory and in the config under "CurrentLocation".
                SaveConfig("CurrentLocation", loc.UID)
            End If
            ' When the saved location is the running store, StoreLocation is replaced by the saved
            ' object, so GetProductIDValue and later saves read the new values.
            If Not IsNothing(StoreLocation) AndAlso StoreLocation.UID = loc.UID Then StoreLocation = loc
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>Lists the extensions (*.tcextension) in the CustomExtensions folder, each with its attributes in Tag.</summary>
    Private Sub LoadExtensions()
        Try
            ' The list is cleared first so a reload does not duplicate items. A missing folder
            ' leaves the list empty without an error.
            lvExtensions.Items.Clear()
            Dim folder As String = Path.Combine(CommonDataPath, "CustomExtensions")
            If Not Directory.Exists(folder) Then Exit Sub
            For Each file As String In Directory.GetFiles(folder, "*.tcextension")
                Dim att As ExtensionAttributes = GetExtensionAttributes(file)
                ' Files with no readable attributes are skipped and not listed.
                If IsNothing(att) Then Continue For
                Dim itm As ListViewItem = lvExtensions.Items.Add(att.Name)
                ' An extension with no version still gets an empty subitem, so Company and
                ' Description stay in their own columns.
                If IsNothing(att.Version) Then itm.SubItems.Add("") Else itm.SubItems.Add(att.Version.ToString)
                itm.SubItems.Add(att.Company)
                itm.SubItems.Add(att.Description)
                itm.Checked = CheckExtensionAttributes(att)
                ' The attributes object is kept on the item so later code can read it from the
                ' list entry.
                itm.Tag = att
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>The path an image would get under the image root with these folder and file naming patterns.</summary>
    Private Function GetFileStructure(ByVal RootPath As String, ByVal DirStructure As String, ByVal FileStructure As String, ByVal Extension As String) As String
        Dim root As String = ReplaceGenericVars(RootPath)
        ' A root that is empty after variable replacement falls back to the Images folder under
        ' CommonDataPath.
        If root = "" Then root = Path.Combine(CommonDataPath, "Images")
        ' For example, a root "C:\Img", a folder pattern "Checks", a file pattern "scan1" and an
        ' extension "jpg" give "C:\Img\Checks\scan1.jpg" when no variables are replaced.
        Dim result As String = Path.Combine(Path.Combine(root, ReplaceGenericVars(DirStructure)), ReplaceGenericVars(FileStructure))
        ' The leading dot is trimmed, so ".jpg" and "jpg" both give a single dot, and an empty
        ' extension adds none.
        If Extension <> "" Then result &= "." & Extension.TrimStart("."c)
        Return result
    End Function

    ''' <summary>The product ID of this copy: the store location's UID, as frmRegister shows it.</summary>
    Private Function GetProductIDValue() As String
        ' With no store location the product ID is an empty string.
        If IsNothing(StoreLocation) Then Return ""
        Return StoreLocation.UID.ToUpper
    End Function

End Class
