Partial Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm
    ''' <summary>Opens the MICR and card test screen (frmTestMICR), which nothing else opens.</summary>
    Friend WithEvents mnuTestMICR As DevComponents.DotNetBar.ButtonItem

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ClearTransaction()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Creates every control of the main window and lays them out plainly: the ribbon on top with
    ''' its four tabs, the statistics pane on the left, the results, details and history pane on
    ''' the right, the check-cashing panel in the middle, a status bar at the bottom, and the
    ''' backstage (the File button's pages) over the middle when shown. Names come from the fields;
    ''' captions are made from the names (lblCustomerName gives "Customer Name").
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.mnuDoNotCashList = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar8 = New DevComponents.DotNetBar.RibbonBar()
        Me.mnuViewNotices = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuTestMICR = New DevComponents.DotNetBar.ButtonItem()
        Me.rbVirtualDrawers = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer7 = New DevComponents.DotNetBar.ItemContainer()
        Me.mnuDrawerBalance = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAddToDrawer = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRemoveFromDrawer = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer8 = New DevComponents.DotNetBar.ItemContainer()
        Me.mnuManageDrawers = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar6 = New DevComponents.DotNetBar.RibbonBar()
        Me.btnSetup = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar11 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer10 = New DevComponents.DotNetBar.ItemContainer()
        Me.mnuCTRReport = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuIRSYearly = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCreateTaxCDRom = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar10 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer9 = New DevComponents.DotNetBar.ItemContainer()
        Me.mnuPrintAllDepositSlips = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuPrintSelectedDepositSlips = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar9 = New DevComponents.DotNetBar.RibbonBar()
        Me.btnPrintReports = New DevComponents.DotNetBar.ButtonItem()
        Me.itemPanel1 = New DevComponents.DotNetBar.ItemPanel()
        Me.buttonItem77 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem73 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem74 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem75 = New DevComponents.DotNetBar.ButtonItem()
        Me.labelX3 = New DevComponents.DotNetBar.LabelX()
        Me.ItemPanel4 = New DevComponents.DotNetBar.ItemPanel()
        Me.mnuELearning = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOnlineSupport = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.ItemPanel3 = New DevComponents.DotNetBar.ItemPanel()
        Me.mnuDatabaseRepairTool = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuSetMaxMemory = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuModifyNetworkProperties = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.mnuUtilities = New DevComponents.DotNetBar.SuperTabItem()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.mnuWorkOffline = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemPanel2 = New DevComponents.DotNetBar.ItemPanel()
        Me.mnuImportABABanks = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuImportBackup = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemPanel5 = New DevComponents.DotNetBar.ItemPanel()
        Me.mnuJoinMeeting = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuContents = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCheckUpdates = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuContact = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRestartSQLServer = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReIndexDatabase = New DevComponents.DotNetBar.ButtonItem()
        Me.frmMicroPOS = New ctlMicroPOS()
        Me.frmMiniPOS = New ctlMiniPOS()
        Me.frmReports = New ctlPrintReports()
        Me.frmGold = New ctlGoldXChange()
        Me.ItemPanel6 = New DevComponents.DotNetBar.ItemPanel()
        Me.mnuRenewMelvaLorRental = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuShowToolTips = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.ItemPanel7 = New DevComponents.DotNetBar.ItemPanel()
        Me.mnuDebug = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuResetLocationInfo = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOpenConfigFile = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuDeleteConfigFile = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.mnuAdministration = New DevComponents.DotNetBar.SuperTabItem()
        Me.mnuGenerateError = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.mnuExport = New DevComponents.DotNetBar.SuperTabItem()
        Me.panelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.recentPlacesItemsPanel = New DevComponents.DotNetBar.ItemPanel()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.recentDocsItemPane = New DevComponents.DotNetBar.ItemPanel()
        Me.ItemPanel8 = New DevComponents.DotNetBar.ItemPanel()
        Me.btnExportMSMoney = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExportQuicken = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExportQuickenPre2005 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExportQuickBooks = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExportExcel = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExportCSV = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExportXML = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.RibbonBar5 = New DevComponents.DotNetBar.RibbonBar()
        Me.navLeft = New DevComponents.DotNetBar.NavigationPane()
        Me.navPanelCheckStats = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.btnCheckStats = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelSalesStats = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.btnSalesStats = New DevComponents.DotNetBar.ButtonItem()
        Me.lblDrawerBalance = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFees = New System.Windows.Forms.TextBox()
        Me.txtStore = New System.Windows.Forms.TextBox()
        Me.txtDrawerBalance = New System.Windows.Forms.TextBox()
        Me.txtSince = New System.Windows.Forms.TextBox()
        Me.txtTotaling = New System.Windows.Forms.TextBox()
        Me.txtTotalTrans = New System.Windows.Forms.TextBox()
        Me.txtYouAre = New System.Windows.Forms.TextBox()
        Me.navRight = New DevComponents.DotNetBar.NavigationPane()
        Me.navPanelHistory = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.btnHistory = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelDetails = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.btnDetails = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlCustomerInfo = New DevComponents.DotNetBar.PanelEx()
        Me.navPanelResults = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.btnResults = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelMain = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.picPicture = New System.Windows.Forms.PictureBox()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.picID = New System.Windows.Forms.PictureBox()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.xlTransaction = New XPanderControl.XPanderList()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.btnPanelMSMoney = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelQuicken = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.btnPanelQuicken = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelQuickenPre2005 = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.txtQNPIncomeAccount = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chkQNPAddTransNoToMemo = New System.Windows.Forms.CheckBox()
        Me.chkQNPPreserveCase = New System.Windows.Forms.CheckBox()
        Me.btnPanelQuickenPre2005 = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelQuickBooks = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.txtQBIncomeAccount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtQBBankAccount = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkQBAddTransNoToMemo = New System.Windows.Forms.CheckBox()
        Me.chkQBPreserveCase = New System.Windows.Forms.CheckBox()
        Me.btnPanelQuickBooks = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelExcel = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.xlsTableList = New System.Windows.Forms.CheckedListBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnPanelExcel = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelCSV = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.cboTextQualifier = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboDelimiter = New System.Windows.Forms.ComboBox()
        Me.csvTableList = New System.Windows.Forms.CheckedListBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnPanelCSV = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelXML = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.xmlTableList = New System.Windows.Forms.CheckedListBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnPanelXML = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExport = New DevComponents.DotNetBar.ButtonX()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.chkUseDateAsFileName = New System.Windows.Forms.CheckBox()
        Me.btnLocateExportDir = New System.Windows.Forms.Button()
        Me.txtExportPath = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.pExport = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.navPanelHome = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnPanelHome = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnSaveNew = New DevComponents.DotNetBar.ButtonX()
        Me.btnSavePrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnAddCheck = New DevComponents.DotNetBar.ButtonX()
        Me.btnAddOther = New DevComponents.DotNetBar.ButtonX()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.mnuOpen = New DevComponents.DotNetBar.SuperTabItem()
        Me.ItemPanel10 = New DevComponents.DotNetBar.ItemPanel()
        Me.mnuOpenAppFolder = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOpenDataFolder = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOpenBackupFolder = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOpenImageRootFolder = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.tmrUpdateCheck = New System.Windows.Forms.Timer(Me.components)
        Me.tmrWarning = New System.Windows.Forms.Timer(Me.components)
        Me.fav1 = New DigeratiTech.Windows.Forms.DTFavorites()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip()
        Me.ctxMenuPrintMicroSaleReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxMenuVoidMicroSale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip()
        Me.ctxMenuPrintReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxMenuVoidTransaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpacer = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxMenuGetCheck21Status = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxMenuViewCustomerHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.RibbonBar12 = New DevComponents.DotNetBar.RibbonBar()
        Me.btnHelp = New DevComponents.DotNetBar.ButtonItem()
        Me.btnOnlineSupport = New DevComponents.DotNetBar.ButtonItem()
        Me.btnJoinMeeting = New DevComponents.DotNetBar.ButtonItem()
        Me.btnAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCheckUpdates = New DevComponents.DotNetBar.ButtonItem()
        Me.tbProgress = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.ItemPanel11 = New DevComponents.DotNetBar.ItemPanel()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.mnuOpenCashDrawer = New DevComponents.DotNetBar.ButtonItem()
        Me.btnRegister = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRegister = New DevComponents.DotNetBar.ButtonItem()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtSalesStore = New System.Windows.Forms.TextBox()
        Me.txtSalesDrawerBalance = New System.Windows.Forms.TextBox()
        Me.txtSalesSince = New System.Windows.Forms.TextBox()
        Me.txtSalesTotaling = New System.Windows.Forms.TextBox()
        Me.txtSalesTotalTrans = New System.Windows.Forms.TextBox()
        Me.txtSalesYouAre = New System.Windows.Forms.TextBox()
        Me.RibbonBarSpacer = New DevComponents.DotNetBar.RibbonBar()
        Me.RibbonBarSpacer2 = New DevComponents.DotNetBar.RibbonBar()
        Me.RibbonBarSpacer4 = New DevComponents.DotNetBar.RibbonBar()
        Me.RibbonBarSpacer3 = New DevComponents.DotNetBar.RibbonBar()
        Me.configButtonTheme = New DevComponents.DotNetBar.ButtonItem()
        Me.configButtonAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelCustomerDetails = New DevComponents.DotNetBar.PanelEx()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip(Me.components)
        Me.btnConvertOfficerToMaker = New DevComponents.DotNetBar.ButtonItem()
        Me.btnExportCustomerRecords = New DevComponents.DotNetBar.ButtonItem()
        Me.pbConvert = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.btnPrevPage = New DevComponents.DotNetBar.ButtonX()
        Me.btnNextPage = New DevComponents.DotNetBar.ButtonX()
        Me.PanelResults = New DevComponents.DotNetBar.PanelEx()
        Me.pABA = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter(Me.components)
        Me.tmrCheckForDocument = New System.Windows.Forms.Timer(Me.components)
        Me.RibbonControl1 = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel()
        Me.mnuFile = New DevComponents.DotNetBar.Office2007StartButton()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.GalleryContainer1 = New DevComponents.DotNetBar.GalleryContainer()
        Me.labelItem8 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.rbHome = New DevComponents.DotNetBar.RibbonTabItem()
        Me.rbTools = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tbSetup = New DevComponents.DotNetBar.ButtonItem()
        Me.QatCustomizeItem1 = New DevComponents.DotNetBar.QatCustomizeItem()
        Me.RibbonBar4 = New DevComponents.DotNetBar.RibbonBar()
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar()
        Me.tbManageFees = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar2 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer5 = New DevComponents.DotNetBar.ItemContainer()
        Me.tbManageCustomers = New DevComponents.DotNetBar.ButtonItem()
        Me.tbSearch = New DevComponents.DotNetBar.ButtonItem()
        Me.tbViewHistory = New DevComponents.DotNetBar.ButtonItem()
        Me.tbManageSecurity = New DevComponents.DotNetBar.ButtonItem()
        Me.tbNewTransaction = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuNewSale = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel4 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonPanel3 = New DevComponents.DotNetBar.RibbonPanel()
        Me.rbReports = New DevComponents.DotNetBar.RibbonTabItem()
        Me.rbHelp = New DevComponents.DotNetBar.RibbonTabItem()
        Me.tbBadChecks = New DevComponents.DotNetBar.ButtonItem()
        Me.tbQuickInsert = New DevComponents.DotNetBar.ButtonItem()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.mnuHelp = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.mnuPrint = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.mnuImport = New DevComponents.DotNetBar.SuperTabItem()
        Me.mnuBackup = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuResetWindowPositions = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuSetup = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuExit = New DevComponents.DotNetBar.ButtonItem()
        Me.tbPrintReports = New DevComponents.DotNetBar.ButtonItem()
        Me.tbHelp = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer6 = New DevComponents.DotNetBar.ItemContainer()
        Me.mnuManageOtherCharges = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuProductList = New DevComponents.DotNetBar.ButtonItem()
        Me.picRefreshTransactions = New System.Windows.Forms.PictureBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lvTransactions = New System.Windows.Forms.ListView()
        Me.colTimeCashed = New System.Windows.Forms.ColumnHeader()
        Me.colName = New System.Windows.Forms.ColumnHeader()
        Me.colCompany = New System.Windows.Forms.ColumnHeader()
        Me.colAmount = New System.Windows.Forms.ColumnHeader()
        Me.txtDate = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker()
        Me.lblExpectedFee = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cboCheckType = New System.Windows.Forms.ComboBox()
        Me.txtConductor = New System.Windows.Forms.TextBox()
        Me.btnMasterCard = New System.Windows.Forms.Button()
        Me.lnkVerifyCheck = New System.Windows.Forms.LinkLabel()
        Me.txtExpectedFee = New System.Windows.Forms.TextBox()
        Me.txtActualFee = New System.Windows.Forms.TextBox()
        Me.lblActualFee = New System.Windows.Forms.Label()
        Me.txtOtherCharge = New System.Windows.Forms.TextBox()
        Me.cboTable = New System.Windows.Forms.ComboBox()
        Me.lblWarningText = New System.Windows.Forms.Label()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.txtAmountDue = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtCheckFee = New System.Windows.Forms.TextBox()
        Me.txtCheckAmount = New System.Windows.Forms.TextBox()
        Me.txtCheckNo = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.lnkViewCustomer = New System.Windows.Forms.LinkLabel()
        Me.lnkViewCustHistory = New System.Windows.Forms.LinkLabel()
        Me.P1 = New CustomProgressBar.CustomProgressBar()
        Me.btnScanCheck = New DevComponents.DotNetBar.ButtonItem()
        Me.btnScan = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTakePicture = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelLinks = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.btnLinks = New DevComponents.DotNetBar.ButtonItem()
        Me.btnScanFinger = New DevComponents.DotNetBar.ButtonItem()
        Me.tbLogOut = New DevComponents.DotNetBar.ButtonItem()
        Me.navExport = New DevComponents.DotNetBar.NavigationPane()
        Me.navPanelMSMoney = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.mnuGold = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelGoldStats = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtTotalPlatinum = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtTotalSilver = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtTotalGold = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.txtTotalling = New System.Windows.Forms.TextBox()
        Me.txtTotalTransactions = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.btnGoldStats = New DevComponents.DotNetBar.ButtonItem()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.colCheckAmount = New System.Windows.Forms.ColumnHeader()
        Me.btnRequestTechSupport = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRequestTechnicalSupport = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuSendC21Transactions = New DevComponents.DotNetBar.ButtonItem()
        Me.lnkWrongMaker = New System.Windows.Forms.LinkLabel()
        Me.btnCredit = New System.Windows.Forms.Button()
        Me.lnkTakePicture = New System.Windows.Forms.LinkLabel()
        Me.lnkScanID = New System.Windows.Forms.LinkLabel()
        Me.btnMakePayment = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCreateElectronicCTR = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCustomAction = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuMultipleCTRReports = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuLoan = New DevComponents.DotNetBar.ButtonItem()
        Me.tbManageCheckCashingCustomer = New DevComponents.DotNetBar.ButtonItem()
        Me.tbManageLoanCustomer = New DevComponents.DotNetBar.ButtonItem()
        Me.tbManageGoldCustomer = New DevComponents.DotNetBar.ButtonItem()
        Me.navPanelLoanStats = New DevComponents.DotNetBar.NavigationPanePanel()
        Me.btnLoanStats = New DevComponents.DotNetBar.ButtonItem()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.frmLoan = New ctlLoan()
        Me.tcRE = New TCRecordsExport.TCRecordsExport()
        Me.tmrOffline = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCheckSTX = New System.Windows.Forms.Timer(Me.components)
        Me.tmrUpdateStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDataPreLoader = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDateTimeUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        Me.NameControls()
        '
        'RibbonControl1: the File button, the Home, Tools, Reports and Help tabs, theme and about
        '
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem2, Me.ButtonItem3, Me.ButtonItem4, Me.ButtonItem5, Me.ButtonItem6, Me.ButtonItem7})
        Me.GalleryContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.labelItem8, Me.ButtonItem8, Me.ButtonItem9, Me.ButtonItem10, Me.ButtonItem11})
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer3, Me.GalleryContainer1})
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem12, Me.ButtonItem13})
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer2, Me.ItemContainer4})
        Me.mnuFile.SubItems.Add(Me.ItemContainer1)
        Me.mnuFile.Text = "File"
        'The template's application menu and recent lists stay hidden: the backstage takes their place.
        For Each item As DevComponents.DotNetBar.BaseItem In New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem2, Me.ButtonItem3, Me.ButtonItem4, Me.ButtonItem5, Me.ButtonItem6, Me.ButtonItem7, Me.labelItem8, Me.ButtonItem8, Me.ButtonItem9, Me.ButtonItem10, Me.ButtonItem11, Me.ButtonItem12, Me.ButtonItem13, Me.buttonItem73, Me.buttonItem74, Me.buttonItem75, Me.buttonItem77}
            item.Visible = False
        Next
        'Home
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tbNewTransaction, Me.mnuNewSale, Me.mnuGold, Me.mnuLoan})
        Me.tbManageCustomers.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tbManageCheckCashingCustomer, Me.tbManageLoanCustomer, Me.tbManageGoldCustomer})
        Me.ItemContainer5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tbManageCustomers, Me.tbSearch, Me.tbViewHistory})
        Me.RibbonBar2.Items.Add(Me.ItemContainer5)
        Me.RibbonBar4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnScanCheck, Me.btnScan, Me.btnTakePicture, Me.btnScanFinger})
        Me.ItemContainer6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuManageOtherCharges, Me.mnuProductList, Me.mnuDoNotCashList})
        Me.RibbonBar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tbManageFees, Me.tbBadChecks, Me.tbQuickInsert, Me.ItemContainer6})
        Me.ItemContainer7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuDrawerBalance, Me.mnuAddToDrawer, Me.mnuRemoveFromDrawer})
        Me.ItemContainer8.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuManageDrawers, Me.mnuOpenCashDrawer})
        Me.rbVirtualDrawers.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer7, Me.ItemContainer8})
        Me.RibbonBar5.Items.Add(Me.tbLogOut)
        Me.Bars(Me.RibbonPanel1, Me.RibbonBar1, Me.RibbonBar2, Me.RibbonBar4, Me.RibbonBar3, Me.rbVirtualDrawers, Me.RibbonBar5, Me.RibbonBarSpacer)
        'Tools
        Me.RibbonBar6.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSetup, Me.tbSetup, Me.tbManageSecurity})
        Me.RibbonBar8.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuViewNotices, Me.mnuSendC21Transactions, Me.mnuCustomAction, Me.mnuTestMICR})
        Me.Bars(Me.RibbonPanel2, Me.RibbonBar6, Me.RibbonBar8, Me.RibbonBarSpacer2)
        'Reports
        Me.RibbonBar9.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnPrintReports, Me.tbPrintReports})
        Me.ItemContainer9.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuPrintAllDepositSlips, Me.mnuPrintSelectedDepositSlips})
        Me.RibbonBar10.Items.Add(Me.ItemContainer9)
        Me.ItemContainer10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuCTRReport, Me.mnuMultipleCTRReports, Me.mnuCreateElectronicCTR, Me.mnuIRSYearly, Me.mnuCreateTaxCDRom})
        Me.RibbonBar11.Items.Add(Me.ItemContainer10)
        Me.Bars(Me.RibbonPanel3, Me.RibbonBar9, Me.RibbonBar10, Me.RibbonBar11, Me.RibbonBarSpacer3)
        'Help
        Me.RibbonBar12.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnHelp, Me.tbHelp, Me.btnOnlineSupport, Me.btnRequestTechSupport, Me.btnJoinMeeting, Me.btnCheckUpdates, Me.btnRegister, Me.btnMakePayment, Me.btnAbout})
        Me.Bars(Me.RibbonPanel4, Me.RibbonBar12, Me.RibbonBarSpacer4)
        Me.RibbonBar1.Text = "New"
        Me.RibbonBar2.Text = "Customers"
        Me.RibbonBar4.Text = "Scan"
        Me.RibbonBar3.Text = "Checks"
        Me.rbVirtualDrawers.Text = "Drawers"
        Me.RibbonBar5.Text = "User"
        Me.RibbonBar6.Text = "Setup"
        Me.RibbonBar8.Text = "Lists"
        Me.RibbonBar9.Text = "Reports"
        Me.RibbonBar10.Text = "Deposit Slips"
        Me.RibbonBar11.Text = "Tax Reports"
        Me.RibbonBar12.Text = "Help"
        Me.RibbonBarSpacer.Text = ""
        Me.RibbonBarSpacer2.Text = ""
        Me.RibbonBarSpacer3.Text = ""
        Me.RibbonBarSpacer4.Text = ""
        Me.rbHome.Panel = Me.RibbonPanel1
        Me.rbTools.Panel = Me.RibbonPanel2
        Me.rbReports.Panel = Me.RibbonPanel3
        Me.rbHelp.Panel = Me.RibbonPanel4
        For Each panel As DevComponents.DotNetBar.RibbonPanel In New DevComponents.DotNetBar.RibbonPanel() {Me.RibbonPanel1, Me.RibbonPanel2, Me.RibbonPanel3, Me.RibbonPanel4}
            panel.Dock = System.Windows.Forms.DockStyle.Fill
            panel.Visible = panel Is Me.RibbonPanel1
            Me.RibbonControl1.Controls.Add(panel)
        Next
        Me.configButtonTheme.Text = "Theme"
        Me.configButtonAbout.Text = "About"
        Me.RibbonControl1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuFile, Me.rbHome, Me.rbTools, Me.rbReports, Me.rbHelp, Me.QatCustomizeItem1, Me.configButtonTheme, Me.configButtonAbout})
        Me.RibbonControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonControl1.Height = 160
        '
        'navLeft: today's figures for checks, sales, gold and loans, and the favourites
        '
        Me.Fields(Me.navPanelCheckStats, 4, 6, 90, 100, Me.Label1, Me.txtYouAre, Me.Label2, Me.txtStore, Me.Label3, Me.txtTotalTrans, Me.Label4, Me.txtTotaling, Me.Label8, Me.txtFees, Me.Label9, Me.txtSince, Me.lblDrawerBalance, Me.txtDrawerBalance)
        Me.lblDrawerBalance.Visible = False
        Me.txtDrawerBalance.Visible = False
        Me.Fields(Me.navPanelSalesStats, 4, 6, 90, 100, Me.Label29, Me.txtSalesYouAre, Me.Label30, Me.txtSalesStore, Me.Label31, Me.txtSalesTotalTrans, Me.Label32, Me.txtSalesTotaling, Me.Label33, Me.txtSalesSince, Me.Label34, Me.txtSalesDrawerBalance)
        Me.Fields(Me.navPanelGoldStats, 4, 6, 90, 100, Me.Label35, Me.txtTotalTransactions, Me.Label36, Me.txtTotalling, Me.Label37, Me.txtTotalGold, Me.Label38, Me.txtTotalSilver, Me.Label41, Me.txtTotalPlatinum, Me.Label42, Me.TextBox5, Me.Label48, Me.TextBox6, Me.Label49, Me.TextBox7, Me.Label50, Me.TextBox8, Nothing, Me.TextBox9)
        Me.Fields(Me.navPanelLoanStats, 4, 6, 90, 100, Me.Label51, Me.TextBox10, Me.Label53, Me.TextBox11, Me.Label54, Me.TextBox12, Me.Label55, Me.TextBox13, Me.Label56, Me.TextBox14, Me.Label57, Me.TextBox15, Me.Label58, Me.TextBox16)
        Me.fav1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navPanelLinks.Controls.Add(Me.fav1)
        Me.Pages(Me.navLeft, Me.navPanelCheckStats, Me.btnCheckStats, Me.navPanelSalesStats, Me.btnSalesStats, Me.navPanelGoldStats, Me.btnGoldStats, Me.navPanelLoanStats, Me.btnLoanStats, Me.navPanelLinks, Me.btnLinks)
        Me.navLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.navLeft.Width = 205
        '
        'navRight: the customers found by a name search, the chosen customer's details and history
        '
        Me.PanelResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelResults.AutoScroll = True
        Me.btnPrevPage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnPrevPage.Enabled = False
        Me.btnNextPage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnNextPage.Enabled = False
        Me.navPanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navPanelMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.PanelResults, Me.btnPrevPage, Me.btnNextPage})
        Me.navPanelResults.Controls.Add(Me.navPanelMain)
        Me.picPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PanelEx5.Controls.Add(Me.picPicture)
        Me.picID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picID.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PanelEx4.Controls.Add(Me.picID)
        Me.Row(Me.pnlCustomerInfo, 4, 4, 105, Me.PanelEx5, Me.PanelEx4)
        Me.PanelEx5.Height = 105
        Me.PanelEx4.Height = 105
        Me.Row(Me.pnlCustomerInfo, 4, 114, 105, Me.lnkTakePicture, Me.lnkScanID)
        Me.pnlCustomerInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCustomerInfo.Height = 140
        Me.navPanelCustomerDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navPanelCustomerDetails.AutoScroll = True
        Me.navPanelDetails.Controls.AddRange(New System.Windows.Forms.Control() {Me.navPanelCustomerDetails, Me.pnlCustomerInfo})
        Me.Pages(Me.navRight, Me.navPanelResults, Me.btnResults, Me.navPanelDetails, Me.btnDetails, Me.navPanelHistory, Me.btnHistory)
        Me.navRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.navRight.Width = 230
        '
        'xlTransaction: the check-cashing panel and today's transactions
        '
        Me.xlTransaction.Size = New System.Drawing.Size(780, 560)
        Me.cboCheckType.Items.AddRange(New Object() {"Personal", "Payroll", "Government", "Corporate", "Third Party", "Other"})
        Me.cboTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Dim y As Integer = Me.Fields(Me.xlTransaction, 10, 10, 110, 200, Me.Label5, Me.txtFirstName, Me.Label10, Me.txtLastName, Me.Label7, Me.cboCheckType, Me.Label11, Me.cboTable, Me.Label46, Me.txtDate, Me.Label45, Me.txtCheckNo, Me.Label43, Me.txtCheckAmount, Me.Label39, Me.txtConductor)
        Me.Fields(Me.xlTransaction, 335, 10, 100, 120, Me.Label40, Me.txtCheckFee, Me.lblExpectedFee, Me.txtExpectedFee, Me.lblActualFee, Me.txtActualFee, Me.Label44, Me.txtOtherCharge, Me.Label47, Me.txtAmountDue)
        For Each box As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.txtCheckFee, Me.txtExpectedFee, Me.txtActualFee, Me.txtOtherCharge, Me.txtAmountDue}
            box.ReadOnly = True
            box.Text = "$0.00"
        Next
        Me.Stack(Me.xlTransaction, 575, 10, 190, Me.lnkViewCustomer, Me.lnkViewCustHistory, Me.lnkWrongMaker, Me.lnkVerifyCheck)
        Me.Row(Me.Panel2, 0, 4, 102, Me.btnAddCheck, Me.btnAddOther, Me.btnCredit, Me.btnMasterCard, Me.btnSaveNew, Me.btnSavePrint, Me.btnExit)
        Me.Panel2.SetBounds(10, y + 4, 760, 32)
        Me.lblWarning.ForeColor = System.Drawing.Color.Red
        Me.lblWarning.Visible = False
        Me.lblWarningText.Text = ""
        Me.Row(Me.Panel11, 0, 2, 100, Me.lblWarning, Me.lblWarningText)
        Me.lblWarningText.Width = 650
        Me.Panel11.SetBounds(10, y + 40, 760, 24)
        Me.Label52.Text = "Today's Transactions"
        Me.picRefreshTransactions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRefreshTransactions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Row(Me.PanelEx6, 0, 2, 200, Me.Label52, Me.picRefreshTransactions)
        Me.picRefreshTransactions.Size = New System.Drawing.Size(20, 20)
        Me.PanelEx6.SetBounds(10, y + 68, 760, 24)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxMenuPrintReceipt, Me.ctxMenuVoidTransaction, Me.mnuSpacer, Me.ctxMenuGetCheck21Status, Me.ToolStripMenuItem10, Me.ctxMenuViewCustomerHistoryToolStripMenuItem})
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxMenuPrintMicroSaleReceipt, Me.ToolStripSeparator17, Me.ctxMenuVoidMicroSale})
        Me.lvTransactions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colTimeCashed, Me.colName, Me.colCompany, Me.colCheckAmount, Me.colAmount})
        For Each column As System.Windows.Forms.ColumnHeader In Me.lvTransactions.Columns
            column.Width = 140
        Next
        Me.lvTransactions.View = System.Windows.Forms.View.Details
        Me.lvTransactions.FullRowSelect = True
        Me.lvTransactions.MultiSelect = False
        Me.lvTransactions.HideSelection = False
        Me.lvTransactions.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvTransactions.SetBounds(10, y + 96, 760, Me.xlTransaction.Height - y - 106)
        Me.xlTransaction.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel2, Me.Panel11, Me.PanelEx6, Me.lvTransactions})
        For Each band As System.Windows.Forms.Control In New System.Windows.Forms.Control() {Me.Panel2, Me.Panel11, Me.PanelEx6}
            band.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Next
        Me.lvTransactions.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.xlTransaction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xlTransaction.AutoScroll = True
        '
        'Panel1: the status bar
        '
        Me.Row(Me.Panel1, 4, 3, 200, Me.P1, Me.ProgressBarX1, Me.tbProgress)
        Me.P1.Height = 18
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Height = 24
        '
        'SuperTabControl1: the backstage, shown over the middle by the File button
        '
        Me.SuperTabItem2.Text = "Recent"
        Me.labelX3.Text = "Recent Places"
        Me.recentDocsItemPane.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx1.Controls.Add(Me.recentDocsItemPane)
        Me.recentPlacesItemsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelEx2.Controls.Add(Me.recentPlacesItemsPanel)
        Me.panelEx1.Height = 120
        Me.panelEx2.Height = 120
        Me.ItemList(Me.itemPanel1, Me.buttonItem73, Me.buttonItem74, Me.buttonItem75, Me.buttonItem77)
        Me.Backstage(Me.SuperTabItem2, Me.SuperTabControlPanel2, Me.LabelX6, Me.panelEx1, Me.labelX3, Me.itemPanel1, Me.panelEx2)
        Me.ItemList(Me.ItemPanel10, Me.mnuOpenAppFolder, Me.mnuOpenDataFolder, Me.mnuOpenBackupFolder, Me.mnuOpenImageRootFolder)
        Me.Backstage(Me.mnuOpen, Me.SuperTabControlPanel8, Me.LabelX8, Me.ItemPanel10)
        Me.ItemList(Me.ItemPanel2, Me.mnuImportABABanks, Me.mnuImportBackup)
        Me.Backstage(Me.mnuImport, Me.SuperTabControlPanel1, Me.LabelX1, Me.ItemPanel2, Me.pABA)
        Me.ItemList(Me.ItemPanel8, Me.btnExportMSMoney, Me.btnExportQuicken, Me.btnExportQuickenPre2005, Me.btnExportQuickBooks, Me.btnExportExcel, Me.btnExportCSV, Me.btnExportXML, Me.btnExportCustomerRecords)
        Me.Backstage(Me.mnuExport, Me.SuperTabControlPanel7, Me.LabelX7, Me.ItemPanel8)
        Me.Label28.Text = "Choose a format on the left."
        Me.Label28.SetBounds(6, 6, 380, 20)
        Me.navPanelHome.Controls.Add(Me.Label28)
        Me.Fields(Me.navPanelMSMoney, 6, 6, 120, 250, Me.Label13, Me.TextBox1, Me.Label14, Me.TextBox2, Me.Label15, Me.CheckBox1, Nothing, Me.CheckBox2)
        Me.Fields(Me.navPanelQuicken, 6, 6, 120, 250, Me.Label16, Me.TextBox3, Me.Label17, Me.TextBox4, Me.Label18, Me.CheckBox3, Nothing, Me.CheckBox4)
        Me.Fields(Me.navPanelQuickenPre2005, 6, 6, 120, 250, Me.Label22, Me.txtQNPIncomeAccount, Nothing, Me.chkQNPAddTransNoToMemo, Nothing, Me.chkQNPPreserveCase)
        Me.Fields(Me.navPanelQuickBooks, 6, 6, 120, 250, Me.Label12, Me.txtQBBankAccount, Me.Label6, Me.txtQBIncomeAccount, Nothing, Me.chkQBAddTransNoToMemo, Nothing, Me.chkQBPreserveCase)
        Me.Fields(Me.navPanelExcel, 6, 6, 120, 250, Me.Label19, Me.xlsTableList)
        Me.cboDelimiter.Items.AddRange(New Object() {"<comma>", "<pipe>", "<tab>", "<space>"})
        Me.cboTextQualifier.Items.AddRange(New Object() {"""", "'"})
        Me.Fields(Me.navPanelCSV, 6, 6, 120, 250, Me.Label20, Me.cboDelimiter, Me.Label21, Me.cboTextQualifier, Me.Label23, Me.csvTableList)
        Me.Fields(Me.navPanelXML, 6, 6, 120, 250, Me.Label24, Me.xmlTableList)
        Me.Pages(Me.navExport, Me.navPanelHome, Me.btnPanelHome, Me.navPanelMSMoney, Me.btnPanelMSMoney, Me.navPanelQuicken, Me.btnPanelQuicken, Me.navPanelQuickenPre2005, Me.btnPanelQuickenPre2005, Me.navPanelQuickBooks, Me.btnPanelQuickBooks, Me.navPanelExcel, Me.btnPanelExcel, Me.navPanelCSV, Me.btnPanelCSV, Me.navPanelXML, Me.btnPanelXML)
        Me.navExport.SetBounds(290, 40, 420, 250)
        Me.SuperTabControlPanel7.Controls.Add(Me.navExport)
        y = Me.Fields(Me.SuperTabControlPanel7, 290, 300, 110, 230, Me.Label25, Me.dt1, Me.Label26, Me.dt2, Me.Label59, Me.txtExportPath, Me.Label27, Me.txtFileName)
        Me.btnLocateExportDir.Text = "..."
        Me.Label25.Text = "Start Date:"
        Me.Label26.Text = "End Date:"
        Me.btnLocateExportDir.SetBounds(635, Me.txtExportPath.Top, 30, Me.txtExportPath.Height)
        Me.SuperTabControlPanel7.Controls.Add(Me.btnLocateExportDir)
        Me.Stack(Me.SuperTabControlPanel7, 400, y, 230, Me.chkUseDateAsFileName, Me.btnExport, Me.pExport)
        Me.ItemPanel11.SetBounds(10, 40, 760, 480)
        Me.ItemPanel11.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.SuperTabControlPanel3.Controls.Add(Me.ItemPanel11)
        Me.Backstage(Me.mnuPrint, Me.SuperTabControlPanel3, Me.LabelX9)
        Me.ItemList(Me.ItemPanel3, Me.mnuDatabaseRepairTool, Me.mnuSetMaxMemory, Me.mnuModifyNetworkProperties, Me.mnuRestartSQLServer, Me.mnuReIndexDatabase, Me.mnuWorkOffline, Me.btnConvertOfficerToMaker)
        Me.Backstage(Me.mnuUtilities, Me.SuperTabControlPanel5, Me.LabelX2, Me.ItemPanel3, Me.pbConvert)
        Me.ItemList(Me.ItemPanel7, Me.mnuDebug, Me.mnuResetLocationInfo, Me.mnuOpenConfigFile, Me.mnuDeleteConfigFile, Me.mnuGenerateError)
        Me.ItemList(Me.ItemPanel6, Me.mnuRegister, Me.mnuRenewMelvaLorRental, Me.mnuShowToolTips)
        Me.Backstage(Me.mnuAdministration, Me.SuperTabControlPanel6, Me.LabelX5, Me.ItemPanel7, Me.ItemPanel6)
        Me.ItemList(Me.ItemPanel4, Me.mnuELearning, Me.mnuOnlineSupport, Me.mnuRequestTechnicalSupport)
        Me.ItemList(Me.ItemPanel5, Me.mnuContents, Me.mnuJoinMeeting, Me.mnuContact, Me.mnuCheckUpdates, Me.mnuAbout)
        Me.Backstage(Me.mnuHelp, Me.SuperTabControlPanel4, Me.LabelX4, Me.ItemPanel5, Me.ItemPanel4)
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuOpen, Me.mnuImport, Me.mnuExport, Me.mnuPrint, Me.SuperTabItem2, Me.mnuUtilities, Me.mnuAdministration, Me.mnuHelp, Me.mnuSetup, Me.mnuBackup, Me.mnuResetWindowPositions, Me.mnuExit})
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Visible = False
        '
        'Timers and components
        '
        Me.tmrWarning.Interval = 500
        Me.Highlighter1.ContainerControl = Me
        '
        'frmFastCash
        '
        Me.ClientSize = New System.Drawing.Size(1220, 760)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.SuperTabControl1, Me.xlTransaction, Me.navRight, Me.navLeft, Me.Panel1, Me.RibbonControl1})
        Me.Name = "frmFastCash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MelvaLor"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

#Region " Layout helpers "
    ''' <summary>
    ''' Names every control and item after the field that holds it, and captions the labels,
    ''' buttons, check boxes, ribbon bars, items, menu items and columns from that name:
    ''' lblCustomerName gives "Customer Name", mnuCTRReport "CTR Report".
    ''' </summary>
    Private Sub NameControls()
        For Each field As System.Reflection.FieldInfo In GetType(frmFastCash).GetFields(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.DeclaredOnly)
            Dim name As String = field.Name.TrimStart("_"c)
            Dim value As Object = field.GetValue(Me)
            If TypeOf value Is System.Windows.Forms.Control Then
                value.Name = name
                If TypeOf value Is System.Windows.Forms.Label OrElse TypeOf value Is System.Windows.Forms.ButtonBase OrElse TypeOf value Is DevComponents.DotNetBar.RibbonBar Then value.Text = CaptionOf(name)
            ElseIf TypeOf value Is DevComponents.DotNetBar.BaseItem OrElse TypeOf value Is System.Windows.Forms.ToolStripItem OrElse TypeOf value Is System.Windows.Forms.ColumnHeader Then
                value.Name = name
                value.Text = CaptionOf(name)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The words of a control's name without its lower-case prefix: "tbManageFees" gives
    ''' "Manage Fees", "btnExportQuickenPre2005" gives "Export Quicken Pre 2005".
    ''' </summary>
    Private Shared Function CaptionOf(ByVal Name As String) As String
        Dim words As String = System.Text.RegularExpressions.Regex.Replace(Name, "^(ctxMenu|[a-z]+)(?=[A-Z0-9])|ToolStripMenuItem$", "")
        Return System.Text.RegularExpressions.Regex.Replace(words, "(?<=[a-z])(?=[A-Z0-9])|(?<=[A-Z])(?=[A-Z][a-z])|(?<=[0-9])(?=[A-Za-z])", " ")
    End Function

    ''' <summary>
    ''' Places caption and field pairs in rows from (X, Y): the caption in LabelWidth, the field
    ''' after it in FieldWidth. A caption named LabelN is captioned from its field's name; a
    ''' caption may be Nothing. Returns the top of the next row.
    ''' </summary>
    Private Function Fields(ByVal Parent As System.Windows.Forms.Control, ByVal X As Integer, ByVal Y As Integer, ByVal LabelWidth As Integer, ByVal FieldWidth As Integer, ByVal ParamArray Pairs() As System.Windows.Forms.Control) As Integer
        For i As Integer = 0 To Pairs.Length - 2 Step 2
            Dim caption As System.Windows.Forms.Control = Pairs(i)
            Dim field As System.Windows.Forms.Control = Pairs(i + 1)
            If caption IsNot Nothing Then
                If caption.Name.StartsWith("Label") Then caption.Text = CaptionOf(field.Name) & ":"
                caption.SetBounds(X, Y + 3, LabelWidth - 4, 17)
                Parent.Controls.Add(caption)
            End If
            field.SetBounds(X + LabelWidth, Y, FieldWidth, field.Height)
            Parent.Controls.Add(field)
            Y += Math.Max(field.Height, 21) + 5
        Next
        Return Y
    End Function

    ''' <summary>Places the controls one under another from (X, Y); returns the top of the next one.</summary>
    Private Function Stack(ByVal Parent As System.Windows.Forms.Control, ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal ParamArray Controls() As System.Windows.Forms.Control) As Integer
        For Each c As System.Windows.Forms.Control In Controls
            c.SetBounds(X, Y, Width, c.Height)
            Parent.Controls.Add(c)
            Y += c.Height + 5
        Next
        Return Y
    End Function

    ''' <summary>Places the controls side by side from (X, Y), each Width wide.</summary>
    Private Sub Row(ByVal Parent As System.Windows.Forms.Control, ByVal X As Integer, ByVal Y As Integer, ByVal Width As Integer, ByVal ParamArray Controls() As System.Windows.Forms.Control)
        For Each c As System.Windows.Forms.Control In Controls
            c.SetBounds(X, Y, Width, c.Height)
            Parent.Controls.Add(c)
            X += Width + 5
        Next
    End Sub

    ''' <summary>Places ribbon bars left to right on a tab's panel, each as wide as its commands need (three a column).</summary>
    Private Sub Bars(ByVal Panel As DevComponents.DotNetBar.RibbonPanel, ByVal ParamArray RibbonBars() As DevComponents.DotNetBar.RibbonBar)
        Dim x As Integer = 3
        For Each bar As DevComponents.DotNetBar.RibbonBar In RibbonBars
            Dim count As Integer = CountItems(bar.Items)
            Dim width As Integer = If(count = 0, 6, 125 * CInt(Math.Ceiling(count / 3)))
            bar.SetBounds(x, 2, width, 124)
            bar.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
            Panel.Controls.Add(bar)
            x += width + 3
        Next
    End Sub

    Private Shared Function CountItems(ByVal Items As DevComponents.DotNetBar.SubItemsCollection) As Integer
        Dim count As Integer = 0
        For Each item As DevComponents.DotNetBar.BaseItem In Items
            count += If(TypeOf item Is DevComponents.DotNetBar.ItemContainer, CountItems(item.SubItems), 1)
        Next
        Return count
    End Function

    ''' <summary>Gives a navigation pane its pages, each shown by the button after it.</summary>
    Private Sub Pages(ByVal Pane As DevComponents.DotNetBar.NavigationPane, ByVal ParamArray PageAndButton() As Object)
        For i As Integer = 0 To PageAndButton.Length - 2 Step 2
            Dim page As DevComponents.DotNetBar.NavigationPanePanel = CType(PageAndButton(i), DevComponents.DotNetBar.NavigationPanePanel)
            page.ParentItem = CType(PageAndButton(i + 1), DevComponents.DotNetBar.BaseItem)
            page.Dock = System.Windows.Forms.DockStyle.Fill
            page.AutoScroll = True
            page.Visible = False
            Pane.Controls.Add(page)
            Pane.Items.Add(page.ParentItem)
        Next
    End Sub

    ''' <summary>Fills an item panel and makes it as tall as its items.</summary>
    Private Sub ItemList(ByVal Panel As DevComponents.DotNetBar.ItemPanel, ByVal ParamArray Items() As DevComponents.DotNetBar.BaseItem)
        Panel.Items.AddRange(Items)
        Panel.Height = 26 * Items.Length + 6
    End Sub

    ''' <summary>Makes Page the backstage page of Tab: a heading, then the contents one under another.</summary>
    Private Sub Backstage(ByVal Tab As DevComponents.DotNetBar.SuperTabItem, ByVal Page As DevComponents.DotNetBar.SuperTabControlPanel, ByVal Heading As DevComponents.DotNetBar.LabelX, ByVal ParamArray Contents() As System.Windows.Forms.Control)
        Tab.AttachedControl = Page
        Page.TabItem = Tab
        Page.Dock = System.Windows.Forms.DockStyle.Fill
        Page.AutoScroll = True
        Page.Visible = False
        Heading.Text = Tab.Text
        Heading.Font = New System.Drawing.Font(Heading.Font.FontFamily, 12, System.Drawing.FontStyle.Bold)
        Heading.SetBounds(10, 8, 500, 26)
        Page.Controls.Add(Heading)
        Me.Stack(Page, 10, 40, 260, Contents)
        Me.SuperTabControl1.Controls.Add(Page)
    End Sub
#End Region

End Class
