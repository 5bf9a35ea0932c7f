Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.XPanderList1 = New XPanderControl.XPanderList
        Me.XPander1 = New XPanderControl.XPander
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbGeneral = New System.Windows.Forms.TabPage
        Me.txtCurrencySymbol = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.chkIncludeNumbersOnKeyboard = New System.Windows.Forms.CheckBox
        Me.chkTouchScreen = New System.Windows.Forms.CheckBox
        Me.cboStartupScreen = New System.Windows.Forms.ComboBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.cboTheme = New System.Windows.Forms.ComboBox
        Me.chkAutoFeed = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBackupReminderDays = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblAdminMode = New System.Windows.Forms.Label
        Me.optFileBackup = New System.Windows.Forms.RadioButton
        Me.optXMLBackup = New System.Windows.Forms.RadioButton
        Me.chkShowToolTips = New System.Windows.Forms.CheckBox
        Me.btnTestScanner = New System.Windows.Forms.Button
        Me.chkNetworkMode = New System.Windows.Forms.CheckBox
        Me.txtCheckHost = New System.Windows.Forms.TextBox
        Me.btnLocateBackupDir = New System.Windows.Forms.Button
        Me.txtBackupPath = New System.Windows.Forms.TextBox
        Me.lblBackupPath = New System.Windows.Forms.Label
        Me.chkDummyMode = New System.Windows.Forms.CheckBox
        Me.lblUseBio = New System.Windows.Forms.Label
        Me.cboBioProvider = New System.Windows.Forms.ComboBox
        Me.cboCOMPort = New System.Windows.Forms.ComboBox
        Me.chkCheckUpdates = New System.Windows.Forms.CheckBox
        Me.cboUseBio = New System.Windows.Forms.ComboBox
        Me.lblBioProvider = New System.Windows.Forms.Label
        Me.txtBioPort = New System.Windows.Forms.TextBox
        Me.txtBioServer = New System.Windows.Forms.TextBox
        Me.lblBioPort = New System.Windows.Forms.Label
        Me.lblBioServer = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.txtDrawerCount = New System.Windows.Forms.NumericUpDown
        Me.lblDrawerCount = New System.Windows.Forms.Label
        Me.chkLastLogin = New System.Windows.Forms.CheckBox
        Me.chkScanner = New System.Windows.Forms.CheckBox
        Me.tbCompany = New System.Windows.Forms.TabPage
        Me.txtFinCENTCC = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.txtFinCENTIN = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.LocationSwitcher = New System.Windows.Forms.NumericUpDown
        Me.btnRemoveLocation = New System.Windows.Forms.Button
        Me.btnUpdateLocation = New System.Windows.Forms.Button
        Me.btnAddLocation = New System.Windows.Forms.Button
        Me.chkMyLocation = New System.Windows.Forms.CheckBox
        Me.cboBizType = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtPermitNo = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtSEIN = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtBankZip = New System.Windows.Forms.TextBox
        Me.txtBankState = New System.Windows.Forms.TextBox
        Me.txtBankCity = New System.Windows.Forms.TextBox
        Me.txtBankAddress = New System.Windows.Forms.TextBox
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtAcctNo = New System.Windows.Forms.TextBox
        Me.txtRoutingNo = New System.Windows.Forms.TextBox
        Me.txtEIN = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtStoreNo = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtOwner2 = New System.Windows.Forms.TextBox
        Me.txtOwner1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtZip = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtST = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbDatabase = New System.Windows.Forms.TabPage
        Me.cboDataSources = New System.Windows.Forms.ComboBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.txtDBServer = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.btnTestConnection = New System.Windows.Forms.Button
        Me.Label59 = New System.Windows.Forms.Label
        Me.grpConnectionTools = New System.Windows.Forms.GroupBox
        Me.btnChangeLocalDBState = New System.Windows.Forms.Button
        Me.btnTestNetwork = New System.Windows.Forms.Button
        Me.btnOpenFirewallPort = New System.Windows.Forms.Button
        Me.btnDBLocate = New System.Windows.Forms.Button
        Me.optDBSQLite = New System.Windows.Forms.RadioButton
        Me.optDBOracle = New System.Windows.Forms.RadioButton
        Me.optDBMySQL = New System.Windows.Forms.RadioButton
        Me.chkUseTrusted = New System.Windows.Forms.CheckBox
        Me.optDBv2008 = New System.Windows.Forms.RadioButton
        Me.optDBv2000 = New System.Windows.Forms.RadioButton
        Me.lblLocalIP = New System.Windows.Forms.Label
        Me.txtLocalIP = New System.Windows.Forms.TextBox
        Me.lblPublicIP = New System.Windows.Forms.Label
        Me.txtPublicIP = New System.Windows.Forms.TextBox
        Me.txtDBPort = New System.Windows.Forms.TextBox
        Me.lblDBPort = New System.Windows.Forms.Label
        Me.txtDBPassword = New System.Windows.Forms.TextBox
        Me.txtDBUserName = New System.Windows.Forms.TextBox
        Me.txtDBName = New System.Windows.Forms.TextBox
        Me.lblDBPassword = New System.Windows.Forms.Label
        Me.lblDBUserName = New System.Windows.Forms.Label
        Me.lblDBName = New System.Windows.Forms.Label
        Me.lblDBServer = New System.Windows.Forms.Label
        Me.grpSQLTools = New System.Windows.Forms.GroupBox
        Me.btnCreateDatabase = New System.Windows.Forms.Button
        Me.btnAttachDB = New System.Windows.Forms.Button
        Me.btnClearDatabase = New System.Windows.Forms.Button
        Me.txtConnectionString = New System.Windows.Forms.TextBox
        Me.tbPrinters = New System.Windows.Forms.TabPage
        Me.chkDocScannerUI = New System.Windows.Forms.CheckBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.cboDocScanner = New System.Windows.Forms.ComboBox
        Me.btnTestWebcam = New System.Windows.Forms.Button
        Me.btnTestPOSDisplay = New System.Windows.Forms.Button
        Me.Label91 = New System.Windows.Forms.Label
        Me.cboPOSDisplayPort = New System.Windows.Forms.ComboBox
        Me.btnTestBarCode = New System.Windows.Forms.Button
        Me.btnTestRFID = New System.Windows.Forms.Button
        Me.Label66 = New System.Windows.Forms.Label
        Me.cboBarcodeReaderPort = New System.Windows.Forms.ComboBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.cboRFID = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtReceiptCount = New System.Windows.Forms.NumericUpDown
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtPopCodes = New System.Windows.Forms.TextBox
        Me.cboDepositSlipPrinter = New System.Windows.Forms.ComboBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.cboCashDrawer = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.cboMSR = New System.Windows.Forms.ComboBox
        Me.optColor = New System.Windows.Forms.RadioButton
        Me.optBW = New System.Windows.Forms.RadioButton
        Me.chkOtherScannerUI = New System.Windows.Forms.CheckBox
        Me.chkCheckScannerUI = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.cboCheckImageScanner = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboScanner = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboCameras = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboReportPrinter = New System.Windows.Forms.ComboBox
        Me.cboReceiptPrinter = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.opt3inch = New System.Windows.Forms.RadioButton
        Me.opt8inch = New System.Windows.Forms.RadioButton
        Me.lblPopCodes = New System.Windows.Forms.Label
        Me.tbCheckService = New System.Windows.Forms.TabPage
        Me.chkCheck21TestMode = New System.Windows.Forms.CheckBox
        Me.chkDisableOFAC = New System.Windows.Forms.CheckBox
        Me.chkUseNCC = New System.Windows.Forms.CheckBox
        Me.lnkRefreshCheckGuard = New System.Windows.Forms.LinkLabel
        Me.chkUseUPCLookup = New System.Windows.Forms.CheckBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.txtUPCUrl = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.txtCGBalance = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtFailedInquiries = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.txtTotalInquiries = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.txtMCPassword = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtMCUserName = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtMCTerminalID = New System.Windows.Forms.TextBox
        Me.chkUsePrePaid = New System.Windows.Forms.CheckBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtMCURL = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkCGNationalOnly = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtServiceTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtVerificationMultiplier = New System.Windows.Forms.NumericUpDown
        Me.optRealTime = New System.Windows.Forms.RadioButton
        Me.optCached = New System.Windows.Forms.RadioButton
        Me.chkUseCheckGuard = New System.Windows.Forms.CheckBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.chkUseCheck21 = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtCheck21Password = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtCheck21UserID = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtCheck21URL = New System.Windows.Forms.TextBox
        Me.lblCheckProtect = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtServicePassword = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtServiceUserID = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtServiceID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtServiceURL = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbBumpCodes = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblCurrentCode = New System.Windows.Forms.Label
        Me.btnAddBumpCode = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.btnLocateBump = New System.Windows.Forms.Button
        Me.txtBumpCode = New System.Windows.Forms.TextBox
        Me.lvBumps = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.tbMisc = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tbCheck1 = New System.Windows.Forms.TabPage
        Me.chkDoNotDisplayCheckImage = New System.Windows.Forms.CheckBox
        Me.chkAlwaysSelectCompany = New System.Windows.Forms.CheckBox
        Me.chkAlwaysSelectOfficer = New System.Windows.Forms.CheckBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.txtMaxRecordsPerPage = New System.Windows.Forms.NumericUpDown
        Me.Label89 = New System.Windows.Forms.Label
        Me.chkDisableLogon = New System.Windows.Forms.CheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.chkPreloadData = New System.Windows.Forms.CheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.chkCTRReminder = New System.Windows.Forms.CheckBox
        Me.txtCTRMin = New System.Windows.Forms.TextBox
        Me.txtMinimumFingerprintAmountToPrintOnCheck = New System.Windows.Forms.TextBox
        Me.chkWarnSequential = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.cboSuperimposeSide = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.chkSuperimposeFingerprint = New System.Windows.Forms.CheckBox
        Me.txtIRSMin = New System.Windows.Forms.TextBox
        Me.chkGetFingerprintForEachCheck = New System.Windows.Forms.CheckBox
        Me.chkWarnDuplicate = New System.Windows.Forms.CheckBox
        Me.chkWarnOnExpiredID = New System.Windows.Forms.CheckBox
        Me.txtSEQCount = New System.Windows.Forms.NumericUpDown
        Me.chkAllowZeroDollarFees = New System.Windows.Forms.CheckBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtAutoDetectMultiCompanyCheckDays = New System.Windows.Forms.NumericUpDown
        Me.chkAutoDetectMultiChecksFromCompany = New System.Windows.Forms.CheckBox
        Me.btnLocateFavoritesPath = New System.Windows.Forms.Button
        Me.lblFavoritesPath = New System.Windows.Forms.Label
        Me.txtMaxAmount = New System.Windows.Forms.TextBox
        Me.txtFavoritesPath = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.chkDisplayFavorites = New System.Windows.Forms.CheckBox
        Me.chkMaxAmount = New System.Windows.Forms.CheckBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtMaxSearch = New System.Windows.Forms.NumericUpDown
        Me.txtAutoClear = New System.Windows.Forms.NumericUpDown
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtLogonPassword = New System.Windows.Forms.TextBox
        Me.chkResetTransactions = New System.Windows.Forms.CheckBox
        Me.chkLogonPassword = New System.Windows.Forms.CheckBox
        Me.txtAutoDetectMultiCheckDays = New System.Windows.Forms.NumericUpDown
        Me.Label62 = New System.Windows.Forms.Label
        Me.chkAutoDetectMultiChecks = New System.Windows.Forms.CheckBox
        Me.tbCheck2 = New System.Windows.Forms.TabPage
        Me.btnClearLogo = New System.Windows.Forms.Button
        Me.btnBrowseLogo = New System.Windows.Forms.Button
        Me.Label90 = New System.Windows.Forms.Label
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.btnPreviewReceiptNote = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtReceiptNotes = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.cboStates = New System.Windows.Forms.ComboBox
        Me.txtCheckMakerResearchParams = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.txtCheckMakerResearchSubmit = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtCheckMakerResearchField = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.txtCheckMakerResearchURL = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.tbPOS = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtDefaultSalesTaxRate = New System.Windows.Forms.NumericUpDown
        Me.chkAutoAddAfterBarcodeScan = New System.Windows.Forms.CheckBox
        Me.tbImageStructure = New System.Windows.Forms.TabPage
        Me.Label74 = New System.Windows.Forms.Label
        Me.optFileStructure = New System.Windows.Forms.RadioButton
        Me.optDatabase = New System.Windows.Forms.RadioButton
        Me.grpImageAdvanced = New System.Windows.Forms.GroupBox
        Me.lnkViewCF = New System.Windows.Forms.LinkLabel
        Me.lnkViewCI = New System.Windows.Forms.LinkLabel
        Me.lnkViewCP = New System.Windows.Forms.LinkLabel
        Me.lnkViewCR = New System.Windows.Forms.LinkLabel
        Me.lblFileNamingStructureCF = New System.Windows.Forms.Label
        Me.chkFSIncludeIncludeCustomerFingerprints = New System.Windows.Forms.CheckBox
        Me.txtFileNamingStructureCF = New System.Windows.Forms.TextBox
        Me.txtDirNamingStructureCF = New System.Windows.Forms.TextBox
        Me.lblDirNamingStructureCF = New System.Windows.Forms.Label
        Me.lblFileNamingStructureCI = New System.Windows.Forms.Label
        Me.chkFSIncludeIncludeCustomerIDs = New System.Windows.Forms.CheckBox
        Me.txtFileNamingStructureCI = New System.Windows.Forms.TextBox
        Me.txtDirNamingStructureCI = New System.Windows.Forms.TextBox
        Me.lblDirNamingStructureCI = New System.Windows.Forms.Label
        Me.lblFileNamingStructureCP = New System.Windows.Forms.Label
        Me.chkFSIncludeCustomerPictures = New System.Windows.Forms.CheckBox
        Me.txtFileNamingStructureCP = New System.Windows.Forms.TextBox
        Me.txtDirNamingStructureCP = New System.Windows.Forms.TextBox
        Me.lblDirNamingStructureCP = New System.Windows.Forms.Label
        Me.lblFileNamingStructureCR = New System.Windows.Forms.Label
        Me.chkFSIncludeCheckRecords = New System.Windows.Forms.CheckBox
        Me.txtFileNamingStructureCR = New System.Windows.Forms.TextBox
        Me.txtDirNamingStructureCR = New System.Windows.Forms.TextBox
        Me.lblDirNamingStructureCR = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.txtImageRootPath = New System.Windows.Forms.TextBox
        Me.lblImageRootPath = New System.Windows.Forms.Label
        Me.btnLocateImageRoot = New System.Windows.Forms.Button
        Me.tbExtensions = New System.Windows.Forms.TabPage
        Me.lvExtensions = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.mnuExtentionInfo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RegularExpressionValidator2 = New DevComponents.DotNetBar.Validator.RegularExpressionValidator
        Me.RegularExpressionValidator1 = New DevComponents.DotNetBar.Validator.RegularExpressionValidator
        Me.RequiredFieldValidator4 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your zip code is required.")
        Me.RequiredFieldValidator3 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your state is required.")
        Me.RequiredFieldValidator2 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your city is required.")
        Me.RequiredFieldValidator1 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your company's name is required.")
        Me.SuperValidator1 = New DevComponents.DotNetBar.Validator.SuperValidator
        Me.RegularExpressionValidator3 = New DevComponents.DotNetBar.Validator.RegularExpressionValidator
        Me.RequiredFieldValidator6 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator(resources.GetString("txtOwner1.Validator1"))
        Me.RegularExpressionValidator4 = New DevComponents.DotNetBar.Validator.RegularExpressionValidator
        Me.RequiredFieldValidator11 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator(resources.GetString("txtZip.Validator1"))
        Me.RequiredFieldValidator10 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator(resources.GetString("txtST.Validator1"))
        Me.RequiredFieldValidator9 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator(resources.GetString("txtCity.Validator1"))
        Me.RequiredFieldValidator5 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator(resources.GetString("txtCompanyName.Validator1"))
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter
        Me.RequiredFieldValidator7 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your error message here.")
        Me.RequiredFieldValidator8 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your error message here.")
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        Me.XPanderList1.SuspendLayout()
        Me.XPander1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        CType(Me.txtBackupReminderDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDrawerCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbCompany.SuspendLayout()
        CType(Me.LocationSwitcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbDatabase.SuspendLayout()
        Me.grpConnectionTools.SuspendLayout()
        Me.grpSQLTools.SuspendLayout()
        Me.tbPrinters.SuspendLayout()
        CType(Me.txtReceiptCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.tbCheckService.SuspendLayout()
        CType(Me.txtServiceTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVerificationMultiplier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbBumpCodes.SuspendLayout()
        Me.tbMisc.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tbCheck1.SuspendLayout()
        CType(Me.txtMaxRecordsPerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSEQCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutoDetectMultiCompanyCheckDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutoClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutoDetectMultiCheckDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbCheck2.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPOS.SuspendLayout()
        CType(Me.txtDefaultSalesTaxRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbImageStructure.SuspendLayout()
        Me.grpImageAdvanced.SuspendLayout()
        Me.tbExtensions.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.XPander1)
        Me.XPanderList1.Name = "XPanderList1"
        Me.HelpProvider1.SetShowHelp(Me.XPanderList1, CType(resources.GetObject("XPanderList1.ShowHelp"), Boolean))
        '
        'XPander1
        '
        resources.ApplyResources(Me.XPander1, "XPander1")
        Me.XPander1.BackColor = System.Drawing.Color.Transparent
        Me.XPander1.Controls.Add(Me.btnApply)
        Me.XPander1.Controls.Add(Me.btnOK)
        Me.XPander1.Controls.Add(Me.btnCancel)
        Me.XPander1.Controls.Add(Me.TabControl1)
        Me.XPander1.Name = "XPander1"
        Me.HelpProvider1.SetShowHelp(Me.XPander1, CType(resources.GetObject("XPander1.ShowHelp"), Boolean))
        Me.XPander1.Tag = 0
        '
        'btnApply
        '
        resources.ApplyResources(Me.btnApply, "btnApply")
        Me.btnApply.Name = "btnApply"
        Me.HelpProvider1.SetShowHelp(Me.btnApply, CType(resources.GetObject("btnApply.ShowHelp"), Boolean))
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.HelpProvider1.SetShowHelp(Me.btnCancel, CType(resources.GetObject("btnCancel.ShowHelp"), Boolean))
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.tbGeneral)
        Me.TabControl1.Controls.Add(Me.tbCompany)
        Me.TabControl1.Controls.Add(Me.tbDatabase)
        Me.TabControl1.Controls.Add(Me.tbPrinters)
        Me.TabControl1.Controls.Add(Me.tbCheckService)
        Me.TabControl1.Controls.Add(Me.tbBumpCodes)
        Me.TabControl1.Controls.Add(Me.tbMisc)
        Me.TabControl1.Controls.Add(Me.tbImageStructure)
        Me.TabControl1.Controls.Add(Me.tbExtensions)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        Me.TabControl1.Tag = ""
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tbGeneral.Controls.Add(Me.txtCurrencySymbol)
        Me.tbGeneral.Controls.Add(Me.Label94)
        Me.tbGeneral.Controls.Add(Me.chkIncludeNumbersOnKeyboard)
        Me.tbGeneral.Controls.Add(Me.chkTouchScreen)
        Me.tbGeneral.Controls.Add(Me.cboStartupScreen)
        Me.tbGeneral.Controls.Add(Me.Label87)
        Me.tbGeneral.Controls.Add(Me.Label82)
        Me.tbGeneral.Controls.Add(Me.cboTheme)
        Me.tbGeneral.Controls.Add(Me.chkAutoFeed)
        Me.tbGeneral.Controls.Add(Me.Label3)
        Me.tbGeneral.Controls.Add(Me.txtBackupReminderDays)
        Me.tbGeneral.Controls.Add(Me.Label2)
        Me.tbGeneral.Controls.Add(Me.lblAdminMode)
        Me.tbGeneral.Controls.Add(Me.optFileBackup)
        Me.tbGeneral.Controls.Add(Me.optXMLBackup)
        Me.tbGeneral.Controls.Add(Me.chkShowToolTips)
        Me.tbGeneral.Controls.Add(Me.btnTestScanner)
        Me.tbGeneral.Controls.Add(Me.chkNetworkMode)
        Me.tbGeneral.Controls.Add(Me.txtCheckHost)
        Me.tbGeneral.Controls.Add(Me.btnLocateBackupDir)
        Me.tbGeneral.Controls.Add(Me.txtBackupPath)
        Me.tbGeneral.Controls.Add(Me.lblBackupPath)
        Me.tbGeneral.Controls.Add(Me.chkDummyMode)
        Me.tbGeneral.Controls.Add(Me.lblUseBio)
        Me.tbGeneral.Controls.Add(Me.cboBioProvider)
        Me.tbGeneral.Controls.Add(Me.cboCOMPort)
        Me.tbGeneral.Controls.Add(Me.chkCheckUpdates)
        Me.tbGeneral.Controls.Add(Me.cboUseBio)
        Me.tbGeneral.Controls.Add(Me.lblBioProvider)
        Me.tbGeneral.Controls.Add(Me.txtBioPort)
        Me.tbGeneral.Controls.Add(Me.txtBioServer)
        Me.tbGeneral.Controls.Add(Me.lblBioPort)
        Me.tbGeneral.Controls.Add(Me.lblBioServer)
        Me.tbGeneral.Controls.Add(Me.Label18)
        Me.tbGeneral.Controls.Add(Me.cboLanguage)
        Me.tbGeneral.Controls.Add(Me.lblNote)
        Me.tbGeneral.Controls.Add(Me.txtDrawerCount)
        Me.tbGeneral.Controls.Add(Me.lblDrawerCount)
        Me.tbGeneral.Controls.Add(Me.chkLastLogin)
        Me.tbGeneral.Controls.Add(Me.chkScanner)
        Me.HelpProvider1.SetHelpKeyword(Me.tbGeneral, resources.GetString("tbGeneral.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tbGeneral, CType(resources.GetObject("tbGeneral.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.tbGeneral, "tbGeneral")
        Me.tbGeneral.Name = "tbGeneral"
        Me.HelpProvider1.SetShowHelp(Me.tbGeneral, CType(resources.GetObject("tbGeneral.ShowHelp"), Boolean))
        Me.tbGeneral.Tag = "GEN"
        Me.tbGeneral.UseVisualStyleBackColor = True
        '
        'txtCurrencySymbol
        '
        resources.ApplyResources(Me.txtCurrencySymbol, "txtCurrencySymbol")
        Me.txtCurrencySymbol.Name = "txtCurrencySymbol"
        Me.HelpProvider1.SetShowHelp(Me.txtCurrencySymbol, CType(resources.GetObject("txtCurrencySymbol.ShowHelp"), Boolean))
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Name = "Label94"
        Me.HelpProvider1.SetShowHelp(Me.Label94, CType(resources.GetObject("Label94.ShowHelp"), Boolean))
        '
        'chkIncludeNumbersOnKeyboard
        '
        resources.ApplyResources(Me.chkIncludeNumbersOnKeyboard, "chkIncludeNumbersOnKeyboard")
        Me.chkIncludeNumbersOnKeyboard.BackColor = System.Drawing.Color.Transparent
        Me.chkIncludeNumbersOnKeyboard.Name = "chkIncludeNumbersOnKeyboard"
        Me.HelpProvider1.SetShowHelp(Me.chkIncludeNumbersOnKeyboard, CType(resources.GetObject("chkIncludeNumbersOnKeyboard.ShowHelp"), Boolean))
        Me.chkIncludeNumbersOnKeyboard.UseVisualStyleBackColor = False
        '
        'chkTouchScreen
        '
        resources.ApplyResources(Me.chkTouchScreen, "chkTouchScreen")
        Me.chkTouchScreen.BackColor = System.Drawing.Color.Transparent
        Me.chkTouchScreen.Name = "chkTouchScreen"
        Me.HelpProvider1.SetShowHelp(Me.chkTouchScreen, CType(resources.GetObject("chkTouchScreen.ShowHelp"), Boolean))
        Me.chkTouchScreen.UseVisualStyleBackColor = False
        '
        'cboStartupScreen
        '
        Me.cboStartupScreen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboStartupScreen, "cboStartupScreen")
        Me.cboStartupScreen.Items.AddRange(New Object() {resources.GetString("cboStartupScreen.Items"), resources.GetString("cboStartupScreen.Items1")})
        Me.cboStartupScreen.Name = "cboStartupScreen"
        Me.HelpProvider1.SetShowHelp(Me.cboStartupScreen, CType(resources.GetObject("cboStartupScreen.ShowHelp"), Boolean))
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Name = "Label87"
        Me.HelpProvider1.SetShowHelp(Me.Label87, CType(resources.GetObject("Label87.ShowHelp"), Boolean))
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Name = "Label82"
        Me.HelpProvider1.SetShowHelp(Me.Label82, CType(resources.GetObject("Label82.ShowHelp"), Boolean))
        '
        'cboTheme
        '
        Me.cboTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboTheme, "cboTheme")
        Me.cboTheme.Name = "cboTheme"
        Me.HelpProvider1.SetShowHelp(Me.cboTheme, CType(resources.GetObject("cboTheme.ShowHelp"), Boolean))
        '
        'chkAutoFeed
        '
        resources.ApplyResources(Me.chkAutoFeed, "chkAutoFeed")
        Me.chkAutoFeed.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoFeed.Checked = True
        Me.chkAutoFeed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoFeed.Name = "chkAutoFeed"
        Me.HelpProvider1.SetShowHelp(Me.chkAutoFeed, CType(resources.GetObject("chkAutoFeed.ShowHelp"), Boolean))
        Me.chkAutoFeed.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'txtBackupReminderDays
        '
        resources.ApplyResources(Me.txtBackupReminderDays, "txtBackupReminderDays")
        Me.txtBackupReminderDays.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.txtBackupReminderDays.Name = "txtBackupReminderDays"
        Me.HelpProvider1.SetShowHelp(Me.txtBackupReminderDays, CType(resources.GetObject("txtBackupReminderDays.ShowHelp"), Boolean))
        Me.txtBackupReminderDays.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'lblAdminMode
        '
        Me.lblAdminMode.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblAdminMode, "lblAdminMode")
        Me.lblAdminMode.ForeColor = System.Drawing.Color.Red
        Me.lblAdminMode.Name = "lblAdminMode"
        Me.HelpProvider1.SetShowHelp(Me.lblAdminMode, CType(resources.GetObject("lblAdminMode.ShowHelp"), Boolean))
        Me.lblAdminMode.Tag = ""
        '
        'optFileBackup
        '
        resources.ApplyResources(Me.optFileBackup, "optFileBackup")
        Me.optFileBackup.BackColor = System.Drawing.Color.Transparent
        Me.optFileBackup.Name = "optFileBackup"
        Me.HelpProvider1.SetShowHelp(Me.optFileBackup, CType(resources.GetObject("optFileBackup.ShowHelp"), Boolean))
        Me.optFileBackup.UseVisualStyleBackColor = False
        '
        'optXMLBackup
        '
        resources.ApplyResources(Me.optXMLBackup, "optXMLBackup")
        Me.optXMLBackup.BackColor = System.Drawing.Color.Transparent
        Me.optXMLBackup.Checked = True
        Me.optXMLBackup.Name = "optXMLBackup"
        Me.HelpProvider1.SetShowHelp(Me.optXMLBackup, CType(resources.GetObject("optXMLBackup.ShowHelp"), Boolean))
        Me.optXMLBackup.TabStop = True
        Me.optXMLBackup.UseVisualStyleBackColor = False
        '
        'chkShowToolTips
        '
        resources.ApplyResources(Me.chkShowToolTips, "chkShowToolTips")
        Me.chkShowToolTips.BackColor = System.Drawing.Color.Transparent
        Me.chkShowToolTips.Name = "chkShowToolTips"
        Me.HelpProvider1.SetShowHelp(Me.chkShowToolTips, CType(resources.GetObject("chkShowToolTips.ShowHelp"), Boolean))
        Me.chkShowToolTips.UseVisualStyleBackColor = False
        '
        'btnTestScanner
        '
        Me.btnTestScanner.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.btnTestScanner, "btnTestScanner")
        Me.btnTestScanner.Name = "btnTestScanner"
        Me.HelpProvider1.SetShowHelp(Me.btnTestScanner, CType(resources.GetObject("btnTestScanner.ShowHelp"), Boolean))
        Me.btnTestScanner.UseVisualStyleBackColor = False
        '
        'chkNetworkMode
        '
        resources.ApplyResources(Me.chkNetworkMode, "chkNetworkMode")
        Me.chkNetworkMode.BackColor = System.Drawing.Color.Transparent
        Me.chkNetworkMode.Name = "chkNetworkMode"
        Me.HelpProvider1.SetShowHelp(Me.chkNetworkMode, CType(resources.GetObject("chkNetworkMode.ShowHelp"), Boolean))
        Me.chkNetworkMode.UseVisualStyleBackColor = False
        '
        'txtCheckHost
        '
        resources.ApplyResources(Me.txtCheckHost, "txtCheckHost")
        Me.txtCheckHost.Name = "txtCheckHost"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckHost, CType(resources.GetObject("txtCheckHost.ShowHelp"), Boolean))
        '
        'btnLocateBackupDir
        '
        Me.btnLocateBackupDir.BackColor = System.Drawing.Color.Transparent
        Me.btnLocateBackupDir.Image = My.Resources.Resources.search
        resources.ApplyResources(Me.btnLocateBackupDir, "btnLocateBackupDir")
        Me.btnLocateBackupDir.Name = "btnLocateBackupDir"
        Me.HelpProvider1.SetShowHelp(Me.btnLocateBackupDir, CType(resources.GetObject("btnLocateBackupDir.ShowHelp"), Boolean))
        Me.btnLocateBackupDir.UseVisualStyleBackColor = False
        '
        'txtBackupPath
        '
        resources.ApplyResources(Me.txtBackupPath, "txtBackupPath")
        Me.txtBackupPath.Name = "txtBackupPath"
        Me.txtBackupPath.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtBackupPath, CType(resources.GetObject("txtBackupPath.ShowHelp"), Boolean))
        '
        'lblBackupPath
        '
        resources.ApplyResources(Me.lblBackupPath, "lblBackupPath")
        Me.lblBackupPath.BackColor = System.Drawing.Color.Transparent
        Me.lblBackupPath.Name = "lblBackupPath"
        Me.HelpProvider1.SetShowHelp(Me.lblBackupPath, CType(resources.GetObject("lblBackupPath.ShowHelp"), Boolean))
        '
        'chkDummyMode
        '
        Me.chkDummyMode.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkDummyMode, "chkDummyMode")
        Me.chkDummyMode.Name = "chkDummyMode"
        Me.HelpProvider1.SetShowHelp(Me.chkDummyMode, CType(resources.GetObject("chkDummyMode.ShowHelp"), Boolean))
        Me.chkDummyMode.UseVisualStyleBackColor = False
        '
        'lblUseBio
        '
        resources.ApplyResources(Me.lblUseBio, "lblUseBio")
        Me.lblUseBio.BackColor = System.Drawing.Color.Transparent
        Me.lblUseBio.Name = "lblUseBio"
        Me.HelpProvider1.SetShowHelp(Me.lblUseBio, CType(resources.GetObject("lblUseBio.ShowHelp"), Boolean))
        '
        'cboBioProvider
        '
        Me.cboBioProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBioProvider.Items.AddRange(New Object() {resources.GetString("cboBioProvider.Items"), resources.GetString("cboBioProvider.Items1"), resources.GetString("cboBioProvider.Items2")})
        resources.ApplyResources(Me.cboBioProvider, "cboBioProvider")
        Me.cboBioProvider.Name = "cboBioProvider"
        Me.HelpProvider1.SetShowHelp(Me.cboBioProvider, CType(resources.GetObject("cboBioProvider.ShowHelp"), Boolean))
        '
        'cboCOMPort
        '
        Me.cboCOMPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboCOMPort, "cboCOMPort")
        Me.cboCOMPort.Name = "cboCOMPort"
        Me.HelpProvider1.SetShowHelp(Me.cboCOMPort, CType(resources.GetObject("cboCOMPort.ShowHelp"), Boolean))
        '
        'chkCheckUpdates
        '
        resources.ApplyResources(Me.chkCheckUpdates, "chkCheckUpdates")
        Me.chkCheckUpdates.BackColor = System.Drawing.Color.Transparent
        Me.chkCheckUpdates.Checked = True
        Me.chkCheckUpdates.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCheckUpdates.Name = "chkCheckUpdates"
        Me.HelpProvider1.SetShowHelp(Me.chkCheckUpdates, CType(resources.GetObject("chkCheckUpdates.ShowHelp"), Boolean))
        Me.chkCheckUpdates.UseVisualStyleBackColor = False
        '
        'cboUseBio
        '
        Me.cboUseBio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUseBio.Items.AddRange(New Object() {resources.GetString("cboUseBio.Items"), resources.GetString("cboUseBio.Items1")})
        resources.ApplyResources(Me.cboUseBio, "cboUseBio")
        Me.cboUseBio.Name = "cboUseBio"
        Me.HelpProvider1.SetShowHelp(Me.cboUseBio, CType(resources.GetObject("cboUseBio.ShowHelp"), Boolean))
        '
        'lblBioProvider
        '
        resources.ApplyResources(Me.lblBioProvider, "lblBioProvider")
        Me.lblBioProvider.BackColor = System.Drawing.Color.Transparent
        Me.lblBioProvider.Name = "lblBioProvider"
        Me.HelpProvider1.SetShowHelp(Me.lblBioProvider, CType(resources.GetObject("lblBioProvider.ShowHelp"), Boolean))
        '
        'txtBioPort
        '
        resources.ApplyResources(Me.txtBioPort, "txtBioPort")
        Me.txtBioPort.Name = "txtBioPort"
        Me.HelpProvider1.SetShowHelp(Me.txtBioPort, CType(resources.GetObject("txtBioPort.ShowHelp"), Boolean))
        '
        'txtBioServer
        '
        resources.ApplyResources(Me.txtBioServer, "txtBioServer")
        Me.txtBioServer.Name = "txtBioServer"
        Me.HelpProvider1.SetShowHelp(Me.txtBioServer, CType(resources.GetObject("txtBioServer.ShowHelp"), Boolean))
        '
        'lblBioPort
        '
        resources.ApplyResources(Me.lblBioPort, "lblBioPort")
        Me.lblBioPort.BackColor = System.Drawing.Color.Transparent
        Me.lblBioPort.Name = "lblBioPort"
        Me.HelpProvider1.SetShowHelp(Me.lblBioPort, CType(resources.GetObject("lblBioPort.ShowHelp"), Boolean))
        '
        'lblBioServer
        '
        resources.ApplyResources(Me.lblBioServer, "lblBioServer")
        Me.lblBioServer.BackColor = System.Drawing.Color.Transparent
        Me.lblBioServer.Name = "lblBioServer"
        Me.HelpProvider1.SetShowHelp(Me.lblBioServer, CType(resources.GetObject("lblBioServer.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'cboLanguage
        '
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboLanguage, "cboLanguage")
        Me.cboLanguage.Name = "cboLanguage"
        Me.HelpProvider1.SetShowHelp(Me.cboLanguage, CType(resources.GetObject("cboLanguage.ShowHelp"), Boolean))
        '
        'lblNote
        '
        resources.ApplyResources(Me.lblNote, "lblNote")
        Me.lblNote.BackColor = System.Drawing.Color.Transparent
        Me.lblNote.ForeColor = System.Drawing.Color.Red
        Me.lblNote.Name = "lblNote"
        Me.HelpProvider1.SetShowHelp(Me.lblNote, CType(resources.GetObject("lblNote.ShowHelp"), Boolean))
        Me.lblNote.Tag = ""
        '
        'txtDrawerCount
        '
        resources.ApplyResources(Me.txtDrawerCount, "txtDrawerCount")
        Me.txtDrawerCount.Name = "txtDrawerCount"
        Me.HelpProvider1.SetShowHelp(Me.txtDrawerCount, CType(resources.GetObject("txtDrawerCount.ShowHelp"), Boolean))
        '
        'lblDrawerCount
        '
        resources.ApplyResources(Me.lblDrawerCount, "lblDrawerCount")
        Me.lblDrawerCount.BackColor = System.Drawing.Color.Transparent
        Me.lblDrawerCount.Name = "lblDrawerCount"
        Me.HelpProvider1.SetShowHelp(Me.lblDrawerCount, CType(resources.GetObject("lblDrawerCount.ShowHelp"), Boolean))
        '
        'chkLastLogin
        '
        resources.ApplyResources(Me.chkLastLogin, "chkLastLogin")
        Me.chkLastLogin.BackColor = System.Drawing.Color.Transparent
        Me.chkLastLogin.Name = "chkLastLogin"
        Me.HelpProvider1.SetShowHelp(Me.chkLastLogin, CType(resources.GetObject("chkLastLogin.ShowHelp"), Boolean))
        Me.chkLastLogin.UseVisualStyleBackColor = False
        '
        'chkScanner
        '
        resources.ApplyResources(Me.chkScanner, "chkScanner")
        Me.chkScanner.BackColor = System.Drawing.Color.Transparent
        Me.chkScanner.Name = "chkScanner"
        Me.HelpProvider1.SetShowHelp(Me.chkScanner, CType(resources.GetObject("chkScanner.ShowHelp"), Boolean))
        Me.chkScanner.UseVisualStyleBackColor = False
        '
        'tbCompany
        '
        Me.tbCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tbCompany.Controls.Add(Me.txtFinCENTCC)
        Me.tbCompany.Controls.Add(Me.Label95)
        Me.tbCompany.Controls.Add(Me.txtFinCENTIN)
        Me.tbCompany.Controls.Add(Me.Label93)
        Me.tbCompany.Controls.Add(Me.LocationSwitcher)
        Me.tbCompany.Controls.Add(Me.btnRemoveLocation)
        Me.tbCompany.Controls.Add(Me.btnUpdateLocation)
        Me.tbCompany.Controls.Add(Me.btnAddLocation)
        Me.tbCompany.Controls.Add(Me.chkMyLocation)
        Me.tbCompany.Controls.Add(Me.cboBizType)
        Me.tbCompany.Controls.Add(Me.Label54)
        Me.tbCompany.Controls.Add(Me.txtPermitNo)
        Me.tbCompany.Controls.Add(Me.Label53)
        Me.tbCompany.Controls.Add(Me.txtSEIN)
        Me.tbCompany.Controls.Add(Me.Label52)
        Me.tbCompany.Controls.Add(Me.Label47)
        Me.tbCompany.Controls.Add(Me.Label46)
        Me.tbCompany.Controls.Add(Me.txtBankZip)
        Me.tbCompany.Controls.Add(Me.txtBankState)
        Me.tbCompany.Controls.Add(Me.txtBankCity)
        Me.tbCompany.Controls.Add(Me.txtBankAddress)
        Me.tbCompany.Controls.Add(Me.txtBankName)
        Me.tbCompany.Controls.Add(Me.Label45)
        Me.tbCompany.Controls.Add(Me.txtAcctNo)
        Me.tbCompany.Controls.Add(Me.txtRoutingNo)
        Me.tbCompany.Controls.Add(Me.txtEIN)
        Me.tbCompany.Controls.Add(Me.Label32)
        Me.tbCompany.Controls.Add(Me.Label31)
        Me.tbCompany.Controls.Add(Me.Label30)
        Me.tbCompany.Controls.Add(Me.txtEmail)
        Me.tbCompany.Controls.Add(Me.Label24)
        Me.tbCompany.Controls.Add(Me.txtStoreNo)
        Me.tbCompany.Controls.Add(Me.Label16)
        Me.tbCompany.Controls.Add(Me.txtOwner2)
        Me.tbCompany.Controls.Add(Me.txtOwner1)
        Me.tbCompany.Controls.Add(Me.Label14)
        Me.tbCompany.Controls.Add(Me.Label15)
        Me.tbCompany.Controls.Add(Me.txtFax)
        Me.tbCompany.Controls.Add(Me.txtPhone)
        Me.tbCompany.Controls.Add(Me.txtZip)
        Me.tbCompany.Controls.Add(Me.Label13)
        Me.tbCompany.Controls.Add(Me.txtST)
        Me.tbCompany.Controls.Add(Me.Label12)
        Me.tbCompany.Controls.Add(Me.txtCity)
        Me.tbCompany.Controls.Add(Me.Label11)
        Me.tbCompany.Controls.Add(Me.txtAddress)
        Me.tbCompany.Controls.Add(Me.Label10)
        Me.tbCompany.Controls.Add(Me.txtCompanyName)
        Me.tbCompany.Controls.Add(Me.Label9)
        Me.HelpProvider1.SetHelpKeyword(Me.tbCompany, resources.GetString("tbCompany.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tbCompany, CType(resources.GetObject("tbCompany.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.tbCompany, "tbCompany")
        Me.tbCompany.Name = "tbCompany"
        Me.HelpProvider1.SetShowHelp(Me.tbCompany, CType(resources.GetObject("tbCompany.ShowHelp"), Boolean))
        Me.tbCompany.Tag = "COMP"
        Me.tbCompany.UseVisualStyleBackColor = True
        '
        'txtFinCENTCC
        '
        resources.ApplyResources(Me.txtFinCENTCC, "txtFinCENTCC")
        Me.txtFinCENTCC.Name = "txtFinCENTCC"
        Me.HelpProvider1.SetShowHelp(Me.txtFinCENTCC, CType(resources.GetObject("txtFinCENTCC.ShowHelp"), Boolean))
        Me.SuperTooltip1.SetSuperTooltip(Me.txtFinCENTCC, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("txtFinCENTCC.SuperTooltip"), resources.GetString("txtFinCENTCC.SuperTooltip1"), resources.GetString("txtFinCENTCC.SuperTooltip2"), CType(resources.GetObject("txtFinCENTCC.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("txtFinCENTCC.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("txtFinCENTCC.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'Label95
        '
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Name = "Label95"
        Me.HelpProvider1.SetShowHelp(Me.Label95, CType(resources.GetObject("Label95.ShowHelp"), Boolean))
        '
        'txtFinCENTIN
        '
        resources.ApplyResources(Me.txtFinCENTIN, "txtFinCENTIN")
        Me.txtFinCENTIN.Name = "txtFinCENTIN"
        Me.HelpProvider1.SetShowHelp(Me.txtFinCENTIN, CType(resources.GetObject("txtFinCENTIN.ShowHelp"), Boolean))
        Me.SuperTooltip1.SetSuperTooltip(Me.txtFinCENTIN, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("txtFinCENTIN.SuperTooltip"), resources.GetString("txtFinCENTIN.SuperTooltip1"), resources.GetString("txtFinCENTIN.SuperTooltip2"), CType(resources.GetObject("txtFinCENTIN.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("txtFinCENTIN.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("txtFinCENTIN.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Name = "Label93"
        Me.HelpProvider1.SetShowHelp(Me.Label93, CType(resources.GetObject("Label93.ShowHelp"), Boolean))
        '
        'LocationSwitcher
        '
        resources.ApplyResources(Me.LocationSwitcher, "LocationSwitcher")
        Me.LocationSwitcher.Name = "LocationSwitcher"
        Me.HelpProvider1.SetShowHelp(Me.LocationSwitcher, CType(resources.GetObject("LocationSwitcher.ShowHelp"), Boolean))
        '
        'btnRemoveLocation
        '
        resources.ApplyResources(Me.btnRemoveLocation, "btnRemoveLocation")
        Me.btnRemoveLocation.BackColor = System.Drawing.Color.Transparent
        Me.btnRemoveLocation.Name = "btnRemoveLocation"
        Me.HelpProvider1.SetShowHelp(Me.btnRemoveLocation, CType(resources.GetObject("btnRemoveLocation.ShowHelp"), Boolean))
        Me.btnRemoveLocation.UseVisualStyleBackColor = False
        '
        'btnUpdateLocation
        '
        resources.ApplyResources(Me.btnUpdateLocation, "btnUpdateLocation")
        Me.btnUpdateLocation.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdateLocation.Name = "btnUpdateLocation"
        Me.HelpProvider1.SetShowHelp(Me.btnUpdateLocation, CType(resources.GetObject("btnUpdateLocation.ShowHelp"), Boolean))
        Me.btnUpdateLocation.UseVisualStyleBackColor = False
        '
        'btnAddLocation
        '
        resources.ApplyResources(Me.btnAddLocation, "btnAddLocation")
        Me.btnAddLocation.BackColor = System.Drawing.Color.Transparent
        Me.btnAddLocation.Name = "btnAddLocation"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
