Partial Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanWizard))
        Me.Wizard1 = New DevComponents.DotNetBar.Wizard
        Me.wpHome = New DevComponents.DotNetBar.WizardPage
        Me.CheckBoxX1 = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.Label1 = New DevComponents.DotNetBar.LabelX
        Me.Label2 = New DevComponents.DotNetBar.LabelX
        Me.Label3 = New DevComponents.DotNetBar.LabelX
        Me.wpCustomer = New DevComponents.DotNetBar.WizardPage
        Me.XPander2 = New XPanderControl.XPander
        Me.LabelX83 = New DevComponents.DotNetBar.LabelX
        Me.txtCustLengthAtResidence = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.lnkCancel = New System.Windows.Forms.LinkLabel
        Me.btnClearCustomer = New System.Windows.Forms.Button
        Me.btnScanMAG = New System.Windows.Forms.Button
        Me.lnkVerifyCustomer = New System.Windows.Forms.LinkLabel
        Me.lblSwipeCard = New System.Windows.Forms.Label
        Me.txtCustEyes = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.txtCustHeightIN = New DevComponents.Editors.IntegerInput
        Me.txtCustHeightFT = New DevComponents.Editors.IntegerInput
        Me.txtCustRace = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.LabelX62 = New DevComponents.DotNetBar.LabelX
        Me.txtCustPaymentAmount = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.optCustRent = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.optCustOwn = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.txtCustNotes = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustSSN = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv
        Me.Label5 = New DevComponents.DotNetBar.LabelX
        Me.txtCustEmail = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label4 = New DevComponents.DotNetBar.LabelX
        Me.txtCustCell = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustDOB = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.txtCustIDExpirationDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.btnFindCustomer = New System.Windows.Forms.Button
        Me.lblDLExpireDate = New DevComponents.DotNetBar.LabelX
        Me.lblIssuedBy = New DevComponents.DotNetBar.LabelX
        Me.txtCustIDIssuedBy = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.txtCustSex = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.lblSex = New DevComponents.DotNetBar.LabelX
        Me.lblDOB = New DevComponents.DotNetBar.LabelX
        Me.txtCustFirstName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustIDType = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.lblIDNo = New DevComponents.DotNetBar.LabelX
        Me.lblSSN = New DevComponents.DotNetBar.LabelX
        Me.txtCustIDNumber = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label28 = New DevComponents.DotNetBar.LabelX
        Me.Label29 = New DevComponents.DotNetBar.LabelX
        Me.Label31 = New DevComponents.DotNetBar.LabelX
        Me.Label32 = New DevComponents.DotNetBar.LabelX
        Me.Label33 = New DevComponents.DotNetBar.LabelX
        Me.Label27 = New DevComponents.DotNetBar.LabelX
        Me.Label6 = New DevComponents.DotNetBar.LabelX
        Me.txtCustWork = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustPhone = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustZipCode = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustState = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustCity = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustLastName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label30 = New DevComponents.DotNetBar.LabelX
        Me.txtCustMI = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.XPander1 = New XPanderControl.XPander
        Me.lblDirections = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpCustomerEmployer = New DevComponents.DotNetBar.WizardPage
        Me.XPander7 = New XPanderControl.XPander
        Me.btnClearCustomerEmployment = New System.Windows.Forms.Button
        Me.LabelX25 = New DevComponents.DotNetBar.LabelX
        Me.txtCustEmpNotes = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustEmpPayFrequency = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.Label44 = New DevComponents.DotNetBar.LabelX
        Me.Label43 = New DevComponents.DotNetBar.LabelX
        Me.txtCustEmpIncome = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label42 = New DevComponents.DotNetBar.LabelX
        Me.txtCustEmpSupervisor = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label40 = New DevComponents.DotNetBar.LabelX
        Me.txtCustEmpEmail = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label41 = New DevComponents.DotNetBar.LabelX
        Me.txtCustEmpExt = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustEmpStartDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.btnFindCustEmployer = New System.Windows.Forms.Button
        Me.Label45 = New DevComponents.DotNetBar.LabelX
        Me.txtCustEmpName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label46 = New DevComponents.DotNetBar.LabelX
        Me.Label47 = New DevComponents.DotNetBar.LabelX
        Me.txtCustEmpPosition = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustEmpWebsite = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label48 = New DevComponents.DotNetBar.LabelX
        Me.Label49 = New DevComponents.DotNetBar.LabelX
        Me.Label50 = New DevComponents.DotNetBar.LabelX
        Me.Label51 = New DevComponents.DotNetBar.LabelX
        Me.Label52 = New DevComponents.DotNetBar.LabelX
        Me.Label53 = New DevComponents.DotNetBar.LabelX
        Me.Label54 = New DevComponents.DotNetBar.LabelX
        Me.txtCustEmpFax = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustEmpPhone = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustEmpZipCode = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustEmpState = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustEmpCity = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustEmpAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCustEmpAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label55 = New DevComponents.DotNetBar.LabelX
        Me.XPander8 = New XPanderControl.XPander
        Me.TextBox31 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpCoBuyer = New DevComponents.DotNetBar.WizardPage
        Me.XPander3 = New XPanderControl.XPander
        Me.LabelX84 = New DevComponents.DotNetBar.LabelX
        Me.txtCoLengthAtResidence = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.btnClearCoApplicant = New System.Windows.Forms.Button
        Me.lnkVerifyCoApplicant = New System.Windows.Forms.LinkLabel
        Me.LabelX69 = New DevComponents.DotNetBar.LabelX
        Me.txtCoPaymentAmount = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.optCoRent = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.optCoOwn = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.txtCoEyes = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.txtCoHeightIN = New DevComponents.Editors.IntegerInput
        Me.txtCoHeightFT = New DevComponents.Editors.IntegerInput
        Me.txtCoRace = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.txtCoNotes = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoSSN = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.txtCoEmail = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.txtCoCell = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoDOB = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.txtCoIDExpirationDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.btnFindCoApplicant = New System.Windows.Forms.Button
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.txtCoIDIssuedBy = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.txtCoSex = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX
        Me.txtCoFirstName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoIDType = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX
        Me.txtCoIDNumber = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX
        Me.txtCoWork = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoPhone = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoZipCode = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoState = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoCity = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoLastName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX
        Me.XPander4 = New XPanderControl.XPander
        Me.TextBox16 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpCoBuyerEmployment = New DevComponents.DotNetBar.WizardPage
        Me.XPander15 = New XPanderControl.XPander
        Me.btnClearCoApplicantEmployment = New System.Windows.Forms.Button
        Me.LabelX28 = New DevComponents.DotNetBar.LabelX
        Me.txtCoEmpNotes = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoEmpPayFrequency = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX29 = New DevComponents.DotNetBar.LabelX
        Me.LabelX30 = New DevComponents.DotNetBar.LabelX
        Me.txtCoEmpIncome = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX33 = New DevComponents.DotNetBar.LabelX
        Me.txtCoEmpSupervisor = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX34 = New DevComponents.DotNetBar.LabelX
        Me.txtCoEmpEmail = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX35 = New DevComponents.DotNetBar.LabelX
        Me.txtCoEmpExt = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoEmpStartDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.btnFindCoEmployer = New System.Windows.Forms.Button
        Me.LabelX36 = New DevComponents.DotNetBar.LabelX
        Me.txtCoEmpName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX37 = New DevComponents.DotNetBar.LabelX
        Me.LabelX38 = New DevComponents.DotNetBar.LabelX
        Me.txtCoEmpPosition = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoEmpWebsite = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX47 = New DevComponents.DotNetBar.LabelX
        Me.LabelX48 = New DevComponents.DotNetBar.LabelX
        Me.LabelX49 = New DevComponents.DotNetBar.LabelX
        Me.LabelX50 = New DevComponents.DotNetBar.LabelX
        Me.LabelX51 = New DevComponents.DotNetBar.LabelX
        Me.LabelX52 = New DevComponents.DotNetBar.LabelX
        Me.LabelX53 = New DevComponents.DotNetBar.LabelX
        Me.txtCoEmpFax = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoEmpPhone = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoEmpZipCode = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoEmpState = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoEmpCity = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoEmpAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtCoEmpAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX54 = New DevComponents.DotNetBar.LabelX
        Me.XPander16 = New XPanderControl.XPander
        Me.TextBoxX46 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpReferences = New DevComponents.DotNetBar.WizardPage
        Me.XPander9 = New XPanderControl.XPander
        Me.btnClearReference = New System.Windows.Forms.Button
        Me.txtRefRelationship = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.cboMother = New DevComponents.Editors.ComboItem
        Me.cboFather = New DevComponents.Editors.ComboItem
        Me.cboSister = New DevComponents.Editors.ComboItem
        Me.cboBrother = New DevComponents.Editors.ComboItem
        Me.cboSon = New DevComponents.Editors.ComboItem
        Me.cboDaughter = New DevComponents.Editors.ComboItem
        Me.cboAunt = New DevComponents.Editors.ComboItem
        Me.cboUncle = New DevComponents.Editors.ComboItem
        Me.cboFriend = New DevComponents.Editors.ComboItem
        Me.cboLandlord = New DevComponents.Editors.ComboItem
        Me.cboSupervisor = New DevComponents.Editors.ComboItem
        Me.cboHusband = New DevComponents.Editors.ComboItem
        Me.cboWife = New DevComponents.Editors.ComboItem
        Me.cboNeighbor = New DevComponents.Editors.ComboItem
        Me.cboCoWorker = New DevComponents.Editors.ComboItem
        Me.cboOther = New DevComponents.Editors.ComboItem
        Me.cboUnknown = New DevComponents.Editors.ComboItem
        Me.LabelX55 = New DevComponents.DotNetBar.LabelX
        Me.LabelX27 = New DevComponents.DotNetBar.LabelX
        Me.btnAddReference = New DevComponents.DotNetBar.ButtonX
        Me.lvReferences = New System.Windows.Forms.ListView
        Me.colReferenceName = New System.Windows.Forms.ColumnHeader
        Me.colReferenceHome = New System.Windows.Forms.ColumnHeader
        Me.colReferenceWork = New System.Windows.Forms.ColumnHeader
        Me.colReferenceCell = New System.Windows.Forms.ColumnHeader
        Me.colRelationship = New System.Windows.Forms.ColumnHeader
        Me.LabelX31 = New DevComponents.DotNetBar.LabelX
        Me.txtRefEmail = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX32 = New DevComponents.DotNetBar.LabelX
        Me.txtRefCell = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.btnFindReference = New System.Windows.Forms.Button
        Me.txtRefFirstName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX39 = New DevComponents.DotNetBar.LabelX
        Me.LabelX40 = New DevComponents.DotNetBar.LabelX
        Me.LabelX41 = New DevComponents.DotNetBar.LabelX
        Me.LabelX42 = New DevComponents.DotNetBar.LabelX
        Me.LabelX43 = New DevComponents.DotNetBar.LabelX
        Me.LabelX44 = New DevComponents.DotNetBar.LabelX
        Me.LabelX45 = New DevComponents.DotNetBar.LabelX
        Me.txtRefWork = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtRefHome = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtRefZipCode = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtRefState = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtRefCity = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtRefAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtRefAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtRefLastName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX46 = New DevComponents.DotNetBar.LabelX
        Me.XPander10 = New XPanderControl.XPander
        Me.TextBoxX30 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpCustomerPicture = New DevComponents.DotNetBar.WizardPage
        Me.XPander11 = New XPanderControl.XPander
        Me.btnClearCustomerPicture = New System.Windows.Forms.Button
        Me.btnTakeCustomerPicture = New DevComponents.DotNetBar.ButtonX
        Me.picCustomerPicture = New System.Windows.Forms.PictureBox
        Me.XPander12 = New XPanderControl.XPander
        Me.TextBoxX40 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpCustomerID = New DevComponents.DotNetBar.WizardPage
        Me.XPicture = New XPanderControl.XPander
        Me.btnClearCustomerID = New System.Windows.Forms.Button
        Me.btnScanCustomerID = New DevComponents.DotNetBar.ButtonX
        Me.picCustomerID = New System.Windows.Forms.PictureBox
        Me.XPander14 = New XPanderControl.XPander
        Me.TextBoxX17 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpFingerprint = New DevComponents.DotNetBar.WizardPage
        Me.XPander21 = New XPanderControl.XPander
        Me.btnClearFingerprint = New System.Windows.Forms.Button
        Me.btnCaptureFingerprint = New DevComponents.DotNetBar.ButtonX
        Me.picFingerprint = New System.Windows.Forms.PictureBox
        Me.XPander22 = New XPanderControl.XPander
        Me.TextBoxX1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpDocuments = New DevComponents.DotNetBar.WizardPage
        Me.XPander19 = New XPanderControl.XPander
        Me.lvDocuments = New System.Windows.Forms.ListView
        Me.colDocumentName = New System.Windows.Forms.ColumnHeader
        Me.colDateAdded = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.btnScanDocument = New DevComponents.DotNetBar.ButtonX
        Me.btnScanDocumentViaPictureCamera = New DevComponents.DotNetBar.ButtonItem
        Me.btnScanDocumentViaCheckImageScanner = New DevComponents.DotNetBar.ButtonItem
        Me.btnScanDocumentViaIDScanner = New DevComponents.DotNetBar.ButtonItem
        Me.btnScanDocumentViaDocumentScanner = New DevComponents.DotNetBar.ButtonItem
        Me.btnScanDocumentImportFile = New DevComponents.DotNetBar.ButtonItem
        Me.XPander20 = New XPanderControl.XPander
        Me.TextBoxX49 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpLoanDetails = New DevComponents.DotNetBar.WizardPage
        Me.XPander23 = New XPanderControl.XPander
        Me.lblDPR = New DevComponents.DotNetBar.LabelX
        Me.LabelX89 = New DevComponents.DotNetBar.LabelX
        Me.lblAPR = New DevComponents.DotNetBar.LabelX
        Me.LabelX82 = New DevComponents.DotNetBar.LabelX
        Me.LabelX81 = New DevComponents.DotNetBar.LabelX
        Me.txtLoanNotes = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.btnClearLoan = New System.Windows.Forms.Button
        Me.txtLoanType = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.colPaydayLoan = New DevComponents.Editors.ComboItem
        Me.cboTitleLoan = New DevComponents.Editors.ComboItem
        Me.LabelX80 = New DevComponents.DotNetBar.LabelX
        Me.LabelX61 = New DevComponents.DotNetBar.LabelX
        Me.txtLoanRateTable = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.ComboItem1 = New DevComponents.Editors.ComboItem
        Me.ComboItem2 = New DevComponents.Editors.ComboItem
        Me.ComboItem3 = New DevComponents.Editors.ComboItem
        Me.ComboItem4 = New DevComponents.Editors.ComboItem
        Me.txtLoanRate = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX60 = New DevComponents.DotNetBar.LabelX
        Me.txtLoanFee = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX59 = New DevComponents.DotNetBar.LabelX
        Me.txtLoanFrequency = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.cboDays = New DevComponents.Editors.ComboItem
        Me.cboWeeks = New DevComponents.Editors.ComboItem
        Me.cboMonths = New DevComponents.Editors.ComboItem
        Me.cboYears = New DevComponents.Editors.ComboItem
        Me.txtLoanTerm = New DevComponents.Editors.IntegerInput
        Me.LabelX57 = New DevComponents.DotNetBar.LabelX
        Me.txtLoanEndDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.txtLoanStartDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.LabelX58 = New DevComponents.DotNetBar.LabelX
        Me.lvLoanHistory = New System.Windows.Forms.ListView
        Me.colLoanNumber = New System.Windows.Forms.ColumnHeader
        Me.colLoanDate = New System.Windows.Forms.ColumnHeader
        Me.colLoanAmount = New System.Windows.Forms.ColumnHeader
        Me.colLoadRemaining = New System.Windows.Forms.ColumnHeader
        Me.colStatus = New System.Windows.Forms.ColumnHeader
        Me.txtLoanNumber = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX63 = New DevComponents.DotNetBar.LabelX
        Me.LabelX64 = New DevComponents.DotNetBar.LabelX
        Me.LabelX65 = New DevComponents.DotNetBar.LabelX
        Me.LabelX66 = New DevComponents.DotNetBar.LabelX
        Me.LabelX67 = New DevComponents.DotNetBar.LabelX
        Me.txtLoanAmount = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX68 = New DevComponents.DotNetBar.LabelX
        Me.XPander24 = New XPanderControl.XPander
        Me.TextBoxX13 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpBank = New DevComponents.DotNetBar.WizardPage
        Me.XPander5 = New XPanderControl.XPander
        Me.btnScanPaystub = New DevComponents.DotNetBar.ButtonX
        Me.btnClearBank = New System.Windows.Forms.Button
        Me.LabelX71 = New DevComponents.DotNetBar.LabelX
        Me.txtBankCheckNo = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.btnScanCheck = New DevComponents.DotNetBar.ButtonX
        Me.LabelX26 = New DevComponents.DotNetBar.LabelX
        Me.txtBankNotes = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBankMemo = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label23 = New DevComponents.DotNetBar.LabelX
        Me.btnFindBank = New System.Windows.Forms.Button
        Me.Label24 = New DevComponents.DotNetBar.LabelX
        Me.txtBankAccountNo = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBankNSFCharge = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label25 = New DevComponents.DotNetBar.LabelX
        Me.Label26 = New DevComponents.DotNetBar.LabelX
        Me.txtBankRoutingNo = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label34 = New DevComponents.DotNetBar.LabelX
        Me.Label35 = New DevComponents.DotNetBar.LabelX
        Me.Label36 = New DevComponents.DotNetBar.LabelX
        Me.Label37 = New DevComponents.DotNetBar.LabelX
        Me.Label38 = New DevComponents.DotNetBar.LabelX
        Me.txtBankFax = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBankPhone = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBankZipCode = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBankState = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBankCity = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBankAddress1 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBankName = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Label39 = New DevComponents.DotNetBar.LabelX
        Me.txtBankAddress2 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.XPander6 = New XPanderControl.XPander
        Me.TextBox30 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpVehicleDetails = New DevComponents.DotNetBar.WizardPage
        Me.XPander25 = New XPanderControl.XPander
        Me.LabelX85 = New DevComponents.DotNetBar.LabelX
        Me.txtVehicleTagNumber = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.btnImportPicture = New DevComponents.DotNetBar.ButtonX
        Me.btnScanTitle = New DevComponents.DotNetBar.ButtonX
        Me.btnFindVehicle = New System.Windows.Forms.Button
        Me.btnClearVehicle = New System.Windows.Forms.Button
        Me.LabelX56 = New DevComponents.DotNetBar.LabelX
        Me.txtVehicleNotes = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtVehicleFeatures = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX70 = New DevComponents.DotNetBar.LabelX
        Me.txtVehicleMileage = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX72 = New DevComponents.DotNetBar.LabelX
        Me.LabelX73 = New DevComponents.DotNetBar.LabelX
        Me.txtVehicleVIN = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX74 = New DevComponents.DotNetBar.LabelX
        Me.LabelX75 = New DevComponents.DotNetBar.LabelX
        Me.LabelX76 = New DevComponents.DotNetBar.LabelX
        Me.LabelX77 = New DevComponents.DotNetBar.LabelX
        Me.LabelX78 = New DevComponents.DotNetBar.LabelX
        Me.txtVehicleExtColor = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtVehicleIntColor = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtVehicleBody = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtVehicleMake = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtVehicleYear = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX79 = New DevComponents.DotNetBar.LabelX
        Me.txtVehicleModel = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.XPander26 = New XPanderControl.XPander
        Me.TextBoxX23 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.wpSummary = New DevComponents.DotNetBar.WizardPage
        Me.XPander17 = New XPanderControl.XPander
        Me.txtSummary = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.XPander18 = New XPanderControl.XPander
        Me.TextBoxX47 = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Wizard1.SuspendLayout()
        Me.wpHome.SuspendLayout()
        Me.wpCustomer.SuspendLayout()
        Me.XPander2.SuspendLayout()
        CType(Me.txtCustHeightIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustHeightFT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustIDExpirationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPander1.SuspendLayout()
        Me.wpCustomerEmployer.SuspendLayout()
        Me.XPander7.SuspendLayout()
        CType(Me.txtCustEmpStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPander8.SuspendLayout()
        Me.wpCoBuyer.SuspendLayout()
        Me.XPander3.SuspendLayout()
        CType(Me.txtCoHeightIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCoHeightFT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCoDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCoIDExpirationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPander4.SuspendLayout()
        Me.wpCoBuyerEmployment.SuspendLayout()
        Me.XPander15.SuspendLayout()
        CType(Me.txtCoEmpStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPander16.SuspendLayout()
        Me.wpReferences.SuspendLayout()
        Me.XPander9.SuspendLayout()
        Me.XPander10.SuspendLayout()
        Me.wpCustomerPicture.SuspendLayout()
        Me.XPander11.SuspendLayout()
        CType(Me.picCustomerPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPander12.SuspendLayout()
        Me.wpCustomerID.SuspendLayout()
        Me.XPicture.SuspendLayout()
        CType(Me.picCustomerID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPander14.SuspendLayout()
        Me.wpFingerprint.SuspendLayout()
        Me.XPander21.SuspendLayout()
        CType(Me.picFingerprint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPander22.SuspendLayout()
        Me.wpDocuments.SuspendLayout()
        Me.XPander19.SuspendLayout()
        Me.XPander20.SuspendLayout()
        Me.wpLoanDetails.SuspendLayout()
        Me.XPander23.SuspendLayout()
        CType(Me.txtLoanTerm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPander24.SuspendLayout()
        Me.wpBank.SuspendLayout()
        Me.XPander5.SuspendLayout()
        Me.XPander6.SuspendLayout()
        Me.wpVehicleDetails.SuspendLayout()
        Me.XPander25.SuspendLayout()
        Me.XPander26.SuspendLayout()
        Me.wpSummary.SuspendLayout()
        Me.XPander17.SuspendLayout()
        Me.XPander18.SuspendLayout()
        Me.SuspendLayout()
        '
        'Wizard1
        '
        Me.Wizard1.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Wizard1.BackgroundImage = CType(resources.GetObject("Wizard1.BackgroundImage"), System.Drawing.Image)
        Me.Wizard1.ButtonStyle = DevComponents.DotNetBar.eWizardStyle.Office2007
        Me.Wizard1.CancelButtonText = "Cancel"
        Me.Wizard1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Wizard1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Wizard1.FinishButtonTabIndex = 3
        '
        '
        '
        Me.Wizard1.FooterStyle.BackColor = System.Drawing.Color.Transparent
        Me.Wizard1.FooterStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Wizard1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.Wizard1.HeaderCaptionFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Wizard1.HeaderDescriptionFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Wizard1.HeaderDescriptionIndent = 62
        Me.Wizard1.HeaderDescriptionVisible = False
        Me.Wizard1.HeaderHeight = 90
        Me.Wizard1.HeaderImageAlignment = DevComponents.DotNetBar.eWizardTitleImageAlignment.Left
        '
        '
        '
        Me.Wizard1.HeaderStyle.BackColor = System.Drawing.Color.Transparent
        Me.Wizard1.HeaderStyle.BackColorGradientAngle = 90
        Me.Wizard1.HeaderStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Wizard1.HeaderStyle.BorderBottomColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.Wizard1.HeaderStyle.BorderBottomWidth = 1
        Me.Wizard1.HeaderStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Wizard1.HeaderStyle.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Wizard1.HeaderTitleIndent = 62
        Me.Wizard1.HelpButtonVisible = False
        Me.Wizard1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.Wizard1.Location = New System.Drawing.Point(0, 0)
        Me.Wizard1.Name = "Wizard1"
        Me.Wizard1.Size = New System.Drawing.Size(677, 715)
        Me.Wizard1.TabIndex = 0
        Me.Wizard1.WizardPages.AddRange(New DevComponents.DotNetBar.WizardPage() {Me.wpHome, Me.wpCustomer, Me.wpCustomerEmployer, Me.wpCoBuyer, Me.wpCoBuyerEmployment, Me.wpReferences, Me.wpCustomerPicture, Me.wpCustomerID, Me.wpFingerprint, Me.wpDocuments, Me.wpLoanDetails, Me.wpBank, Me.wpVehicleDetails, Me.wpSummary})
        '
        'wpHome
        '
        Me.wpHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.wpHome.BackColor = System.Drawing.Color.Transparent
        Me.wpHome.Controls.Add(Me.CheckBoxX1)
        Me.wpHome.Controls.Add(Me.Label1)
        Me.wpHome.Controls.Add(Me.Label2)
        Me.wpHome.Controls.Add(Me.Label3)
        Me.wpHome.InteriorPage = False
        Me.wpHome.Location = New System.Drawing.Point(0, 0)
        Me.wpHome.Name = "wpHome"
        Me.wpHome.Size = New System.Drawing.Size(677, 669)
        '
        '
        '
        Me.wpHome.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.wpHome.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.wpHome.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpHome.TabIndex = 7
        '
        'CheckBoxX1
        '
        '
        '
        '
        Me.CheckBoxX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX1.Location = New System.Drawing.Point(230, 639)
        Me.CheckBoxX1.Name = "CheckBoxX1"
        Me.CheckBoxX1.Size = New System.Drawing.Size(224, 23)
        Me.CheckBoxX1.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.CheckBoxX1.TabIndex = 3
        Me.CheckBoxX1.Text = "Do Not Show This Screen Again"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.Label1.Location = New System.Drawing.Point(25, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(638, 66)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Welcome to the New Loan Wizard"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label2.Location = New System.Drawing.Point(25, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(637, 400)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "This wizard will guide you through the process of creating a new customer loan." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Simply fill in whatever information you have available through each " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the scre" & _
            "ens to create a new customer."
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label3.Location = New System.Drawing.Point(210, 646)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "To continue, click Next."
        '
        'wpCustomer
        '
        Me.wpCustomer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.wpCustomer.AntiAlias = False
        Me.wpCustomer.BackColor = System.Drawing.Color.Transparent
        Me.wpCustomer.Controls.Add(Me.XPander2)
        Me.wpCustomer.Controls.Add(Me.XPander1)
        Me.wpCustomer.InteriorPage = False
        Me.wpCustomer.Location = New System.Drawing.Point(0, 0)
        Me.wpCustomer.Name = "wpCustomer"
        Me.wpCustomer.Size = New System.Drawing.Size(677, 669)
        '
        '
        '
        Me.wpCustomer.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.wpCustomer.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.wpCustomer.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCustomer.TabIndex = 8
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
        Me.XPander2.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.LineLimit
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
        Me.XPander2.Location = New System.Drawing.Point(0, 97)
        Me.XPander2.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander2.Name = "XPander2"
        Me.XPander2.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander2.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander2.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander2.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander2.ShowTooltips = True
        Me.XPander2.Size = New System.Drawing.Size(677, 571)
        Me.XPander2.TabIndex = 188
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
        Me.LabelX83.Size = New System.Drawing.Size(44, 21)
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
        Me.txtCustLengthAtResidence.Size = New System.Drawing.Size(86, 26)
        Me.txtCustLengthAtResidence.TabIndex = 12
        '
        'lnkCancel
        '
        Me.lnkCancel.AutoSize = True
        Me.lnkCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnkCancel.Location = New System.Drawing.Point(504, 4)
        Me.lnkCancel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkCancel.Name = "lnkCancel"
        Me.lnkCancel.Size = New System.Drawing.Size(49, 19)
        Me.lnkCancel.TabIndex = 245
        Me.lnkCancel.TabStop = True
        Me.lnkCancel.Text = "Cancel"
        Me.lnkCancel.Visible = False
        '
        'btnClearCustomer
        '
        Me.btnClearCustomer.BackColor = System.Drawing.Color.White
        Me.btnClearCustomer.Image = Global.MelvaLor.My.Resources.Resources.x3d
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
        Me.lnkVerifyCustomer.Size = New System.Drawing.Size(108, 19)
        Me.lnkVerifyCustomer.TabIndex = 247
        Me.lnkVerifyCustomer.TabStop = True
        Me.lnkVerifyCustomer.Text = "Verify Customer"
        '
        'lblSwipeCard
        '
        Me.lblSwipeCard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSwipeCard.AutoSize = True
        Me.lblSwipeCard.BackColor = System.Drawing.Color.Transparent
        Me.lblSwipeCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblSwipeCard.ForeColor = System.Drawing.Color.Red
        Me.lblSwipeCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSwipeCard.Location = New System.Drawing.Point(325, 4)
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
        Me.LabelX3.Size = New System.Drawing.Size(29, 21)
        Me.LabelX3.TabIndex = 232
        Me.LabelX3.Text = "Eyes"
        Me.LabelX3.Visible = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
    End Sub

End Class
