Partial Class frmSearch
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
        Me.XPanderList1 = New XPanderControl.XPanderList
        Me.xMain = New XPanderControl.XPander
        Me.lnkLoans = New System.Windows.Forms.LinkLabel
        Me.lnkVehicles = New System.Windows.Forms.LinkLabel
        Me.lnkReferences = New System.Windows.Forms.LinkLabel
        Me.lnkEmployers = New System.Windows.Forms.LinkLabel
        Me.lnkCoApplicants = New System.Windows.Forms.LinkLabel
        Me.lnkOfficers = New System.Windows.Forms.LinkLabel
        Me.lnkChecks = New System.Windows.Forms.LinkLabel
        Me.lnkBanks = New System.Windows.Forms.LinkLabel
        Me.lnkCompanies = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lnkCustomers = New System.Windows.Forms.LinkLabel
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.xCustomers = New XPanderControl.XPander
        Me.xCustomerAdv = New XPanderControl.XPander
        Me.chkIncludeDeleted = New System.Windows.Forms.CheckBox
        Me.txtCustomerWorkPhone = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCustomerHomePhone = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCustomerZip = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCustomerState = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCustomerCity = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCustomerAddress1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCustomerLast = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCustomerFirst = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lvResults = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.xCompany = New XPanderControl.XPander
        Me.xCompanyAdv = New XPanderControl.XPander
        Me.chkOrphaned = New System.Windows.Forms.CheckBox
        Me.txtCompanyFax = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCompanyPhone = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCompanyZip = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCompanyState = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCompanyCity = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtCompanyAddress1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.xBanks = New XPanderControl.XPander
        Me.xBankAdv = New XPanderControl.XPander
        Me.txtCompanyAcctNo = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtBankRoutingNo = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtBankFax = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtBankPhone = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtBankZip = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtBankState = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtBankCity = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtBankAddress1 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtBankMemo = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.xChecks = New XPanderControl.XPander
        Me.txtCheckMemo = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.xCheckAdv = New XPanderControl.XPander
        Me.txtCheckTotal = New System.Windows.Forms.TextBox
        Me.txtCheckAmount = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtCheckFee = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtCheckDate = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtCheckNo = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblStartSearch = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ctxMnuDeleteCompany = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.xVehicle = New XPanderControl.XPander
        Me.txtMake = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.XPander2 = New XPanderControl.XPander
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtBody = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtVIN = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.xLoans = New XPanderControl.XPander
        Me.txtBankAccountNo = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.XPander3 = New XPanderControl.XPander
        Me.txtLoanAmount = New System.Windows.Forms.TextBox
        Me.txtEndDate = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtLoanDate = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtLoanNumber = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.XPanderList1.SuspendLayout()
        Me.xMain.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xCustomers.SuspendLayout()
        Me.xCustomerAdv.SuspendLayout()
        Me.xCompany.SuspendLayout()
        Me.xCompanyAdv.SuspendLayout()
        Me.xBanks.SuspendLayout()
        Me.xBankAdv.SuspendLayout()
        Me.xChecks.SuspendLayout()
        Me.xCheckAdv.SuspendLayout()
        Me.ctxMnuDeleteCompany.SuspendLayout()
        Me.xVehicle.SuspendLayout()
        Me.XPander2.SuspendLayout()
        Me.xLoans.SuspendLayout()
        Me.XPander3.SuspendLayout()
        Me.SuspendLayout()
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.btnSearch)
        Me.XPanderList1.Controls.Add(Me.btnBack)
        Me.XPanderList1.Controls.Add(Me.PictureBox1)
        Me.XPanderList1.Controls.Add(Me.xMain)
        Me.XPanderList1.Controls.Add(Me.xLoans)
        Me.XPanderList1.Controls.Add(Me.xCustomers)
        Me.XPanderList1.Name = "XPanderList1"
        Me.HelpProvider1.SetShowHelp(Me.XPanderList1, CType(resources.GetObject("XPanderList1.ShowHelp"), Boolean))
        '
        'xMain
        '
        resources.ApplyResources(Me.xMain, "xMain")
        Me.xMain.BackColor = System.Drawing.Color.Transparent
        Me.xMain.Controls.Add(Me.lnkLoans)
        Me.xMain.Controls.Add(Me.lnkVehicles)
        Me.xMain.Controls.Add(Me.lnkReferences)
        Me.xMain.Controls.Add(Me.lnkEmployers)
        Me.xMain.Controls.Add(Me.lnkCoApplicants)
        Me.xMain.Controls.Add(Me.lnkOfficers)
        Me.xMain.Controls.Add(Me.lnkChecks)
        Me.xMain.Controls.Add(Me.lnkBanks)
        Me.xMain.Controls.Add(Me.lnkCompanies)
        Me.xMain.Controls.Add(Me.Label1)
        Me.xMain.Controls.Add(Me.lnkCustomers)
        Me.xMain.Name = "xMain"
        Me.HelpProvider1.SetShowHelp(Me.xMain, CType(resources.GetObject("xMain.ShowHelp"), Boolean))
        Me.xMain.Tag = 10
        '
        'lnkLoans
        '
        resources.ApplyResources(Me.lnkLoans, "lnkLoans")
        Me.lnkLoans.LinkColor = System.Drawing.Color.Black
        Me.lnkLoans.Name = "lnkLoans"
        Me.HelpProvider1.SetShowHelp(Me.lnkLoans, CType(resources.GetObject("lnkLoans.ShowHelp"), Boolean))
        Me.lnkLoans.TabStop = True
        Me.lnkLoans.UseCompatibleTextRendering = True
        '
        'lnkVehicles
        '
        resources.ApplyResources(Me.lnkVehicles, "lnkVehicles")
        Me.lnkVehicles.LinkColor = System.Drawing.Color.Black
        Me.lnkVehicles.Name = "lnkVehicles"
        Me.HelpProvider1.SetShowHelp(Me.lnkVehicles, CType(resources.GetObject("lnkVehicles.ShowHelp"), Boolean))
        Me.lnkVehicles.TabStop = True
        Me.lnkVehicles.UseCompatibleTextRendering = True
        '
        'lnkReferences
        '
        resources.ApplyResources(Me.lnkReferences, "lnkReferences")
        Me.lnkReferences.LinkColor = System.Drawing.Color.Black
        Me.lnkReferences.Name = "lnkReferences"
        Me.HelpProvider1.SetShowHelp(Me.lnkReferences, CType(resources.GetObject("lnkReferences.ShowHelp"), Boolean))
        Me.lnkReferences.TabStop = True
        Me.lnkReferences.UseCompatibleTextRendering = True
        '
        'lnkEmployers
        '
        resources.ApplyResources(Me.lnkEmployers, "lnkEmployers")
        Me.lnkEmployers.LinkColor = System.Drawing.Color.Black
        Me.lnkEmployers.Name = "lnkEmployers"
        Me.HelpProvider1.SetShowHelp(Me.lnkEmployers, CType(resources.GetObject("lnkEmployers.ShowHelp"), Boolean))
        Me.lnkEmployers.TabStop = True
        Me.lnkEmployers.UseCompatibleTextRendering = True
        '
        'lnkCoApplicants
        '
        resources.ApplyResources(Me.lnkCoApplicants, "lnkCoApplicants")
        Me.lnkCoApplicants.LinkColor = System.Drawing.Color.Black
        Me.lnkCoApplicants.Name = "lnkCoApplicants"
        Me.HelpProvider1.SetShowHelp(Me.lnkCoApplicants, CType(resources.GetObject("lnkCoApplicants.ShowHelp"), Boolean))
        Me.lnkCoApplicants.TabStop = True
        Me.lnkCoApplicants.UseCompatibleTextRendering = True
        '
        'lnkOfficers
        '
        resources.ApplyResources(Me.lnkOfficers, "lnkOfficers")
        Me.lnkOfficers.LinkColor = System.Drawing.Color.Black
        Me.lnkOfficers.Name = "lnkOfficers"
        Me.HelpProvider1.SetShowHelp(Me.lnkOfficers, CType(resources.GetObject("lnkOfficers.ShowHelp"), Boolean))
        Me.lnkOfficers.TabStop = True
        '
        'lnkChecks
        '
        resources.ApplyResources(Me.lnkChecks, "lnkChecks")
        Me.lnkChecks.LinkColor = System.Drawing.Color.Black
        Me.lnkChecks.Name = "lnkChecks"
        Me.HelpProvider1.SetShowHelp(Me.lnkChecks, CType(resources.GetObject("lnkChecks.ShowHelp"), Boolean))
        Me.lnkChecks.TabStop = True
        Me.lnkChecks.UseCompatibleTextRendering = True
        '
        'lnkBanks
        '
        resources.ApplyResources(Me.lnkBanks, "lnkBanks")
        Me.lnkBanks.LinkColor = System.Drawing.Color.Black
        Me.lnkBanks.Name = "lnkBanks"
        Me.HelpProvider1.SetShowHelp(Me.lnkBanks, CType(resources.GetObject("lnkBanks.ShowHelp"), Boolean))
        Me.lnkBanks.TabStop = True
        '
        'lnkCompanies
        '
        resources.ApplyResources(Me.lnkCompanies, "lnkCompanies")
        Me.lnkCompanies.LinkColor = System.Drawing.Color.Black
        Me.lnkCompanies.Name = "lnkCompanies"
        Me.HelpProvider1.SetShowHelp(Me.lnkCompanies, CType(resources.GetObject("lnkCompanies.ShowHelp"), Boolean))
        Me.lnkCompanies.TabStop = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'lnkCustomers
        '
        resources.ApplyResources(Me.lnkCustomers, "lnkCustomers")
        Me.lnkCustomers.LinkColor = System.Drawing.Color.Black
        Me.lnkCustomers.Name = "lnkCustomers"
        Me.HelpProvider1.SetShowHelp(Me.lnkCustomers, CType(resources.GetObject("lnkCustomers.ShowHelp"), Boolean))
        Me.lnkCustomers.TabStop = True
        Me.lnkCustomers.UseCompatibleTextRendering = True
        '
        'btnSearch
        '
        resources.ApplyResources(Me.btnSearch, "btnSearch")
        Me.btnSearch.BackColor = System.Drawing.Color.White
        Me.btnSearch.Name = "btnSearch"
        Me.HelpProvider1.SetShowHelp(Me.btnSearch, CType(resources.GetObject("btnSearch.ShowHelp"), Boolean))
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnBack
        '
        resources.ApplyResources(Me.btnBack, "btnBack")
        Me.btnBack.BackColor = System.Drawing.Color.White
        Me.btnBack.Name = "btnBack"
        Me.HelpProvider1.SetShowHelp(Me.btnBack, CType(resources.GetObject("btnBack.ShowHelp"), Boolean))
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, CType(resources.GetObject("PictureBox1.ShowHelp"), Boolean))
        Me.PictureBox1.TabStop = False
        '
        'xCustomers
        '
        resources.ApplyResources(Me.xCustomers, "xCustomers")
        Me.xCustomers.BackColor = System.Drawing.Color.Transparent
        Me.xCustomers.Controls.Add(Me.xCustomerAdv)
        Me.xCustomers.Controls.Add(Me.txtCustomerLast)
        Me.xCustomers.Controls.Add(Me.Label4)
        Me.xCustomers.Controls.Add(Me.txtCustomerFirst)
        Me.xCustomers.Controls.Add(Me.Label3)
        Me.xCustomers.Controls.Add(Me.Label2)
        Me.xCustomers.Name = "xCustomers"
        Me.HelpProvider1.SetShowHelp(Me.xCustomers, CType(resources.GetObject("xCustomers.ShowHelp"), Boolean))
        Me.xCustomers.Tag = 12
        '
        'xCustomerAdv
        '
        resources.ApplyResources(Me.xCustomerAdv, "xCustomerAdv")
        Me.xCustomerAdv.BackColor = System.Drawing.Color.Transparent
        Me.xCustomerAdv.Controls.Add(Me.chkIncludeDeleted)
        Me.xCustomerAdv.Controls.Add(Me.txtCustomerWorkPhone)
        Me.xCustomerAdv.Controls.Add(Me.Label10)
        Me.xCustomerAdv.Controls.Add(Me.txtCustomerHomePhone)
        Me.xCustomerAdv.Controls.Add(Me.Label9)
        Me.xCustomerAdv.Controls.Add(Me.txtCustomerZip)
        Me.xCustomerAdv.Controls.Add(Me.Label8)
        Me.xCustomerAdv.Controls.Add(Me.txtCustomerState)
        Me.xCustomerAdv.Controls.Add(Me.Label7)
        Me.xCustomerAdv.Controls.Add(Me.txtCustomerCity)
        Me.xCustomerAdv.Controls.Add(Me.Label5)
        Me.xCustomerAdv.Controls.Add(Me.txtCustomerAddress1)
        Me.xCustomerAdv.Controls.Add(Me.Label6)
        Me.xCustomerAdv.Name = "xCustomerAdv"
        Me.HelpProvider1.SetShowHelp(Me.xCustomerAdv, CType(resources.GetObject("xCustomerAdv.ShowHelp"), Boolean))
        Me.xCustomerAdv.Tag = 0
        '
        'chkIncludeDeleted
        '
        resources.ApplyResources(Me.chkIncludeDeleted, "chkIncludeDeleted")
        Me.chkIncludeDeleted.Name = "chkIncludeDeleted"
        Me.HelpProvider1.SetShowHelp(Me.chkIncludeDeleted, CType(resources.GetObject("chkIncludeDeleted.ShowHelp"), Boolean))
        Me.chkIncludeDeleted.UseVisualStyleBackColor = True
        '
        'txtCustomerWorkPhone
        '
        Me.txtCustomerWorkPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustomerWorkPhone, "txtCustomerWorkPhone")
        Me.txtCustomerWorkPhone.Name = "txtCustomerWorkPhone"
        Me.HelpProvider1.SetShowHelp(Me.txtCustomerWorkPhone, CType(resources.GetObject("txtCustomerWorkPhone.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'txtCustomerHomePhone
        '
        Me.txtCustomerHomePhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustomerHomePhone, "txtCustomerHomePhone")
        Me.txtCustomerHomePhone.Name = "txtCustomerHomePhone"
        Me.HelpProvider1.SetShowHelp(Me.txtCustomerHomePhone, CType(resources.GetObject("txtCustomerHomePhone.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'txtCustomerZip
        '
        Me.txtCustomerZip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustomerZip, "txtCustomerZip")
        Me.txtCustomerZip.Name = "txtCustomerZip"
        Me.HelpProvider1.SetShowHelp(Me.txtCustomerZip, CType(resources.GetObject("txtCustomerZip.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'txtCustomerState
        '
        Me.txtCustomerState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustomerState, "txtCustomerState")
        Me.txtCustomerState.Name = "txtCustomerState"
        Me.HelpProvider1.SetShowHelp(Me.txtCustomerState, CType(resources.GetObject("txtCustomerState.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'txtCustomerCity
        '
        Me.txtCustomerCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustomerCity, "txtCustomerCity")
        Me.txtCustomerCity.Name = "txtCustomerCity"
        Me.HelpProvider1.SetShowHelp(Me.txtCustomerCity, CType(resources.GetObject("txtCustomerCity.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'txtCustomerAddress1
        '
        Me.txtCustomerAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustomerAddress1, "txtCustomerAddress1")
        Me.txtCustomerAddress1.Name = "txtCustomerAddress1"
        Me.HelpProvider1.SetShowHelp(Me.txtCustomerAddress1, CType(resources.GetObject("txtCustomerAddress1.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'txtCustomerLast
        '
        Me.txtCustomerLast.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustomerLast, "txtCustomerLast")
        Me.txtCustomerLast.Name = "txtCustomerLast"
        Me.HelpProvider1.SetShowHelp(Me.txtCustomerLast, CType(resources.GetObject("txtCustomerLast.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'txtCustomerFirst
        '
        Me.txtCustomerFirst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCustomerFirst, "txtCustomerFirst")
        Me.txtCustomerFirst.Name = "txtCustomerFirst"
        Me.HelpProvider1.SetShowHelp(Me.txtCustomerFirst, CType(resources.GetObject("txtCustomerFirst.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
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
        'xCompany
        '
        resources.ApplyResources(Me.xCompany, "xCompany")
        Me.xCompany.BackColor = System.Drawing.Color.Transparent
        Me.xCompany.Controls.Add(Me.xCompanyAdv)
        Me.xCompany.Controls.Add(Me.txtCompanyName)
        Me.xCompany.Controls.Add(Me.Label18)
        Me.xCompany.Controls.Add(Me.Label19)
        Me.xCompany.Name = "xCompany"
        Me.HelpProvider1.SetShowHelp(Me.xCompany, CType(resources.GetObject("xCompany.ShowHelp"), Boolean))
        Me.xCompany.Tag = 3
        '
        'xCompanyAdv
        '
        resources.ApplyResources(Me.xCompanyAdv, "xCompanyAdv")
        Me.xCompanyAdv.BackColor = System.Drawing.Color.Transparent
        Me.xCompanyAdv.Controls.Add(Me.chkOrphaned)
        Me.xCompanyAdv.Controls.Add(Me.txtCompanyFax)
        Me.xCompanyAdv.Controls.Add(Me.Label11)
        Me.xCompanyAdv.Controls.Add(Me.txtCompanyPhone)
        Me.xCompanyAdv.Controls.Add(Me.Label12)
        Me.xCompanyAdv.Controls.Add(Me.txtCompanyZip)
        Me.xCompanyAdv.Controls.Add(Me.Label13)
        Me.xCompanyAdv.Controls.Add(Me.txtCompanyState)
        Me.xCompanyAdv.Controls.Add(Me.Label14)
        Me.xCompanyAdv.Controls.Add(Me.txtCompanyCity)
        Me.xCompanyAdv.Controls.Add(Me.Label15)
        Me.xCompanyAdv.Controls.Add(Me.txtCompanyAddress1)
        Me.xCompanyAdv.Controls.Add(Me.Label16)
        Me.xCompanyAdv.Name = "xCompanyAdv"
        Me.HelpProvider1.SetShowHelp(Me.xCompanyAdv, CType(resources.GetObject("xCompanyAdv.ShowHelp"), Boolean))
        Me.xCompanyAdv.Tag = 0
        '
        'chkOrphaned
        '
        resources.ApplyResources(Me.chkOrphaned, "chkOrphaned")
        Me.chkOrphaned.Name = "chkOrphaned"
        Me.HelpProvider1.SetShowHelp(Me.chkOrphaned, CType(resources.GetObject("chkOrphaned.ShowHelp"), Boolean))
        Me.chkOrphaned.UseVisualStyleBackColor = True
        '
        'txtCompanyFax
        '
        Me.txtCompanyFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompanyFax, "txtCompanyFax")
        Me.txtCompanyFax.Name = "txtCompanyFax"
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyFax, CType(resources.GetObject("txtCompanyFax.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'txtCompanyPhone
        '
        Me.txtCompanyPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompanyPhone, "txtCompanyPhone")
        Me.txtCompanyPhone.Name = "txtCompanyPhone"
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyPhone, CType(resources.GetObject("txtCompanyPhone.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'txtCompanyZip
        '
        Me.txtCompanyZip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompanyZip, "txtCompanyZip")
        Me.txtCompanyZip.Name = "txtCompanyZip"
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyZip, CType(resources.GetObject("txtCompanyZip.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'txtCompanyState
        '
        Me.txtCompanyState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompanyState, "txtCompanyState")
        Me.txtCompanyState.Name = "txtCompanyState"
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyState, CType(resources.GetObject("txtCompanyState.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'txtCompanyCity
        '
        Me.txtCompanyCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompanyCity, "txtCompanyCity")
        Me.txtCompanyCity.Name = "txtCompanyCity"
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyCity, CType(resources.GetObject("txtCompanyCity.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'txtCompanyAddress1
        '
        Me.txtCompanyAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompanyAddress1, "txtCompanyAddress1")
        Me.txtCompanyAddress1.Name = "txtCompanyAddress1"
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyAddress1, CType(resources.GetObject("txtCompanyAddress1.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompanyName, "txtCompanyName")
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyName, CType(resources.GetObject("txtCompanyName.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'xBanks
        '
        resources.ApplyResources(Me.xBanks, "xBanks")
        Me.xBanks.BackColor = System.Drawing.Color.Transparent
        Me.xBanks.Controls.Add(Me.xBankAdv)
        Me.xBanks.Controls.Add(Me.txtBankName)
        Me.xBanks.Controls.Add(Me.Label25)
        Me.xBanks.Controls.Add(Me.Label26)
        Me.xBanks.Name = "xBanks"
        Me.HelpProvider1.SetShowHelp(Me.xBanks, CType(resources.GetObject("xBanks.ShowHelp"), Boolean))
        Me.xBanks.Tag = 3
        '
        'xBankAdv
        '
        resources.ApplyResources(Me.xBankAdv, "xBankAdv")
        Me.xBankAdv.BackColor = System.Drawing.Color.Transparent
        Me.xBankAdv.Controls.Add(Me.txtCompanyAcctNo)
        Me.xBankAdv.Controls.Add(Me.Label28)
        Me.xBankAdv.Controls.Add(Me.txtBankRoutingNo)
        Me.xBankAdv.Controls.Add(Me.Label27)
        Me.xBankAdv.Controls.Add(Me.txtBankFax)
        Me.xBankAdv.Controls.Add(Me.Label17)
        Me.xBankAdv.Controls.Add(Me.txtBankPhone)
        Me.xBankAdv.Controls.Add(Me.Label20)
        Me.xBankAdv.Controls.Add(Me.txtBankZip)
        Me.xBankAdv.Controls.Add(Me.Label21)
        Me.xBankAdv.Controls.Add(Me.txtBankState)
        Me.xBankAdv.Controls.Add(Me.Label22)
        Me.xBankAdv.Controls.Add(Me.txtBankCity)
        Me.xBankAdv.Controls.Add(Me.Label23)
        Me.xBankAdv.Controls.Add(Me.txtBankAddress1)
        Me.xBankAdv.Controls.Add(Me.Label24)
        Me.xBankAdv.Controls.Add(Me.txtBankMemo)
        Me.xBankAdv.Controls.Add(Me.Label31)
        Me.xBankAdv.Name = "xBankAdv"
        Me.HelpProvider1.SetShowHelp(Me.xBankAdv, CType(resources.GetObject("xBankAdv.ShowHelp"), Boolean))
        Me.xBankAdv.Tag = 0
        '
        'txtCompanyAcctNo
        '
        Me.txtCompanyAcctNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCompanyAcctNo, "txtCompanyAcctNo")
        Me.txtCompanyAcctNo.Name = "txtCompanyAcctNo"
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyAcctNo, CType(resources.GetObject("txtCompanyAcctNo.ShowHelp"), Boolean))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        '
        'txtBankRoutingNo
        '
        Me.txtBankRoutingNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankRoutingNo, "txtBankRoutingNo")
        Me.txtBankRoutingNo.Name = "txtBankRoutingNo"
        Me.HelpProvider1.SetShowHelp(Me.txtBankRoutingNo, CType(resources.GetObject("txtBankRoutingNo.ShowHelp"), Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'txtBankFax
        '
        Me.txtBankFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankFax, "txtBankFax")
        Me.txtBankFax.Name = "txtBankFax"
        Me.HelpProvider1.SetShowHelp(Me.txtBankFax, CType(resources.GetObject("txtBankFax.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'txtBankPhone
        '
        Me.txtBankPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankPhone, "txtBankPhone")
        Me.txtBankPhone.Name = "txtBankPhone"
        Me.HelpProvider1.SetShowHelp(Me.txtBankPhone, CType(resources.GetObject("txtBankPhone.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'txtBankZip
        '
        Me.txtBankZip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankZip, "txtBankZip")
        Me.txtBankZip.Name = "txtBankZip"
        Me.HelpProvider1.SetShowHelp(Me.txtBankZip, CType(resources.GetObject("txtBankZip.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'txtBankState
        '
        Me.txtBankState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankState, "txtBankState")
        Me.txtBankState.Name = "txtBankState"
        Me.HelpProvider1.SetShowHelp(Me.txtBankState, CType(resources.GetObject("txtBankState.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'txtBankCity
        '
        Me.txtBankCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankCity, "txtBankCity")
        Me.txtBankCity.Name = "txtBankCity"
        Me.HelpProvider1.SetShowHelp(Me.txtBankCity, CType(resources.GetObject("txtBankCity.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'txtBankAddress1
        '
        Me.txtBankAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankAddress1, "txtBankAddress1")
        Me.txtBankAddress1.Name = "txtBankAddress1"
        Me.HelpProvider1.SetShowHelp(Me.txtBankAddress1, CType(resources.GetObject("txtBankAddress1.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'txtBankMemo
        '
        Me.txtBankMemo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankMemo, "txtBankMemo")
        Me.txtBankMemo.Name = "txtBankMemo"
        Me.HelpProvider1.SetShowHelp(Me.txtBankMemo, CType(resources.GetObject("txtBankMemo.ShowHelp"), Boolean))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'txtBankName
        '
        Me.txtBankName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankName, "txtBankName")
        Me.txtBankName.Name = "txtBankName"
        Me.HelpProvider1.SetShowHelp(Me.txtBankName, CType(resources.GetObject("txtBankName.ShowHelp"), Boolean))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'xChecks
        '
        resources.ApplyResources(Me.xChecks, "xChecks")
        Me.xChecks.BackColor = System.Drawing.Color.Transparent
        Me.xChecks.Controls.Add(Me.txtCheckMemo)
        Me.xChecks.Controls.Add(Me.Label29)
        Me.xChecks.Controls.Add(Me.xCheckAdv)
        Me.xChecks.Controls.Add(Me.txtCheckNo)
        Me.xChecks.Controls.Add(Me.Label36)
        Me.xChecks.Controls.Add(Me.Label37)
        Me.xChecks.Name = "xChecks"
        Me.HelpProvider1.SetShowHelp(Me.xChecks, CType(resources.GetObject("xChecks.ShowHelp"), Boolean))
        Me.xChecks.Tag = 3
        '
        'txtCheckMemo
        '
        Me.txtCheckMemo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCheckMemo, "txtCheckMemo")
        Me.txtCheckMemo.Name = "txtCheckMemo"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckMemo, CType(resources.GetObject("txtCheckMemo.ShowHelp"), Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'xCheckAdv
        '
        resources.ApplyResources(Me.xCheckAdv, "xCheckAdv")
        Me.xCheckAdv.BackColor = System.Drawing.Color.Transparent
        Me.xCheckAdv.Controls.Add(Me.txtCheckTotal)
        Me.xCheckAdv.Controls.Add(Me.txtCheckAmount)
        Me.xCheckAdv.Controls.Add(Me.Label30)
        Me.xCheckAdv.Controls.Add(Me.txtCheckFee)
        Me.xCheckAdv.Controls.Add(Me.Label33)
        Me.xCheckAdv.Controls.Add(Me.Label32)
        Me.xCheckAdv.Controls.Add(Me.txtCheckDate)
        Me.xCheckAdv.Controls.Add(Me.Label34)
        Me.xCheckAdv.Name = "xCheckAdv"
        Me.HelpProvider1.SetShowHelp(Me.xCheckAdv, CType(resources.GetObject("xCheckAdv.ShowHelp"), Boolean))
        Me.xCheckAdv.Tag = 0
        '
        'txtCheckTotal
        '
        Me.txtCheckTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCheckTotal, "txtCheckTotal")
        Me.txtCheckTotal.Name = "txtCheckTotal"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckTotal, CType(resources.GetObject("txtCheckTotal.ShowHelp"), Boolean))
        '
        'txtCheckAmount
        '
        Me.txtCheckAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCheckAmount, "txtCheckAmount")
        Me.txtCheckAmount.Name = "txtCheckAmount"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckAmount, CType(resources.GetObject("txtCheckAmount.ShowHelp"), Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'txtCheckFee
        '
        Me.txtCheckFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCheckFee, "txtCheckFee")
        Me.txtCheckFee.Name = "txtCheckFee"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckFee, CType(resources.GetObject("txtCheckFee.ShowHelp"), Boolean))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        '
        'txtCheckDate
        '
        Me.txtCheckDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCheckDate, "txtCheckDate")
        Me.txtCheckDate.Name = "txtCheckDate"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckDate, CType(resources.GetObject("txtCheckDate.ShowHelp"), Boolean))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
        '
        'txtCheckNo
        '
        Me.txtCheckNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCheckNo, "txtCheckNo")
        Me.txtCheckNo.Name = "txtCheckNo"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckNo, CType(resources.GetObject("txtCheckNo.ShowHelp"), Boolean))
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'lblStartSearch
        '
        resources.ApplyResources(Me.lblStartSearch, "lblStartSearch")
        Me.lblStartSearch.Name = "lblStartSearch"
        Me.HelpProvider1.SetShowHelp(Me.lblStartSearch, CType(resources.GetObject("lblStartSearch.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'ctxMnuDeleteCompany
        '
        Me.ctxMnuDeleteCompany.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteCompanyToolStripMenuItem})
        Me.ctxMnuDeleteCompany.Name = "ctxMnuDeleteCompany"
        Me.HelpProvider1.SetShowHelp(Me.ctxMnuDeleteCompany, CType(resources.GetObject("ctxMnuDeleteCompany.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ctxMnuDeleteCompany, "ctxMnuDeleteCompany")
        '
        'DeleteCompanyToolStripMenuItem
        '
        Me.DeleteCompanyToolStripMenuItem.Name = "DeleteCompanyToolStripMenuItem"
        resources.ApplyResources(Me.DeleteCompanyToolStripMenuItem, "DeleteCompanyToolStripMenuItem")
        '
        'xVehicle
        '
        resources.ApplyResources(Me.xVehicle, "xVehicle")
        Me.xVehicle.BackColor = System.Drawing.Color.Transparent
        Me.xVehicle.Controls.Add(Me.txtMake)
        Me.xVehicle.Controls.Add(Me.Label35)
        Me.xVehicle.Controls.Add(Me.XPander2)
        Me.xVehicle.Controls.Add(Me.txtVIN)
        Me.xVehicle.Controls.Add(Me.Label42)
        Me.xVehicle.Controls.Add(Me.Label43)
        Me.xVehicle.Name = "xVehicle"
        Me.HelpProvider1.SetShowHelp(Me.xVehicle, CType(resources.GetObject("xVehicle.ShowHelp"), Boolean))
        Me.xVehicle.Tag = 1
        '
        'txtMake
        '
        Me.txtMake.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMake, "txtMake")
        Me.txtMake.Name = "txtMake"
        Me.HelpProvider1.SetShowHelp(Me.txtMake, CType(resources.GetObject("txtMake.ShowHelp"), Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'XPander2
        '
        resources.ApplyResources(Me.XPander2, "XPander2")
        Me.XPander2.BackColor = System.Drawing.Color.Transparent
        Me.XPander2.Controls.Add(Me.txtColor)
        Me.XPander2.Controls.Add(Me.txtModel)
        Me.XPander2.Controls.Add(Me.Label38)
        Me.XPander2.Controls.Add(Me.txtBody)
        Me.XPander2.Controls.Add(Me.Label39)
        Me.XPander2.Controls.Add(Me.Label40)
        Me.XPander2.Controls.Add(Me.txtYear)
        Me.XPander2.Controls.Add(Me.Label41)
        Me.XPander2.Name = "XPander2"
        Me.HelpProvider1.SetShowHelp(Me.XPander2, CType(resources.GetObject("XPander2.ShowHelp"), Boolean))
        Me.XPander2.Tag = 0
        '
        'txtColor
        '
        Me.txtColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtColor, "txtColor")
        Me.txtColor.Name = "txtColor"
        Me.HelpProvider1.SetShowHelp(Me.txtColor, CType(resources.GetObject("txtColor.ShowHelp"), Boolean))
        '
        'txtModel
        '
        Me.txtModel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtModel, "txtModel")
        Me.txtModel.Name = "txtModel"
        Me.HelpProvider1.SetShowHelp(Me.txtModel, CType(resources.GetObject("txtModel.ShowHelp"), Boolean))
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        '
        'txtBody
        '
        Me.txtBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBody, "txtBody")
        Me.txtBody.Name = "txtBody"
        Me.HelpProvider1.SetShowHelp(Me.txtBody, CType(resources.GetObject("txtBody.ShowHelp"), Boolean))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        '
        'txtYear
        '
        Me.txtYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtYear, "txtYear")
        Me.txtYear.Name = "txtYear"
        Me.HelpProvider1.SetShowHelp(Me.txtYear, CType(resources.GetObject("txtYear.ShowHelp"), Boolean))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        '
        'txtVIN
        '
        Me.txtVIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVIN, "txtVIN")
        Me.txtVIN.Name = "txtVIN"
        Me.HelpProvider1.SetShowHelp(Me.txtVIN, CType(resources.GetObject("txtVIN.ShowHelp"), Boolean))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'xLoans
        '
        resources.ApplyResources(Me.xLoans, "xLoans")
        Me.xLoans.BackColor = System.Drawing.Color.Transparent
        Me.xLoans.Controls.Add(Me.txtBankAccountNo)
        Me.xLoans.Controls.Add(Me.Label44)
        Me.xLoans.Controls.Add(Me.XPander3)
        Me.xLoans.Controls.Add(Me.txtLoanNumber)
        Me.xLoans.Controls.Add(Me.Label49)
        Me.xLoans.Controls.Add(Me.Label50)
        Me.xLoans.Name = "xLoans"
        Me.HelpProvider1.SetShowHelp(Me.xLoans, CType(resources.GetObject("xLoans.ShowHelp"), Boolean))
        Me.xLoans.Tag = 11
        '
        'txtBankAccountNo
        '
        Me.txtBankAccountNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBankAccountNo, "txtBankAccountNo")
        Me.txtBankAccountNo.Name = "txtBankAccountNo"
        Me.HelpProvider1.SetShowHelp(Me.txtBankAccountNo, CType(resources.GetObject("txtBankAccountNo.ShowHelp"), Boolean))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        '
        'XPander3
        '
        resources.ApplyResources(Me.XPander3, "XPander3")
        Me.XPander3.BackColor = System.Drawing.Color.Transparent
        Me.XPander3.Controls.Add(Me.txtLoanAmount)
        Me.XPander3.Controls.Add(Me.txtEndDate)
        Me.XPander3.Controls.Add(Me.Label45)
        Me.XPander3.Controls.Add(Me.txtStatus)
        Me.XPander3.Controls.Add(Me.Label46)
        Me.XPander3.Controls.Add(Me.Label47)
        Me.XPander3.Controls.Add(Me.txtLoanDate)
        Me.XPander3.Controls.Add(Me.Label48)
        Me.XPander3.Name = "XPander3"
        Me.HelpProvider1.SetShowHelp(Me.XPander3, CType(resources.GetObject("XPander3.ShowHelp"), Boolean))
        Me.XPander3.Tag = 0
        '
        'txtLoanAmount
        '
        Me.txtLoanAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLoanAmount, "txtLoanAmount")
        Me.txtLoanAmount.Name = "txtLoanAmount"
        Me.HelpProvider1.SetShowHelp(Me.txtLoanAmount, CType(resources.GetObject("txtLoanAmount.ShowHelp"), Boolean))
        '
        'txtEndDate
        '
        Me.txtEndDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEndDate, "txtEndDate")
        Me.txtEndDate.Name = "txtEndDate"
        Me.HelpProvider1.SetShowHelp(Me.txtEndDate, CType(resources.GetObject("txtEndDate.ShowHelp"), Boolean))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
        '
        'txtStatus
        '
        Me.txtStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtStatus, "txtStatus")
        Me.txtStatus.Name = "txtStatus"
        Me.HelpProvider1.SetShowHelp(Me.txtStatus, CType(resources.GetObject("txtStatus.ShowHelp"), Boolean))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
        '
        'txtLoanDate
        '
        Me.txtLoanDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLoanDate, "txtLoanDate")
        Me.txtLoanDate.Name = "txtLoanDate"
        Me.HelpProvider1.SetShowHelp(Me.txtLoanDate, CType(resources.GetObject("txtLoanDate.ShowHelp"), Boolean))
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"), Boolean))
        '
        'txtLoanNumber
        '
        Me.txtLoanNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtLoanNumber, "txtLoanNumber")
        Me.txtLoanNumber.Name = "txtLoanNumber"
        Me.HelpProvider1.SetShowHelp(Me.txtLoanNumber, CType(resources.GetObject("txtLoanNumber.ShowHelp"), Boolean))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"), Boolean))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"), Boolean))
        '
        'frmSearch
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.lblStartSearch)
        Me.Controls.Add(Me.lvResults)
        Me.Controls.Add(Me.XPanderList1)
        Me.Controls.Add(Me.xBanks)
        Me.Controls.Add(Me.xCompany)
        Me.Controls.Add(Me.xChecks)
        Me.Controls.Add(Me.xVehicle)
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.Name = "frmSearch"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.XPanderList1.ResumeLayout(False)
        Me.xMain.ResumeLayout(False)
        Me.xMain.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xCustomers.ResumeLayout(False)
        Me.xCustomers.PerformLayout()
        Me.xCustomerAdv.ResumeLayout(False)
        Me.xCustomerAdv.PerformLayout()
        Me.xCompany.ResumeLayout(False)
        Me.xCompany.PerformLayout()
        Me.xCompanyAdv.ResumeLayout(False)
        Me.xCompanyAdv.PerformLayout()
        Me.xBanks.ResumeLayout(False)
        Me.xBanks.PerformLayout()
        Me.xBankAdv.ResumeLayout(False)
        Me.xBankAdv.PerformLayout()
        Me.xChecks.ResumeLayout(False)
        Me.xChecks.PerformLayout()
        Me.xCheckAdv.ResumeLayout(False)
        Me.xCheckAdv.PerformLayout()
        Me.ctxMnuDeleteCompany.ResumeLayout(False)
        Me.xVehicle.ResumeLayout(False)
        Me.xVehicle.PerformLayout()
        Me.XPander2.ResumeLayout(False)
        Me.XPander2.PerformLayout()
        Me.xLoans.ResumeLayout(False)
        Me.xLoans.PerformLayout()
        Me.XPander3.ResumeLayout(False)
        Me.XPander3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
