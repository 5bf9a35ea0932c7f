Partial Class frmCustomers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomers))
    Me.btnDelBank = New System.Windows.Forms.Button()
    Me.btnClearBank = New System.Windows.Forms.Button()
    Me.btnNextBank = New System.Windows.Forms.Button()
    Me.btnNewBank = New System.Windows.Forms.Button()
    Me.btnFingerprint = New System.Windows.Forms.Button()
    Me.btnShowPicture = New System.Windows.Forms.Button()
    Me.btnTakePicture = New System.Windows.Forms.Button()
    Me.btnScan = New System.Windows.Forms.Button()
    Me.btnDelCompany = New System.Windows.Forms.Button()
    Me.btnNewCompany = New System.Windows.Forms.Button()
    Me.btnClearCompany = New System.Windows.Forms.Button()
    Me.btnNextCompany = New System.Windows.Forms.Button()
    Me.btnScanMAG = New System.Windows.Forms.Button()
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuCopyOfficerToMaker = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuCopyIndividualToOfficer = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuShowPicture = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuShowExternalImage = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuShowFingerprint = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuWizardMode = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuViewHistory = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuViewCustomerNotes = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuViewCustomerDocuments = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuTasks = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuScanMAG = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuScanID = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuScanFingerprint = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuTakePhoto = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuSetMaxDailyLimit = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuSetCustomerCredit = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuRemove = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuRemoveIDCard = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuRemoveFingerprint = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuRemoveCustomerPhoto = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuRemoveRFIDCard = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuRemoveMaxDailyLimit = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuRemoveCustomerCredit = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuAddNote = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuManageDocuments = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuGovernmentReports = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuPrintSAR = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuPrintCustomerReport = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuPrintCustomerList = New System.Windows.Forms.ToolStripMenuItem()
    Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuELearning = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
    Me.btnSwitch = New System.Windows.Forms.Button()
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
    Me.btnOK = New System.Windows.Forms.Button()
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.xResults = New XPanderControl.XPander()
    Me.btnWizard = New System.Windows.Forms.Button()
    Me.lblSuccess = New System.Windows.Forms.Label()
    Me.btnApply = New System.Windows.Forms.Button()
    Me.lvResults = New System.Windows.Forms.ListView()
    Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.xMaker = New XPanderControl.XPander()
    Me.btnFindMaker = New System.Windows.Forms.Button()
    Me.Label35 = New System.Windows.Forms.Label()
    Me.Label36 = New System.Windows.Forms.Label()
    Me.Label37 = New System.Windows.Forms.Label()
    Me.Label38 = New System.Windows.Forms.Label()
    Me.lblMakerName2 = New System.Windows.Forms.Label()
    Me.txtMakerFax = New System.Windows.Forms.TextBox()
    Me.txtMakerPhone = New System.Windows.Forms.TextBox()
    Me.txtMakerZip = New System.Windows.Forms.TextBox()
    Me.txtMakerST = New System.Windows.Forms.TextBox()
    Me.txtMakerCity = New System.Windows.Forms.TextBox()
    Me.txtMakerAdd2 = New System.Windows.Forms.TextBox()
    Me.txtMakerAdd1 = New System.Windows.Forms.TextBox()
    Me.txtMakerName = New System.Windows.Forms.TextBox()
    Me.Label40 = New System.Windows.Forms.Label()
    Me.xBank = New XPanderControl.XPander()
    Me.chkIsTreasuryBank = New System.Windows.Forms.CheckBox()
    Me.btnScanCheck = New System.Windows.Forms.Button()
    Me.txtBankMemo = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.btnFindBank = New System.Windows.Forms.Button()
    Me.Label20 = New System.Windows.Forms.Label()
    Me.txtCompanyAccountNo = New System.Windows.Forms.TextBox()
    Me.txtBankNSFCharge = New System.Windows.Forms.TextBox()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.txtBankRoutingNo = New System.Windows.Forms.TextBox()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.txtBankFax = New System.Windows.Forms.TextBox()
    Me.txtBankPhone = New System.Windows.Forms.TextBox()
    Me.txtBankZip = New System.Windows.Forms.TextBox()
    Me.txtBankST = New System.Windows.Forms.TextBox()
    Me.txtBankCity = New System.Windows.Forms.TextBox()
    Me.txtBankAdd2 = New System.Windows.Forms.TextBox()
    Me.txtBankAdd1 = New System.Windows.Forms.TextBox()
    Me.txtBankName = New System.Windows.Forms.TextBox()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.xCompany = New XPanderControl.XPander()
    Me.lblOfficerSex = New System.Windows.Forms.Label()
    Me.dtOfficerDOB = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker()
    Me.txtOfficerDLExpireDate = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker()
    Me.lblOfficerDLExpireDate = New System.Windows.Forms.Label()
    Me.lblOfficerIssuedBy = New System.Windows.Forms.Label()
    Me.cboOfficerIDIssuedBy = New System.Windows.Forms.ComboBox()
    Me.cboOfficerSex = New System.Windows.Forms.ComboBox()
    Me.lblOfficerDOB = New System.Windows.Forms.Label()
    Me.cboOfficerIDType = New System.Windows.Forms.ComboBox()
    Me.lblOfficerIDNo = New System.Windows.Forms.Label()
    Me.lblOfficerSSN = New System.Windows.Forms.Label()
    Me.txtOfficerIDNo = New System.Windows.Forms.TextBox()
    Me.txtOfficerSSN = New System.Windows.Forms.TextBox()
    Me.chkCompanyActive = New System.Windows.Forms.CheckBox()
    Me.chkApplyFee = New System.Windows.Forms.CheckBox()
    Me.btnFindCompany = New System.Windows.Forms.Button()
    Me.cboTable = New System.Windows.Forms.ComboBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.lblMakerName = New System.Windows.Forms.Label()
    Me.txtCompanyFax = New System.Windows.Forms.TextBox()
    Me.txtCompanyPhone = New System.Windows.Forms.TextBox()
    Me.txtCompanyZip = New System.Windows.Forms.TextBox()
    Me.txtCompanyST = New System.Windows.Forms.TextBox()
    Me.txtCompanyCity = New System.Windows.Forms.TextBox()
    Me.txtCompanyAdd2 = New System.Windows.Forms.TextBox()
    Me.txtCompanyAdd1 = New System.Windows.Forms.TextBox()
    Me.txtCompanyName = New System.Windows.Forms.TextBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.xCustomer = New XPanderControl.XPander()
    Me.dtDOB = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker()
    Me.txtDLExpireDate = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker()
    Me.lnkCancel = New System.Windows.Forms.LinkLabel()
    Me.txtCustMI = New System.Windows.Forms.TextBox()
    Me.Label34 = New System.Windows.Forms.Label()
    Me.cboCheckType = New System.Windows.Forms.ComboBox()
    Me.Label26 = New System.Windows.Forms.Label()
    Me.txtConductor = New System.Windows.Forms.TextBox()
    Me.lblDLExpireDate = New System.Windows.Forms.Label()
    Me.lblIssuedBy = New System.Windows.Forms.Label()
    Me.cboIssuedBy = New System.Windows.Forms.ComboBox()
    Me.cboSex = New System.Windows.Forms.ComboBox()
    Me.lblSex = New System.Windows.Forms.Label()
    Me.lblDOB = New System.Windows.Forms.Label()
    Me.optCompany = New System.Windows.Forms.RadioButton()
    Me.txtCustFirst = New System.Windows.Forms.TextBox()
    Me.cboIDType = New System.Windows.Forms.ComboBox()
    Me.lblIDNo = New System.Windows.Forms.Label()
    Me.lblSSN = New System.Windows.Forms.Label()
    Me.txtIDNo = New System.Windows.Forms.TextBox()
    Me.txtSSN = New System.Windows.Forms.TextBox()
    Me.Label28 = New System.Windows.Forms.Label()
    Me.Label29 = New System.Windows.Forms.Label()
    Me.Label31 = New System.Windows.Forms.Label()
    Me.Label32 = New System.Windows.Forms.Label()
    Me.Label33 = New System.Windows.Forms.Label()
    Me.Label27 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.txtCustWork = New System.Windows.Forms.TextBox()
    Me.txtCustPhone = New System.Windows.Forms.TextBox()
    Me.txtCustZip = New System.Windows.Forms.TextBox()
    Me.txtCustST = New System.Windows.Forms.TextBox()
    Me.txtCustCity = New System.Windows.Forms.TextBox()
    Me.txtCustAdd2 = New System.Windows.Forms.TextBox()
    Me.txtCustAdd1 = New System.Windows.Forms.TextBox()
    Me.txtCustLast = New System.Windows.Forms.TextBox()
    Me.Label30 = New System.Windows.Forms.Label()
    Me.optIndividual = New System.Windows.Forms.RadioButton()
    Me.lblSwipeCard = New System.Windows.Forms.Label()
    Me.lnkVerifyCustomer = New System.Windows.Forms.LinkLabel()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
    Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
    Me.MenuStrip1.SuspendLayout()
    Me.xResults.SuspendLayout()
    Me.xMaker.SuspendLayout()
    Me.xBank.SuspendLayout()
    Me.xCompany.SuspendLayout()
    CType(Me.dtOfficerDOB, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtOfficerDLExpireDate, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.xCustomer.SuspendLayout()
    CType(Me.dtDOB, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtDLExpireDate, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'btnDelBank
    '
    Me.btnDelBank.BackColor = System.Drawing.Color.White
    Me.btnDelBank.Image = My.Resources.Resources.x3d
    resources.ApplyResources(Me.btnDelBank, "btnDelBank")
    Me.btnDelBank.Name = "btnDelBank"
    Me.HelpProvider1.SetShowHelp(Me.btnDelBank, CType(resources.GetObject("btnDelBank.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnDelBank, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnDelBank.SuperTooltip"), resources.GetString("btnDelBank.SuperTooltip1"), resources.GetString("btnDelBank.SuperTooltip2"), CType(resources.GetObject("btnDelBank.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnDelBank.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnDelBank.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnDelBank.TabStop = False
    Me.btnDelBank.UseVisualStyleBackColor = False
    '
    'btnClearBank
    '
    Me.btnClearBank.BackColor = System.Drawing.Color.White
    Me.btnClearBank.Image = My.Resources.ImageResource16.delete
    resources.ApplyResources(Me.btnClearBank, "btnClearBank")
    Me.btnClearBank.Name = "btnClearBank"
    Me.HelpProvider1.SetShowHelp(Me.btnClearBank, CType(resources.GetObject("btnClearBank.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnClearBank, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClearBank.SuperTooltip"), resources.GetString("btnClearBank.SuperTooltip1"), resources.GetString("btnClearBank.SuperTooltip2"), CType(resources.GetObject("btnClearBank.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClearBank.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClearBank.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnClearBank.TabStop = False
    Me.btnClearBank.UseVisualStyleBackColor = False
    '
    'btnNextBank
    '
    Me.btnNextBank.BackColor = System.Drawing.Color.White
    Me.btnNextBank.Image = My.Resources.ImageResource16.Forward
    resources.ApplyResources(Me.btnNextBank, "btnNextBank")
    Me.btnNextBank.Name = "btnNextBank"
    Me.HelpProvider1.SetShowHelp(Me.btnNextBank, CType(resources.GetObject("btnNextBank.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnNextBank, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnNextBank.SuperTooltip"), resources.GetString("btnNextBank.SuperTooltip1"), resources.GetString("btnNextBank.SuperTooltip2"), CType(resources.GetObject("btnNextBank.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnNextBank.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnNextBank.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnNextBank.UseVisualStyleBackColor = False
    '
    'btnNewBank
    '
    Me.btnNewBank.BackColor = System.Drawing.Color.White
    Me.btnNewBank.Image = My.Resources.ImageResource16.plus
    resources.ApplyResources(Me.btnNewBank, "btnNewBank")
    Me.btnNewBank.Name = "btnNewBank"
    Me.HelpProvider1.SetShowHelp(Me.btnNewBank, CType(resources.GetObject("btnNewBank.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnNewBank, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnNewBank.SuperTooltip"), resources.GetString("btnNewBank.SuperTooltip1"), resources.GetString("btnNewBank.SuperTooltip2"), CType(resources.GetObject("btnNewBank.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnNewBank.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnNewBank.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnNewBank.UseVisualStyleBackColor = False
    '
    'btnFingerprint
    '
    Me.btnFingerprint.BackColor = System.Drawing.Color.White
    Me.Highlighter1.SetHighlightOnFocus(Me.btnFingerprint, CType(resources.GetObject("btnFingerprint.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.btnFingerprint, "btnFingerprint")
    Me.btnFingerprint.Name = "btnFingerprint"
    Me.HelpProvider1.SetShowHelp(Me.btnFingerprint, CType(resources.GetObject("btnFingerprint.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnFingerprint, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnFingerprint.SuperTooltip"), resources.GetString("btnFingerprint.SuperTooltip1"), resources.GetString("btnFingerprint.SuperTooltip2"), CType(resources.GetObject("btnFingerprint.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnFingerprint.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnFingerprint.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor), CType(resources.GetObject("btnFingerprint.SuperTooltip6"), Boolean), CType(resources.GetObject("btnFingerprint.SuperTooltip7"), Boolean), CType(resources.GetObject("btnFingerprint.SuperTooltip8"), System.Drawing.Size)))
    Me.btnFingerprint.TabStop = False
    Me.btnFingerprint.UseVisualStyleBackColor = False
    '
    'btnShowPicture
    '
    Me.btnShowPicture.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.btnShowPicture, "btnShowPicture")
    Me.Highlighter1.SetHighlightOnFocus(Me.btnShowPicture, CType(resources.GetObject("btnShowPicture.HighlightOnFocus"), Boolean))
    Me.btnShowPicture.Name = "btnShowPicture"
    Me.HelpProvider1.SetShowHelp(Me.btnShowPicture, CType(resources.GetObject("btnShowPicture.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnShowPicture, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnShowPicture.SuperTooltip"), resources.GetString("btnShowPicture.SuperTooltip1"), resources.GetString("btnShowPicture.SuperTooltip2"), CType(resources.GetObject("btnShowPicture.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnShowPicture.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnShowPicture.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnShowPicture.TabStop = False
    Me.btnShowPicture.UseVisualStyleBackColor = False
    '
    'btnTakePicture
    '
    Me.btnTakePicture.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.btnTakePicture, "btnTakePicture")
    Me.Highlighter1.SetHighlightOnFocus(Me.btnTakePicture, CType(resources.GetObject("btnTakePicture.HighlightOnFocus"), Boolean))
    Me.btnTakePicture.Name = "btnTakePicture"
    Me.HelpProvider1.SetShowHelp(Me.btnTakePicture, CType(resources.GetObject("btnTakePicture.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnTakePicture, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnTakePicture.SuperTooltip"), resources.GetString("btnTakePicture.SuperTooltip1"), resources.GetString("btnTakePicture.SuperTooltip2"), CType(resources.GetObject("btnTakePicture.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnTakePicture.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnTakePicture.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnTakePicture.TabStop = False
    Me.btnTakePicture.UseVisualStyleBackColor = False
    '
    'btnScan
    '
    Me.btnScan.BackColor = System.Drawing.Color.White
    Me.Highlighter1.SetHighlightOnFocus(Me.btnScan, CType(resources.GetObject("btnScan.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.btnScan, "btnScan")
    Me.btnScan.Name = "btnScan"
    Me.HelpProvider1.SetShowHelp(Me.btnScan, CType(resources.GetObject("btnScan.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnScan, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnScan.SuperTooltip"), resources.GetString("btnScan.SuperTooltip1"), resources.GetString("btnScan.SuperTooltip2"), CType(resources.GetObject("btnScan.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnScan.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnScan.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor), CType(resources.GetObject("btnScan.SuperTooltip6"), Boolean), CType(resources.GetObject("btnScan.SuperTooltip7"), Boolean), CType(resources.GetObject("btnScan.SuperTooltip8"), System.Drawing.Size)))
    Me.btnScan.TabStop = False
    Me.btnScan.UseVisualStyleBackColor = False
    '
    'btnDelCompany
    '
    Me.btnDelCompany.BackColor = System.Drawing.Color.White
    Me.btnDelCompany.Image = My.Resources.Resources.x3d
    resources.ApplyResources(Me.btnDelCompany, "btnDelCompany")
    Me.btnDelCompany.Name = "btnDelCompany"
    Me.HelpProvider1.SetShowHelp(Me.btnDelCompany, CType(resources.GetObject("btnDelCompany.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnDelCompany, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnDelCompany.SuperTooltip"), resources.GetString("btnDelCompany.SuperTooltip1"), resources.GetString("btnDelCompany.SuperTooltip2"), CType(resources.GetObject("btnDelCompany.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnDelCompany.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnDelCompany.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnDelCompany.TabStop = False
    Me.btnDelCompany.UseVisualStyleBackColor = False
    '
    'btnNewCompany
    '
    Me.btnNewCompany.BackColor = System.Drawing.Color.White
    Me.btnNewCompany.Image = My.Resources.ImageResource16.plus
    resources.ApplyResources(Me.btnNewCompany, "btnNewCompany")
    Me.btnNewCompany.Name = "btnNewCompany"
    Me.HelpProvider1.SetShowHelp(Me.btnNewCompany, CType(resources.GetObject("btnNewCompany.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnNewCompany, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnNewCompany.SuperTooltip"), resources.GetString("btnNewCompany.SuperTooltip1"), resources.GetString("btnNewCompany.SuperTooltip2"), CType(resources.GetObject("btnNewCompany.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnNewCompany.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnNewCompany.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnNewCompany.UseVisualStyleBackColor = False
    '
    'btnClearCompany
    '
    Me.btnClearCompany.BackColor = System.Drawing.Color.White
    Me.btnClearCompany.Image = My.Resources.ImageResource16.delete
    resources.ApplyResources(Me.btnClearCompany, "btnClearCompany")
    Me.btnClearCompany.Name = "btnClearCompany"
    Me.HelpProvider1.SetShowHelp(Me.btnClearCompany, CType(resources.GetObject("btnClearCompany.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnClearCompany, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClearCompany.SuperTooltip"), resources.GetString("btnClearCompany.SuperTooltip1"), resources.GetString("btnClearCompany.SuperTooltip2"), CType(resources.GetObject("btnClearCompany.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClearCompany.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClearCompany.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnClearCompany.TabStop = False
    Me.btnClearCompany.UseVisualStyleBackColor = False
    '
    'btnNextCompany
    '
    Me.btnNextCompany.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.btnNextCompany, "btnNextCompany")
    Me.btnNextCompany.Image = My.Resources.ImageResource16.Forward
    Me.btnNextCompany.Name = "btnNextCompany"
    Me.HelpProvider1.SetShowHelp(Me.btnNextCompany, CType(resources.GetObject("btnNextCompany.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnNextCompany, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnNextCompany.SuperTooltip"), resources.GetString("btnNextCompany.SuperTooltip1"), resources.GetString("btnNextCompany.SuperTooltip2"), CType(resources.GetObject("btnNextCompany.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnNextCompany.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnNextCompany.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnNextCompany.UseVisualStyleBackColor = False
    '
    'btnScanMAG
    '
    Me.btnScanMAG.BackColor = System.Drawing.Color.White
    Me.Highlighter1.SetHighlightOnFocus(Me.btnScanMAG, CType(resources.GetObject("btnScanMAG.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.btnScanMAG, "btnScanMAG")
    Me.btnScanMAG.Name = "btnScanMAG"
    Me.HelpProvider1.SetShowHelp(Me.btnScanMAG, CType(resources.GetObject("btnScanMAG.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnScanMAG, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnScanMAG.SuperTooltip"), resources.GetString("btnScanMAG.SuperTooltip1"), resources.GetString("btnScanMAG.SuperTooltip2"), CType(resources.GetObject("btnScanMAG.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnScanMAG.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnScanMAG.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor), CType(resources.GetObject("btnScanMAG.SuperTooltip6"), Boolean), CType(resources.GetObject("btnScanMAG.SuperTooltip7"), Boolean), CType(resources.GetObject("btnScanMAG.SuperTooltip8"), System.Drawing.Size)))
    Me.btnScanMAG.TabStop = False
    Me.btnScanMAG.UseVisualStyleBackColor = False
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuTasks, Me.mnuPrint, Me.HelpToolStripMenuItem})
    resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.HelpProvider1.SetShowHelp(Me.MenuStrip1, CType(resources.GetObject("MenuStrip1.ShowHelp"), Boolean))
    '
    'mnuFile
    '
    Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuFind, Me.mnuSave, Me.mnuDelete, Me.ToolStripMenuItem1, Me.mnuExit})
    Me.mnuFile.Name = "mnuFile"
    resources.ApplyResources(Me.mnuFile, "mnuFile")
    '
    'mnuNew
    '
    resources.ApplyResources(Me.mnuNew, "mnuNew")
    Me.mnuNew.Name = "mnuNew"
    '
    'mnuFind
    '
    resources.ApplyResources(Me.mnuFind, "mnuFind")
    Me.mnuFind.Name = "mnuFind"
    '
    'mnuSave
    '
    resources.ApplyResources(Me.mnuSave, "mnuSave")
    Me.mnuSave.Name = "mnuSave"
    '
    'mnuDelete
    '
    resources.ApplyResources(Me.mnuDelete, "mnuDelete")
    Me.mnuDelete.Name = "mnuDelete"
    '
    'ToolStripMenuItem1
    '
    Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
    resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
    '
    'mnuExit
    '
    Me.mnuExit.Name = "mnuExit"
    resources.ApplyResources(Me.mnuExit, "mnuExit")
    '
    'mnuEdit
    '
    Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyOfficerToMaker, Me.mnuCopyIndividualToOfficer})
    Me.mnuEdit.Name = "mnuEdit"
    resources.ApplyResources(Me.mnuEdit, "mnuEdit")
    '
    'mnuCopyOfficerToMaker
    '
    Me.mnuCopyOfficerToMaker.Name = "mnuCopyOfficerToMaker"
    resources.ApplyResources(Me.mnuCopyOfficerToMaker, "mnuCopyOfficerToMaker")
    '
    'mnuCopyIndividualToOfficer
    '
    Me.mnuCopyIndividualToOfficer.Name = "mnuCopyIndividualToOfficer"
    resources.ApplyResources(Me.mnuCopyIndividualToOfficer, "mnuCopyIndividualToOfficer")
    '
    'mnuView
    '
    Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowPicture, Me.mnuShowExternalImage, Me.mnuShowFingerprint, Me.ToolStripMenuItem4, Me.mnuWizardMode, Me.ToolStripMenuItem6, Me.mnuViewHistory, Me.mnuViewCustomerNotes, Me.mnuViewCustomerDocuments})
    Me.mnuView.Name = "mnuView"
    resources.ApplyResources(Me.mnuView, "mnuView")
    '
    'mnuShowPicture
    '
    resources.ApplyResources(Me.mnuShowPicture, "mnuShowPicture")
    Me.mnuShowPicture.Name = "mnuShowPicture"
    '
    'mnuShowExternalImage
    '
    resources.ApplyResources(Me.mnuShowExternalImage, "mnuShowExternalImage")
    Me.mnuShowExternalImage.Name = "mnuShowExternalImage"
    '
    'mnuShowFingerprint
    '
    resources.ApplyResources(Me.mnuShowFingerprint, "mnuShowFingerprint")
    Me.mnuShowFingerprint.Name = "mnuShowFingerprint"
    '
    'ToolStripMenuItem4
    '
    Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
    resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
    '
    'mnuWizardMode
    '
    resources.ApplyResources(Me.mnuWizardMode, "mnuWizardMode")
    Me.mnuWizardMode.Name = "mnuWizardMode"
    '
    'ToolStripMenuItem6
    '
    Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
    resources.ApplyResources(Me.ToolStripMenuItem6, "ToolStripMenuItem6")
    '
    'mnuViewHistory
    '
    resources.ApplyResources(Me.mnuViewHistory, "mnuViewHistory")
    Me.mnuViewHistory.Name = "mnuViewHistory"
    '
    'mnuViewCustomerNotes
    '
    resources.ApplyResources(Me.mnuViewCustomerNotes, "mnuViewCustomerNotes")
    Me.mnuViewCustomerNotes.Image = My.Resources.Resources.viewcustnotes
    Me.mnuViewCustomerNotes.Name = "mnuViewCustomerNotes"
    '
    'mnuViewCustomerDocuments
    '
    resources.ApplyResources(Me.mnuViewCustomerDocuments, "mnuViewCustomerDocuments")
    Me.mnuViewCustomerDocuments.Name = "mnuViewCustomerDocuments"
    '
    'mnuTasks
    '
    Me.mnuTasks.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScanMAG, Me.mnuScanID, Me.mnuScanFingerprint, Me.mnuTakePhoto, Me.ToolStripSeparator2, Me.mnuSetMaxDailyLimit, Me.mnuSetCustomerCredit, Me.ToolStripMenuItem3, Me.mnuRemove, Me.ToolStripSeparator1, Me.mnuAddNote, Me.mnuManageDocuments})
    Me.mnuTasks.Name = "mnuTasks"
    resources.ApplyResources(Me.mnuTasks, "mnuTasks")
    '
    'mnuScanMAG
    '
    resources.ApplyResources(Me.mnuScanMAG, "mnuScanMAG")
    Me.mnuScanMAG.Name = "mnuScanMAG"
    '
    'mnuScanID
    '
    Me.mnuScanID.Image = My.Resources.Resources.ImagerScan
    Me.mnuScanID.Name = "mnuScanID"
    resources.ApplyResources(Me.mnuScanID, "mnuScanID")
    '
    'mnuScanFingerprint
    '
    resources.ApplyResources(Me.mnuScanFingerprint, "mnuScanFingerprint")
    Me.mnuScanFingerprint.Name = "mnuScanFingerprint"
    '
    'mnuTakePhoto
    '
    resources.ApplyResources(Me.mnuTakePhoto, "mnuTakePhoto")
    Me.mnuTakePhoto.Name = "mnuTakePhoto"
    '
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
    '
    'mnuSetMaxDailyLimit
    '
    Me.mnuSetMaxDailyLimit.Name = "mnuSetMaxDailyLimit"
    resources.ApplyResources(Me.mnuSetMaxDailyLimit, "mnuSetMaxDailyLimit")
    '
    'mnuSetCustomerCredit
    '
    resources.ApplyResources(Me.mnuSetCustomerCredit, "mnuSetCustomerCredit")
    Me.mnuSetCustomerCredit.Name = "mnuSetCustomerCredit"
    '
    'ToolStripMenuItem3
    '
    Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
    resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
    '
    'mnuRemove
    '
    Me.mnuRemove.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRemoveIDCard, Me.mnuRemoveFingerprint, Me.mnuRemoveCustomerPhoto, Me.mnuRemoveRFIDCard, Me.ToolStripMenuItem5, Me.mnuRemoveMaxDailyLimit, Me.mnuRemoveCustomerCredit})
    resources.ApplyResources(Me.mnuRemove, "mnuRemove")
    Me.mnuRemove.Name = "mnuRemove"
    '
    'mnuRemoveIDCard
    '
    resources.ApplyResources(Me.mnuRemoveIDCard, "mnuRemoveIDCard")
    Me.mnuRemoveIDCard.Image = My.Resources.Resources.ImagerScan
    Me.mnuRemoveIDCard.Name = "mnuRemoveIDCard"
    '
    'mnuRemoveFingerprint
    '
    resources.ApplyResources(Me.mnuRemoveFingerprint, "mnuRemoveFingerprint")
    Me.mnuRemoveFingerprint.Name = "mnuRemoveFingerprint"
    '
    'mnuRemoveCustomerPhoto
    '
    resources.ApplyResources(Me.mnuRemoveCustomerPhoto, "mnuRemoveCustomerPhoto")
    Me.mnuRemoveCustomerPhoto.Name = "mnuRemoveCustomerPhoto"
    '
    'mnuRemoveRFIDCard
    '
    resources.ApplyResources(Me.mnuRemoveRFIDCard, "mnuRemoveRFIDCard")
    Me.mnuRemoveRFIDCard.Name = "mnuRemoveRFIDCard"
    '
    'ToolStripMenuItem5
    '
    Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
    resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
    '
    'mnuRemoveMaxDailyLimit
    '
    resources.ApplyResources(Me.mnuRemoveMaxDailyLimit, "mnuRemoveMaxDailyLimit")
    Me.mnuRemoveMaxDailyLimit.Name = "mnuRemoveMaxDailyLimit"
    '
    'mnuRemoveCustomerCredit
    '
    resources.ApplyResources(Me.mnuRemoveCustomerCredit, "mnuRemoveCustomerCredit")
    Me.mnuRemoveCustomerCredit.Name = "mnuRemoveCustomerCredit"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
    '
    'mnuAddNote
    '
    resources.ApplyResources(Me.mnuAddNote, "mnuAddNote")
    Me.mnuAddNote.Image = My.Resources.Resources.custnote
    Me.mnuAddNote.Name = "mnuAddNote"
    '
    'mnuManageDocuments
    '
    resources.ApplyResources(Me.mnuManageDocuments, "mnuManageDocuments")
    Me.mnuManageDocuments.Name = "mnuManageDocuments"
    '
    'mnuPrint
    '
    Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGovernmentReports, Me.mnuPrintCustomerReport, Me.mnuPrintCustomerList})
    Me.mnuPrint.Name = "mnuPrint"
    resources.ApplyResources(Me.mnuPrint, "mnuPrint")
    '
    'mnuGovernmentReports
    '
    Me.mnuGovernmentReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintSAR})
    Me.mnuGovernmentReports.Name = "mnuGovernmentReports"
    resources.ApplyResources(Me.mnuGovernmentReports, "mnuGovernmentReports")
    '
    'mnuPrintSAR
    '
    Me.mnuPrintSAR.Name = "mnuPrintSAR"
    resources.ApplyResources(Me.mnuPrintSAR, "mnuPrintSAR")
    '
    'mnuPrintCustomerReport
    '
    Me.mnuPrintCustomerReport.Name = "mnuPrintCustomerReport"
    resources.ApplyResources(Me.mnuPrintCustomerReport, "mnuPrintCustomerReport")
    '
    'mnuPrintCustomerList
    '
    Me.mnuPrintCustomerList.Name = "mnuPrintCustomerList"
    resources.ApplyResources(Me.mnuPrintCustomerList, "mnuPrintCustomerList")
    '
    'HelpToolStripMenuItem
    '
    Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.mnuELearning, Me.ToolStripMenuItem2, Me.mnuAbout})
    Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
    resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
    '
    'mnuContents
    '
    resources.ApplyResources(Me.mnuContents, "mnuContents")
    Me.mnuContents.Name = "mnuContents"
    '
    'mnuELearning
    '
    resources.ApplyResources(Me.mnuELearning, "mnuELearning")
    Me.mnuELearning.Name = "mnuELearning"
    '
    'ToolStripMenuItem2
    '
    Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
    resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
    '
    'mnuAbout
    '
    resources.ApplyResources(Me.mnuAbout, "mnuAbout")
    Me.mnuAbout.Name = "mnuAbout"
    '
    'btnSwitch
    '
    resources.ApplyResources(Me.btnSwitch, "btnSwitch")
    Me.btnSwitch.BackColor = System.Drawing.Color.Transparent
    Me.btnSwitch.Name = "btnSwitch"
    Me.HelpProvider1.SetShowHelp(Me.btnSwitch, CType(resources.GetObject("btnSwitch.ShowHelp"), Boolean))
    Me.btnSwitch.UseVisualStyleBackColor = False
    '
    'HelpProvider1
    '
    resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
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
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Name = "btnCancel"
    Me.HelpProvider1.SetShowHelp(Me.btnCancel, CType(resources.GetObject("btnCancel.ShowHelp"), Boolean))
    '
    'xResults
    '
    resources.ApplyResources(Me.xResults, "xResults")
    Me.xResults.BackColor = System.Drawing.Color.Transparent
    Me.xResults.Controls.Add(Me.btnWizard)
    Me.xResults.Controls.Add(Me.lblSuccess)
    Me.xResults.Controls.Add(Me.btnApply)
    Me.xResults.Controls.Add(Me.btnCancel)
    Me.xResults.Controls.Add(Me.btnOK)
    Me.xResults.Controls.Add(Me.lvResults)
    Me.xResults.Name = "xResults"
    Me.HelpProvider1.SetShowHelp(Me.xResults, CType(resources.GetObject("xResults.ShowHelp"), Boolean))
    Me.xResults.Tag = 0
    '
    'btnWizard
    '
    resources.ApplyResources(Me.btnWizard, "btnWizard")
    Me.btnWizard.BackColor = System.Drawing.Color.White
    Me.btnWizard.Name = "btnWizard"
    Me.HelpProvider1.SetShowHelp(Me.btnWizard, CType(resources.GetObject("btnWizard.ShowHelp"), Boolean))
    Me.btnWizard.TabStop = False
    Me.btnWizard.UseVisualStyleBackColor = False
    '
    'lblSuccess
    '
    resources.ApplyResources(Me.lblSuccess, "lblSuccess")
    Me.lblSuccess.BackColor = System.Drawing.Color.Transparent
    Me.lblSuccess.ForeColor = System.Drawing.Color.Blue
    Me.lblSuccess.Name = "lblSuccess"
    Me.HelpProvider1.SetShowHelp(Me.lblSuccess, CType(resources.GetObject("lblSuccess.ShowHelp"), Boolean))
    '
    'btnApply
    '
    resources.ApplyResources(Me.btnApply, "btnApply")
    Me.btnApply.Name = "btnApply"
    Me.HelpProvider1.SetShowHelp(Me.btnApply, CType(resources.GetObject("btnApply.ShowHelp"), Boolean))
    '
    'lvResults
    '
    Me.lvResults.AllowColumnReorder = True
    resources.ApplyResources(Me.lvResults, "lvResults")
    Me.lvResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
    Me.lvResults.FullRowSelect = True
    Me.lvResults.GridLines = True
    Me.lvResults.MultiSelect = False
    Me.lvResults.Name = "lvResults"
    Me.HelpProvider1.SetShowHelp(Me.lvResults, CType(resources.GetObject("lvResults.ShowHelp"), Boolean))
    Me.lvResults.Sorting = System.Windows.Forms.SortOrder.Ascending
    Me.lvResults.TabStop = False
    Me.lvResults.UseCompatibleStateImageBehavior = False
    Me.lvResults.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader1
    '
    resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
    '
    'ColumnHeader2
    '
    resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
    '
    'ColumnHeader3
    '
    resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
    '
    'ColumnHeader4
    '
    resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
    '
    'ColumnHeader5
    '
    resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
    '
    'ColumnHeader6
    '
    resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
    '
    'xMaker
    '
    resources.ApplyResources(Me.xMaker, "xMaker")
    Me.xMaker.BackColor = System.Drawing.Color.Transparent
    Me.xMaker.Controls.Add(Me.btnFindMaker)
    Me.xMaker.Controls.Add(Me.Label35)
    Me.xMaker.Controls.Add(Me.Label36)
    Me.xMaker.Controls.Add(Me.Label37)
    Me.xMaker.Controls.Add(Me.Label38)
    Me.xMaker.Controls.Add(Me.lblMakerName2)
    Me.xMaker.Controls.Add(Me.txtMakerFax)
    Me.xMaker.Controls.Add(Me.txtMakerPhone)
    Me.xMaker.Controls.Add(Me.txtMakerZip)
    Me.xMaker.Controls.Add(Me.txtMakerST)
    Me.xMaker.Controls.Add(Me.txtMakerCity)
    Me.xMaker.Controls.Add(Me.txtMakerAdd2)
    Me.xMaker.Controls.Add(Me.txtMakerAdd1)
    Me.xMaker.Controls.Add(Me.txtMakerName)
    Me.xMaker.Controls.Add(Me.Label40)
    Me.HelpProvider1.SetHelpKeyword(Me.xMaker, resources.GetString("xMaker.HelpKeyword"))
    Me.HelpProvider1.SetHelpNavigator(Me.xMaker, CType(resources.GetObject("xMaker.HelpNavigator"), System.Windows.Forms.HelpNavigator))
    Me.xMaker.Name = "xMaker"
    Me.HelpProvider1.SetShowHelp(Me.xMaker, CType(resources.GetObject("xMaker.ShowHelp"), Boolean))
    Me.xMaker.Tag = 2
    '
    'btnFindMaker
    '
    Me.btnFindMaker.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.btnFindMaker, "btnFindMaker")
    Me.Highlighter1.SetHighlightOnFocus(Me.btnFindMaker, CType(resources.GetObject("btnFindMaker.HighlightOnFocus"), Boolean))
    Me.btnFindMaker.Image = My.Resources.Resources.search
    Me.btnFindMaker.Name = "btnFindMaker"
    Me.HelpProvider1.SetShowHelp(Me.btnFindMaker, CType(resources.GetObject("btnFindMaker.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnFindMaker, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnFindMaker.SuperTooltip"), resources.GetString("btnFindMaker.SuperTooltip1"), resources.GetString("btnFindMaker.SuperTooltip2"), CType(resources.GetObject("btnFindMaker.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnFindMaker.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnFindMaker.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnFindMaker.TabStop = False
    Me.btnFindMaker.UseVisualStyleBackColor = False
    '
    'Label35
    '
    resources.ApplyResources(Me.Label35, "Label35")
    Me.Label35.BackColor = System.Drawing.Color.Transparent
    Me.Label35.Name = "Label35"
    Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
    '
    'Label36
    '
    resources.ApplyResources(Me.Label36, "Label36")
    Me.Label36.BackColor = System.Drawing.Color.Transparent
    Me.Label36.Name = "Label36"
    Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
    '
    'Label37
    '
    resources.ApplyResources(Me.Label37, "Label37")
    Me.Label37.BackColor = System.Drawing.Color.Transparent
    Me.Label37.Name = "Label37"
    Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
    '
    'Label38
    '
    resources.ApplyResources(Me.Label38, "Label38")
    Me.Label38.BackColor = System.Drawing.Color.Transparent
    Me.Label38.Name = "Label38"
    Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
    '
    'lblMakerName2
    '
    resources.ApplyResources(Me.lblMakerName2, "lblMakerName2")
    Me.lblMakerName2.BackColor = System.Drawing.Color.Transparent
    Me.lblMakerName2.Name = "lblMakerName2"
    Me.HelpProvider1.SetShowHelp(Me.lblMakerName2, CType(resources.GetObject("lblMakerName2.ShowHelp"), Boolean))
    '
    'txtMakerFax
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerFax, CType(resources.GetObject("txtMakerFax.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtMakerFax, "txtMakerFax")
    Me.txtMakerFax.Name = "txtMakerFax"
    Me.HelpProvider1.SetShowHelp(Me.txtMakerFax, CType(resources.GetObject("txtMakerFax.ShowHelp"), Boolean))
    '
    'txtMakerPhone
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerPhone, CType(resources.GetObject("txtMakerPhone.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtMakerPhone, "txtMakerPhone")
    Me.txtMakerPhone.Name = "txtMakerPhone"
    Me.HelpProvider1.SetShowHelp(Me.txtMakerPhone, CType(resources.GetObject("txtMakerPhone.ShowHelp"), Boolean))
    '
    'txtMakerZip
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerZip, CType(resources.GetObject("txtMakerZip.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtMakerZip, "txtMakerZip")
    Me.txtMakerZip.Name = "txtMakerZip"
    Me.HelpProvider1.SetShowHelp(Me.txtMakerZip, CType(resources.GetObject("txtMakerZip.ShowHelp"), Boolean))
    '
    'txtMakerST
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerST, CType(resources.GetObject("txtMakerST.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtMakerST, "txtMakerST")
    Me.txtMakerST.Name = "txtMakerST"
    Me.HelpProvider1.SetShowHelp(Me.txtMakerST, CType(resources.GetObject("txtMakerST.ShowHelp"), Boolean))
    '
    'txtMakerCity
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerCity, CType(resources.GetObject("txtMakerCity.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtMakerCity, "txtMakerCity")
    Me.txtMakerCity.Name = "txtMakerCity"
    Me.HelpProvider1.SetShowHelp(Me.txtMakerCity, CType(resources.GetObject("txtMakerCity.ShowHelp"), Boolean))
    '
    'txtMakerAdd2
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerAdd2, CType(resources.GetObject("txtMakerAdd2.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtMakerAdd2, "txtMakerAdd2")
    Me.txtMakerAdd2.Name = "txtMakerAdd2"
    Me.HelpProvider1.SetShowHelp(Me.txtMakerAdd2, CType(resources.GetObject("txtMakerAdd2.ShowHelp"), Boolean))
    '
    'txtMakerAdd1
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerAdd1, CType(resources.GetObject("txtMakerAdd1.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtMakerAdd1, "txtMakerAdd1")
    Me.txtMakerAdd1.Name = "txtMakerAdd1"
    Me.HelpProvider1.SetShowHelp(Me.txtMakerAdd1, CType(resources.GetObject("txtMakerAdd1.ShowHelp"), Boolean))
    '
    'txtMakerName
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerName, CType(resources.GetObject("txtMakerName.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtMakerName, "txtMakerName")
    Me.txtMakerName.Name = "txtMakerName"
    Me.HelpProvider1.SetShowHelp(Me.txtMakerName, CType(resources.GetObject("txtMakerName.ShowHelp"), Boolean))
    Me.txtMakerName.Tag = "Label7"
    '
    'Label40
    '
    resources.ApplyResources(Me.Label40, "Label40")
    Me.Label40.BackColor = System.Drawing.Color.Transparent
    Me.Label40.Name = "Label40"
    Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
    '
    'xBank
    '
    resources.ApplyResources(Me.xBank, "xBank")
    Me.xBank.BackColor = System.Drawing.Color.Transparent
    Me.xBank.Controls.Add(Me.chkIsTreasuryBank)
    Me.xBank.Controls.Add(Me.btnScanCheck)
    Me.xBank.Controls.Add(Me.txtBankMemo)
    Me.xBank.Controls.Add(Me.Label4)
    Me.xBank.Controls.Add(Me.btnFindBank)
    Me.xBank.Controls.Add(Me.Label20)
    Me.xBank.Controls.Add(Me.txtCompanyAccountNo)
    Me.xBank.Controls.Add(Me.btnDelBank)
    Me.xBank.Controls.Add(Me.btnClearBank)
    Me.xBank.Controls.Add(Me.btnNextBank)
    Me.xBank.Controls.Add(Me.btnNewBank)
    Me.xBank.Controls.Add(Me.txtBankNSFCharge)
    Me.xBank.Controls.Add(Me.Label21)
    Me.xBank.Controls.Add(Me.Label19)
    Me.xBank.Controls.Add(Me.txtBankRoutingNo)
    Me.xBank.Controls.Add(Me.Label13)
    Me.xBank.Controls.Add(Me.Label14)
    Me.xBank.Controls.Add(Me.Label16)
    Me.xBank.Controls.Add(Me.Label17)
    Me.xBank.Controls.Add(Me.Label18)
    Me.xBank.Controls.Add(Me.txtBankFax)
    Me.xBank.Controls.Add(Me.txtBankPhone)
    Me.xBank.Controls.Add(Me.txtBankZip)
    Me.xBank.Controls.Add(Me.txtBankST)
    Me.xBank.Controls.Add(Me.txtBankCity)
    Me.xBank.Controls.Add(Me.txtBankAdd2)
    Me.xBank.Controls.Add(Me.txtBankAdd1)
    Me.xBank.Controls.Add(Me.txtBankName)
    Me.xBank.Controls.Add(Me.Label15)
    Me.HelpProvider1.SetHelpKeyword(Me.xBank, resources.GetString("xBank.HelpKeyword"))
    Me.HelpProvider1.SetHelpNavigator(Me.xBank, CType(resources.GetObject("xBank.HelpNavigator"), System.Windows.Forms.HelpNavigator))
    Me.xBank.Name = "xBank"
    Me.HelpProvider1.SetShowHelp(Me.xBank, CType(resources.GetObject("xBank.ShowHelp"), Boolean))
    Me.xBank.Tag = 1
    '
    'chkIsTreasuryBank
    '
    resources.ApplyResources(Me.chkIsTreasuryBank, "chkIsTreasuryBank")
    Me.chkIsTreasuryBank.Name = "chkIsTreasuryBank"
    Me.HelpProvider1.SetShowHelp(Me.chkIsTreasuryBank, CType(resources.GetObject("chkIsTreasuryBank.ShowHelp"), Boolean))
    Me.chkIsTreasuryBank.UseVisualStyleBackColor = True
    '
    'btnScanCheck
    '
    Me.btnScanCheck.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.btnScanCheck, "btnScanCheck")
    Me.Highlighter1.SetHighlightOnFocus(Me.btnScanCheck, CType(resources.GetObject("btnScanCheck.HighlightOnFocus"), Boolean))
    Me.btnScanCheck.Name = "btnScanCheck"
    Me.HelpProvider1.SetShowHelp(Me.btnScanCheck, CType(resources.GetObject("btnScanCheck.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnScanCheck, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnScanCheck.SuperTooltip"), resources.GetString("btnScanCheck.SuperTooltip1"), resources.GetString("btnScanCheck.SuperTooltip2"), CType(resources.GetObject("btnScanCheck.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnScanCheck.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnScanCheck.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnScanCheck.TabStop = False
    Me.btnScanCheck.UseVisualStyleBackColor = False
    '
    'txtBankMemo
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankMemo, CType(resources.GetObject("txtBankMemo.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankMemo, "txtBankMemo")
    Me.txtBankMemo.Name = "txtBankMemo"
    Me.HelpProvider1.SetShowHelp(Me.txtBankMemo, CType(resources.GetObject("txtBankMemo.ShowHelp"), Boolean))
    '
    'Label4
    '
    resources.ApplyResources(Me.Label4, "Label4")
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.Name = "Label4"
    Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
    '
    'btnFindBank
    '
    Me.btnFindBank.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.btnFindBank, "btnFindBank")
    Me.Highlighter1.SetHighlightOnFocus(Me.btnFindBank, CType(resources.GetObject("btnFindBank.HighlightOnFocus"), Boolean))
    Me.btnFindBank.Image = My.Resources.Resources.search
    Me.btnFindBank.Name = "btnFindBank"
    Me.HelpProvider1.SetShowHelp(Me.btnFindBank, CType(resources.GetObject("btnFindBank.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnFindBank, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnFindBank.SuperTooltip"), resources.GetString("btnFindBank.SuperTooltip1"), resources.GetString("btnFindBank.SuperTooltip2"), CType(resources.GetObject("btnFindBank.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnFindBank.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnFindBank.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnFindBank.TabStop = False
    Me.btnFindBank.UseVisualStyleBackColor = False
    '
    'Label20
    '
    resources.ApplyResources(Me.Label20, "Label20")
    Me.Label20.BackColor = System.Drawing.Color.Transparent
    Me.Label20.Name = "Label20"
    Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
    '
    'txtCompanyAccountNo
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyAccountNo, CType(resources.GetObject("txtCompanyAccountNo.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCompanyAccountNo, "txtCompanyAccountNo")
    Me.txtCompanyAccountNo.Name = "txtCompanyAccountNo"
    Me.HelpProvider1.SetShowHelp(Me.txtCompanyAccountNo, CType(resources.GetObject("txtCompanyAccountNo.ShowHelp"), Boolean))
    Me.txtCompanyAccountNo.Tag = "Label20"
    '
    'txtBankNSFCharge
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankNSFCharge, CType(resources.GetObject("txtBankNSFCharge.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankNSFCharge, "txtBankNSFCharge")
    Me.txtBankNSFCharge.Name = "txtBankNSFCharge"
    Me.HelpProvider1.SetShowHelp(Me.txtBankNSFCharge, CType(resources.GetObject("txtBankNSFCharge.ShowHelp"), Boolean))
    '
    'Label21
    '
    resources.ApplyResources(Me.Label21, "Label21")
    Me.Label21.BackColor = System.Drawing.Color.Transparent
    Me.Label21.Name = "Label21"
    Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
    '
    'Label19
    '
    resources.ApplyResources(Me.Label19, "Label19")
    Me.Label19.BackColor = System.Drawing.Color.Transparent
    Me.Label19.Name = "Label19"
    Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
    '
    'txtBankRoutingNo
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankRoutingNo, CType(resources.GetObject("txtBankRoutingNo.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankRoutingNo, "txtBankRoutingNo")
    Me.txtBankRoutingNo.Name = "txtBankRoutingNo"
    Me.HelpProvider1.SetShowHelp(Me.txtBankRoutingNo, CType(resources.GetObject("txtBankRoutingNo.ShowHelp"), Boolean))
    Me.txtBankRoutingNo.Tag = "Label19"
    '
    'Label13
    '
    resources.ApplyResources(Me.Label13, "Label13")
    Me.Label13.Name = "Label13"
    Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
    '
    'Label14
    '
    resources.ApplyResources(Me.Label14, "Label14")
    Me.Label14.BackColor = System.Drawing.Color.Transparent
    Me.Label14.Name = "Label14"
    Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
    '
    'Label16
    '
    resources.ApplyResources(Me.Label16, "Label16")
    Me.Label16.BackColor = System.Drawing.Color.Transparent
    Me.Label16.Name = "Label16"
    Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
    '
    'Label17
    '
    resources.ApplyResources(Me.Label17, "Label17")
    Me.Label17.BackColor = System.Drawing.Color.Transparent
    Me.Label17.Name = "Label17"
    Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
    '
    'Label18
    '
    resources.ApplyResources(Me.Label18, "Label18")
    Me.Label18.BackColor = System.Drawing.Color.Transparent
    Me.Label18.Name = "Label18"
    Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
    '
    'txtBankFax
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankFax, CType(resources.GetObject("txtBankFax.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankFax, "txtBankFax")
    Me.txtBankFax.Name = "txtBankFax"
    Me.HelpProvider1.SetShowHelp(Me.txtBankFax, CType(resources.GetObject("txtBankFax.ShowHelp"), Boolean))
    '
    'txtBankPhone
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankPhone, CType(resources.GetObject("txtBankPhone.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankPhone, "txtBankPhone")
    Me.txtBankPhone.Name = "txtBankPhone"
    Me.HelpProvider1.SetShowHelp(Me.txtBankPhone, CType(resources.GetObject("txtBankPhone.ShowHelp"), Boolean))
    '
    'txtBankZip
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankZip, CType(resources.GetObject("txtBankZip.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankZip, "txtBankZip")
    Me.txtBankZip.Name = "txtBankZip"
    Me.HelpProvider1.SetShowHelp(Me.txtBankZip, CType(resources.GetObject("txtBankZip.ShowHelp"), Boolean))
    '
    'txtBankST
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankST, CType(resources.GetObject("txtBankST.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankST, "txtBankST")
    Me.txtBankST.Name = "txtBankST"
    Me.HelpProvider1.SetShowHelp(Me.txtBankST, CType(resources.GetObject("txtBankST.ShowHelp"), Boolean))
    '
    'txtBankCity
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankCity, CType(resources.GetObject("txtBankCity.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankCity, "txtBankCity")
    Me.txtBankCity.Name = "txtBankCity"
    Me.HelpProvider1.SetShowHelp(Me.txtBankCity, CType(resources.GetObject("txtBankCity.ShowHelp"), Boolean))
    '
    'txtBankAdd2
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankAdd2, CType(resources.GetObject("txtBankAdd2.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankAdd2, "txtBankAdd2")
    Me.txtBankAdd2.Name = "txtBankAdd2"
    Me.HelpProvider1.SetShowHelp(Me.txtBankAdd2, CType(resources.GetObject("txtBankAdd2.ShowHelp"), Boolean))
    '
    'txtBankAdd1
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankAdd1, CType(resources.GetObject("txtBankAdd1.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankAdd1, "txtBankAdd1")
    Me.txtBankAdd1.Name = "txtBankAdd1"
    Me.HelpProvider1.SetShowHelp(Me.txtBankAdd1, CType(resources.GetObject("txtBankAdd1.ShowHelp"), Boolean))
    '
    'txtBankName
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtBankName, CType(resources.GetObject("txtBankName.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtBankName, "txtBankName")
    Me.txtBankName.Name = "txtBankName"
    Me.HelpProvider1.SetShowHelp(Me.txtBankName, CType(resources.GetObject("txtBankName.ShowHelp"), Boolean))
    Me.txtBankName.Tag = "Label18"
    '
    'Label15
    '
    resources.ApplyResources(Me.Label15, "Label15")
    Me.Label15.BackColor = System.Drawing.Color.Transparent
    Me.Label15.Name = "Label15"
    Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
    '
    'xCompany
    '
    resources.ApplyResources(Me.xCompany, "xCompany")
    Me.xCompany.BackColor = System.Drawing.Color.Transparent
    Me.xCompany.Controls.Add(Me.lblOfficerSex)
    Me.xCompany.Controls.Add(Me.dtOfficerDOB)
    Me.xCompany.Controls.Add(Me.txtOfficerDLExpireDate)
    Me.xCompany.Controls.Add(Me.lblOfficerDLExpireDate)
    Me.xCompany.Controls.Add(Me.lblOfficerIssuedBy)
    Me.xCompany.Controls.Add(Me.cboOfficerIDIssuedBy)
    Me.xCompany.Controls.Add(Me.cboOfficerSex)
    Me.xCompany.Controls.Add(Me.lblOfficerDOB)
    Me.xCompany.Controls.Add(Me.cboOfficerIDType)
    Me.xCompany.Controls.Add(Me.lblOfficerIDNo)
    Me.xCompany.Controls.Add(Me.lblOfficerSSN)
    Me.xCompany.Controls.Add(Me.txtOfficerIDNo)
    Me.xCompany.Controls.Add(Me.txtOfficerSSN)
    Me.xCompany.Controls.Add(Me.chkCompanyActive)
    Me.xCompany.Controls.Add(Me.chkApplyFee)
    Me.xCompany.Controls.Add(Me.btnFindCompany)
    Me.xCompany.Controls.Add(Me.cboTable)
    Me.xCompany.Controls.Add(Me.btnDelCompany)
    Me.xCompany.Controls.Add(Me.btnClearCompany)
    Me.xCompany.Controls.Add(Me.Label3)
    Me.xCompany.Controls.Add(Me.btnNextCompany)
    Me.xCompany.Controls.Add(Me.btnNewCompany)
    Me.xCompany.Controls.Add(Me.Label12)
    Me.xCompany.Controls.Add(Me.Label8)
    Me.xCompany.Controls.Add(Me.Label10)
    Me.xCompany.Controls.Add(Me.Label11)
    Me.xCompany.Controls.Add(Me.lblMakerName)
    Me.xCompany.Controls.Add(Me.txtCompanyFax)
    Me.xCompany.Controls.Add(Me.txtCompanyPhone)
    Me.xCompany.Controls.Add(Me.txtCompanyZip)
    Me.xCompany.Controls.Add(Me.txtCompanyST)
    Me.xCompany.Controls.Add(Me.txtCompanyCity)
    Me.xCompany.Controls.Add(Me.txtCompanyAdd2)
    Me.xCompany.Controls.Add(Me.txtCompanyAdd1)
    Me.xCompany.Controls.Add(Me.txtCompanyName)
    Me.xCompany.Controls.Add(Me.Label9)
    Me.HelpProvider1.SetHelpKeyword(Me.xCompany, resources.GetString("xCompany.HelpKeyword"))
    Me.HelpProvider1.SetHelpNavigator(Me.xCompany, CType(resources.GetObject("xCompany.HelpNavigator"), System.Windows.Forms.HelpNavigator))
    Me.xCompany.Name = "xCompany"
    Me.HelpProvider1.SetShowHelp(Me.xCompany, CType(resources.GetObject("xCompany.ShowHelp"), Boolean))
    Me.xCompany.Tag = 2
    '
    'lblOfficerSex
    '
    resources.ApplyResources(Me.lblOfficerSex, "lblOfficerSex")
    Me.lblOfficerSex.BackColor = System.Drawing.Color.Transparent
    Me.lblOfficerSex.Name = "lblOfficerSex"
    Me.HelpProvider1.SetShowHelp(Me.lblOfficerSex, CType(resources.GetObject("lblOfficerSex.ShowHelp"), Boolean))
    Me.lblOfficerSex.Tag = "Sex"
    '
    'dtOfficerDOB
    '
    Me.dtOfficerDOB.AcceptsDeleteKey = True
    resources.ApplyResources(Me.dtOfficerDOB, "dtOfficerDOB")
    Me.dtOfficerDOB.CustomFormat = "MM/yyyy"
    Me.dtOfficerDOB.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.Highlighter1.SetHighlightOnFocus(Me.dtOfficerDOB, CType(resources.GetObject("dtOfficerDOB.HighlightOnFocus"), Boolean))
    Me.dtOfficerDOB.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
    Me.dtOfficerDOB.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
    Me.dtOfficerDOB.Name = "dtOfficerDOB"
    Me.dtOfficerDOB.Offset = New System.Drawing.Size(3, 0)
    Me.dtOfficerDOB.ShowDropDown = False
    Me.HelpProvider1.SetShowHelp(Me.dtOfficerDOB, CType(resources.GetObject("dtOfficerDOB.ShowHelp"), Boolean))
    Me.dtOfficerDOB.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.NextField
    Me.dtOfficerDOB.Value = Nothing
    '
    'txtOfficerDLExpireDate
    '
    Me.txtOfficerDLExpireDate.AcceptsDeleteKey = True
    resources.ApplyResources(Me.txtOfficerDLExpireDate, "txtOfficerDLExpireDate")
    Me.txtOfficerDLExpireDate.CustomFormat = "MM/yyyy"
    Me.txtOfficerDLExpireDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.Highlighter1.SetHighlightOnFocus(Me.txtOfficerDLExpireDate, CType(resources.GetObject("txtOfficerDLExpireDate.HighlightOnFocus"), Boolean))
    Me.txtOfficerDLExpireDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
    Me.txtOfficerDLExpireDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
    Me.txtOfficerDLExpireDate.Name = "txtOfficerDLExpireDate"
    Me.txtOfficerDLExpireDate.Offset = New System.Drawing.Size(3, 0)
    Me.txtOfficerDLExpireDate.ShowDropDown = False
    Me.HelpProvider1.SetShowHelp(Me.txtOfficerDLExpireDate, CType(resources.GetObject("txtOfficerDLExpireDate.ShowHelp"), Boolean))
    Me.txtOfficerDLExpireDate.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.NextField
    Me.txtOfficerDLExpireDate.Value = Nothing
    '
    'lblOfficerDLExpireDate
    '
    resources.ApplyResources(Me.lblOfficerDLExpireDate, "lblOfficerDLExpireDate")
    Me.lblOfficerDLExpireDate.BackColor = System.Drawing.Color.Transparent
    Me.lblOfficerDLExpireDate.Name = "lblOfficerDLExpireDate"
    Me.HelpProvider1.SetShowHelp(Me.lblOfficerDLExpireDate, CType(resources.GetObject("lblOfficerDLExpireDate.ShowHelp"), Boolean))
    Me.lblOfficerDLExpireDate.Tag = "Exp"
    '
    'lblOfficerIssuedBy
    '
    resources.ApplyResources(Me.lblOfficerIssuedBy, "lblOfficerIssuedBy")
    Me.lblOfficerIssuedBy.BackColor = System.Drawing.Color.Transparent
    Me.lblOfficerIssuedBy.Name = "lblOfficerIssuedBy"
    Me.HelpProvider1.SetShowHelp(Me.lblOfficerIssuedBy, CType(resources.GetObject("lblOfficerIssuedBy.ShowHelp"), Boolean))
    Me.lblOfficerIssuedBy.Tag = "ID Issued By"
    '
    'cboOfficerIDIssuedBy
    '
    resources.ApplyResources(Me.cboOfficerIDIssuedBy, "cboOfficerIDIssuedBy")
    Me.Highlighter1.SetHighlightOnFocus(Me.cboOfficerIDIssuedBy, CType(resources.GetObject("cboOfficerIDIssuedBy.HighlightOnFocus"), Boolean))
    Me.cboOfficerIDIssuedBy.Items.AddRange(New Object() {resources.GetString("cboOfficerIDIssuedBy.Items"), resources.GetString("cboOfficerIDIssuedBy.Items1"), resources.GetString("cboOfficerIDIssuedBy.Items2")})
    Me.cboOfficerIDIssuedBy.Name = "cboOfficerIDIssuedBy"
    Me.HelpProvider1.SetShowHelp(Me.cboOfficerIDIssuedBy, CType(resources.GetObject("cboOfficerIDIssuedBy.ShowHelp"), Boolean))
    '
    'cboOfficerSex
    '
    Me.cboOfficerSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    resources.ApplyResources(Me.cboOfficerSex, "cboOfficerSex")
    Me.Highlighter1.SetHighlightOnFocus(Me.cboOfficerSex, CType(resources.GetObject("cboOfficerSex.HighlightOnFocus"), Boolean))
    Me.cboOfficerSex.Items.AddRange(New Object() {resources.GetString("cboOfficerSex.Items"), resources.GetString("cboOfficerSex.Items1"), resources.GetString("cboOfficerSex.Items2")})
    Me.cboOfficerSex.Name = "cboOfficerSex"
    Me.HelpProvider1.SetShowHelp(Me.cboOfficerSex, CType(resources.GetObject("cboOfficerSex.ShowHelp"), Boolean))
    '
    'lblOfficerDOB
    '
    resources.ApplyResources(Me.lblOfficerDOB, "lblOfficerDOB")
    Me.lblOfficerDOB.BackColor = System.Drawing.Color.Transparent
    Me.lblOfficerDOB.Name = "lblOfficerDOB"
    Me.HelpProvider1.SetShowHelp(Me.lblOfficerDOB, CType(resources.GetObject("lblOfficerDOB.ShowHelp"), Boolean))
    Me.lblOfficerDOB.Tag = "DOB"
    '
    'cboOfficerIDType
    '
    resources.ApplyResources(Me.cboOfficerIDType, "cboOfficerIDType")
    Me.Highlighter1.SetHighlightOnFocus(Me.cboOfficerIDType, CType(resources.GetObject("cboOfficerIDType.HighlightOnFocus"), Boolean))
    Me.cboOfficerIDType.Name = "cboOfficerIDType"
    Me.HelpProvider1.SetShowHelp(Me.cboOfficerIDType, CType(resources.GetObject("cboOfficerIDType.ShowHelp"), Boolean))
    '
    'lblOfficerIDNo
    '
    resources.ApplyResources(Me.lblOfficerIDNo, "lblOfficerIDNo")
    Me.lblOfficerIDNo.BackColor = System.Drawing.Color.Transparent
    Me.lblOfficerIDNo.Name = "lblOfficerIDNo"
    Me.HelpProvider1.SetShowHelp(Me.lblOfficerIDNo, CType(resources.GetObject("lblOfficerIDNo.ShowHelp"), Boolean))
    Me.lblOfficerIDNo.Tag = "ID Number"
    '
    'lblOfficerSSN
    '
    resources.ApplyResources(Me.lblOfficerSSN, "lblOfficerSSN")
    Me.lblOfficerSSN.BackColor = System.Drawing.Color.Transparent
    Me.lblOfficerSSN.Name = "lblOfficerSSN"
    Me.HelpProvider1.SetShowHelp(Me.lblOfficerSSN, CType(resources.GetObject("lblOfficerSSN.ShowHelp"), Boolean))
    Me.lblOfficerSSN.Tag = "SSN"
    '
    'txtOfficerIDNo
    '
    resources.ApplyResources(Me.txtOfficerIDNo, "txtOfficerIDNo")
    Me.Highlighter1.SetHighlightOnFocus(Me.txtOfficerIDNo, CType(resources.GetObject("txtOfficerIDNo.HighlightOnFocus"), Boolean))
    Me.txtOfficerIDNo.Name = "txtOfficerIDNo"
    Me.HelpProvider1.SetShowHelp(Me.txtOfficerIDNo, CType(resources.GetObject("txtOfficerIDNo.ShowHelp"), Boolean))
    '
    'txtOfficerSSN
    '
    resources.ApplyResources(Me.txtOfficerSSN, "txtOfficerSSN")
    Me.Highlighter1.SetHighlightOnFocus(Me.txtOfficerSSN, CType(resources.GetObject("txtOfficerSSN.HighlightOnFocus"), Boolean))
    Me.txtOfficerSSN.Name = "txtOfficerSSN"
    Me.HelpProvider1.SetShowHelp(Me.txtOfficerSSN, CType(resources.GetObject("txtOfficerSSN.ShowHelp"), Boolean))
    '
    'chkCompanyActive
    '
    resources.ApplyResources(Me.chkCompanyActive, "chkCompanyActive")
    Me.chkCompanyActive.Checked = True
    Me.chkCompanyActive.CheckState = System.Windows.Forms.CheckState.Checked
    Me.Highlighter1.SetHighlightOnFocus(Me.chkCompanyActive, CType(resources.GetObject("chkCompanyActive.HighlightOnFocus"), Boolean))
    Me.chkCompanyActive.Name = "chkCompanyActive"
    Me.HelpProvider1.SetShowHelp(Me.chkCompanyActive, CType(resources.GetObject("chkCompanyActive.ShowHelp"), Boolean))
    Me.chkCompanyActive.Tag = "Company is active"
    Me.chkCompanyActive.UseVisualStyleBackColor = True
    '
    'chkApplyFee
    '
    resources.ApplyResources(Me.chkApplyFee, "chkApplyFee")
    Me.Highlighter1.SetHighlightOnFocus(Me.chkApplyFee, CType(resources.GetObject("chkApplyFee.HighlightOnFocus"), Boolean))
    Me.chkApplyFee.Name = "chkApplyFee"
    Me.HelpProvider1.SetShowHelp(Me.chkApplyFee, CType(resources.GetObject("chkApplyFee.ShowHelp"), Boolean))
    Me.chkApplyFee.Tag = "Apply fee to customer"
    Me.chkApplyFee.UseVisualStyleBackColor = True
    '
    'btnFindCompany
    '
    Me.btnFindCompany.BackColor = System.Drawing.Color.White
    resources.ApplyResources(Me.btnFindCompany, "btnFindCompany")
    Me.Highlighter1.SetHighlightOnFocus(Me.btnFindCompany, CType(resources.GetObject("btnFindCompany.HighlightOnFocus"), Boolean))
    Me.btnFindCompany.Image = My.Resources.Resources.search
    Me.btnFindCompany.Name = "btnFindCompany"
    Me.HelpProvider1.SetShowHelp(Me.btnFindCompany, CType(resources.GetObject("btnFindCompany.ShowHelp"), Boolean))
    Me.SuperTooltip1.SetSuperTooltip(Me.btnFindCompany, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnFindCompany.SuperTooltip"), resources.GetString("btnFindCompany.SuperTooltip1"), resources.GetString("btnFindCompany.SuperTooltip2"), CType(resources.GetObject("btnFindCompany.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnFindCompany.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnFindCompany.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
    Me.btnFindCompany.TabStop = False
    Me.btnFindCompany.UseVisualStyleBackColor = False
    '
    'cboTable
    '
    Me.cboTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.Highlighter1.SetHighlightOnFocus(Me.cboTable, CType(resources.GetObject("cboTable.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.cboTable, "cboTable")
    Me.cboTable.Name = "cboTable"
    Me.HelpProvider1.SetShowHelp(Me.cboTable, CType(resources.GetObject("cboTable.ShowHelp"), Boolean))
    '
    'Label3
    '
    resources.ApplyResources(Me.Label3, "Label3")
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Name = "Label3"
    Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
    Me.Label3.Tag = "Fee Table"
    '
    'Label12
    '
    resources.ApplyResources(Me.Label12, "Label12")
    Me.Label12.BackColor = System.Drawing.Color.Transparent
    Me.Label12.Name = "Label12"
    Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
    Me.Label12.Tag = "Fax"
    '
    'Label8
    '
    resources.ApplyResources(Me.Label8, "Label8")
    Me.Label8.BackColor = System.Drawing.Color.Transparent
    Me.Label8.Name = "Label8"
    Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
    Me.Label8.Tag = "Main Phone"
    '
    'Label10
    '
    resources.ApplyResources(Me.Label10, "Label10")
    Me.Label10.BackColor = System.Drawing.Color.Transparent
    Me.Label10.Name = "Label10"
    Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
    Me.Label10.Tag = "Address 2"
    '
    'Label11
    '
    resources.ApplyResources(Me.Label11, "Label11")
    Me.Label11.BackColor = System.Drawing.Color.Transparent
    Me.Label11.Name = "Label11"
    Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
    Me.Label11.Tag = "Address 1"
    '
    'lblMakerName
    '
    resources.ApplyResources(Me.lblMakerName, "lblMakerName")
    Me.lblMakerName.BackColor = System.Drawing.Color.Transparent
    Me.lblMakerName.Name = "lblMakerName"
    Me.HelpProvider1.SetShowHelp(Me.lblMakerName, CType(resources.GetObject("lblMakerName.ShowHelp"), Boolean))
    Me.lblMakerName.Tag = "Maker Name"
    '
    'txtCompanyFax
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyFax, CType(resources.GetObject("txtCompanyFax.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCompanyFax, "txtCompanyFax")
    Me.txtCompanyFax.Name = "txtCompanyFax"
    Me.HelpProvider1.SetShowHelp(Me.txtCompanyFax, CType(resources.GetObject("txtCompanyFax.ShowHelp"), Boolean))
    '
    'txtCompanyPhone
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyPhone, CType(resources.GetObject("txtCompanyPhone.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCompanyPhone, "txtCompanyPhone")
    Me.txtCompanyPhone.Name = "txtCompanyPhone"
    Me.HelpProvider1.SetShowHelp(Me.txtCompanyPhone, CType(resources.GetObject("txtCompanyPhone.ShowHelp"), Boolean))
    '
    'txtCompanyZip
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyZip, CType(resources.GetObject("txtCompanyZip.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCompanyZip, "txtCompanyZip")
    Me.txtCompanyZip.Name = "txtCompanyZip"
    Me.HelpProvider1.SetShowHelp(Me.txtCompanyZip, CType(resources.GetObject("txtCompanyZip.ShowHelp"), Boolean))
    '
    'txtCompanyST
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyST, CType(resources.GetObject("txtCompanyST.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCompanyST, "txtCompanyST")
    Me.txtCompanyST.Name = "txtCompanyST"
    Me.HelpProvider1.SetShowHelp(Me.txtCompanyST, CType(resources.GetObject("txtCompanyST.ShowHelp"), Boolean))
    '
    'txtCompanyCity
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyCity, CType(resources.GetObject("txtCompanyCity.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCompanyCity, "txtCompanyCity")
    Me.txtCompanyCity.Name = "txtCompanyCity"
    Me.HelpProvider1.SetShowHelp(Me.txtCompanyCity, CType(resources.GetObject("txtCompanyCity.ShowHelp"), Boolean))
    '
    'txtCompanyAdd2
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyAdd2, CType(resources.GetObject("txtCompanyAdd2.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCompanyAdd2, "txtCompanyAdd2")
    Me.txtCompanyAdd2.Name = "txtCompanyAdd2"
    Me.HelpProvider1.SetShowHelp(Me.txtCompanyAdd2, CType(resources.GetObject("txtCompanyAdd2.ShowHelp"), Boolean))
    '
    'txtCompanyAdd1
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyAdd1, CType(resources.GetObject("txtCompanyAdd1.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCompanyAdd1, "txtCompanyAdd1")
    Me.txtCompanyAdd1.Name = "txtCompanyAdd1"
    Me.HelpProvider1.SetShowHelp(Me.txtCompanyAdd1, CType(resources.GetObject("txtCompanyAdd1.ShowHelp"), Boolean))
    '
    'txtCompanyName
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyName, CType(resources.GetObject("txtCompanyName.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCompanyName, "txtCompanyName")
    Me.txtCompanyName.Name = "txtCompanyName"
    Me.HelpProvider1.SetShowHelp(Me.txtCompanyName, CType(resources.GetObject("txtCompanyName.ShowHelp"), Boolean))
    Me.txtCompanyName.Tag = "Label7"
    '
    'Label9
    '
    resources.ApplyResources(Me.Label9, "Label9")
    Me.Label9.BackColor = System.Drawing.Color.Transparent
    Me.Label9.Name = "Label9"
    Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
    Me.Label9.Tag = "City, State, Zip"
    '
    'xCustomer
    '
    resources.ApplyResources(Me.xCustomer, "xCustomer")
    Me.xCustomer.BackColor = System.Drawing.Color.Transparent
    Me.xCustomer.Controls.Add(Me.dtDOB)
    Me.xCustomer.Controls.Add(Me.txtDLExpireDate)
    Me.xCustomer.Controls.Add(Me.lnkCancel)
    Me.xCustomer.Controls.Add(Me.txtCustMI)
    Me.xCustomer.Controls.Add(Me.Label34)
    Me.xCustomer.Controls.Add(Me.cboCheckType)
    Me.xCustomer.Controls.Add(Me.Label26)
    Me.xCustomer.Controls.Add(Me.txtConductor)
    Me.xCustomer.Controls.Add(Me.lblDLExpireDate)
    Me.xCustomer.Controls.Add(Me.lblIssuedBy)
    Me.xCustomer.Controls.Add(Me.cboIssuedBy)
    Me.xCustomer.Controls.Add(Me.cboSex)
    Me.xCustomer.Controls.Add(Me.lblSex)
    Me.xCustomer.Controls.Add(Me.btnScanMAG)
    Me.xCustomer.Controls.Add(Me.lblDOB)
    Me.xCustomer.Controls.Add(Me.btnScan)
    Me.xCustomer.Controls.Add(Me.optCompany)
    Me.xCustomer.Controls.Add(Me.txtCustFirst)
    Me.xCustomer.Controls.Add(Me.btnFingerprint)
    Me.xCustomer.Controls.Add(Me.cboIDType)
    Me.xCustomer.Controls.Add(Me.btnShowPicture)
    Me.xCustomer.Controls.Add(Me.btnTakePicture)
    Me.xCustomer.Controls.Add(Me.lblIDNo)
    Me.xCustomer.Controls.Add(Me.lblSSN)
    Me.xCustomer.Controls.Add(Me.txtIDNo)
    Me.xCustomer.Controls.Add(Me.txtSSN)
    Me.xCustomer.Controls.Add(Me.Label28)
    Me.xCustomer.Controls.Add(Me.Label29)
    Me.xCustomer.Controls.Add(Me.Label31)
    Me.xCustomer.Controls.Add(Me.Label32)
    Me.xCustomer.Controls.Add(Me.Label33)
    Me.xCustomer.Controls.Add(Me.Label27)
    Me.xCustomer.Controls.Add(Me.Label6)
    Me.xCustomer.Controls.Add(Me.txtCustWork)
    Me.xCustomer.Controls.Add(Me.txtCustPhone)
    Me.xCustomer.Controls.Add(Me.txtCustZip)
    Me.xCustomer.Controls.Add(Me.txtCustST)
    Me.xCustomer.Controls.Add(Me.txtCustCity)
    Me.xCustomer.Controls.Add(Me.txtCustAdd2)
    Me.xCustomer.Controls.Add(Me.txtCustAdd1)
    Me.xCustomer.Controls.Add(Me.txtCustLast)
    Me.xCustomer.Controls.Add(Me.Label30)
    Me.xCustomer.Controls.Add(Me.optIndividual)
    Me.xCustomer.Controls.Add(Me.lnkVerifyCustomer)
    Me.xCustomer.Controls.Add(Me.lblSwipeCard)
    Me.HelpProvider1.SetHelpKeyword(Me.xCustomer, resources.GetString("xCustomer.HelpKeyword"))
    Me.HelpProvider1.SetHelpNavigator(Me.xCustomer, CType(resources.GetObject("xCustomer.HelpNavigator"), System.Windows.Forms.HelpNavigator))
    Me.xCustomer.Name = "xCustomer"
    Me.HelpProvider1.SetShowHelp(Me.xCustomer, CType(resources.GetObject("xCustomer.ShowHelp"), Boolean))
    Me.xCustomer.Tag = 3
    '
    'dtDOB
    '
    resources.ApplyResources(Me.dtDOB, "dtDOB")
    Me.dtDOB.CustomFormat = "MM/yyyy"
    Me.dtDOB.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.Highlighter1.SetHighlightOnFocus(Me.dtDOB, CType(resources.GetObject("dtDOB.HighlightOnFocus"), Boolean))
    Me.dtDOB.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
    Me.dtDOB.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
    Me.dtDOB.Name = "dtDOB"
    Me.dtDOB.Offset = New System.Drawing.Size(3, 0)
    Me.dtDOB.ShowDropDown = False
    Me.HelpProvider1.SetShowHelp(Me.dtDOB, CType(resources.GetObject("dtDOB.ShowHelp"), Boolean))
    Me.dtDOB.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.NextField
    Me.dtDOB.Value = Nothing
    '
    'txtDLExpireDate
    '
    Me.txtDLExpireDate.AcceptsDeleteKey = True
    resources.ApplyResources(Me.txtDLExpireDate, "txtDLExpireDate")
    Me.txtDLExpireDate.CustomFormat = "MM/yyyy"
    Me.txtDLExpireDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.Highlighter1.SetHighlightOnFocus(Me.txtDLExpireDate, CType(resources.GetObject("txtDLExpireDate.HighlightOnFocus"), Boolean))
    Me.txtDLExpireDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
    Me.txtDLExpireDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
    Me.txtDLExpireDate.Name = "txtDLExpireDate"
    Me.txtDLExpireDate.Offset = New System.Drawing.Size(3, 0)
    Me.txtDLExpireDate.ShowDropDown = False
    Me.HelpProvider1.SetShowHelp(Me.txtDLExpireDate, CType(resources.GetObject("txtDLExpireDate.ShowHelp"), Boolean))
    Me.txtDLExpireDate.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.NextField
    Me.txtDLExpireDate.Value = Nothing
    '
    'lnkCancel
    '
    resources.ApplyResources(Me.lnkCancel, "lnkCancel")
    Me.lnkCancel.Name = "lnkCancel"
    Me.HelpProvider1.SetShowHelp(Me.lnkCancel, CType(resources.GetObject("lnkCancel.ShowHelp"), Boolean))
    Me.lnkCancel.TabStop = True
    '
    'txtCustMI
    '
    resources.ApplyResources(Me.txtCustMI, "txtCustMI")
    Me.txtCustMI.Name = "txtCustMI"
    Me.HelpProvider1.SetShowHelp(Me.txtCustMI, CType(resources.GetObject("txtCustMI.ShowHelp"), Boolean))
    Me.txtCustMI.TabStop = False
    '
    'Label34
    '
    resources.ApplyResources(Me.Label34, "Label34")
    Me.Label34.BackColor = System.Drawing.Color.Transparent
    Me.Label34.Name = "Label34"
    Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
    '
    'cboCheckType
    '
    Me.cboCheckType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.Highlighter1.SetHighlightOnFocus(Me.cboCheckType, CType(resources.GetObject("cboCheckType.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.cboCheckType, "cboCheckType")
    Me.cboCheckType.Items.AddRange(New Object() {resources.GetString("cboCheckType.Items"), resources.GetString("cboCheckType.Items1"), resources.GetString("cboCheckType.Items2"), resources.GetString("cboCheckType.Items3"), resources.GetString("cboCheckType.Items4"), resources.GetString("cboCheckType.Items5"), resources.GetString("cboCheckType.Items6")})
    Me.cboCheckType.Name = "cboCheckType"
    Me.HelpProvider1.SetShowHelp(Me.cboCheckType, CType(resources.GetObject("cboCheckType.ShowHelp"), Boolean))
    '
    'Label26
    '
    resources.ApplyResources(Me.Label26, "Label26")
    Me.Label26.BackColor = System.Drawing.Color.Transparent
    Me.Label26.Name = "Label26"
    Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
    '
    'txtConductor
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtConductor, CType(resources.GetObject("txtConductor.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtConductor, "txtConductor")
    Me.txtConductor.Name = "txtConductor"
    Me.HelpProvider1.SetShowHelp(Me.txtConductor, CType(resources.GetObject("txtConductor.ShowHelp"), Boolean))
    '
    'lblDLExpireDate
    '
    resources.ApplyResources(Me.lblDLExpireDate, "lblDLExpireDate")
    Me.lblDLExpireDate.BackColor = System.Drawing.Color.Transparent
    Me.lblDLExpireDate.Name = "lblDLExpireDate"
    Me.HelpProvider1.SetShowHelp(Me.lblDLExpireDate, CType(resources.GetObject("lblDLExpireDate.ShowHelp"), Boolean))
    '
    'lblIssuedBy
    '
    resources.ApplyResources(Me.lblIssuedBy, "lblIssuedBy")
    Me.lblIssuedBy.BackColor = System.Drawing.Color.Transparent
    Me.lblIssuedBy.Name = "lblIssuedBy"
    Me.HelpProvider1.SetShowHelp(Me.lblIssuedBy, CType(resources.GetObject("lblIssuedBy.ShowHelp"), Boolean))
    '
    'cboIssuedBy
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.cboIssuedBy, CType(resources.GetObject("cboIssuedBy.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.cboIssuedBy, "cboIssuedBy")
    Me.cboIssuedBy.Items.AddRange(New Object() {resources.GetString("cboIssuedBy.Items"), resources.GetString("cboIssuedBy.Items1"), resources.GetString("cboIssuedBy.Items2")})
    Me.cboIssuedBy.Name = "cboIssuedBy"
    Me.HelpProvider1.SetShowHelp(Me.cboIssuedBy, CType(resources.GetObject("cboIssuedBy.ShowHelp"), Boolean))
    '
    'cboSex
    '
    Me.cboSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.Highlighter1.SetHighlightOnFocus(Me.cboSex, CType(resources.GetObject("cboSex.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.cboSex, "cboSex")
    Me.cboSex.Items.AddRange(New Object() {resources.GetString("cboSex.Items"), resources.GetString("cboSex.Items1"), resources.GetString("cboSex.Items2")})
    Me.cboSex.Name = "cboSex"
    Me.HelpProvider1.SetShowHelp(Me.cboSex, CType(resources.GetObject("cboSex.ShowHelp"), Boolean))
    '
    'lblSex
    '
    resources.ApplyResources(Me.lblSex, "lblSex")
    Me.lblSex.BackColor = System.Drawing.Color.Transparent
    Me.lblSex.Name = "lblSex"
    Me.HelpProvider1.SetShowHelp(Me.lblSex, CType(resources.GetObject("lblSex.ShowHelp"), Boolean))
    '
    'lblDOB
    '
    resources.ApplyResources(Me.lblDOB, "lblDOB")
    Me.lblDOB.BackColor = System.Drawing.Color.Transparent
    Me.lblDOB.Name = "lblDOB"
    Me.HelpProvider1.SetShowHelp(Me.lblDOB, CType(resources.GetObject("lblDOB.ShowHelp"), Boolean))
    '
    'optCompany
    '
    Me.optCompany.BackColor = System.Drawing.Color.Transparent
    Me.Highlighter1.SetHighlightOnFocus(Me.optCompany, CType(resources.GetObject("optCompany.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.optCompany, "optCompany")
    Me.optCompany.Name = "optCompany"
    Me.HelpProvider1.SetShowHelp(Me.optCompany, CType(resources.GetObject("optCompany.ShowHelp"), Boolean))
    Me.optCompany.UseVisualStyleBackColor = False
    '
    'txtCustFirst
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCustFirst, CType(resources.GetObject("txtCustFirst.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCustFirst, "txtCustFirst")
    Me.txtCustFirst.Name = "txtCustFirst"
    Me.HelpProvider1.SetShowHelp(Me.txtCustFirst, CType(resources.GetObject("txtCustFirst.ShowHelp"), Boolean))
    Me.txtCustFirst.Tag = "Label33"
    '
    'cboIDType
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.cboIDType, CType(resources.GetObject("cboIDType.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.cboIDType, "cboIDType")
    Me.cboIDType.Name = "cboIDType"
    Me.HelpProvider1.SetShowHelp(Me.cboIDType, CType(resources.GetObject("cboIDType.ShowHelp"), Boolean))
    '
    'lblIDNo
    '
    resources.ApplyResources(Me.lblIDNo, "lblIDNo")
    Me.lblIDNo.BackColor = System.Drawing.Color.Transparent
    Me.lblIDNo.Name = "lblIDNo"
    Me.HelpProvider1.SetShowHelp(Me.lblIDNo, CType(resources.GetObject("lblIDNo.ShowHelp"), Boolean))
    '
    'lblSSN
    '
    resources.ApplyResources(Me.lblSSN, "lblSSN")
    Me.lblSSN.BackColor = System.Drawing.Color.Transparent
    Me.lblSSN.Name = "lblSSN"
    Me.HelpProvider1.SetShowHelp(Me.lblSSN, CType(resources.GetObject("lblSSN.ShowHelp"), Boolean))
    '
    'txtIDNo
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtIDNo, CType(resources.GetObject("txtIDNo.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtIDNo, "txtIDNo")
    Me.txtIDNo.Name = "txtIDNo"
    Me.HelpProvider1.SetShowHelp(Me.txtIDNo, CType(resources.GetObject("txtIDNo.ShowHelp"), Boolean))
    '
    'txtSSN
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtSSN, CType(resources.GetObject("txtSSN.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtSSN, "txtSSN")
    Me.txtSSN.Name = "txtSSN"
    Me.HelpProvider1.SetShowHelp(Me.txtSSN, CType(resources.GetObject("txtSSN.ShowHelp"), Boolean))
    '
    'Label28
    '
    resources.ApplyResources(Me.Label28, "Label28")
    Me.Label28.BackColor = System.Drawing.Color.Transparent
    Me.Label28.Name = "Label28"
    Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
    '
    'Label29
    '
    resources.ApplyResources(Me.Label29, "Label29")
    Me.Label29.BackColor = System.Drawing.Color.Transparent
    Me.Label29.Name = "Label29"
    Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
    '
    'Label31
    '
    resources.ApplyResources(Me.Label31, "Label31")
    Me.Label31.BackColor = System.Drawing.Color.Transparent
    Me.Label31.Name = "Label31"
    Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
    '
    'Label32
    '
    resources.ApplyResources(Me.Label32, "Label32")
    Me.Label32.BackColor = System.Drawing.Color.Transparent
    Me.Label32.Name = "Label32"
    Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
    '
    'Label33
    '
    resources.ApplyResources(Me.Label33, "Label33")
    Me.Label33.BackColor = System.Drawing.Color.Transparent
    Me.Label33.Name = "Label33"
    Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
    '
    'Label27
    '
    resources.ApplyResources(Me.Label27, "Label27")
    Me.Label27.BackColor = System.Drawing.Color.Transparent
    Me.Label27.Name = "Label27"
    Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
    '
    'Label6
    '
    resources.ApplyResources(Me.Label6, "Label6")
    Me.Label6.Name = "Label6"
    Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
    '
    'txtCustWork
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCustWork, CType(resources.GetObject("txtCustWork.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCustWork, "txtCustWork")
    Me.txtCustWork.Name = "txtCustWork"
    Me.HelpProvider1.SetShowHelp(Me.txtCustWork, CType(resources.GetObject("txtCustWork.ShowHelp"), Boolean))
    '
    'txtCustPhone
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCustPhone, CType(resources.GetObject("txtCustPhone.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCustPhone, "txtCustPhone")
    Me.txtCustPhone.Name = "txtCustPhone"
    Me.HelpProvider1.SetShowHelp(Me.txtCustPhone, CType(resources.GetObject("txtCustPhone.ShowHelp"), Boolean))
    '
    'txtCustZip
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCustZip, CType(resources.GetObject("txtCustZip.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCustZip, "txtCustZip")
    Me.txtCustZip.Name = "txtCustZip"
    Me.HelpProvider1.SetShowHelp(Me.txtCustZip, CType(resources.GetObject("txtCustZip.ShowHelp"), Boolean))
    '
    'txtCustST
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCustST, CType(resources.GetObject("txtCustST.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCustST, "txtCustST")
    Me.txtCustST.Name = "txtCustST"
    Me.HelpProvider1.SetShowHelp(Me.txtCustST, CType(resources.GetObject("txtCustST.ShowHelp"), Boolean))
    '
    'txtCustCity
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCustCity, CType(resources.GetObject("txtCustCity.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCustCity, "txtCustCity")
    Me.txtCustCity.Name = "txtCustCity"
    Me.HelpProvider1.SetShowHelp(Me.txtCustCity, CType(resources.GetObject("txtCustCity.ShowHelp"), Boolean))
    '
    'txtCustAdd2
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCustAdd2, CType(resources.GetObject("txtCustAdd2.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCustAdd2, "txtCustAdd2")
    Me.txtCustAdd2.Name = "txtCustAdd2"
    Me.HelpProvider1.SetShowHelp(Me.txtCustAdd2, CType(resources.GetObject("txtCustAdd2.ShowHelp"), Boolean))
    '
    'txtCustAdd1
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCustAdd1, CType(resources.GetObject("txtCustAdd1.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCustAdd1, "txtCustAdd1")
    Me.txtCustAdd1.Name = "txtCustAdd1"
    Me.HelpProvider1.SetShowHelp(Me.txtCustAdd1, CType(resources.GetObject("txtCustAdd1.ShowHelp"), Boolean))
    '
    'txtCustLast
    '
    Me.Highlighter1.SetHighlightOnFocus(Me.txtCustLast, CType(resources.GetObject("txtCustLast.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.txtCustLast, "txtCustLast")
    Me.txtCustLast.Name = "txtCustLast"
    Me.HelpProvider1.SetShowHelp(Me.txtCustLast, CType(resources.GetObject("txtCustLast.ShowHelp"), Boolean))
    Me.txtCustLast.Tag = "Label33"
    '
    'Label30
    '
    resources.ApplyResources(Me.Label30, "Label30")
    Me.Label30.BackColor = System.Drawing.Color.Transparent
    Me.Label30.Name = "Label30"
    Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
    '
    'optIndividual
    '
    Me.optIndividual.BackColor = System.Drawing.Color.Transparent
    Me.optIndividual.Checked = True
    Me.Highlighter1.SetHighlightOnFocus(Me.optIndividual, CType(resources.GetObject("optIndividual.HighlightOnFocus"), Boolean))
    resources.ApplyResources(Me.optIndividual, "optIndividual")
    Me.optIndividual.Name = "optIndividual"
    Me.HelpProvider1.SetShowHelp(Me.optIndividual, CType(resources.GetObject("optIndividual.ShowHelp"), Boolean))
    Me.optIndividual.TabStop = True
    Me.optIndividual.UseVisualStyleBackColor = False
    '
    'lblSwipeCard
    '
    resources.ApplyResources(Me.lblSwipeCard, "lblSwipeCard")
    Me.lblSwipeCard.BackColor = System.Drawing.Color.Transparent
    Me.lblSwipeCard.ForeColor = System.Drawing.Color.Red
    Me.lblSwipeCard.Name = "lblSwipeCard"
    Me.HelpProvider1.SetShowHelp(Me.lblSwipeCard, CType(resources.GetObject("lblSwipeCard.ShowHelp"), Boolean))
    '
    'lnkVerifyCustomer
    '
    resources.ApplyResources(Me.lnkVerifyCustomer, "lnkVerifyCustomer")
    Me.lnkVerifyCustomer.Name = "lnkVerifyCustomer"
    Me.HelpProvider1.SetShowHelp(Me.lnkVerifyCustomer, CType(resources.GetObject("lnkVerifyCustomer.ShowHelp"), Boolean))
    Me.lnkVerifyCustomer.TabStop = True
    '
    'Timer1
    '
    Me.Timer1.Interval = 1000
    '
    'SuperTooltip1
    '
    Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
    '
    'Highlighter1
    '
    Me.Highlighter1.ContainerControl = Me
    Me.Highlighter1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
    '
    'frmCustomers
    '
    Me.AcceptButton = Me.btnOK
    resources.ApplyResources(Me, "$this")
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
    Me.CancelButton = Me.btnCancel
    Me.Controls.Add(Me.xMaker)
    Me.Controls.Add(Me.btnSwitch)
    Me.Controls.Add(Me.xBank)
    Me.Controls.Add(Me.xCompany)
    Me.Controls.Add(Me.xCustomer)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Controls.Add(Me.xResults)
    Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
    Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
    Me.Name = "frmCustomers"
    Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
    Me.ShowInTaskbar = False
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.xResults.ResumeLayout(False)
    Me.xResults.PerformLayout()
    Me.xMaker.ResumeLayout(False)
    Me.xMaker.PerformLayout()
    Me.xBank.ResumeLayout(False)
    Me.xBank.PerformLayout()
    Me.xCompany.ResumeLayout(False)
    Me.xCompany.PerformLayout()
    CType(Me.dtOfficerDOB, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtOfficerDLExpireDate, System.ComponentModel.ISupportInitialize).EndInit()
    Me.xCustomer.ResumeLayout(False)
    Me.xCustomer.PerformLayout()
    CType(Me.dtDOB, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtDLExpireDate, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
