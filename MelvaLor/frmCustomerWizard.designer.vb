Partial Class frmCustomerWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomerWizard))
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.XCustomer = New XPanderControl.XPander()
        Me.btnFindCustomer = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtMaxDailyLimit = New System.Windows.Forms.TextBox()
        Me.dtDOB = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker()
        Me.txtDLExpireDate = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker()
        Me.lnkCancel = New System.Windows.Forms.LinkLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cboCheckType = New System.Windows.Forms.ComboBox()
        Me.lblConductor = New System.Windows.Forms.Label()
        Me.txtConductor = New System.Windows.Forms.TextBox()
        Me.lblDLExpireDate = New System.Windows.Forms.Label()
        Me.lblIssuedBy = New System.Windows.Forms.Label()
        Me.cboIssuedBy = New System.Windows.Forms.ComboBox()
        Me.cboSex = New System.Windows.Forms.ComboBox()
        Me.lblSex = New System.Windows.Forms.Label()
        Me.btnClearCustomer = New System.Windows.Forms.Button()
        Me.lblSwipeCard = New System.Windows.Forms.Label()
        Me.btnScanMAG = New System.Windows.Forms.Button()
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
        Me.txtCustMI = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.optIndividual = New System.Windows.Forms.RadioButton()
        Me.lnkVerifyCustomer = New System.Windows.Forms.LinkLabel()
        Me.XCompany = New XPanderControl.XPander()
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
        Me.chkApplyFee = New System.Windows.Forms.CheckBox()
        Me.btnClearCompany = New System.Windows.Forms.Button()
        Me.btnFindCompany = New System.Windows.Forms.Button()
        Me.cboTable = New System.Windows.Forms.ComboBox()
        Me.lblFeeTable = New System.Windows.Forms.Label()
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
        Me.XPicture = New XPanderControl.XPander()
        Me.btnClearImage = New System.Windows.Forms.Button()
        Me.btnTakePicture = New System.Windows.Forms.Button()
        Me.picPicture = New System.Windows.Forms.PictureBox()
        Me.XFingerprint = New XPanderControl.XPander()
        Me.picFingerprint = New System.Windows.Forms.PictureBox()
        Me.btnFingerprint = New System.Windows.Forms.Button()
        Me.XSummary = New XPanderControl.XPander()
        Me.txtSummary = New System.Windows.Forms.TextBox()
        Me.XBank = New XPanderControl.XPander()
        Me.chkIsTreasuryBank = New System.Windows.Forms.CheckBox()
        Me.btnClearBank = New System.Windows.Forms.Button()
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
        Me.txtBankAdd1 = New System.Windows.Forms.TextBox()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtBankAdd2 = New System.Windows.Forms.TextBox()
        Me.XPander1 = New XPanderControl.XPander()
        Me.lblDirections = New System.Windows.Forms.TextBox()
        Me.XID = New XPanderControl.XPander()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.picExternal = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.XMaker = New XPanderControl.XPander()
        Me.btnClearMaker = New System.Windows.Forms.Button()
        Me.btnFindMaker = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblMakerName2 = New System.Windows.Forms.Label()
        Me.txtMakerFax = New System.Windows.Forms.TextBox()
        Me.txtMakerPhone = New System.Windows.Forms.TextBox()
        Me.txtMakerZip = New System.Windows.Forms.TextBox()
        Me.txtMakerST = New System.Windows.Forms.TextBox()
        Me.txtMakerCity = New System.Windows.Forms.TextBox()
        Me.txtMakerAdd2 = New System.Windows.Forms.TextBox()
        Me.txtMakerAdd1 = New System.Windows.Forms.TextBox()
        Me.txtMakerName = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.SuperValidator1 = New DevComponents.DotNetBar.Validator.SuperValidator()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.XCustomer.SuspendLayout()
        CType(Me.dtDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDLExpireDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XCompany.SuspendLayout()
        CType(Me.dtOfficerDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOfficerDLExpireDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPicture.SuspendLayout()
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XFingerprint.SuspendLayout()
        CType(Me.picFingerprint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XSummary.SuspendLayout()
        Me.XBank.SuspendLayout()
        Me.XPander1.SuspendLayout()
        Me.XID.SuspendLayout()
        CType(Me.picExternal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XMaker.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnNext, "btnNext")
        Me.btnNext.Name = "btnNext"
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnBack, "btnBack")
        Me.btnBack.Name = "btnBack"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'XCustomer
        '
        resources.ApplyResources(Me.XCustomer, "XCustomer")
        Me.XCustomer.BackColor = System.Drawing.Color.Transparent
        Me.XCustomer.Controls.Add(Me.btnFindCustomer)
        Me.XCustomer.Controls.Add(Me.Label35)
        Me.XCustomer.Controls.Add(Me.txtMaxDailyLimit)
        Me.XCustomer.Controls.Add(Me.dtDOB)
        Me.XCustomer.Controls.Add(Me.txtDLExpireDate)
        Me.XCustomer.Controls.Add(Me.lnkCancel)
        Me.XCustomer.Controls.Add(Me.Label34)
        Me.XCustomer.Controls.Add(Me.cboCheckType)
        Me.XCustomer.Controls.Add(Me.lblConductor)
        Me.XCustomer.Controls.Add(Me.txtConductor)
        Me.XCustomer.Controls.Add(Me.lblDLExpireDate)
        Me.XCustomer.Controls.Add(Me.lblIssuedBy)
        Me.XCustomer.Controls.Add(Me.cboIssuedBy)
        Me.XCustomer.Controls.Add(Me.cboSex)
        Me.XCustomer.Controls.Add(Me.lblSex)
        Me.XCustomer.Controls.Add(Me.btnClearCustomer)
        Me.XCustomer.Controls.Add(Me.btnScanMAG)
        Me.XCustomer.Controls.Add(Me.lblDOB)
        Me.XCustomer.Controls.Add(Me.optCompany)
        Me.XCustomer.Controls.Add(Me.txtCustFirst)
        Me.XCustomer.Controls.Add(Me.cboIDType)
        Me.XCustomer.Controls.Add(Me.lblIDNo)
        Me.XCustomer.Controls.Add(Me.lblSSN)
        Me.XCustomer.Controls.Add(Me.txtIDNo)
        Me.XCustomer.Controls.Add(Me.txtSSN)
        Me.XCustomer.Controls.Add(Me.Label28)
        Me.XCustomer.Controls.Add(Me.Label29)
        Me.XCustomer.Controls.Add(Me.Label31)
        Me.XCustomer.Controls.Add(Me.Label32)
        Me.XCustomer.Controls.Add(Me.Label33)
        Me.XCustomer.Controls.Add(Me.Label27)
        Me.XCustomer.Controls.Add(Me.Label6)
        Me.XCustomer.Controls.Add(Me.txtCustWork)
        Me.XCustomer.Controls.Add(Me.txtCustPhone)
        Me.XCustomer.Controls.Add(Me.txtCustZip)
        Me.XCustomer.Controls.Add(Me.txtCustST)
        Me.XCustomer.Controls.Add(Me.txtCustCity)
        Me.XCustomer.Controls.Add(Me.txtCustAdd2)
        Me.XCustomer.Controls.Add(Me.txtCustAdd1)
        Me.XCustomer.Controls.Add(Me.txtCustLast)
        Me.XCustomer.Controls.Add(Me.txtCustMI)
        Me.XCustomer.Controls.Add(Me.Label30)
        Me.XCustomer.Controls.Add(Me.optIndividual)
        Me.XCustomer.Controls.Add(Me.lnkVerifyCustomer)
        Me.XCustomer.Controls.Add(Me.lblSwipeCard)
        Me.XCustomer.Name = "XCustomer"
        Me.XCustomer.Tag = 3
        '
        'btnFindCustomer
        '
        Me.btnFindCustomer.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFindCustomer, "btnFindCustomer")
        Me.Highlighter1.SetHighlightOnFocus(Me.btnFindCustomer, CType(resources.GetObject("btnFindCustomer.HighlightOnFocus"), Boolean))
        Me.btnFindCustomer.Image = My.Resources.Resources.search
        Me.btnFindCustomer.Name = "btnFindCustomer"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnFindCustomer, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnFindCustomer.SuperTooltip"), resources.GetString("btnFindCustomer.SuperTooltip1"), resources.GetString("btnFindCustomer.SuperTooltip2"), CType(resources.GetObject("btnFindCustomer.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnFindCustomer.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnFindCustomer.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnFindCustomer.TabStop = False
        Me.btnFindCustomer.UseVisualStyleBackColor = False
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Name = "Label35"
        '
        'txtMaxDailyLimit
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMaxDailyLimit, CType(resources.GetObject("txtMaxDailyLimit.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtMaxDailyLimit, "txtMaxDailyLimit")
        Me.txtMaxDailyLimit.Name = "txtMaxDailyLimit"
        '
        'dtDOB
        '
        Me.dtDOB.AcceptsDeleteKey = True
        resources.ApplyResources(Me.dtDOB, "dtDOB")
        Me.dtDOB.CustomFormat = "MM/yyyy"
        Me.dtDOB.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Highlighter1.SetHighlightOnFocus(Me.dtDOB, CType(resources.GetObject("dtDOB.HighlightOnFocus"), Boolean))
        Me.dtDOB.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtDOB.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtDOB.Name = "dtDOB"
        Me.dtDOB.Offset = New System.Drawing.Size(3, 0)
        Me.dtDOB.ShowDropDown = False
        Me.dtDOB.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.DateSection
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
        Me.txtDLExpireDate.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.DateSection
        Me.txtDLExpireDate.Value = Nothing
        '
        'lnkCancel
        '
        resources.ApplyResources(Me.lnkCancel, "lnkCancel")
        Me.lnkCancel.Name = "lnkCancel"
        Me.lnkCancel.TabStop = True
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Name = "Label34"
        '
        'cboCheckType
        '
        Me.cboCheckType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Highlighter1.SetHighlightOnFocus(Me.cboCheckType, CType(resources.GetObject("cboCheckType.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.cboCheckType, "cboCheckType")
        Me.cboCheckType.Items.AddRange(New Object() {resources.GetString("cboCheckType.Items"), resources.GetString("cboCheckType.Items1"), resources.GetString("cboCheckType.Items2"), resources.GetString("cboCheckType.Items3"), resources.GetString("cboCheckType.Items4"), resources.GetString("cboCheckType.Items5"), resources.GetString("cboCheckType.Items6")})
        Me.cboCheckType.Name = "cboCheckType"
        '
        'lblConductor
        '
        resources.ApplyResources(Me.lblConductor, "lblConductor")
        Me.lblConductor.BackColor = System.Drawing.Color.Transparent
        Me.lblConductor.Name = "lblConductor"
        '
        'txtConductor
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtConductor, CType(resources.GetObject("txtConductor.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtConductor, "txtConductor")
        Me.txtConductor.Name = "txtConductor"
        '
        'lblDLExpireDate
        '
        resources.ApplyResources(Me.lblDLExpireDate, "lblDLExpireDate")
        Me.lblDLExpireDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDLExpireDate.Name = "lblDLExpireDate"
        '
        'lblIssuedBy
        '
        resources.ApplyResources(Me.lblIssuedBy, "lblIssuedBy")
        Me.lblIssuedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblIssuedBy.Name = "lblIssuedBy"
        '
        'cboIssuedBy
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.cboIssuedBy, CType(resources.GetObject("cboIssuedBy.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.cboIssuedBy, "cboIssuedBy")
        Me.cboIssuedBy.Items.AddRange(New Object() {resources.GetString("cboIssuedBy.Items"), resources.GetString("cboIssuedBy.Items1"), resources.GetString("cboIssuedBy.Items2")})
        Me.cboIssuedBy.Name = "cboIssuedBy"
        '
        'cboSex
        '
        Me.cboSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Highlighter1.SetHighlightOnFocus(Me.cboSex, CType(resources.GetObject("cboSex.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.cboSex, "cboSex")
        Me.cboSex.Items.AddRange(New Object() {resources.GetString("cboSex.Items"), resources.GetString("cboSex.Items1"), resources.GetString("cboSex.Items2")})
        Me.cboSex.Name = "cboSex"
        '
        'lblSex
        '
        resources.ApplyResources(Me.lblSex, "lblSex")
        Me.lblSex.BackColor = System.Drawing.Color.Transparent
        Me.lblSex.Name = "lblSex"
        '
        'btnClearCustomer
        '
        Me.btnClearCustomer.BackColor = System.Drawing.Color.White
        Me.Highlighter1.SetHighlightOnFocus(Me.btnClearCustomer, CType(resources.GetObject("btnClearCustomer.HighlightOnFocus"), Boolean))
        Me.btnClearCustomer.Image = My.Resources.Resources.x3d
        resources.ApplyResources(Me.btnClearCustomer, "btnClearCustomer")
        Me.btnClearCustomer.Name = "btnClearCustomer"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnClearCustomer, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClearCustomer.SuperTooltip"), resources.GetString("btnClearCustomer.SuperTooltip1"), resources.GetString("btnClearCustomer.SuperTooltip2"), CType(resources.GetObject("btnClearCustomer.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClearCustomer.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClearCustomer.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnClearCustomer.UseVisualStyleBackColor = False
        '
        'lblSwipeCard
        '
        resources.ApplyResources(Me.lblSwipeCard, "lblSwipeCard")
        Me.lblSwipeCard.BackColor = System.Drawing.Color.Transparent
        Me.lblSwipeCard.ForeColor = System.Drawing.Color.Red
        Me.lblSwipeCard.Name = "lblSwipeCard"
        '
        'btnScanMAG
        '
        Me.btnScanMAG.BackColor = System.Drawing.Color.White
        Me.Highlighter1.SetHighlightOnFocus(Me.btnScanMAG, CType(resources.GetObject("btnScanMAG.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.btnScanMAG, "btnScanMAG")
        Me.btnScanMAG.Name = "btnScanMAG"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnScanMAG, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnScanMAG.SuperTooltip"), resources.GetString("btnScanMAG.SuperTooltip1"), resources.GetString("btnScanMAG.SuperTooltip2"), CType(resources.GetObject("btnScanMAG.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnScanMAG.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnScanMAG.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnScanMAG.UseVisualStyleBackColor = False
        '
        'lblDOB
        '
        resources.ApplyResources(Me.lblDOB, "lblDOB")
        Me.lblDOB.BackColor = System.Drawing.Color.Transparent
        Me.lblDOB.Name = "lblDOB"
        '
        'optCompany
        '
        Me.optCompany.BackColor = System.Drawing.Color.Transparent
        Me.Highlighter1.SetHighlightOnFocus(Me.optCompany, CType(resources.GetObject("optCompany.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.optCompany, "optCompany")
        Me.optCompany.Name = "optCompany"
        Me.optCompany.UseVisualStyleBackColor = False
        '
        'txtCustFirst
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCustFirst, CType(resources.GetObject("txtCustFirst.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCustFirst, "txtCustFirst")
        Me.txtCustFirst.Name = "txtCustFirst"
        Me.txtCustFirst.Tag = "Label33"
        '
        'cboIDType
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.cboIDType, CType(resources.GetObject("cboIDType.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.cboIDType, "cboIDType")
        Me.cboIDType.Name = "cboIDType"
        '
        'lblIDNo
        '
        resources.ApplyResources(Me.lblIDNo, "lblIDNo")
        Me.lblIDNo.BackColor = System.Drawing.Color.Transparent
        Me.lblIDNo.Name = "lblIDNo"
        '
        'lblSSN
        '
        resources.ApplyResources(Me.lblSSN, "lblSSN")
        Me.lblSSN.BackColor = System.Drawing.Color.Transparent
        Me.lblSSN.Name = "lblSSN"
        '
        'txtIDNo
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtIDNo, CType(resources.GetObject("txtIDNo.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtIDNo, "txtIDNo")
        Me.txtIDNo.Name = "txtIDNo"
        '
        'txtSSN
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtSSN, CType(resources.GetObject("txtSSN.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtSSN, "txtSSN")
        Me.txtSSN.Name = "txtSSN"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Name = "Label29"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Name = "Label31"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Name = "Label32"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.Name = "Label33"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Name = "Label27"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtCustWork
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCustWork, CType(resources.GetObject("txtCustWork.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCustWork, "txtCustWork")
        Me.txtCustWork.Name = "txtCustWork"
        '
        'txtCustPhone
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCustPhone, CType(resources.GetObject("txtCustPhone.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCustPhone, "txtCustPhone")
        Me.txtCustPhone.Name = "txtCustPhone"
        '
        'txtCustZip
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCustZip, CType(resources.GetObject("txtCustZip.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCustZip, "txtCustZip")
        Me.txtCustZip.Name = "txtCustZip"
        '
        'txtCustST
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCustST, CType(resources.GetObject("txtCustST.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCustST, "txtCustST")
        Me.txtCustST.Name = "txtCustST"
        '
        'txtCustCity
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCustCity, CType(resources.GetObject("txtCustCity.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCustCity, "txtCustCity")
        Me.txtCustCity.Name = "txtCustCity"
        '
        'txtCustAdd2
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCustAdd2, CType(resources.GetObject("txtCustAdd2.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCustAdd2, "txtCustAdd2")
        Me.txtCustAdd2.Name = "txtCustAdd2"
        '
        'txtCustAdd1
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCustAdd1, CType(resources.GetObject("txtCustAdd1.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCustAdd1, "txtCustAdd1")
        Me.txtCustAdd1.Name = "txtCustAdd1"
        '
        'txtCustLast
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCustLast, CType(resources.GetObject("txtCustLast.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCustLast, "txtCustLast")
        Me.txtCustLast.Name = "txtCustLast"
        Me.txtCustLast.Tag = "Label33"
        '
        'txtCustMI
        '
        resources.ApplyResources(Me.txtCustMI, "txtCustMI")
        Me.txtCustMI.Name = "txtCustMI"
        Me.txtCustMI.TabStop = False
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Name = "Label30"
        '
        'optIndividual
        '
        Me.optIndividual.BackColor = System.Drawing.Color.Transparent
        Me.optIndividual.Checked = True
        Me.Highlighter1.SetHighlightOnFocus(Me.optIndividual, CType(resources.GetObject("optIndividual.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.optIndividual, "optIndividual")
        Me.optIndividual.Name = "optIndividual"
        Me.optIndividual.TabStop = True
        Me.optIndividual.UseVisualStyleBackColor = False
        '
        'lnkVerifyCustomer
        '
        resources.ApplyResources(Me.lnkVerifyCustomer, "lnkVerifyCustomer")
        Me.lnkVerifyCustomer.Name = "lnkVerifyCustomer"
        Me.lnkVerifyCustomer.TabStop = True
        '
        'XCompany
        '
        resources.ApplyResources(Me.XCompany, "XCompany")
        Me.XCompany.BackColor = System.Drawing.Color.Transparent
        Me.XCompany.Controls.Add(Me.lblOfficerSex)
        Me.XCompany.Controls.Add(Me.dtOfficerDOB)
        Me.XCompany.Controls.Add(Me.txtOfficerDLExpireDate)
        Me.XCompany.Controls.Add(Me.lblOfficerDLExpireDate)
        Me.XCompany.Controls.Add(Me.lblOfficerIssuedBy)
        Me.XCompany.Controls.Add(Me.cboOfficerIDIssuedBy)
        Me.XCompany.Controls.Add(Me.cboOfficerSex)
        Me.XCompany.Controls.Add(Me.lblOfficerDOB)
        Me.XCompany.Controls.Add(Me.cboOfficerIDType)
        Me.XCompany.Controls.Add(Me.lblOfficerIDNo)
        Me.XCompany.Controls.Add(Me.lblOfficerSSN)
        Me.XCompany.Controls.Add(Me.txtOfficerIDNo)
        Me.XCompany.Controls.Add(Me.txtOfficerSSN)
        Me.XCompany.Controls.Add(Me.chkApplyFee)
        Me.XCompany.Controls.Add(Me.btnClearCompany)
        Me.XCompany.Controls.Add(Me.btnFindCompany)
        Me.XCompany.Controls.Add(Me.cboTable)
        Me.XCompany.Controls.Add(Me.lblFeeTable)
        Me.XCompany.Controls.Add(Me.Label12)
        Me.XCompany.Controls.Add(Me.Label8)
        Me.XCompany.Controls.Add(Me.Label10)
        Me.XCompany.Controls.Add(Me.Label11)
        Me.XCompany.Controls.Add(Me.lblMakerName)
        Me.XCompany.Controls.Add(Me.txtCompanyFax)
        Me.XCompany.Controls.Add(Me.txtCompanyPhone)
        Me.XCompany.Controls.Add(Me.txtCompanyZip)
        Me.XCompany.Controls.Add(Me.txtCompanyST)
        Me.XCompany.Controls.Add(Me.txtCompanyCity)
        Me.XCompany.Controls.Add(Me.txtCompanyAdd2)
        Me.XCompany.Controls.Add(Me.txtCompanyAdd1)
        Me.XCompany.Controls.Add(Me.txtCompanyName)
        Me.XCompany.Controls.Add(Me.Label9)
        Me.XCompany.Name = "XCompany"
        Me.XCompany.Tag = 2
        '
        'lblOfficerSex
        '
        resources.ApplyResources(Me.lblOfficerSex, "lblOfficerSex")
        Me.lblOfficerSex.BackColor = System.Drawing.Color.Transparent
        Me.lblOfficerSex.Name = "lblOfficerSex"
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
        Me.dtOfficerDOB.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.DateSection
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
        Me.txtOfficerDLExpireDate.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.DateSection
        Me.txtOfficerDLExpireDate.Value = Nothing
        '
        'lblOfficerDLExpireDate
        '
        resources.ApplyResources(Me.lblOfficerDLExpireDate, "lblOfficerDLExpireDate")
        Me.lblOfficerDLExpireDate.BackColor = System.Drawing.Color.Transparent
        Me.lblOfficerDLExpireDate.Name = "lblOfficerDLExpireDate"
        '
        'lblOfficerIssuedBy
        '
        resources.ApplyResources(Me.lblOfficerIssuedBy, "lblOfficerIssuedBy")
        Me.lblOfficerIssuedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblOfficerIssuedBy.Name = "lblOfficerIssuedBy"
        '
        'cboOfficerIDIssuedBy
        '
        resources.ApplyResources(Me.cboOfficerIDIssuedBy, "cboOfficerIDIssuedBy")
        Me.Highlighter1.SetHighlightOnFocus(Me.cboOfficerIDIssuedBy, CType(resources.GetObject("cboOfficerIDIssuedBy.HighlightOnFocus"), Boolean))
        Me.cboOfficerIDIssuedBy.Items.AddRange(New Object() {resources.GetString("cboOfficerIDIssuedBy.Items"), resources.GetString("cboOfficerIDIssuedBy.Items1"), resources.GetString("cboOfficerIDIssuedBy.Items2")})
        Me.cboOfficerIDIssuedBy.Name = "cboOfficerIDIssuedBy"
        '
        'cboOfficerSex
        '
        Me.cboOfficerSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboOfficerSex, "cboOfficerSex")
        Me.Highlighter1.SetHighlightOnFocus(Me.cboOfficerSex, CType(resources.GetObject("cboOfficerSex.HighlightOnFocus"), Boolean))
        Me.cboOfficerSex.Items.AddRange(New Object() {resources.GetString("cboOfficerSex.Items"), resources.GetString("cboOfficerSex.Items1"), resources.GetString("cboOfficerSex.Items2")})
        Me.cboOfficerSex.Name = "cboOfficerSex"
        '
        'lblOfficerDOB
        '
        resources.ApplyResources(Me.lblOfficerDOB, "lblOfficerDOB")
        Me.lblOfficerDOB.BackColor = System.Drawing.Color.Transparent
        Me.lblOfficerDOB.Name = "lblOfficerDOB"
        '
        'cboOfficerIDType
        '
        resources.ApplyResources(Me.cboOfficerIDType, "cboOfficerIDType")
        Me.Highlighter1.SetHighlightOnFocus(Me.cboOfficerIDType, CType(resources.GetObject("cboOfficerIDType.HighlightOnFocus"), Boolean))
        Me.cboOfficerIDType.Name = "cboOfficerIDType"
        '
        'lblOfficerIDNo
        '
        resources.ApplyResources(Me.lblOfficerIDNo, "lblOfficerIDNo")
        Me.lblOfficerIDNo.BackColor = System.Drawing.Color.Transparent
        Me.lblOfficerIDNo.Name = "lblOfficerIDNo"
        '
        'lblOfficerSSN
        '
        resources.ApplyResources(Me.lblOfficerSSN, "lblOfficerSSN")
        Me.lblOfficerSSN.BackColor = System.Drawing.Color.Transparent
        Me.lblOfficerSSN.Name = "lblOfficerSSN"
        '
        'txtOfficerIDNo
        '
        resources.ApplyResources(Me.txtOfficerIDNo, "txtOfficerIDNo")
        Me.Highlighter1.SetHighlightOnFocus(Me.txtOfficerIDNo, CType(resources.GetObject("txtOfficerIDNo.HighlightOnFocus"), Boolean))
        Me.txtOfficerIDNo.Name = "txtOfficerIDNo"
        '
        'txtOfficerSSN
        '
        resources.ApplyResources(Me.txtOfficerSSN, "txtOfficerSSN")
        Me.Highlighter1.SetHighlightOnFocus(Me.txtOfficerSSN, CType(resources.GetObject("txtOfficerSSN.HighlightOnFocus"), Boolean))
        Me.txtOfficerSSN.Name = "txtOfficerSSN"
        '
        'chkApplyFee
        '
        resources.ApplyResources(Me.chkApplyFee, "chkApplyFee")
        Me.Highlighter1.SetHighlightOnFocus(Me.chkApplyFee, CType(resources.GetObject("chkApplyFee.HighlightOnFocus"), Boolean))
        Me.chkApplyFee.Name = "chkApplyFee"
        Me.chkApplyFee.UseVisualStyleBackColor = True
        '
        'btnClearCompany
        '
        Me.btnClearCompany.BackColor = System.Drawing.Color.White
        Me.Highlighter1.SetHighlightOnFocus(Me.btnClearCompany, CType(resources.GetObject("btnClearCompany.HighlightOnFocus"), Boolean))
        Me.btnClearCompany.Image = My.Resources.Resources.x3d
        resources.ApplyResources(Me.btnClearCompany, "btnClearCompany")
        Me.btnClearCompany.Name = "btnClearCompany"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnClearCompany, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClearCompany.SuperTooltip"), resources.GetString("btnClearCompany.SuperTooltip1"), resources.GetString("btnClearCompany.SuperTooltip2"), CType(resources.GetObject("btnClearCompany.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClearCompany.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClearCompany.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnClearCompany.UseVisualStyleBackColor = False
        '
        'btnFindCompany
        '
        Me.btnFindCompany.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFindCompany, "btnFindCompany")
        Me.Highlighter1.SetHighlightOnFocus(Me.btnFindCompany, CType(resources.GetObject("btnFindCompany.HighlightOnFocus"), Boolean))
        Me.btnFindCompany.Name = "btnFindCompany"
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
        '
        'lblFeeTable
        '
        resources.ApplyResources(Me.lblFeeTable, "lblFeeTable")
        Me.lblFeeTable.BackColor = System.Drawing.Color.Transparent
        Me.lblFeeTable.Name = "lblFeeTable"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Name = "Label12"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Name = "Label8"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Name = "Label11"
        '
        'lblMakerName
        '
        resources.ApplyResources(Me.lblMakerName, "lblMakerName")
        Me.lblMakerName.BackColor = System.Drawing.Color.Transparent
        Me.lblMakerName.ForeColor = System.Drawing.Color.Red
        Me.lblMakerName.Name = "lblMakerName"
        '
        'txtCompanyFax
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyFax, CType(resources.GetObject("txtCompanyFax.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCompanyFax, "txtCompanyFax")
        Me.txtCompanyFax.Name = "txtCompanyFax"
        '
        'txtCompanyPhone
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyPhone, CType(resources.GetObject("txtCompanyPhone.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCompanyPhone, "txtCompanyPhone")
        Me.txtCompanyPhone.Name = "txtCompanyPhone"
        '
        'txtCompanyZip
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyZip, CType(resources.GetObject("txtCompanyZip.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCompanyZip, "txtCompanyZip")
        Me.txtCompanyZip.Name = "txtCompanyZip"
        '
        'txtCompanyST
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyST, CType(resources.GetObject("txtCompanyST.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCompanyST, "txtCompanyST")
        Me.txtCompanyST.Name = "txtCompanyST"
        '
        'txtCompanyCity
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyCity, CType(resources.GetObject("txtCompanyCity.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCompanyCity, "txtCompanyCity")
        Me.txtCompanyCity.Name = "txtCompanyCity"
        '
        'txtCompanyAdd2
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyAdd2, CType(resources.GetObject("txtCompanyAdd2.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCompanyAdd2, "txtCompanyAdd2")
        Me.txtCompanyAdd2.Name = "txtCompanyAdd2"
        '
        'txtCompanyAdd1
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyAdd1, CType(resources.GetObject("txtCompanyAdd1.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCompanyAdd1, "txtCompanyAdd1")
        Me.txtCompanyAdd1.Name = "txtCompanyAdd1"
        '
        'txtCompanyName
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyName, CType(resources.GetObject("txtCompanyName.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCompanyName, "txtCompanyName")
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Tag = "Label7"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Name = "Label9"
        '
        'XPicture
        '
        resources.ApplyResources(Me.XPicture, "XPicture")
        Me.XPicture.BackColor = System.Drawing.Color.Transparent
        Me.XPicture.Controls.Add(Me.btnClearImage)
        Me.XPicture.Controls.Add(Me.btnTakePicture)
        Me.XPicture.Controls.Add(Me.picPicture)
        Me.XPicture.Name = "XPicture"
        Me.XPicture.Tag = 2
        '
        'btnClearImage
        '
        Me.btnClearImage.BackColor = System.Drawing.Color.White
        Me.Highlighter1.SetHighlightOnFocus(Me.btnClearImage, CType(resources.GetObject("btnClearImage.HighlightOnFocus"), Boolean))
        Me.btnClearImage.Image = My.Resources.Resources.x3d
        resources.ApplyResources(Me.btnClearImage, "btnClearImage")
        Me.btnClearImage.Name = "btnClearImage"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnClearImage, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClearImage.SuperTooltip"), resources.GetString("btnClearImage.SuperTooltip1"), resources.GetString("btnClearImage.SuperTooltip2"), CType(resources.GetObject("btnClearImage.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClearImage.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClearImage.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnClearImage.UseVisualStyleBackColor = False
        '
        'btnTakePicture
        '
        Me.btnTakePicture.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnTakePicture, "btnTakePicture")
        Me.Highlighter1.SetHighlightOnFocus(Me.btnTakePicture, CType(resources.GetObject("btnTakePicture.HighlightOnFocus"), Boolean))
        Me.btnTakePicture.Name = "btnTakePicture"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnTakePicture, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnTakePicture.SuperTooltip"), resources.GetString("btnTakePicture.SuperTooltip1"), resources.GetString("btnTakePicture.SuperTooltip2"), CType(resources.GetObject("btnTakePicture.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnTakePicture.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnTakePicture.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnTakePicture.UseVisualStyleBackColor = False
        '
        'picPicture
        '
        resources.ApplyResources(Me.picPicture, "picPicture")
        Me.picPicture.BackColor = System.Drawing.Color.Transparent
        Me.picPicture.Cursor = System.Windows.Forms.Cursors.Help
        Me.picPicture.Name = "picPicture"
        Me.picPicture.TabStop = False
        '
        'XFingerprint
        '
        resources.ApplyResources(Me.XFingerprint, "XFingerprint")
        Me.XFingerprint.BackColor = System.Drawing.Color.Transparent
        Me.XFingerprint.Controls.Add(Me.picFingerprint)
        Me.XFingerprint.Controls.Add(Me.btnFingerprint)
        Me.XFingerprint.Name = "XFingerprint"
        Me.XFingerprint.Tag = 2
        '
        'picFingerprint
        '
        resources.ApplyResources(Me.picFingerprint, "picFingerprint")
        Me.picFingerprint.BackColor = System.Drawing.Color.Transparent
        Me.picFingerprint.Name = "picFingerprint"
        Me.picFingerprint.TabStop = False
        '
        'btnFingerprint
        '
        Me.btnFingerprint.BackColor = System.Drawing.Color.White
        Me.Highlighter1.SetHighlightOnFocus(Me.btnFingerprint, CType(resources.GetObject("btnFingerprint.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.btnFingerprint, "btnFingerprint")
        Me.btnFingerprint.Name = "btnFingerprint"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnFingerprint, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnFingerprint.SuperTooltip"), resources.GetString("btnFingerprint.SuperTooltip1"), resources.GetString("btnFingerprint.SuperTooltip2"), CType(resources.GetObject("btnFingerprint.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnFingerprint.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnFingerprint.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnFingerprint.UseVisualStyleBackColor = False
        '
        'XSummary
        '
        resources.ApplyResources(Me.XSummary, "XSummary")
        Me.XSummary.BackColor = System.Drawing.Color.Transparent
        Me.XSummary.Controls.Add(Me.txtSummary)
        Me.XSummary.Name = "XSummary"
        Me.XSummary.Tag = 2
        '
        'txtSummary
        '
        resources.ApplyResources(Me.txtSummary, "txtSummary")
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.ReadOnly = True
        '
        'XBank
        '
        resources.ApplyResources(Me.XBank, "XBank")
        Me.XBank.BackColor = System.Drawing.Color.Transparent
        Me.XBank.Controls.Add(Me.chkIsTreasuryBank)
        Me.XBank.Controls.Add(Me.btnClearBank)
        Me.XBank.Controls.Add(Me.btnScanCheck)
        Me.XBank.Controls.Add(Me.txtBankMemo)
        Me.XBank.Controls.Add(Me.Label4)
        Me.XBank.Controls.Add(Me.btnFindBank)
        Me.XBank.Controls.Add(Me.Label20)
        Me.XBank.Controls.Add(Me.txtCompanyAccountNo)
        Me.XBank.Controls.Add(Me.txtBankNSFCharge)
        Me.XBank.Controls.Add(Me.Label21)
        Me.XBank.Controls.Add(Me.Label19)
        Me.XBank.Controls.Add(Me.txtBankRoutingNo)
        Me.XBank.Controls.Add(Me.Label13)
        Me.XBank.Controls.Add(Me.Label14)
        Me.XBank.Controls.Add(Me.Label16)
        Me.XBank.Controls.Add(Me.Label17)
        Me.XBank.Controls.Add(Me.Label18)
        Me.XBank.Controls.Add(Me.txtBankFax)
        Me.XBank.Controls.Add(Me.txtBankPhone)
        Me.XBank.Controls.Add(Me.txtBankZip)
        Me.XBank.Controls.Add(Me.txtBankST)
        Me.XBank.Controls.Add(Me.txtBankCity)
        Me.XBank.Controls.Add(Me.txtBankAdd1)
        Me.XBank.Controls.Add(Me.txtBankName)
        Me.XBank.Controls.Add(Me.Label15)
        Me.XBank.Controls.Add(Me.txtBankAdd2)
        Me.XBank.Name = "XBank"
        Me.XBank.Tag = 1
        '
        'chkIsTreasuryBank
        '
        resources.ApplyResources(Me.chkIsTreasuryBank, "chkIsTreasuryBank")
        Me.chkIsTreasuryBank.Name = "chkIsTreasuryBank"
        Me.chkIsTreasuryBank.UseVisualStyleBackColor = True
        '
        'btnClearBank
        '
        Me.btnClearBank.BackColor = System.Drawing.Color.White
        Me.Highlighter1.SetHighlightOnFocus(Me.btnClearBank, CType(resources.GetObject("btnClearBank.HighlightOnFocus"), Boolean))
        Me.btnClearBank.Image = My.Resources.Resources.x3d
        resources.ApplyResources(Me.btnClearBank, "btnClearBank")
        Me.btnClearBank.Name = "btnClearBank"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnClearBank, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClearBank.SuperTooltip"), resources.GetString("btnClearBank.SuperTooltip1"), resources.GetString("btnClearBank.SuperTooltip2"), CType(resources.GetObject("btnClearBank.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClearBank.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClearBank.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnClearBank.UseVisualStyleBackColor = False
        '
        'btnScanCheck
        '
        Me.btnScanCheck.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnScanCheck, "btnScanCheck")
        Me.Highlighter1.SetHighlightOnFocus(Me.btnScanCheck, CType(resources.GetObject("btnScanCheck.HighlightOnFocus"), Boolean))
        Me.btnScanCheck.Name = "btnScanCheck"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnScanCheck, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnScanCheck.SuperTooltip"), resources.GetString("btnScanCheck.SuperTooltip1"), resources.GetString("btnScanCheck.SuperTooltip2"), CType(resources.GetObject("btnScanCheck.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnScanCheck.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnScanCheck.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnScanCheck.UseVisualStyleBackColor = False
        '
        'txtBankMemo
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankMemo, CType(resources.GetObject("txtBankMemo.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankMemo, "txtBankMemo")
        Me.txtBankMemo.Name = "txtBankMemo"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        '
        'btnFindBank
        '
        Me.btnFindBank.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFindBank, "btnFindBank")
        Me.Highlighter1.SetHighlightOnFocus(Me.btnFindBank, CType(resources.GetObject("btnFindBank.HighlightOnFocus"), Boolean))
        Me.btnFindBank.Name = "btnFindBank"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnFindBank, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnFindBank.SuperTooltip"), resources.GetString("btnFindBank.SuperTooltip1"), resources.GetString("btnFindBank.SuperTooltip2"), CType(resources.GetObject("btnFindBank.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnFindBank.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnFindBank.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnFindBank.TabStop = False
        Me.btnFindBank.UseVisualStyleBackColor = False
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Name = "Label20"
        '
        'txtCompanyAccountNo
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtCompanyAccountNo, CType(resources.GetObject("txtCompanyAccountNo.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtCompanyAccountNo, "txtCompanyAccountNo")
        Me.txtCompanyAccountNo.Name = "txtCompanyAccountNo"
        Me.txtCompanyAccountNo.Tag = "Label20"
        '
        'txtBankNSFCharge
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankNSFCharge, CType(resources.GetObject("txtBankNSFCharge.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankNSFCharge, "txtBankNSFCharge")
        Me.txtBankNSFCharge.Name = "txtBankNSFCharge"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Name = "Label21"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Name = "Label19"
        '
        'txtBankRoutingNo
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankRoutingNo, CType(resources.GetObject("txtBankRoutingNo.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankRoutingNo, "txtBankRoutingNo")
        Me.txtBankRoutingNo.Name = "txtBankRoutingNo"
        Me.txtBankRoutingNo.Tag = "Label19"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Name = "Label14"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Name = "Label18"
        '
        'txtBankFax
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankFax, CType(resources.GetObject("txtBankFax.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankFax, "txtBankFax")
        Me.txtBankFax.Name = "txtBankFax"
        '
        'txtBankPhone
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankPhone, CType(resources.GetObject("txtBankPhone.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankPhone, "txtBankPhone")
        Me.txtBankPhone.Name = "txtBankPhone"
        '
        'txtBankZip
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankZip, CType(resources.GetObject("txtBankZip.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankZip, "txtBankZip")
        Me.txtBankZip.Name = "txtBankZip"
        '
        'txtBankST
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankST, CType(resources.GetObject("txtBankST.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankST, "txtBankST")
        Me.txtBankST.Name = "txtBankST"
        '
        'txtBankCity
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankCity, CType(resources.GetObject("txtBankCity.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankCity, "txtBankCity")
        Me.txtBankCity.Name = "txtBankCity"
        '
        'txtBankAdd1
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankAdd1, CType(resources.GetObject("txtBankAdd1.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankAdd1, "txtBankAdd1")
        Me.txtBankAdd1.Name = "txtBankAdd1"
        '
        'txtBankName
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankName, CType(resources.GetObject("txtBankName.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankName, "txtBankName")
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Tag = "Label18"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Name = "Label15"
        '
        'txtBankAdd2
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankAdd2, CType(resources.GetObject("txtBankAdd2.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtBankAdd2, "txtBankAdd2")
        Me.txtBankAdd2.Name = "txtBankAdd2"
        '
        'XPander1
        '
        resources.ApplyResources(Me.XPander1, "XPander1")
        Me.XPander1.BackColor = System.Drawing.Color.Transparent
        Me.XPander1.Controls.Add(Me.lblDirections)
        Me.XPander1.Name = "XPander1"
        Me.XPander1.Tag = "NC"
        '
        'lblDirections
        '
        Me.lblDirections.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblDirections, "lblDirections")
        Me.lblDirections.Name = "lblDirections"
        Me.lblDirections.ReadOnly = True
        '
        'XID
        '
        resources.ApplyResources(Me.XID, "XID")
        Me.XID.BackColor = System.Drawing.Color.Transparent
        Me.XID.Controls.Add(Me.btnScan)
        Me.XID.Controls.Add(Me.picExternal)
        Me.XID.Name = "XID"
        Me.XID.Tag = 2
        '
        'btnScan
        '
        Me.btnScan.BackColor = System.Drawing.Color.White
        Me.Highlighter1.SetHighlightOnFocus(Me.btnScan, CType(resources.GetObject("btnScan.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.btnScan, "btnScan")
        Me.btnScan.Name = "btnScan"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnScan, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnScan.SuperTooltip"), resources.GetString("btnScan.SuperTooltip1"), resources.GetString("btnScan.SuperTooltip2"), CType(resources.GetObject("btnScan.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnScan.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnScan.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnScan.UseVisualStyleBackColor = False
        '
        'picExternal
        '
        resources.ApplyResources(Me.picExternal, "picExternal")
        Me.picExternal.BackColor = System.Drawing.Color.Transparent
        Me.picExternal.Cursor = System.Windows.Forms.Cursors.Help
        Me.picExternal.Name = "picExternal"
        Me.picExternal.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Navy
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'btnFinish
        '
        Me.btnFinish.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnFinish, "btnFinish")
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.UseVisualStyleBackColor = False
        '
        'XMaker
        '
        resources.ApplyResources(Me.XMaker, "XMaker")
        Me.XMaker.BackColor = System.Drawing.Color.Transparent
        Me.XMaker.Controls.Add(Me.btnClearMaker)
        Me.XMaker.Controls.Add(Me.btnFindMaker)
        Me.XMaker.Controls.Add(Me.Label36)
        Me.XMaker.Controls.Add(Me.Label37)
        Me.XMaker.Controls.Add(Me.Label38)
        Me.XMaker.Controls.Add(Me.Label39)
        Me.XMaker.Controls.Add(Me.lblMakerName2)
        Me.XMaker.Controls.Add(Me.txtMakerFax)
        Me.XMaker.Controls.Add(Me.txtMakerPhone)
        Me.XMaker.Controls.Add(Me.txtMakerZip)
        Me.XMaker.Controls.Add(Me.txtMakerST)
        Me.XMaker.Controls.Add(Me.txtMakerCity)
        Me.XMaker.Controls.Add(Me.txtMakerAdd2)
        Me.XMaker.Controls.Add(Me.txtMakerAdd1)
        Me.XMaker.Controls.Add(Me.txtMakerName)
        Me.XMaker.Controls.Add(Me.Label41)
        Me.XMaker.Name = "XMaker"
        Me.XMaker.Tag = 2
        '
        'btnClearMaker
        '
        Me.btnClearMaker.BackColor = System.Drawing.Color.White
        Me.Highlighter1.SetHighlightOnFocus(Me.btnClearMaker, CType(resources.GetObject("btnClearMaker.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.btnClearMaker, "btnClearMaker")
        Me.btnClearMaker.Name = "btnClearMaker"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnClearMaker, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClearMaker.SuperTooltip"), resources.GetString("btnClearMaker.SuperTooltip1"), resources.GetString("btnClearMaker.SuperTooltip2"), CType(resources.GetObject("btnClearMaker.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClearMaker.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClearMaker.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnClearMaker.UseVisualStyleBackColor = False
        '
        'btnFindMaker
        '
        Me.btnFindMaker.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnFindMaker, "btnFindMaker")
        Me.Highlighter1.SetHighlightOnFocus(Me.btnFindMaker, CType(resources.GetObject("btnFindMaker.HighlightOnFocus"), Boolean))
        Me.btnFindMaker.Name = "btnFindMaker"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnFindMaker, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnFindMaker.SuperTooltip"), resources.GetString("btnFindMaker.SuperTooltip1"), resources.GetString("btnFindMaker.SuperTooltip2"), CType(resources.GetObject("btnFindMaker.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnFindMaker.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnFindMaker.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnFindMaker.TabStop = False
        Me.btnFindMaker.UseVisualStyleBackColor = False
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Name = "Label36"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Name = "Label37"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Name = "Label38"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Name = "Label39"
        '
        'lblMakerName2
        '
        resources.ApplyResources(Me.lblMakerName2, "lblMakerName2")
        Me.lblMakerName2.BackColor = System.Drawing.Color.Transparent
        Me.lblMakerName2.ForeColor = System.Drawing.Color.Red
        Me.lblMakerName2.Name = "lblMakerName2"
        '
        'txtMakerFax
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerFax, CType(resources.GetObject("txtMakerFax.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtMakerFax, "txtMakerFax")
        Me.txtMakerFax.Name = "txtMakerFax"
        '
        'txtMakerPhone
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerPhone, CType(resources.GetObject("txtMakerPhone.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtMakerPhone, "txtMakerPhone")
        Me.txtMakerPhone.Name = "txtMakerPhone"
        '
        'txtMakerZip
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerZip, CType(resources.GetObject("txtMakerZip.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtMakerZip, "txtMakerZip")
        Me.txtMakerZip.Name = "txtMakerZip"
        '
        'txtMakerST
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerST, CType(resources.GetObject("txtMakerST.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtMakerST, "txtMakerST")
        Me.txtMakerST.Name = "txtMakerST"
        '
        'txtMakerCity
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerCity, CType(resources.GetObject("txtMakerCity.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtMakerCity, "txtMakerCity")
        Me.txtMakerCity.Name = "txtMakerCity"
        '
        'txtMakerAdd2
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerAdd2, CType(resources.GetObject("txtMakerAdd2.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtMakerAdd2, "txtMakerAdd2")
        Me.txtMakerAdd2.Name = "txtMakerAdd2"
        '
        'txtMakerAdd1
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerAdd1, CType(resources.GetObject("txtMakerAdd1.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtMakerAdd1, "txtMakerAdd1")
        Me.txtMakerAdd1.Name = "txtMakerAdd1"
        '
        'txtMakerName
        '
        Me.Highlighter1.SetHighlightOnFocus(Me.txtMakerName, CType(resources.GetObject("txtMakerName.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtMakerName, "txtMakerName")
        Me.txtMakerName.Name = "txtMakerName"
        Me.txtMakerName.Tag = "Label7"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Name = "Label41"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Name = "Label7"
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'SuperValidator1
        '
        Me.SuperValidator1.ContainerControl = Me
        Me.SuperValidator1.ErrorProvider = Me.ErrorProvider1
        Me.SuperValidator1.Highlighter = Me.Highlighter1
        Me.SuperValidator1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        resources.ApplyResources(Me.ErrorProvider1, "ErrorProvider1")
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'frmCustomerWizard
        '
        Me.AcceptButton = Me.btnNext
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.XPander1)
        Me.Controls.Add(Me.XCustomer)
        Me.Controls.Add(Me.XSummary)
        Me.Controls.Add(Me.XFingerprint)
        Me.Controls.Add(Me.XCompany)
        Me.Controls.Add(Me.XPicture)
        Me.Controls.Add(Me.XID)
        Me.Controls.Add(Me.XMaker)
        Me.Controls.Add(Me.XBank)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCustomerWizard"
        Me.ShowInTaskbar = False
        Me.XCustomer.ResumeLayout(False)
        Me.XCustomer.PerformLayout()
        CType(Me.dtDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDLExpireDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XCompany.ResumeLayout(False)
        Me.XCompany.PerformLayout()
        CType(Me.dtOfficerDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOfficerDLExpireDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPicture.ResumeLayout(False)
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XFingerprint.ResumeLayout(False)
        CType(Me.picFingerprint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XSummary.ResumeLayout(False)
        Me.XSummary.PerformLayout()
        Me.XBank.ResumeLayout(False)
        Me.XBank.PerformLayout()
        Me.XPander1.ResumeLayout(False)
        Me.XPander1.PerformLayout()
        Me.XID.ResumeLayout(False)
        CType(Me.picExternal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XMaker.ResumeLayout(False)
        Me.XMaker.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
