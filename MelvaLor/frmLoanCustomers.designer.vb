Partial Class frmLoanCustomers
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanCustomers))
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.TextBoxX1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX56 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX57 = New DevComponents.DotNetBar.LabelX()
        Me.TextBoxX2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TextBoxX3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAddress = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCity = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colState = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPhone = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tbSearch = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.XPander2 = New XPanderControl.XPander()
        Me.LabelX83 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustLengthAtResidence = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lnkCancel = New System.Windows.Forms.LinkLabel()
        Me.btnClearCustomer = New System.Windows.Forms.Button()
        Me.btnScanMAG = New System.Windows.Forms.Button()
        Me.lnkVerifyCustomer = New System.Windows.Forms.LinkLabel()
        Me.lblSwipeCard = New System.Windows.Forms.Label()
        Me.txtCustEyes = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustHeightIN = New DevComponents.Editors.IntegerInput()
        Me.txtCustHeightFT = New DevComponents.Editors.IntegerInput()
        Me.txtCustRace = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX62 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustPaymentAmount = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.optCustRent = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optCustOwn = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustNotes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustSSN = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.Label5 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustEmail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label4 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustCell = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustDOB = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtCustIDExpirationDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnFindCustomer = New System.Windows.Forms.Button()
        Me.lblDLExpireDate = New DevComponents.DotNetBar.LabelX()
        Me.lblIssuedBy = New DevComponents.DotNetBar.LabelX()
        Me.txtCustIDIssuedBy = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtCustSex = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblSex = New DevComponents.DotNetBar.LabelX()
        Me.lblDOB = New DevComponents.DotNetBar.LabelX()
        Me.txtCustFirstName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustIDType = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblIDNo = New DevComponents.DotNetBar.LabelX()
        Me.lblSSN = New DevComponents.DotNetBar.LabelX()
        Me.txtCustIDNumber = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label28 = New DevComponents.DotNetBar.LabelX()
        Me.Label29 = New DevComponents.DotNetBar.LabelX()
        Me.Label31 = New DevComponents.DotNetBar.LabelX()
        Me.Label32 = New DevComponents.DotNetBar.LabelX()
        Me.Label33 = New DevComponents.DotNetBar.LabelX()
        Me.Label27 = New DevComponents.DotNetBar.LabelX()
        Me.Label6 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustWork = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustPhone = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustZipCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustState = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustCity = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustLastName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label30 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustMI = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tbCustomer = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel()
        Me.XPander9 = New XPanderControl.XPander()
        Me.btnClearReference = New System.Windows.Forms.Button()
        Me.txtRefRelationship = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cboMother = New DevComponents.Editors.ComboItem()
        Me.cboFather = New DevComponents.Editors.ComboItem()
        Me.cboSister = New DevComponents.Editors.ComboItem()
        Me.cboBrother = New DevComponents.Editors.ComboItem()
        Me.cboSon = New DevComponents.Editors.ComboItem()
        Me.cboDaughter = New DevComponents.Editors.ComboItem()
        Me.cboAunt = New DevComponents.Editors.ComboItem()
        Me.cboUncle = New DevComponents.Editors.ComboItem()
        Me.cboFriend = New DevComponents.Editors.ComboItem()
        Me.cboLandlord = New DevComponents.Editors.ComboItem()
        Me.cboSupervisor = New DevComponents.Editors.ComboItem()
        Me.cboHusband = New DevComponents.Editors.ComboItem()
        Me.cboWife = New DevComponents.Editors.ComboItem()
        Me.cboNeighbor = New DevComponents.Editors.ComboItem()
        Me.cboCoWorker = New DevComponents.Editors.ComboItem()
        Me.cboOther = New DevComponents.Editors.ComboItem()
        Me.cboUnknown = New DevComponents.Editors.ComboItem()
        Me.LabelX55 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX()
        Me.btnAddReference = New DevComponents.DotNetBar.ButtonX()
        Me.lvReferences = New System.Windows.Forms.ListView()
        Me.colReferenceName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colReferenceHome = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colReferenceWork = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colReferenceCell = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colRelationship = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX()
        Me.txtRefEmail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX()
        Me.txtRefCell = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnFindReference = New System.Windows.Forms.Button()
        Me.txtRefFirstName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX41 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX42 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX43 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX44 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX45 = New DevComponents.DotNetBar.LabelX()
        Me.txtRefWork = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRefHome = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRefZipCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRefState = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRefCity = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRefAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRefAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRefLastName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX46 = New DevComponents.DotNetBar.LabelX()
        Me.tbReferences = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel()
        Me.XPander19 = New XPanderControl.XPander()
        Me.lvDocuments = New System.Windows.Forms.ListView()
        Me.colDocumentName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDateAdded = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnScanDocument = New DevComponents.DotNetBar.ButtonX()
        Me.btnScanDocumentViaPictureCamera = New DevComponents.DotNetBar.ButtonItem()
        Me.btnScanDocumentViaCheckImageScanner = New DevComponents.DotNetBar.ButtonItem()
        Me.btnScanDocumentViaIDScanner = New DevComponents.DotNetBar.ButtonItem()
        Me.btnScanDocumentViaDocumentScanner = New DevComponents.DotNetBar.ButtonItem()
        Me.btnScanDocumentImportFile = New DevComponents.DotNetBar.ButtonItem()
        Me.tbDocuments = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.XPander15 = New XPanderControl.XPander()
        Me.btnClearCoApplicantEmployment = New System.Windows.Forms.Button()
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoEmpNotes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoEmpPayFrequency = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoEmpIncome = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoEmpSupervisor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoEmpEmail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoEmpExt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoEmpStartDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnFindCoEmployer = New System.Windows.Forms.Button()
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoEmpName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoEmpPosition = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoEmpWebsite = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX47 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX48 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX49 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX50 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX51 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX52 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX53 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoEmpFax = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoEmpPhone = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoEmpZipCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoEmpState = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoEmpCity = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoEmpAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoEmpAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX54 = New DevComponents.DotNetBar.LabelX()
        Me.tbCoApplicantEmployer = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.XPander3 = New XPanderControl.XPander()
        Me.LabelX84 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoLengthAtResidence = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnClearCoApplicant = New System.Windows.Forms.Button()
        Me.lnkVerifyCoApplicant = New System.Windows.Forms.LinkLabel()
        Me.LabelX69 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoPaymentAmount = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.optCoRent = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optCoOwn = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCoEyes = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoHeightIN = New DevComponents.Editors.IntegerInput()
        Me.txtCoHeightFT = New DevComponents.Editors.IntegerInput()
        Me.txtCoRace = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoNotes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoSSN = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoEmail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoCell = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoDOB = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtCoIDExpirationDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnFindCoApplicant = New System.Windows.Forms.Button()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoIDIssuedBy = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtCoSex = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoFirstName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoIDType = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoIDNumber = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.txtCoWork = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoPhone = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoZipCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoState = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoCity = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCoLastName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.tbCoApplicant = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.XPander7 = New XPanderControl.XPander()
        Me.btnClearCustomerEmployment = New System.Windows.Forms.Button()
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustEmpNotes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustEmpPayFrequency = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label44 = New DevComponents.DotNetBar.LabelX()
        Me.Label43 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustEmpIncome = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label42 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustEmpSupervisor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label40 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustEmpEmail = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label41 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustEmpExt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustEmpStartDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnFindCustEmployer = New System.Windows.Forms.Button()
        Me.Label45 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustEmpName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label46 = New DevComponents.DotNetBar.LabelX()
        Me.Label47 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustEmpPosition = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustEmpWebsite = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label48 = New DevComponents.DotNetBar.LabelX()
        Me.Label49 = New DevComponents.DotNetBar.LabelX()
        Me.Label50 = New DevComponents.DotNetBar.LabelX()
        Me.Label51 = New DevComponents.DotNetBar.LabelX()
        Me.Label52 = New DevComponents.DotNetBar.LabelX()
        Me.Label53 = New DevComponents.DotNetBar.LabelX()
        Me.Label54 = New DevComponents.DotNetBar.LabelX()
        Me.txtCustEmpFax = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustEmpPhone = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustEmpZipCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustEmpState = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustEmpCity = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustEmpAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCustEmpAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label55 = New DevComponents.DotNetBar.LabelX()
        Me.tbCustomerEmployer = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowPicture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowExternalImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowFingerprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWizardMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuViewHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewCustomerNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTasks = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScanMAG = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScanID = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScanFingerprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTakePhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveIDCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveFingerprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveCustomerPhoto = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveRFIDCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddNote = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.btnOK = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnApply = New DevComponents.DotNetBar.ButtonX()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel7.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.XPander2.SuspendLayout()
        CType(Me.txtCustHeightIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustHeightFT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustIDExpirationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel5.SuspendLayout()
        Me.XPander9.SuspendLayout()
        Me.TabControlPanel6.SuspendLayout()
        Me.XPander19.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.XPander15.SuspendLayout()
        CType(Me.txtCoEmpStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        Me.XPander3.SuspendLayout()
        CType(Me.txtCoHeightIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCoHeightFT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCoDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCoIDExpirationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel2.SuspendLayout()
        Me.XPander7.SuspendLayout()
        CType(Me.txtCustEmpStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel7)
        Me.TabControl1.Controls.Add(Me.TabControlPanel6)
        Me.TabControl1.Controls.Add(Me.TabControlPanel5)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Location = New System.Drawing.Point(1, 31)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(689, 600)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.tbSearch)
        Me.TabControl1.Tabs.Add(Me.tbCustomer)
        Me.TabControl1.Tabs.Add(Me.tbCustomerEmployer)
        Me.TabControl1.Tabs.Add(Me.tbCoApplicant)
        Me.TabControl1.Tabs.Add(Me.tbCoApplicantEmployer)
        Me.TabControl1.Tabs.Add(Me.tbReferences)
        Me.TabControl1.Tabs.Add(Me.tbDocuments)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel7
        '
        Me.TabControlPanel7.Controls.Add(Me.btnSearch)
        Me.TabControlPanel7.Controls.Add(Me.TextBoxX1)
        Me.TabControlPanel7.Controls.Add(Me.LabelX26)
        Me.TabControlPanel7.Controls.Add(Me.LabelX56)
        Me.TabControlPanel7.Controls.Add(Me.LabelX57)
        Me.TabControlPanel7.Controls.Add(Me.TextBoxX2)
        Me.TabControlPanel7.Controls.Add(Me.TextBoxX3)
        Me.TabControlPanel7.Controls.Add(Me.ListView1)
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel7.Size = New System.Drawing.Size(689, 574)
        Me.TabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel7.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel7.Style.GradientAngle = 90
        Me.TabControlPanel7.TabIndex = 7
        Me.TabControlPanel7.TabItem = Me.tbSearch
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSearch.Location = New System.Drawing.Point(581, 109)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(104, 36)
        Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSearch.TabIndex = 214
        Me.btnSearch.Text = "Search"
        '
        'TextBoxX1
        '
        Me.TextBoxX1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX1.Border.Class = "TextBoxBorder"
        Me.TextBoxX1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX1.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX1.Location = New System.Drawing.Point(129, 17)
        Me.TextBoxX1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX1.MaxLength = 50
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.Size = New System.Drawing.Size(313, 22)
        Me.TextBoxX1.TabIndex = 208
        Me.TextBoxX1.Tag = "Label33"
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX26.Location = New System.Drawing.Point(12, 79)
        Me.LabelX26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(25, 17)
        Me.LabelX26.TabIndex = 213
        Me.LabelX26.Text = "City"
        '
        'LabelX56
        '
        Me.LabelX56.AutoSize = True
        Me.LabelX56.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX56.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX56.Location = New System.Drawing.Point(12, 48)
        Me.LabelX56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX56.Name = "LabelX56"
        Me.LabelX56.Size = New System.Drawing.Size(90, 17)
        Me.LabelX56.TabIndex = 212
        Me.LabelX56.Text = "Phone Number"
        '
        'LabelX57
        '
        Me.LabelX57.AutoSize = True
        Me.LabelX57.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX57.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelX57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX57.Location = New System.Drawing.Point(12, 17)
        Me.LabelX57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX57.Name = "LabelX57"
        Me.LabelX57.Size = New System.Drawing.Size(97, 17)
        Me.LabelX57.TabIndex = 211
        Me.LabelX57.Text = "Customer Name"
        '
        'TextBoxX2
        '
        Me.TextBoxX2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX2.Border.Class = "TextBoxBorder"
        Me.TextBoxX2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX2.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX2.Location = New System.Drawing.Point(129, 79)
        Me.TextBoxX2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX2.MaxLength = 50
        Me.TextBoxX2.Name = "TextBoxX2"
        Me.TextBoxX2.Size = New System.Drawing.Size(196, 22)
        Me.TextBoxX2.TabIndex = 210
        '
        'TextBoxX3
        '
        Me.TextBoxX3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TextBoxX3.Border.Class = "TextBoxBorder"
        Me.TextBoxX3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX3.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX3.Location = New System.Drawing.Point(129, 48)
        Me.TextBoxX3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX3.MaxLength = 50
        Me.TextBoxX3.Name = "TextBoxX3"
        Me.TextBoxX3.Size = New System.Drawing.Size(123, 22)
        Me.TextBoxX3.TabIndex = 209
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colAddress, Me.colCity, Me.colState, Me.colPhone})
        Me.ListView1.Location = New System.Drawing.Point(4, 151)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(681, 412)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        '
        'colAddress
        '
        Me.colAddress.Text = "Address"
        '
        'colCity
        '
        Me.colCity.Text = "City"
        '
        'colState
        '
        Me.colState.Text = "State"
        '
        'colPhone
        '
        Me.colPhone.Text = "Phone"
        Me.colPhone.Width = 117
        '
        'tbSearch
        '
        Me.tbSearch.AttachedControl = Me.TabControlPanel7
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Text = "Search"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.XPander2)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(689, 574)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.tbCustomer
        '
        'XPander2
        '
        Me.XPander2.Animated = False
        Me.XPander2.AnimationTime = 100
        Me.XPander2.BackColor = System.Drawing.Color.Transparent
        Me.XPander2.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander2.CanToggle = False
        Me.XPander2.CaptionCurveRadius = 7
        Me.XPander2.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander2.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.GradientImageAndText
        Me.XPander2.CaptionHeight = 25
        Me.XPander2.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander2.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander2.CaptionText = "Customer Information"
        Me.XPander2.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander2.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander2.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander2.CollapsedHighlightImage = CType(resources.GetObject("XPander2.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander2.CollapsedImage = CType(resources.GetObject("XPander2.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander2.Controls.Add(Me.LabelX83)
        Me.XPander2.Controls.Add(Me.txtCustLengthAtResidence)
        Me.XPander2.Controls.Add(Me.lnkCancel)
        Me.XPander2.Controls.Add(Me.btnClearCustomer)
        Me.XPander2.Controls.Add(Me.btnScanMAG)
        Me.XPander2.Controls.Add(Me.lnkVerifyCustomer)
        Me.XPander2.Controls.Add(Me.lblSwipeCard)
        Me.XPander2.Controls.Add(Me.txtCustEyes)
        Me.XPander2.Controls.Add(Me.LabelX3)
        Me.XPander2.Controls.Add(Me.txtCustHeightIN)
        Me.XPander2.Controls.Add(Me.txtCustHeightFT)
        Me.XPander2.Controls.Add(Me.txtCustRace)
        Me.XPander2.Controls.Add(Me.LabelX2)
        Me.XPander2.Controls.Add(Me.LabelX1)
        Me.XPander2.Controls.Add(Me.LabelX62)
        Me.XPander2.Controls.Add(Me.txtCustPaymentAmount)
        Me.XPander2.Controls.Add(Me.optCustRent)
        Me.XPander2.Controls.Add(Me.optCustOwn)
        Me.XPander2.Controls.Add(Me.LabelX4)
        Me.XPander2.Controls.Add(Me.txtCustNotes)
        Me.XPander2.Controls.Add(Me.txtCustSSN)
        Me.XPander2.Controls.Add(Me.Label5)
        Me.XPander2.Controls.Add(Me.txtCustEmail)
        Me.XPander2.Controls.Add(Me.Label4)
        Me.XPander2.Controls.Add(Me.txtCustCell)
        Me.XPander2.Controls.Add(Me.txtCustDOB)
        Me.XPander2.Controls.Add(Me.txtCustIDExpirationDate)
        Me.XPander2.Controls.Add(Me.btnFindCustomer)
        Me.XPander2.Controls.Add(Me.lblDLExpireDate)
        Me.XPander2.Controls.Add(Me.lblIssuedBy)
        Me.XPander2.Controls.Add(Me.txtCustIDIssuedBy)
        Me.XPander2.Controls.Add(Me.txtCustSex)
        Me.XPander2.Controls.Add(Me.lblSex)
        Me.XPander2.Controls.Add(Me.lblDOB)
        Me.XPander2.Controls.Add(Me.txtCustFirstName)
        Me.XPander2.Controls.Add(Me.txtCustIDType)
        Me.XPander2.Controls.Add(Me.lblIDNo)
        Me.XPander2.Controls.Add(Me.lblSSN)
        Me.XPander2.Controls.Add(Me.txtCustIDNumber)
        Me.XPander2.Controls.Add(Me.Label28)
        Me.XPander2.Controls.Add(Me.Label29)
        Me.XPander2.Controls.Add(Me.Label31)
        Me.XPander2.Controls.Add(Me.Label32)
        Me.XPander2.Controls.Add(Me.Label33)
        Me.XPander2.Controls.Add(Me.Label27)
        Me.XPander2.Controls.Add(Me.Label6)
        Me.XPander2.Controls.Add(Me.txtCustWork)
        Me.XPander2.Controls.Add(Me.txtCustPhone)
        Me.XPander2.Controls.Add(Me.txtCustZipCode)
        Me.XPander2.Controls.Add(Me.txtCustState)
        Me.XPander2.Controls.Add(Me.txtCustCity)
        Me.XPander2.Controls.Add(Me.txtCustAddress2)
        Me.XPander2.Controls.Add(Me.txtCustAddress1)
        Me.XPander2.Controls.Add(Me.txtCustLastName)
        Me.XPander2.Controls.Add(Me.Label30)
        Me.XPander2.Controls.Add(Me.txtCustMI)
        Me.XPander2.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander2.DrawBorder = False
        Me.XPander2.ExpandedHeight = 571
        Me.XPander2.ExpandedHighlightImage = CType(resources.GetObject("XPander2.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander2.ExpandedImage = CType(resources.GetObject("XPander2.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander2.Image = Nothing
        Me.XPander2.ImageOffset = 10
        Me.XPander2.Location = New System.Drawing.Point(1, 1)
        Me.XPander2.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander2.Name = "XPander2"
        Me.XPander2.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander2.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander2.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander2.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander2.ShowTooltips = True
        Me.XPander2.Size = New System.Drawing.Size(687, 571)
        Me.XPander2.TabIndex = 189
        Me.XPander2.Tag = "NC"
        Me.XPander2.TooltipText = Nothing
        '
        'LabelX83
        '
        Me.LabelX83.AutoSize = True
        Me.LabelX83.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX83.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX83.Location = New System.Drawing.Point(521, 170)
        Me.LabelX83.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX83.Name = "LabelX83"
        Me.LabelX83.Size = New System.Drawing.Size(42, 17)
        Me.LabelX83.TabIndex = 250
        Me.LabelX83.Text = "Length"
        '
        'txtCustLengthAtResidence
        '
        Me.txtCustLengthAtResidence.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustLengthAtResidence.Border.Class = "TextBoxBorder"
        Me.txtCustLengthAtResidence.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustLengthAtResidence.ForeColor = System.Drawing.Color.Black
        Me.txtCustLengthAtResidence.Location = New System.Drawing.Point(573, 170)
        Me.txtCustLengthAtResidence.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustLengthAtResidence.MaxLength = 50
        Me.txtCustLengthAtResidence.Name = "txtCustLengthAtResidence"
        Me.txtCustLengthAtResidence.Size = New System.Drawing.Size(86, 22)
        Me.txtCustLengthAtResidence.TabIndex = 12
        '
        'lnkCancel
        '
        Me.lnkCancel.AutoSize = True
        Me.lnkCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnkCancel.Location = New System.Drawing.Point(504, 4)
        Me.lnkCancel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkCancel.Name = "lnkCancel"
        Me.lnkCancel.Size = New System.Drawing.Size(51, 17)
        Me.lnkCancel.TabIndex = 245
        Me.lnkCancel.TabStop = True
        Me.lnkCancel.Text = "Cancel"
        Me.lnkCancel.Visible = False
        '
        'btnClearCustomer
        '
        Me.btnClearCustomer.BackColor = System.Drawing.Color.White
        Me.btnClearCustomer.Image = My.Resources.Resources.x3d
        Me.btnClearCustomer.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearCustomer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearCustomer.Location = New System.Drawing.Point(578, 1)
        Me.btnClearCustomer.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearCustomer.Name = "btnClearCustomer"
        Me.btnClearCustomer.Size = New System.Drawing.Size(53, 25)
        Me.btnClearCustomer.TabIndex = 246
        Me.btnClearCustomer.UseVisualStyleBackColor = False
        '
        'btnScanMAG
        '
        Me.btnScanMAG.BackColor = System.Drawing.Color.White
        Me.btnScanMAG.Image = CType(resources.GetObject("btnScanMAG.Image"), System.Drawing.Image)
        Me.btnScanMAG.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnScanMAG.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnScanMAG.Location = New System.Drawing.Point(624, 1)
        Me.btnScanMAG.Margin = New System.Windows.Forms.Padding(4)
        Me.btnScanMAG.Name = "btnScanMAG"
        Me.btnScanMAG.Size = New System.Drawing.Size(53, 26)
        Me.btnScanMAG.TabIndex = 243
        Me.btnScanMAG.UseVisualStyleBackColor = False
        '
        'lnkVerifyCustomer
        '
        Me.lnkVerifyCustomer.AutoSize = True
        Me.lnkVerifyCustomer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnkVerifyCustomer.Location = New System.Drawing.Point(215, 4)
        Me.lnkVerifyCustomer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkVerifyCustomer.Name = "lnkVerifyCustomer"
        Me.lnkVerifyCustomer.Size = New System.Drawing.Size(108, 17)
        Me.lnkVerifyCustomer.TabIndex = 247
        Me.lnkVerifyCustomer.TabStop = True
        Me.lnkVerifyCustomer.Text = "Verify Customer"
        '
        'lblSwipeCard
        '
        Me.lblSwipeCard.AutoSize = True
        Me.lblSwipeCard.BackColor = System.Drawing.Color.Transparent
        Me.lblSwipeCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblSwipeCard.ForeColor = System.Drawing.Color.Red
        Me.lblSwipeCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSwipeCard.Location = New System.Drawing.Point(333, 4)
        Me.lblSwipeCard.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSwipeCard.Name = "lblSwipeCard"
        Me.lblSwipeCard.Size = New System.Drawing.Size(172, 17)
        Me.lblSwipeCard.TabIndex = 244
        Me.lblSwipeCard.Text = "Swipe your card now..."
        Me.lblSwipeCard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSwipeCard.Visible = False
        '
        'txtCustEyes
        '
        Me.txtCustEyes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCustEyes.ItemHeight = 20
        Me.txtCustEyes.Location = New System.Drawing.Point(522, 531)
        Me.txtCustEyes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEyes.MaxLength = 50
        Me.txtCustEyes.Name = "txtCustEyes"
        Me.txtCustEyes.Size = New System.Drawing.Size(137, 26)
        Me.txtCustEyes.TabIndex = 19
        Me.txtCustEyes.Visible = False
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX3.Location = New System.Drawing.Point(489, 531)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(31, 17)
        Me.LabelX3.TabIndex = 232
        Me.LabelX3.Text = "Eyes"
        Me.LabelX3.Visible = False
        '
        'txtCustHeightIN
        '
        '
        '
        '
        Me.txtCustHeightIN.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCustHeightIN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustHeightIN.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtCustHeightIN.Location = New System.Drawing.Point(387, 531)
        Me.txtCustHeightIN.Name = "txtCustHeightIN"
        Me.txtCustHeightIN.ShowUpDown = True
        Me.txtCustHeightIN.Size = New System.Drawing.Size(60, 22)
        Me.txtCustHeightIN.TabIndex = 18
        Me.txtCustHeightIN.Visible = False
        '
        'txtCustHeightFT
        '
        '
        '
        '
        Me.txtCustHeightFT.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCustHeightFT.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustHeightFT.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtCustHeightFT.Location = New System.Drawing.Point(344, 531)
        Me.txtCustHeightFT.Name = "txtCustHeightFT"
        Me.txtCustHeightFT.ShowUpDown = True
        Me.txtCustHeightFT.Size = New System.Drawing.Size(37, 22)
        Me.txtCustHeightFT.TabIndex = 17
        Me.txtCustHeightFT.Visible = False
        '
        'txtCustRace
        '
        Me.txtCustRace.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCustRace.ItemHeight = 20
        Me.txtCustRace.Location = New System.Drawing.Point(130, 531)
        Me.txtCustRace.Margin = New System.Windows.Forms.Padding(4)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
