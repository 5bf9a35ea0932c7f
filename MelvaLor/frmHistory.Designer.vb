Partial Class frmHistory
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistory))
        Me.XPanderList1 = New XPanderControl.XPanderList()
        Me.XPander2 = New XPanderControl.XPander()
        Me.txtConductor = New System.Windows.Forms.TextBox()
        Me.txtCheckType = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lblBadImageBackNone = New System.Windows.Forms.Label()
        Me.lblBadImageFrontNone = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.picBadBack = New System.Windows.Forms.PictureBox()
        Me.picBadFront = New System.Windows.Forms.PictureBox()
        Me.lblImageBackNone = New System.Windows.Forms.Label()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.H1 = New System.Windows.Forms.HScrollBar()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.txtOfficer = New System.Windows.Forms.TextBox()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtFee = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.txtCheckNo = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblImageFrontNone = New System.Windows.Forms.Label()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lvHistory = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuVoidTransaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSpacer = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintCheckInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGetCheck21Status = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFlagPending = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFlagGood = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFlagBad = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTransferCheckTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuChangeConductor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeCheckTypeTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeCheckTypeToPersonal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeCheckTypeToPayroll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeCheckTypeToGovernment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeCheckTypeToCorporate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeCheckTypeToThirdParty = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeCheckTypeToOther = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.XPander1 = New XPanderControl.XPander()
        Me.btnSwitch = New System.Windows.Forms.Button()
        Me.lblFingerprintOnFile = New System.Windows.Forms.Label()
        Me.lblIDOnFile = New System.Windows.Forms.Label()
        Me.lblPhotoOnFile = New System.Windows.Forms.Label()
        Me.lblFingerprintLabel = New System.Windows.Forms.Label()
        Me.lblIDLabel = New System.Windows.Forms.Label()
        Me.lblPhotoLabel = New System.Windows.Forms.Label()
        Me.txtBadTotal = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBadYTD = New System.Windows.Forms.TextBox()
        Me.txtChecksYTD = New System.Windows.Forms.TextBox()
        Me.txtCustSince = New System.Windows.Forms.TextBox()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.XPanderList1.SuspendLayout()
        Me.XPander2.SuspendLayout()
        CType(Me.picBadBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBadFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.XPander1.SuspendLayout()
        Me.SuspendLayout()
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.XPander2)
        Me.XPanderList1.Controls.Add(Me.lvHistory)
        Me.XPanderList1.Controls.Add(Me.btnPrint)
        Me.XPanderList1.Controls.Add(Me.btnClose)
        Me.XPanderList1.Name = "XPanderList1"
        Me.HelpProvider1.SetShowHelp(Me.XPanderList1, CType(resources.GetObject("XPanderList1.ShowHelp"), Boolean))
        '
        'XPander2
        '
        resources.ApplyResources(Me.XPander2, "XPander2")
        Me.XPander2.BackColor = System.Drawing.Color.Transparent
        Me.XPander2.Controls.Add(Me.txtConductor)
        Me.XPander2.Controls.Add(Me.txtCheckType)
        Me.XPander2.Controls.Add(Me.Label19)
        Me.XPander2.Controls.Add(Me.Label20)
        Me.XPander2.Controls.Add(Me.btnDelete)
        Me.XPander2.Controls.Add(Me.btnUpdate)
        Me.XPander2.Controls.Add(Me.btnAdd)
        Me.XPander2.Controls.Add(Me.lblBadImageBackNone)
        Me.XPander2.Controls.Add(Me.lblBadImageFrontNone)
        Me.XPander2.Controls.Add(Me.Label22)
        Me.XPander2.Controls.Add(Me.picBadBack)
        Me.XPander2.Controls.Add(Me.picBadFront)
        Me.XPander2.Controls.Add(Me.lblImageBackNone)
        Me.XPander2.Controls.Add(Me.txtOther)
        Me.XPander2.Controls.Add(Me.Label18)
        Me.XPander2.Controls.Add(Me.Label17)
        Me.XPander2.Controls.Add(Me.picBack)
        Me.XPander2.Controls.Add(Me.H1)
        Me.XPander2.Controls.Add(Me.txtNotes)
        Me.XPander2.Controls.Add(Me.txtBankName)
        Me.XPander2.Controls.Add(Me.txtCompanyName)
        Me.XPander2.Controls.Add(Me.txtOfficer)
        Me.XPander2.Controls.Add(Me.txtStatus)
        Me.XPander2.Controls.Add(Me.txtTotal)
        Me.XPander2.Controls.Add(Me.txtFee)
        Me.XPander2.Controls.Add(Me.Label15)
        Me.XPander2.Controls.Add(Me.txtAmount)
        Me.XPander2.Controls.Add(Me.txtDate)
        Me.XPander2.Controls.Add(Me.txtCheckNo)
        Me.XPander2.Controls.Add(Me.Label14)
        Me.XPander2.Controls.Add(Me.Label13)
        Me.XPander2.Controls.Add(Me.Label12)
        Me.XPander2.Controls.Add(Me.Label11)
        Me.XPander2.Controls.Add(Me.Label10)
        Me.XPander2.Controls.Add(Me.Label9)
        Me.XPander2.Controls.Add(Me.lblCompanyName)
        Me.XPander2.Controls.Add(Me.Label7)
        Me.XPander2.Controls.Add(Me.Label6)
        Me.XPander2.Controls.Add(Me.lblImageFrontNone)
        Me.XPander2.Controls.Add(Me.picFront)
        Me.XPander2.Controls.Add(Me.Label16)
        Me.XPander2.Controls.Add(Me.Label21)
        Me.XPander2.Name = "XPander2"
        Me.HelpProvider1.SetShowHelp(Me.XPander2, CType(resources.GetObject("XPander2.ShowHelp"), Boolean))
        Me.XPander2.Tag = 0
        '
        'txtConductor
        '
        resources.ApplyResources(Me.txtConductor, "txtConductor")
        Me.txtConductor.Name = "txtConductor"
        Me.txtConductor.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtConductor, CType(resources.GetObject("txtConductor.ShowHelp"), Boolean))
        '
        'txtCheckType
        '
        resources.ApplyResources(Me.txtCheckType, "txtCheckType")
        Me.txtCheckType.Name = "txtCheckType"
        Me.txtCheckType.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtCheckType, CType(resources.GetObject("txtCheckType.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.White
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.HelpProvider1.SetShowHelp(Me.btnDelete, CType(resources.GetObject("btnDelete.ShowHelp"), Boolean))
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnUpdate, "btnUpdate")
        Me.btnUpdate.ForeColor = System.Drawing.Color.Orange
        Me.btnUpdate.Name = "btnUpdate"
        Me.HelpProvider1.SetShowHelp(Me.btnUpdate, CType(resources.GetObject("btnUpdate.ShowHelp"), Boolean))
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.White
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Image = My.Resources.ImageResource16.plus
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        Me.HelpProvider1.SetShowHelp(Me.btnAdd, CType(resources.GetObject("btnAdd.ShowHelp"), Boolean))
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'lblBadImageBackNone
        '
        Me.lblBadImageBackNone.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblBadImageBackNone, "lblBadImageBackNone")
        Me.lblBadImageBackNone.Name = "lblBadImageBackNone"
        Me.HelpProvider1.SetShowHelp(Me.lblBadImageBackNone, CType(resources.GetObject("lblBadImageBackNone.ShowHelp"), Boolean))
        '
        'lblBadImageFrontNone
        '
        Me.lblBadImageFrontNone.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblBadImageFrontNone, "lblBadImageFrontNone")
        Me.lblBadImageFrontNone.Name = "lblBadImageFrontNone"
        Me.HelpProvider1.SetShowHelp(Me.lblBadImageFrontNone, CType(resources.GetObject("lblBadImageFrontNone.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'picBadBack
        '
        Me.picBadBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picBadBack, "picBadBack")
        Me.picBadBack.Name = "picBadBack"
        Me.HelpProvider1.SetShowHelp(Me.picBadBack, CType(resources.GetObject("picBadBack.ShowHelp"), Boolean))
        Me.picBadBack.TabStop = False
        '
        'picBadFront
        '
        Me.picBadFront.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picBadFront, "picBadFront")
        Me.picBadFront.Name = "picBadFront"
        Me.HelpProvider1.SetShowHelp(Me.picBadFront, CType(resources.GetObject("picBadFront.ShowHelp"), Boolean))
        Me.picBadFront.TabStop = False
        '
        'lblImageBackNone
        '
        Me.lblImageBackNone.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblImageBackNone, "lblImageBackNone")
        Me.lblImageBackNone.Name = "lblImageBackNone"
        Me.HelpProvider1.SetShowHelp(Me.lblImageBackNone, CType(resources.GetObject("lblImageBackNone.ShowHelp"), Boolean))
        '
        'txtOther
        '
        resources.ApplyResources(Me.txtOther, "txtOther")
        Me.txtOther.Name = "txtOther"
        Me.txtOther.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtOther, CType(resources.GetObject("txtOther.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'picBack
        '
        Me.picBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picBack, "picBack")
        Me.picBack.Name = "picBack"
        Me.HelpProvider1.SetShowHelp(Me.picBack, CType(resources.GetObject("picBack.ShowHelp"), Boolean))
        Me.picBack.TabStop = False
        '
        'H1
        '
        resources.ApplyResources(Me.H1, "H1")
        Me.H1.LargeChange = 1
        Me.H1.Name = "H1"
        Me.HelpProvider1.SetShowHelp(Me.H1, CType(resources.GetObject("H1.ShowHelp"), Boolean))
        '
        'txtNotes
        '
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtNotes, CType(resources.GetObject("txtNotes.ShowHelp"), Boolean))
        '
        'txtBankName
        '
        resources.ApplyResources(Me.txtBankName, "txtBankName")
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtBankName, CType(resources.GetObject("txtBankName.ShowHelp"), Boolean))
        '
        'txtCompanyName
        '
        resources.ApplyResources(Me.txtCompanyName, "txtCompanyName")
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyName, CType(resources.GetObject("txtCompanyName.ShowHelp"), Boolean))
        '
        'txtOfficer
        '
        resources.ApplyResources(Me.txtOfficer, "txtOfficer")
        Me.txtOfficer.Name = "txtOfficer"
        Me.txtOfficer.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtOfficer, CType(resources.GetObject("txtOfficer.ShowHelp"), Boolean))
        '
        'txtStatus
        '
        resources.ApplyResources(Me.txtStatus, "txtStatus")
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtStatus, CType(resources.GetObject("txtStatus.ShowHelp"), Boolean))
        '
        'txtTotal
        '
        resources.ApplyResources(Me.txtTotal, "txtTotal")
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtTotal, CType(resources.GetObject("txtTotal.ShowHelp"), Boolean))
        '
        'txtFee
        '
        resources.ApplyResources(Me.txtFee, "txtFee")
        Me.txtFee.Name = "txtFee"
        Me.txtFee.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtFee, CType(resources.GetObject("txtFee.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'txtAmount
        '
        resources.ApplyResources(Me.txtAmount, "txtAmount")
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtAmount, CType(resources.GetObject("txtAmount.ShowHelp"), Boolean))
        '
        'txtDate
        '
        resources.ApplyResources(Me.txtDate, "txtDate")
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtDate, CType(resources.GetObject("txtDate.ShowHelp"), Boolean))
        '
        'txtCheckNo
        '
        resources.ApplyResources(Me.txtCheckNo, "txtCheckNo")
        Me.txtCheckNo.Name = "txtCheckNo"
        Me.txtCheckNo.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtCheckNo, CType(resources.GetObject("txtCheckNo.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'lblCompanyName
        '
        resources.ApplyResources(Me.lblCompanyName, "lblCompanyName")
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.HelpProvider1.SetShowHelp(Me.lblCompanyName, CType(resources.GetObject("lblCompanyName.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'lblImageFrontNone
        '
        Me.lblImageFrontNone.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblImageFrontNone, "lblImageFrontNone")
        Me.lblImageFrontNone.Name = "lblImageFrontNone"
        Me.HelpProvider1.SetShowHelp(Me.lblImageFrontNone, CType(resources.GetObject("lblImageFrontNone.ShowHelp"), Boolean))
        '
        'picFront
        '
        Me.picFront.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picFront, "picFront")
        Me.picFront.Name = "picFront"
        Me.HelpProvider1.SetShowHelp(Me.picFront, CType(resources.GetObject("picFront.ShowHelp"), Boolean))
        Me.picFront.TabStop = False
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'lvHistory
        '
        resources.ApplyResources(Me.lvHistory, "lvHistory")
        Me.lvHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader6, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvHistory.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvHistory.FullRowSelect = True
        Me.lvHistory.GridLines = True
        Me.lvHistory.Name = "lvHistory"
        Me.HelpProvider1.SetShowHelp(Me.lvHistory, CType(resources.GetObject("lvHistory.ShowHelp"), Boolean))
        Me.lvHistory.UseCompatibleStateImageBehavior = False
        Me.lvHistory.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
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
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVoidTransaction, Me.mnuSpacer, Me.mnuPrintReceipt, Me.mnuPrintCheckInfo, Me.mnuGetCheck21Status, Me.ToolStripMenuItem1, Me.mnuFlagPending, Me.mnuFlagGood, Me.ToolStripMenuItem2, Me.mnuFlagBad, Me.ToolStripMenuItem3, Me.mnuTransferCheckTo, Me.ToolStripMenuItem4, Me.mnuChangeConductor, Me.mnuChangeCheckTypeTo})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.ContextMenuStrip1, CType(resources.GetObject("ContextMenuStrip1.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'mnuVoidTransaction
        '
        resources.ApplyResources(Me.mnuVoidTransaction, "mnuVoidTransaction")
        Me.mnuVoidTransaction.Name = "mnuVoidTransaction"
        '
        'mnuSpacer
        '
        Me.mnuSpacer.Name = "mnuSpacer"
        resources.ApplyResources(Me.mnuSpacer, "mnuSpacer")
        '
        'mnuPrintReceipt
        '
        resources.ApplyResources(Me.mnuPrintReceipt, "mnuPrintReceipt")
        Me.mnuPrintReceipt.Name = "mnuPrintReceipt"
        '
        'mnuPrintCheckInfo
        '
        Me.mnuPrintCheckInfo.Name = "mnuPrintCheckInfo"
        resources.ApplyResources(Me.mnuPrintCheckInfo, "mnuPrintCheckInfo")
        '
        'mnuGetCheck21Status
        '
        Me.mnuGetCheck21Status.Name = "mnuGetCheck21Status"
        resources.ApplyResources(Me.mnuGetCheck21Status, "mnuGetCheck21Status")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'mnuFlagPending
        '
        Me.mnuFlagPending.Name = "mnuFlagPending"
        resources.ApplyResources(Me.mnuFlagPending, "mnuFlagPending")
        '
        'mnuFlagGood
        '
        Me.mnuFlagGood.ForeColor = System.Drawing.Color.Blue
        Me.mnuFlagGood.Name = "mnuFlagGood"
        resources.ApplyResources(Me.mnuFlagGood, "mnuFlagGood")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'mnuFlagBad
        '
        resources.ApplyResources(Me.mnuFlagBad, "mnuFlagBad")
        Me.mnuFlagBad.ForeColor = System.Drawing.Color.Red
        Me.mnuFlagBad.Name = "mnuFlagBad"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'mnuTransferCheckTo
        '
        Me.mnuTransferCheckTo.Name = "mnuTransferCheckTo"
        resources.ApplyResources(Me.mnuTransferCheckTo, "mnuTransferCheckTo")
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        '
        'mnuChangeConductor
        '
        Me.mnuChangeConductor.Name = "mnuChangeConductor"
        resources.ApplyResources(Me.mnuChangeConductor, "mnuChangeConductor")
        '
        'mnuChangeCheckTypeTo
        '
        Me.mnuChangeCheckTypeTo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChangeCheckTypeToPersonal, Me.mnuChangeCheckTypeToPayroll, Me.mnuChangeCheckTypeToGovernment, Me.mnuChangeCheckTypeToCorporate, Me.mnuChangeCheckTypeToThirdParty, Me.mnuChangeCheckTypeToOther})
        Me.mnuChangeCheckTypeTo.Name = "mnuChangeCheckTypeTo"
        resources.ApplyResources(Me.mnuChangeCheckTypeTo, "mnuChangeCheckTypeTo")
        '
        'mnuChangeCheckTypeToPersonal
        '
        Me.mnuChangeCheckTypeToPersonal.Name = "mnuChangeCheckTypeToPersonal"
        resources.ApplyResources(Me.mnuChangeCheckTypeToPersonal, "mnuChangeCheckTypeToPersonal")
        '
        'mnuChangeCheckTypeToPayroll
        '
        Me.mnuChangeCheckTypeToPayroll.Name = "mnuChangeCheckTypeToPayroll"
        resources.ApplyResources(Me.mnuChangeCheckTypeToPayroll, "mnuChangeCheckTypeToPayroll")
        '
        'mnuChangeCheckTypeToGovernment
        '
        Me.mnuChangeCheckTypeToGovernment.Name = "mnuChangeCheckTypeToGovernment"
        resources.ApplyResources(Me.mnuChangeCheckTypeToGovernment, "mnuChangeCheckTypeToGovernment")
        '
        'mnuChangeCheckTypeToCorporate
        '
        Me.mnuChangeCheckTypeToCorporate.Name = "mnuChangeCheckTypeToCorporate"
        resources.ApplyResources(Me.mnuChangeCheckTypeToCorporate, "mnuChangeCheckTypeToCorporate")
        '
        'mnuChangeCheckTypeToThirdParty
        '
        Me.mnuChangeCheckTypeToThirdParty.Name = "mnuChangeCheckTypeToThirdParty"
        resources.ApplyResources(Me.mnuChangeCheckTypeToThirdParty, "mnuChangeCheckTypeToThirdParty")
        '
        'mnuChangeCheckTypeToOther
        '
        Me.mnuChangeCheckTypeToOther.Name = "mnuChangeCheckTypeToOther"
        resources.ApplyResources(Me.mnuChangeCheckTypeToOther, "mnuChangeCheckTypeToOther")
        '
        'btnPrint
        '
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnPrint.Name = "btnPrint"
        Me.HelpProvider1.SetShowHelp(Me.btnPrint, CType(resources.GetObject("btnPrint.ShowHelp"), Boolean))
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        Me.HelpProvider1.SetShowHelp(Me.btnClose, CType(resources.GetObject("btnClose.ShowHelp"), Boolean))
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'XPander1
        '
        resources.ApplyResources(Me.XPander1, "XPander1")
        Me.XPander1.BackColor = System.Drawing.Color.Transparent
        Me.XPander1.Controls.Add(Me.btnSwitch)
        Me.XPander1.Controls.Add(Me.lblFingerprintOnFile)
        Me.XPander1.Controls.Add(Me.lblIDOnFile)
        Me.XPander1.Controls.Add(Me.lblPhotoOnFile)
        Me.XPander1.Controls.Add(Me.lblFingerprintLabel)
        Me.XPander1.Controls.Add(Me.lblIDLabel)
        Me.XPander1.Controls.Add(Me.lblPhotoLabel)
        Me.XPander1.Controls.Add(Me.txtBadTotal)
        Me.XPander1.Controls.Add(Me.Label4)
        Me.XPander1.Controls.Add(Me.txtBadYTD)
        Me.XPander1.Controls.Add(Me.txtChecksYTD)
        Me.XPander1.Controls.Add(Me.txtCustSince)
        Me.XPander1.Controls.Add(Me.txtCustName)
        Me.XPander1.Controls.Add(Me.Label5)
        Me.XPander1.Controls.Add(Me.Label3)
        Me.XPander1.Controls.Add(Me.Label2)
        Me.XPander1.Controls.Add(Me.Label1)
        Me.XPander1.Name = "XPander1"
        Me.HelpProvider1.SetShowHelp(Me.XPander1, CType(resources.GetObject("XPander1.ShowHelp"), Boolean))
        Me.XPander1.Tag = "TLR"
        '
        'btnSwitch
        '
        Me.btnSwitch.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnSwitch, "btnSwitch")
        Me.btnSwitch.Name = "btnSwitch"
        Me.HelpProvider1.SetShowHelp(Me.btnSwitch, CType(resources.GetObject("btnSwitch.ShowHelp"), Boolean))
        Me.btnSwitch.UseVisualStyleBackColor = False
        '
        'lblFingerprintOnFile
        '
        resources.ApplyResources(Me.lblFingerprintOnFile, "lblFingerprintOnFile")
        Me.lblFingerprintOnFile.ForeColor = System.Drawing.Color.Red
        Me.lblFingerprintOnFile.Name = "lblFingerprintOnFile"
        Me.HelpProvider1.SetShowHelp(Me.lblFingerprintOnFile, CType(resources.GetObject("lblFingerprintOnFile.ShowHelp"), Boolean))
        Me.lblFingerprintOnFile.Tag = "nc"
        '
        'lblIDOnFile
        '
        resources.ApplyResources(Me.lblIDOnFile, "lblIDOnFile")
        Me.lblIDOnFile.ForeColor = System.Drawing.Color.Red
        Me.lblIDOnFile.Name = "lblIDOnFile"
        Me.HelpProvider1.SetShowHelp(Me.lblIDOnFile, CType(resources.GetObject("lblIDOnFile.ShowHelp"), Boolean))
        Me.lblIDOnFile.Tag = "nc"
        '
        'lblPhotoOnFile
        '
        resources.ApplyResources(Me.lblPhotoOnFile, "lblPhotoOnFile")
        Me.lblPhotoOnFile.ForeColor = System.Drawing.Color.Red
        Me.lblPhotoOnFile.Name = "lblPhotoOnFile"
        Me.HelpProvider1.SetShowHelp(Me.lblPhotoOnFile, CType(resources.GetObject("lblPhotoOnFile.ShowHelp"), Boolean))
        Me.lblPhotoOnFile.Tag = "nc"
        '
        'lblFingerprintLabel
        '
        resources.ApplyResources(Me.lblFingerprintLabel, "lblFingerprintLabel")
        Me.lblFingerprintLabel.Name = "lblFingerprintLabel"
        Me.HelpProvider1.SetShowHelp(Me.lblFingerprintLabel, CType(resources.GetObject("lblFingerprintLabel.ShowHelp"), Boolean))
        '
        'lblIDLabel
        '
        resources.ApplyResources(Me.lblIDLabel, "lblIDLabel")
        Me.lblIDLabel.Name = "lblIDLabel"
        Me.HelpProvider1.SetShowHelp(Me.lblIDLabel, CType(resources.GetObject("lblIDLabel.ShowHelp"), Boolean))
        '
        'lblPhotoLabel
        '
        resources.ApplyResources(Me.lblPhotoLabel, "lblPhotoLabel")
        Me.lblPhotoLabel.Name = "lblPhotoLabel"
        Me.HelpProvider1.SetShowHelp(Me.lblPhotoLabel, CType(resources.GetObject("lblPhotoLabel.ShowHelp"), Boolean))
        '
        'txtBadTotal
        '
        resources.ApplyResources(Me.txtBadTotal, "txtBadTotal")
        Me.txtBadTotal.Name = "txtBadTotal"
        Me.txtBadTotal.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtBadTotal, CType(resources.GetObject("txtBadTotal.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'txtBadYTD
        '
        resources.ApplyResources(Me.txtBadYTD, "txtBadYTD")
        Me.txtBadYTD.Name = "txtBadYTD"
        Me.txtBadYTD.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtBadYTD, CType(resources.GetObject("txtBadYTD.ShowHelp"), Boolean))
        '
        'txtChecksYTD
        '
        resources.ApplyResources(Me.txtChecksYTD, "txtChecksYTD")
        Me.txtChecksYTD.Name = "txtChecksYTD"
        Me.txtChecksYTD.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtChecksYTD, CType(resources.GetObject("txtChecksYTD.ShowHelp"), Boolean))
        '
        'txtCustSince
        '
        resources.ApplyResources(Me.txtCustSince, "txtCustSince")
        Me.txtCustSince.Name = "txtCustSince"
        Me.txtCustSince.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtCustSince, CType(resources.GetObject("txtCustSince.ShowHelp"), Boolean))
        '
        'txtCustName
        '
        resources.ApplyResources(Me.txtCustName, "txtCustName")
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtCustName, CType(resources.GetObject("txtCustName.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'frmHistory
        '
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.XPander1)
        Me.Controls.Add(Me.XPanderList1)
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.Name = "frmHistory"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.XPanderList1.ResumeLayout(False)
        Me.XPander2.ResumeLayout(False)
        Me.XPander2.PerformLayout()
        CType(Me.picBadBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBadFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.XPander1.ResumeLayout(False)
        Me.XPander1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
