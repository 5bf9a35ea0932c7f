Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Name = "Label69"
        Me.HelpProvider1.SetShowHelp(Me.Label69, CType(resources.GetObject("Label69.ShowHelp"), Boolean))
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Name = "Label58"
        Me.HelpProvider1.SetShowHelp(Me.Label58, CType(resources.GetObject("Label58.ShowHelp"), Boolean))
        '
        'txtLogonPassword
        '
        resources.ApplyResources(Me.txtLogonPassword, "txtLogonPassword")
        Me.txtLogonPassword.Name = "txtLogonPassword"
        Me.HelpProvider1.SetShowHelp(Me.txtLogonPassword, CType(resources.GetObject("txtLogonPassword.ShowHelp"), Boolean))
        '
        'chkResetTransactions
        '
        Me.chkResetTransactions.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkResetTransactions, "chkResetTransactions")
        Me.chkResetTransactions.Name = "chkResetTransactions"
        Me.HelpProvider1.SetShowHelp(Me.chkResetTransactions, CType(resources.GetObject("chkResetTransactions.ShowHelp"), Boolean))
        Me.chkResetTransactions.UseVisualStyleBackColor = False
        '
        'chkLogonPassword
        '
        Me.chkLogonPassword.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkLogonPassword, "chkLogonPassword")
        Me.chkLogonPassword.Name = "chkLogonPassword"
        Me.HelpProvider1.SetShowHelp(Me.chkLogonPassword, CType(resources.GetObject("chkLogonPassword.ShowHelp"), Boolean))
        Me.chkLogonPassword.UseVisualStyleBackColor = False
        '
        'txtAutoDetectMultiCheckDays
        '
        resources.ApplyResources(Me.txtAutoDetectMultiCheckDays, "txtAutoDetectMultiCheckDays")
        Me.txtAutoDetectMultiCheckDays.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtAutoDetectMultiCheckDays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtAutoDetectMultiCheckDays.Name = "txtAutoDetectMultiCheckDays"
        Me.HelpProvider1.SetShowHelp(Me.txtAutoDetectMultiCheckDays, CType(resources.GetObject("txtAutoDetectMultiCheckDays.ShowHelp"), Boolean))
        Me.txtAutoDetectMultiCheckDays.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Name = "Label62"
        Me.HelpProvider1.SetShowHelp(Me.Label62, CType(resources.GetObject("Label62.ShowHelp"), Boolean))
        '
        'chkAutoDetectMultiChecks
        '
        Me.chkAutoDetectMultiChecks.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkAutoDetectMultiChecks, "chkAutoDetectMultiChecks")
        Me.chkAutoDetectMultiChecks.Name = "chkAutoDetectMultiChecks"
        Me.HelpProvider1.SetShowHelp(Me.chkAutoDetectMultiChecks, CType(resources.GetObject("chkAutoDetectMultiChecks.ShowHelp"), Boolean))
        Me.chkAutoDetectMultiChecks.UseVisualStyleBackColor = False
        '
        'tbCheck2
        '
        Me.tbCheck2.Controls.Add(Me.btnClearLogo)
        Me.tbCheck2.Controls.Add(Me.btnBrowseLogo)
        Me.tbCheck2.Controls.Add(Me.Label90)
        Me.tbCheck2.Controls.Add(Me.picLogo)
        Me.tbCheck2.Controls.Add(Me.btnPreviewReceiptNote)
        Me.tbCheck2.Controls.Add(Me.Label48)
        Me.tbCheck2.Controls.Add(Me.txtReceiptNotes)
        Me.tbCheck2.Controls.Add(Me.Label78)
        Me.tbCheck2.Controls.Add(Me.cboStates)
        Me.tbCheck2.Controls.Add(Me.txtCheckMakerResearchParams)
        Me.tbCheck2.Controls.Add(Me.Label77)
        Me.tbCheck2.Controls.Add(Me.txtCheckMakerResearchSubmit)
        Me.tbCheck2.Controls.Add(Me.Label76)
        Me.tbCheck2.Controls.Add(Me.txtCheckMakerResearchField)
        Me.tbCheck2.Controls.Add(Me.Label73)
        Me.tbCheck2.Controls.Add(Me.txtCheckMakerResearchURL)
        Me.tbCheck2.Controls.Add(Me.Label70)
        resources.ApplyResources(Me.tbCheck2, "tbCheck2")
        Me.tbCheck2.Name = "tbCheck2"
        Me.HelpProvider1.SetShowHelp(Me.tbCheck2, CType(resources.GetObject("tbCheck2.ShowHelp"), Boolean))
        Me.tbCheck2.UseVisualStyleBackColor = True
        '
        'btnClearLogo
        '
        resources.ApplyResources(Me.btnClearLogo, "btnClearLogo")
        Me.btnClearLogo.BackColor = System.Drawing.SystemColors.Control
        Me.btnClearLogo.Name = "btnClearLogo"
        Me.HelpProvider1.SetShowHelp(Me.btnClearLogo, CType(resources.GetObject("btnClearLogo.ShowHelp"), Boolean))
        Me.btnClearLogo.UseVisualStyleBackColor = False
        '
        'btnBrowseLogo
        '
        resources.ApplyResources(Me.btnBrowseLogo, "btnBrowseLogo")
        Me.btnBrowseLogo.BackColor = System.Drawing.SystemColors.Control
        Me.btnBrowseLogo.Name = "btnBrowseLogo"
        Me.HelpProvider1.SetShowHelp(Me.btnBrowseLogo, CType(resources.GetObject("btnBrowseLogo.ShowHelp"), Boolean))
        Me.btnBrowseLogo.UseVisualStyleBackColor = False
        '
        'Label90
        '
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Name = "Label90"
        Me.HelpProvider1.SetShowHelp(Me.Label90, CType(resources.GetObject("Label90.ShowHelp"), Boolean))
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.White
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picLogo, "picLogo")
        Me.picLogo.Name = "picLogo"
        Me.HelpProvider1.SetShowHelp(Me.picLogo, CType(resources.GetObject("picLogo.ShowHelp"), Boolean))
        Me.picLogo.TabStop = False
        '
        'btnPreviewReceiptNote
        '
        resources.ApplyResources(Me.btnPreviewReceiptNote, "btnPreviewReceiptNote")
        Me.btnPreviewReceiptNote.BackColor = System.Drawing.SystemColors.Control
        Me.btnPreviewReceiptNote.Name = "btnPreviewReceiptNote"
        Me.HelpProvider1.SetShowHelp(Me.btnPreviewReceiptNote, CType(resources.GetObject("btnPreviewReceiptNote.ShowHelp"), Boolean))
        Me.btnPreviewReceiptNote.UseVisualStyleBackColor = False
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        Me.HelpProvider1.SetShowHelp(Me.Label48, CType(resources.GetObject("Label48.ShowHelp"), Boolean))
        '
        'txtReceiptNotes
        '
        Me.txtReceiptNotes.AcceptsReturn = True
        resources.ApplyResources(Me.txtReceiptNotes, "txtReceiptNotes")
        Me.txtReceiptNotes.Name = "txtReceiptNotes"
        Me.HelpProvider1.SetShowHelp(Me.txtReceiptNotes, CType(resources.GetObject("txtReceiptNotes.ShowHelp"), Boolean))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Name = "Label78"
        Me.HelpProvider1.SetShowHelp(Me.Label78, CType(resources.GetObject("Label78.ShowHelp"), Boolean))
        '
        'cboStates
        '
        Me.cboStates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStates.FormattingEnabled = True
        Me.cboStates.Items.AddRange(New Object() {resources.GetString("cboStates.Items"), resources.GetString("cboStates.Items1"), resources.GetString("cboStates.Items2"), resources.GetString("cboStates.Items3"), resources.GetString("cboStates.Items4"), resources.GetString("cboStates.Items5"), resources.GetString("cboStates.Items6"), resources.GetString("cboStates.Items7"), resources.GetString("cboStates.Items8"), resources.GetString("cboStates.Items9"), resources.GetString("cboStates.Items10"), resources.GetString("cboStates.Items11"), resources.GetString("cboStates.Items12"), resources.GetString("cboStates.Items13"), resources.GetString("cboStates.Items14"), resources.GetString("cboStates.Items15"), resources.GetString("cboStates.Items16"), resources.GetString("cboStates.Items17"), resources.GetString("cboStates.Items18"), resources.GetString("cboStates.Items19"), resources.GetString("cboStates.Items20"), resources.GetString("cboStates.Items21"), resources.GetString("cboStates.Items22"), resources.GetString("cboStates.Items23"), resources.GetString("cboStates.Items24"), resources.GetString("cboStates.Items25"), resources.GetString("cboStates.Items26"), resources.GetString("cboStates.Items27"), resources.GetString("cboStates.Items28"), resources.GetString("cboStates.Items29"), resources.GetString("cboStates.Items30"), resources.GetString("cboStates.Items31"), resources.GetString("cboStates.Items32"), resources.GetString("cboStates.Items33"), resources.GetString("cboStates.Items34"), resources.GetString("cboStates.Items35"), resources.GetString("cboStates.Items36"), resources.GetString("cboStates.Items37"), resources.GetString("cboStates.Items38"), resources.GetString("cboStates.Items39"), resources.GetString("cboStates.Items40"), resources.GetString("cboStates.Items41"), resources.GetString("cboStates.Items42"), resources.GetString("cboStates.Items43"), resources.GetString("cboStates.Items44"), resources.GetString("cboStates.Items45"), resources.GetString("cboStates.Items46"), resources.GetString("cboStates.Items47"), resources.GetString("cboStates.Items48"), resources.GetString("cboStates.Items49"), resources.GetString("cboStates.Items50"), resources.GetString("cboStates.Items51")})
        resources.ApplyResources(Me.cboStates, "cboStates")
        Me.cboStates.Name = "cboStates"
        Me.HelpProvider1.SetShowHelp(Me.cboStates, CType(resources.GetObject("cboStates.ShowHelp"), Boolean))
        '
        'txtCheckMakerResearchParams
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtCheckMakerResearchParams, resources.GetString("txtCheckMakerResearchParams.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtCheckMakerResearchParams, CType(resources.GetObject("txtCheckMakerResearchParams.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtCheckMakerResearchParams, "txtCheckMakerResearchParams")
        Me.txtCheckMakerResearchParams.Name = "txtCheckMakerResearchParams"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckMakerResearchParams, CType(resources.GetObject("txtCheckMakerResearchParams.ShowHelp"), Boolean))
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Name = "Label77"
        Me.HelpProvider1.SetShowHelp(Me.Label77, CType(resources.GetObject("Label77.ShowHelp"), Boolean))
        '
        'txtCheckMakerResearchSubmit
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtCheckMakerResearchSubmit, resources.GetString("txtCheckMakerResearchSubmit.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtCheckMakerResearchSubmit, CType(resources.GetObject("txtCheckMakerResearchSubmit.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtCheckMakerResearchSubmit, "txtCheckMakerResearchSubmit")
        Me.txtCheckMakerResearchSubmit.Name = "txtCheckMakerResearchSubmit"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckMakerResearchSubmit, CType(resources.GetObject("txtCheckMakerResearchSubmit.ShowHelp"), Boolean))
        '
        'Label76
        '
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Name = "Label76"
        Me.HelpProvider1.SetShowHelp(Me.Label76, CType(resources.GetObject("Label76.ShowHelp"), Boolean))
        '
        'txtCheckMakerResearchField
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtCheckMakerResearchField, resources.GetString("txtCheckMakerResearchField.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtCheckMakerResearchField, CType(resources.GetObject("txtCheckMakerResearchField.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtCheckMakerResearchField, "txtCheckMakerResearchField")
        Me.txtCheckMakerResearchField.Name = "txtCheckMakerResearchField"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckMakerResearchField, CType(resources.GetObject("txtCheckMakerResearchField.ShowHelp"), Boolean))
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Name = "Label73"
        Me.HelpProvider1.SetShowHelp(Me.Label73, CType(resources.GetObject("Label73.ShowHelp"), Boolean))
        '
        'txtCheckMakerResearchURL
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtCheckMakerResearchURL, resources.GetString("txtCheckMakerResearchURL.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtCheckMakerResearchURL, CType(resources.GetObject("txtCheckMakerResearchURL.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtCheckMakerResearchURL, "txtCheckMakerResearchURL")
        Me.txtCheckMakerResearchURL.Name = "txtCheckMakerResearchURL"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckMakerResearchURL, CType(resources.GetObject("txtCheckMakerResearchURL.ShowHelp"), Boolean))
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Name = "Label70"
        Me.HelpProvider1.SetShowHelp(Me.Label70, CType(resources.GetObject("Label70.ShowHelp"), Boolean))
        '
        'tbPOS
        '
        Me.tbPOS.Controls.Add(Me.Button1)
        Me.tbPOS.Controls.Add(Me.ListBox1)
        Me.tbPOS.Controls.Add(Me.Label50)
        Me.tbPOS.Controls.Add(Me.Label49)
        Me.tbPOS.Controls.Add(Me.txtDefaultSalesTaxRate)
        Me.tbPOS.Controls.Add(Me.chkAutoAddAfterBarcodeScan)
        resources.ApplyResources(Me.tbPOS, "tbPOS")
        Me.tbPOS.Name = "tbPOS"
        Me.HelpProvider1.SetShowHelp(Me.tbPOS, CType(resources.GetObject("tbPOS.ShowHelp"), Boolean))
        Me.tbPOS.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.HelpProvider1.SetShowHelp(Me.Button1, CType(resources.GetObject("Button1.ShowHelp"), Boolean))
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.Name = "ListBox1"
        Me.HelpProvider1.SetShowHelp(Me.ListBox1, CType(resources.GetObject("ListBox1.ShowHelp"), Boolean))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Name = "Label50"
        Me.HelpProvider1.SetShowHelp(Me.Label50, CType(resources.GetObject("Label50.ShowHelp"), Boolean))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Name = "Label49"
        Me.HelpProvider1.SetShowHelp(Me.Label49, CType(resources.GetObject("Label49.ShowHelp"), Boolean))
        '
        'txtDefaultSalesTaxRate
        '
        Me.txtDefaultSalesTaxRate.DecimalPlaces = 2
        Me.txtDefaultSalesTaxRate.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        resources.ApplyResources(Me.txtDefaultSalesTaxRate, "txtDefaultSalesTaxRate")
        Me.txtDefaultSalesTaxRate.Name = "txtDefaultSalesTaxRate"
        Me.HelpProvider1.SetShowHelp(Me.txtDefaultSalesTaxRate, CType(resources.GetObject("txtDefaultSalesTaxRate.ShowHelp"), Boolean))
        Me.txtDefaultSalesTaxRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkAutoAddAfterBarcodeScan
        '
        Me.chkAutoAddAfterBarcodeScan.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkAutoAddAfterBarcodeScan, "chkAutoAddAfterBarcodeScan")
        Me.chkAutoAddAfterBarcodeScan.Name = "chkAutoAddAfterBarcodeScan"
        Me.HelpProvider1.SetShowHelp(Me.chkAutoAddAfterBarcodeScan, CType(resources.GetObject("chkAutoAddAfterBarcodeScan.ShowHelp"), Boolean))
        Me.chkAutoAddAfterBarcodeScan.UseVisualStyleBackColor = False
        '
        'tbImageStructure
        '
        Me.tbImageStructure.Controls.Add(Me.Label74)
        Me.tbImageStructure.Controls.Add(Me.optFileStructure)
        Me.tbImageStructure.Controls.Add(Me.optDatabase)
        Me.tbImageStructure.Controls.Add(Me.grpImageAdvanced)
        Me.tbImageStructure.Controls.Add(Me.txtImageRootPath)
        Me.tbImageStructure.Controls.Add(Me.lblImageRootPath)
        Me.tbImageStructure.Controls.Add(Me.btnLocateImageRoot)
        resources.ApplyResources(Me.tbImageStructure, "tbImageStructure")
        Me.tbImageStructure.Name = "tbImageStructure"
        Me.HelpProvider1.SetShowHelp(Me.tbImageStructure, CType(resources.GetObject("tbImageStructure.ShowHelp"), Boolean))
        Me.tbImageStructure.UseVisualStyleBackColor = True
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Name = "Label74"
        Me.HelpProvider1.SetShowHelp(Me.Label74, CType(resources.GetObject("Label74.ShowHelp"), Boolean))
        '
        'optFileStructure
        '
        resources.ApplyResources(Me.optFileStructure, "optFileStructure")
        Me.optFileStructure.BackColor = System.Drawing.Color.Transparent
        Me.optFileStructure.Name = "optFileStructure"
        Me.HelpProvider1.SetShowHelp(Me.optFileStructure, CType(resources.GetObject("optFileStructure.ShowHelp"), Boolean))
        Me.optFileStructure.UseVisualStyleBackColor = False
        '
        'optDatabase
        '
        resources.ApplyResources(Me.optDatabase, "optDatabase")
        Me.optDatabase.BackColor = System.Drawing.Color.Transparent
        Me.optDatabase.Checked = True
        Me.optDatabase.Name = "optDatabase"
        Me.HelpProvider1.SetShowHelp(Me.optDatabase, CType(resources.GetObject("optDatabase.ShowHelp"), Boolean))
        Me.optDatabase.TabStop = True
        Me.optDatabase.UseVisualStyleBackColor = False
        '
        'grpImageAdvanced
        '
        resources.ApplyResources(Me.grpImageAdvanced, "grpImageAdvanced")
        Me.grpImageAdvanced.Controls.Add(Me.lnkViewCF)
        Me.grpImageAdvanced.Controls.Add(Me.lnkViewCI)
        Me.grpImageAdvanced.Controls.Add(Me.lnkViewCP)
        Me.grpImageAdvanced.Controls.Add(Me.lnkViewCR)
        Me.grpImageAdvanced.Controls.Add(Me.lblFileNamingStructureCF)
        Me.grpImageAdvanced.Controls.Add(Me.chkFSIncludeIncludeCustomerFingerprints)
        Me.grpImageAdvanced.Controls.Add(Me.txtFileNamingStructureCF)
        Me.grpImageAdvanced.Controls.Add(Me.txtDirNamingStructureCF)
        Me.grpImageAdvanced.Controls.Add(Me.lblDirNamingStructureCF)
        Me.grpImageAdvanced.Controls.Add(Me.lblFileNamingStructureCI)
        Me.grpImageAdvanced.Controls.Add(Me.chkFSIncludeIncludeCustomerIDs)
        Me.grpImageAdvanced.Controls.Add(Me.txtFileNamingStructureCI)
        Me.grpImageAdvanced.Controls.Add(Me.txtDirNamingStructureCI)
        Me.grpImageAdvanced.Controls.Add(Me.lblDirNamingStructureCI)
        Me.grpImageAdvanced.Controls.Add(Me.lblFileNamingStructureCP)
        Me.grpImageAdvanced.Controls.Add(Me.chkFSIncludeCustomerPictures)
        Me.grpImageAdvanced.Controls.Add(Me.txtFileNamingStructureCP)
        Me.grpImageAdvanced.Controls.Add(Me.txtDirNamingStructureCP)
        Me.grpImageAdvanced.Controls.Add(Me.lblDirNamingStructureCP)
        Me.grpImageAdvanced.Controls.Add(Me.lblFileNamingStructureCR)
        Me.grpImageAdvanced.Controls.Add(Me.chkFSIncludeCheckRecords)
        Me.grpImageAdvanced.Controls.Add(Me.txtFileNamingStructureCR)
        Me.grpImageAdvanced.Controls.Add(Me.txtDirNamingStructureCR)
        Me.grpImageAdvanced.Controls.Add(Me.lblDirNamingStructureCR)
        Me.grpImageAdvanced.Controls.Add(Me.Label75)
        Me.grpImageAdvanced.Name = "grpImageAdvanced"
        Me.HelpProvider1.SetShowHelp(Me.grpImageAdvanced, CType(resources.GetObject("grpImageAdvanced.ShowHelp"), Boolean))
        Me.grpImageAdvanced.TabStop = False
        '
        'lnkViewCF
        '
        resources.ApplyResources(Me.lnkViewCF, "lnkViewCF")
        Me.lnkViewCF.Name = "lnkViewCF"
        Me.HelpProvider1.SetShowHelp(Me.lnkViewCF, CType(resources.GetObject("lnkViewCF.ShowHelp"), Boolean))
        Me.lnkViewCF.TabStop = True
        '
        'lnkViewCI
        '
        resources.ApplyResources(Me.lnkViewCI, "lnkViewCI")
        Me.lnkViewCI.Name = "lnkViewCI"
        Me.HelpProvider1.SetShowHelp(Me.lnkViewCI, CType(resources.GetObject("lnkViewCI.ShowHelp"), Boolean))
        Me.lnkViewCI.TabStop = True
        '
        'lnkViewCP
        '
        resources.ApplyResources(Me.lnkViewCP, "lnkViewCP")
        Me.lnkViewCP.Name = "lnkViewCP"
        Me.HelpProvider1.SetShowHelp(Me.lnkViewCP, CType(resources.GetObject("lnkViewCP.ShowHelp"), Boolean))
        Me.lnkViewCP.TabStop = True
        '
        'lnkViewCR
        '
        resources.ApplyResources(Me.lnkViewCR, "lnkViewCR")
        Me.lnkViewCR.Name = "lnkViewCR"
        Me.HelpProvider1.SetShowHelp(Me.lnkViewCR, CType(resources.GetObject("lnkViewCR.ShowHelp"), Boolean))
        Me.lnkViewCR.TabStop = True
        '
        'lblFileNamingStructureCF
        '
        resources.ApplyResources(Me.lblFileNamingStructureCF, "lblFileNamingStructureCF")
        Me.lblFileNamingStructureCF.BackColor = System.Drawing.Color.Transparent
        Me.lblFileNamingStructureCF.Name = "lblFileNamingStructureCF"
        Me.HelpProvider1.SetShowHelp(Me.lblFileNamingStructureCF, CType(resources.GetObject("lblFileNamingStructureCF.ShowHelp"), Boolean))
        '
        'chkFSIncludeIncludeCustomerFingerprints
        '
        resources.ApplyResources(Me.chkFSIncludeIncludeCustomerFingerprints, "chkFSIncludeIncludeCustomerFingerprints")
        Me.chkFSIncludeIncludeCustomerFingerprints.Name = "chkFSIncludeIncludeCustomerFingerprints"
        Me.HelpProvider1.SetShowHelp(Me.chkFSIncludeIncludeCustomerFingerprints, CType(resources.GetObject("chkFSIncludeIncludeCustomerFingerprints.ShowHelp"), Boolean))
        Me.chkFSIncludeIncludeCustomerFingerprints.UseVisualStyleBackColor = True
        '
        'txtFileNamingStructureCF
        '
        resources.ApplyResources(Me.txtFileNamingStructureCF, "txtFileNamingStructureCF")
        Me.txtFileNamingStructureCF.Name = "txtFileNamingStructureCF"
        Me.HelpProvider1.SetShowHelp(Me.txtFileNamingStructureCF, CType(resources.GetObject("txtFileNamingStructureCF.ShowHelp"), Boolean))
        '
        'txtDirNamingStructureCF
        '
        resources.ApplyResources(Me.txtDirNamingStructureCF, "txtDirNamingStructureCF")
        Me.txtDirNamingStructureCF.Name = "txtDirNamingStructureCF"
        Me.HelpProvider1.SetShowHelp(Me.txtDirNamingStructureCF, CType(resources.GetObject("txtDirNamingStructureCF.ShowHelp"), Boolean))
        '
        'lblDirNamingStructureCF
        '
        resources.ApplyResources(Me.lblDirNamingStructureCF, "lblDirNamingStructureCF")
        Me.lblDirNamingStructureCF.BackColor = System.Drawing.Color.Transparent
        Me.lblDirNamingStructureCF.Name = "lblDirNamingStructureCF"
        Me.HelpProvider1.SetShowHelp(Me.lblDirNamingStructureCF, CType(resources.GetObject("lblDirNamingStructureCF.ShowHelp"), Boolean))
        '
        'lblFileNamingStructureCI
        '
        resources.ApplyResources(Me.lblFileNamingStructureCI, "lblFileNamingStructureCI")
        Me.lblFileNamingStructureCI.BackColor = System.Drawing.Color.Transparent
        Me.lblFileNamingStructureCI.Name = "lblFileNamingStructureCI"
        Me.HelpProvider1.SetShowHelp(Me.lblFileNamingStructureCI, CType(resources.GetObject("lblFileNamingStructureCI.ShowHelp"), Boolean))
        '
        'chkFSIncludeIncludeCustomerIDs
        '
        resources.ApplyResources(Me.chkFSIncludeIncludeCustomerIDs, "chkFSIncludeIncludeCustomerIDs")
        Me.chkFSIncludeIncludeCustomerIDs.Name = "chkFSIncludeIncludeCustomerIDs"
        Me.HelpProvider1.SetShowHelp(Me.chkFSIncludeIncludeCustomerIDs, CType(resources.GetObject("chkFSIncludeIncludeCustomerIDs.ShowHelp"), Boolean))
        Me.chkFSIncludeIncludeCustomerIDs.UseVisualStyleBackColor = True
        '
        'txtFileNamingStructureCI
        '
        resources.ApplyResources(Me.txtFileNamingStructureCI, "txtFileNamingStructureCI")
        Me.txtFileNamingStructureCI.Name = "txtFileNamingStructureCI"
        Me.HelpProvider1.SetShowHelp(Me.txtFileNamingStructureCI, CType(resources.GetObject("txtFileNamingStructureCI.ShowHelp"), Boolean))
        '
        'txtDirNamingStructureCI
        '
        resources.ApplyResources(Me.txtDirNamingStructureCI, "txtDirNamingStructureCI")
        Me.txtDirNamingStructureCI.Name = "txtDirNamingStructureCI"
        Me.HelpProvider1.SetShowHelp(Me.txtDirNamingStructureCI, CType(resources.GetObject("txtDirNamingStructureCI.ShowHelp"), Boolean))
        '
        'lblDirNamingStructureCI
        '
        resources.ApplyResources(Me.lblDirNamingStructureCI, "lblDirNamingStructureCI")
        Me.lblDirNamingStructureCI.BackColor = System.Drawing.Color.Transparent
        Me.lblDirNamingStructureCI.Name = "lblDirNamingStructureCI"
        Me.HelpProvider1.SetShowHelp(Me.lblDirNamingStructureCI, CType(resources.GetObject("lblDirNamingStructureCI.ShowHelp"), Boolean))
        '
        'lblFileNamingStructureCP
        '
        resources.ApplyResources(Me.lblFileNamingStructureCP, "lblFileNamingStructureCP")
        Me.lblFileNamingStructureCP.BackColor = System.Drawing.Color.Transparent
        Me.lblFileNamingStructureCP.Name = "lblFileNamingStructureCP"
        Me.HelpProvider1.SetShowHelp(Me.lblFileNamingStructureCP, CType(resources.GetObject("lblFileNamingStructureCP.ShowHelp"), Boolean))
        '
        'chkFSIncludeCustomerPictures
        '
        resources.ApplyResources(Me.chkFSIncludeCustomerPictures, "chkFSIncludeCustomerPictures")
        Me.chkFSIncludeCustomerPictures.Name = "chkFSIncludeCustomerPictures"
        Me.HelpProvider1.SetShowHelp(Me.chkFSIncludeCustomerPictures, CType(resources.GetObject("chkFSIncludeCustomerPictures.ShowHelp"), Boolean))
        Me.chkFSIncludeCustomerPictures.UseVisualStyleBackColor = True
        '
        'txtFileNamingStructureCP
        '
        resources.ApplyResources(Me.txtFileNamingStructureCP, "txtFileNamingStructureCP")
        Me.txtFileNamingStructureCP.Name = "txtFileNamingStructureCP"
        Me.HelpProvider1.SetShowHelp(Me.txtFileNamingStructureCP, CType(resources.GetObject("txtFileNamingStructureCP.ShowHelp"), Boolean))
        '
        'txtDirNamingStructureCP
        '
        resources.ApplyResources(Me.txtDirNamingStructureCP, "txtDirNamingStructureCP")
        Me.txtDirNamingStructureCP.Name = "txtDirNamingStructureCP"
        Me.HelpProvider1.SetShowHelp(Me.txtDirNamingStructureCP, CType(resources.GetObject("txtDirNamingStructureCP.ShowHelp"), Boolean))
        '
        'lblDirNamingStructureCP
        '
        resources.ApplyResources(Me.lblDirNamingStructureCP, "lblDirNamingStructureCP")
        Me.lblDirNamingStructureCP.BackColor = System.Drawing.Color.Transparent
        Me.lblDirNamingStructureCP.Name = "lblDirNamingStructureCP"
        Me.HelpProvider1.SetShowHelp(Me.lblDirNamingStructureCP, CType(resources.GetObject("lblDirNamingStructureCP.ShowHelp"), Boolean))
        '
        'lblFileNamingStructureCR
        '
        resources.ApplyResources(Me.lblFileNamingStructureCR, "lblFileNamingStructureCR")
        Me.lblFileNamingStructureCR.BackColor = System.Drawing.Color.Transparent
        Me.lblFileNamingStructureCR.Name = "lblFileNamingStructureCR"
        Me.HelpProvider1.SetShowHelp(Me.lblFileNamingStructureCR, CType(resources.GetObject("lblFileNamingStructureCR.ShowHelp"), Boolean))
        '
        'chkFSIncludeCheckRecords
        '
        resources.ApplyResources(Me.chkFSIncludeCheckRecords, "chkFSIncludeCheckRecords")
        Me.chkFSIncludeCheckRecords.Name = "chkFSIncludeCheckRecords"
        Me.HelpProvider1.SetShowHelp(Me.chkFSIncludeCheckRecords, CType(resources.GetObject("chkFSIncludeCheckRecords.ShowHelp"), Boolean))
        Me.chkFSIncludeCheckRecords.UseVisualStyleBackColor = True
        '
        'txtFileNamingStructureCR
        '
        resources.ApplyResources(Me.txtFileNamingStructureCR, "txtFileNamingStructureCR")
        Me.txtFileNamingStructureCR.Name = "txtFileNamingStructureCR"
        Me.HelpProvider1.SetShowHelp(Me.txtFileNamingStructureCR, CType(resources.GetObject("txtFileNamingStructureCR.ShowHelp"), Boolean))
        '
        'txtDirNamingStructureCR
        '
        resources.ApplyResources(Me.txtDirNamingStructureCR, "txtDirNamingStructureCR")
        Me.txtDirNamingStructureCR.Name = "txtDirNamingStructureCR"
        Me.HelpProvider1.SetShowHelp(Me.txtDirNamingStructureCR, CType(resources.GetObject("txtDirNamingStructureCR.ShowHelp"), Boolean))
        '
        'lblDirNamingStructureCR
        '
        resources.ApplyResources(Me.lblDirNamingStructureCR, "lblDirNamingStructureCR")
        Me.lblDirNamingStructureCR.BackColor = System.Drawing.Color.Transparent
        Me.lblDirNamingStructureCR.Name = "lblDirNamingStructureCR"
        Me.HelpProvider1.SetShowHelp(Me.lblDirNamingStructureCR, CType(resources.GetObject("lblDirNamingStructureCR.ShowHelp"), Boolean))
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        Me.HelpProvider1.SetShowHelp(Me.Label75, CType(resources.GetObject("Label75.ShowHelp"), Boolean))
        Me.Label75.Tag = "nc"
        '
        'txtImageRootPath
        '
        resources.ApplyResources(Me.txtImageRootPath, "txtImageRootPath")
        Me.txtImageRootPath.Name = "txtImageRootPath"
        Me.txtImageRootPath.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtImageRootPath, CType(resources.GetObject("txtImageRootPath.ShowHelp"), Boolean))
        '
        'lblImageRootPath
        '
        resources.ApplyResources(Me.lblImageRootPath, "lblImageRootPath")
        Me.lblImageRootPath.BackColor = System.Drawing.Color.Transparent
        Me.lblImageRootPath.Name = "lblImageRootPath"
        Me.HelpProvider1.SetShowHelp(Me.lblImageRootPath, CType(resources.GetObject("lblImageRootPath.ShowHelp"), Boolean))
        '
        'btnLocateImageRoot
        '
        Me.btnLocateImageRoot.BackColor = System.Drawing.Color.Transparent
        Me.btnLocateImageRoot.Image = My.Resources.Resources.search
        resources.ApplyResources(Me.btnLocateImageRoot, "btnLocateImageRoot")
        Me.btnLocateImageRoot.Name = "btnLocateImageRoot"
        Me.HelpProvider1.SetShowHelp(Me.btnLocateImageRoot, CType(resources.GetObject("btnLocateImageRoot.ShowHelp"), Boolean))
        Me.btnLocateImageRoot.UseVisualStyleBackColor = False
        '
        'tbExtensions
        '
        Me.tbExtensions.Controls.Add(Me.lvExtensions)
        resources.ApplyResources(Me.tbExtensions, "tbExtensions")
        Me.tbExtensions.Name = "tbExtensions"
        Me.HelpProvider1.SetShowHelp(Me.tbExtensions, CType(resources.GetObject("tbExtensions.ShowHelp"), Boolean))
        Me.tbExtensions.Tag = "EXT"
        Me.tbExtensions.UseVisualStyleBackColor = True
        '
        'lvExtensions
        '
        resources.ApplyResources(Me.lvExtensions, "lvExtensions")
        Me.lvExtensions.CheckBoxes = True
        Me.lvExtensions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader7, Me.ColumnHeader4, Me.ColumnHeader3})
        Me.lvExtensions.ContextMenuStrip = Me.mnuExtentionInfo
        Me.lvExtensions.FullRowSelect = True
        Me.lvExtensions.GridLines = True
        Me.lvExtensions.Name = "lvExtensions"
        Me.HelpProvider1.SetShowHelp(Me.lvExtensions, CType(resources.GetObject("lvExtensions.ShowHelp"), Boolean))
        Me.lvExtensions.UseCompatibleStateImageBehavior = False
        Me.lvExtensions.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'mnuExtentionInfo
        '
        Me.mnuExtentionInfo.Name = "mnuExtentionInfo"
        Me.HelpProvider1.SetShowHelp(Me.mnuExtentionInfo, CType(resources.GetObject("mnuExtentionInfo.ShowHelp"), Boolean))
        resources.ApplyResources(Me.mnuExtentionInfo, "mnuExtentionInfo")
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'RegularExpressionValidator2
        '
        resources.ApplyResources(Me.RegularExpressionValidator2, "RegularExpressionValidator2")
        Me.RegularExpressionValidator2.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        Me.RegularExpressionValidator2.ValidationExpression = "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2," & _
            "9})$"
        '
        'RegularExpressionValidator1
        '
        resources.ApplyResources(Me.RegularExpressionValidator1, "RegularExpressionValidator1")
        Me.RegularExpressionValidator1.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        Me.RegularExpressionValidator1.ValidationExpression = "^[01]?[- .]?(\([2-9]\d{2}\)|[2-9]\d{2})[- .]?\d{3}[- .]?\d{4}$"
        '
        'RequiredFieldValidator4
        '
        resources.ApplyResources(Me.RequiredFieldValidator4, "RequiredFieldValidator4")
        Me.RequiredFieldValidator4.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'RequiredFieldValidator3
        '
        resources.ApplyResources(Me.RequiredFieldValidator3, "RequiredFieldValidator3")
        Me.RequiredFieldValidator3.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'RequiredFieldValidator2
        '
        resources.ApplyResources(Me.RequiredFieldValidator2, "RequiredFieldValidator2")
        Me.RequiredFieldValidator2.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'RequiredFieldValidator1
        '
        resources.ApplyResources(Me.RequiredFieldValidator1, "RequiredFieldValidator1")
        Me.RequiredFieldValidator1.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'SuperValidator1
        '
        Me.SuperValidator1.ContainerControl = Me
        Me.SuperValidator1.ErrorProvider = Me.ErrorProvider1
        Me.SuperValidator1.Highlighter = Me.Highlighter1
        Me.SuperValidator1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.SuperValidator1.ValidationType = DevComponents.DotNetBar.Validator.eValidationType.ValidatingEventPerControl
        '
        'RegularExpressionValidator3
        '
        resources.ApplyResources(Me.RegularExpressionValidator3, "RegularExpressionValidator3")
        Me.RegularExpressionValidator3.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        Me.RegularExpressionValidator3.ValidationExpression = "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2," & _
            "9})$"
        '
        'RequiredFieldValidator6
        '
        resources.ApplyResources(Me.RequiredFieldValidator6, "RequiredFieldValidator6")
        Me.RequiredFieldValidator6.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'RegularExpressionValidator4
        '
        resources.ApplyResources(Me.RegularExpressionValidator4, "RegularExpressionValidator4")
        Me.RegularExpressionValidator4.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        Me.RegularExpressionValidator4.ValidationExpression = "^[01]?[- .]?(\([2-9]\d{2}\)|[2-9]\d{2})[- .]?\d{3}[- .]?\d{4}$"
        '
        'RequiredFieldValidator11
        '
        resources.ApplyResources(Me.RequiredFieldValidator11, "RequiredFieldValidator11")
        Me.RequiredFieldValidator11.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'RequiredFieldValidator10
        '
        resources.ApplyResources(Me.RequiredFieldValidator10, "RequiredFieldValidator10")
        Me.RequiredFieldValidator10.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'RequiredFieldValidator9
        '
        resources.ApplyResources(Me.RequiredFieldValidator9, "RequiredFieldValidator9")
        Me.RequiredFieldValidator9.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'RequiredFieldValidator5
        '
        resources.ApplyResources(Me.RequiredFieldValidator5, "RequiredFieldValidator5")
        Me.RequiredFieldValidator5.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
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
        'RequiredFieldValidator7
        '
        resources.ApplyResources(Me.RequiredFieldValidator7, "RequiredFieldValidator7")
        Me.RequiredFieldValidator7.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'RequiredFieldValidator8
        '
        resources.ApplyResources(Me.RequiredFieldValidator8, "RequiredFieldValidator8")
        Me.RequiredFieldValidator8.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'frmSetup
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.XPanderList1)
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.MaximizeBox = False
        Me.Name = "frmSetup"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.Tag = "GENERAL"
        Me.XPanderList1.ResumeLayout(False)
        Me.XPander1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.tbGeneral.PerformLayout()
        CType(Me.txtBackupReminderDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDrawerCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbCompany.ResumeLayout(False)
        Me.tbCompany.PerformLayout()
        CType(Me.LocationSwitcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbDatabase.ResumeLayout(False)
        Me.tbDatabase.PerformLayout()
        Me.grpConnectionTools.ResumeLayout(False)
        Me.grpSQLTools.ResumeLayout(False)
        Me.tbPrinters.ResumeLayout(False)
        Me.tbPrinters.PerformLayout()
        CType(Me.txtReceiptCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tbCheckService.ResumeLayout(False)
        Me.tbCheckService.PerformLayout()
        CType(Me.txtServiceTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVerificationMultiplier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbBumpCodes.ResumeLayout(False)
        Me.tbBumpCodes.PerformLayout()
        Me.tbMisc.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.tbCheck1.ResumeLayout(False)
        Me.tbCheck1.PerformLayout()
        CType(Me.txtMaxRecordsPerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSEQCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutoDetectMultiCompanyCheckDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutoClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutoDetectMultiCheckDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbCheck2.ResumeLayout(False)
        Me.tbCheck2.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPOS.ResumeLayout(False)
        Me.tbPOS.PerformLayout()
        CType(Me.txtDefaultSalesTaxRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbImageStructure.ResumeLayout(False)
        Me.tbImageStructure.PerformLayout()
        Me.grpImageAdvanced.ResumeLayout(False)
        Me.grpImageAdvanced.PerformLayout()
        Me.tbExtensions.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
