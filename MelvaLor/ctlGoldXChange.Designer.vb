<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGoldXChange
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlGoldXChange))
        Me.xlMicroSale = New XPanderControl.XPanderList()
        Me.dtDate = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker()
        Me.btnClear = New DevComponents.DotNetBar.ButtonX()
        Me.btnSaveNew = New DevComponents.DotNetBar.ButtonX()
        Me.btnSavePrint = New DevComponents.DotNetBar.ButtonX()
        Me.lblTotalPayout = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tbItems = New System.Windows.Forms.TabControl()
        Me.tbGold = New System.Windows.Forms.TabPage()
        Me.btnDeleteItem = New DevComponents.DotNetBar.ButtonX()
        Me.btnAddItem = New DevComponents.DotNetBar.ButtonX()
        Me.btnQuickCalc = New System.Windows.Forms.Button()
        Me.cboGPromotion = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtGQty = New System.Windows.Forms.NumericUpDown()
        Me.txtGDescription = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtGValue = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtGGrams = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboGCarats = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbDiamond = New System.Windows.Forms.TabPage()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.cboDPromotion = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.YF = New System.Windows.Forms.ComboBox()
        Me.YC = New System.Windows.Forms.ComboBox()
        Me.WF = New System.Windows.Forms.ComboBox()
        Me.WC = New System.Windows.Forms.ComboBox()
        Me.cboDDepth = New System.Windows.Forms.ComboBox()
        Me.cboDDiameter = New System.Windows.Forms.ComboBox()
        Me.txtDQty = New System.Windows.Forms.NumericUpDown()
        Me.txtDValue = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtDDescription = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cboDCut = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cboDType = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboDCarats = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbPlatinum = New System.Windows.Forms.TabPage()
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX4 = New DevComponents.DotNetBar.ButtonX()
        Me.cboPPromotion = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtPQty = New System.Windows.Forms.NumericUpDown()
        Me.txtPDescription = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtPValue = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPGrams = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbSilver = New System.Windows.Forms.TabPage()
        Me.ButtonX5 = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX6 = New DevComponents.DotNetBar.ButtonX()
        Me.cboSPromotion = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtSQty = New System.Windows.Forms.NumericUpDown()
        Me.txtSDescription = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtSValue = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSGrams = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lvItems = New System.Windows.Forms.ListView()
        Me.colQty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCarats = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colGrams = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colOunces = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDiameter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDepth = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCut = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPromotion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValue = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxMenuPrintMicroSaleReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxMenuVoidMicroSale = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.xlMicroSale.SuspendLayout()
        CType(Me.dtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbItems.SuspendLayout()
        Me.tbGold.SuspendLayout()
        CType(Me.txtGQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGGrams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbDiamond.SuspendLayout()
        CType(Me.txtDQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPlatinum.SuspendLayout()
        CType(Me.txtPQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPGrams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbSilver.SuspendLayout()
        CType(Me.txtSQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSGrams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'xlMicroSale
        '
        resources.ApplyResources(Me.xlMicroSale, "xlMicroSale")
        Me.xlMicroSale.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.xlMicroSale.Controls.Add(Me.dtDate)
        Me.xlMicroSale.Controls.Add(Me.btnClear)
        Me.xlMicroSale.Controls.Add(Me.btnSaveNew)
        Me.xlMicroSale.Controls.Add(Me.btnSavePrint)
        Me.xlMicroSale.Controls.Add(Me.lblTotalPayout)
        Me.xlMicroSale.Controls.Add(Me.Label41)
        Me.xlMicroSale.Controls.Add(Me.btnScan)
        Me.xlMicroSale.Controls.Add(Me.Label36)
        Me.xlMicroSale.Controls.Add(Me.Label35)
        Me.xlMicroSale.Controls.Add(Me.Label34)
        Me.xlMicroSale.Controls.Add(Me.Label33)
        Me.xlMicroSale.Controls.Add(Me.tbItems)
        Me.xlMicroSale.Controls.Add(Me.txtLastName)
        Me.xlMicroSale.Controls.Add(Me.txtFirstName)
        Me.xlMicroSale.Controls.Add(Me.Label6)
        Me.xlMicroSale.Controls.Add(Me.Label5)
        Me.xlMicroSale.Controls.Add(Me.Label4)
        Me.xlMicroSale.Controls.Add(Me.lvItems)
        Me.xlMicroSale.Name = "xlMicroSale"
        '
        'dtDate
        '
        Me.dtDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.dtDate, "dtDate")
        Me.dtDate.CustomFormat = "MM/yyyy"
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Highlighter1.SetHighlightOnFocus(Me.dtDate, CType(resources.GetObject("dtDate.HighlightOnFocus"), Boolean))
        Me.dtDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Offset = New System.Drawing.Size(3, 0)
        Me.dtDate.TabKeyNavigationMode = CType(1, VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes)
        Me.dtDate.Value = Nothing
        '
        'btnClear
        '
        Me.btnClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnClear, "btnClear")
        Me.btnClear.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.btnClear, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClear.SuperTooltip"), resources.GetString("btnClear.SuperTooltip1"), resources.GetString("btnClear.SuperTooltip2"), CType(resources.GetObject("btnClear.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClear.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClear.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnSaveNew
        '
        Me.btnSaveNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnSaveNew, "btnSaveNew")
        Me.btnSaveNew.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveNew.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.btnSaveNew, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnSaveNew.SuperTooltip"), resources.GetString("btnSaveNew.SuperTooltip1"), resources.GetString("btnSaveNew.SuperTooltip2"), CType(resources.GetObject("btnSaveNew.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnSaveNew.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnSaveNew.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnSavePrint
        '
        Me.btnSavePrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnSavePrint, "btnSavePrint")
        Me.btnSavePrint.BackColor = System.Drawing.Color.Transparent
        Me.btnSavePrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSavePrint.Name = "btnSavePrint"
        Me.btnSavePrint.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.btnSavePrint, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnSavePrint.SuperTooltip"), resources.GetString("btnSavePrint.SuperTooltip1"), resources.GetString("btnSavePrint.SuperTooltip2"), CType(resources.GetObject("btnSavePrint.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnSavePrint.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnSavePrint.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'lblTotalPayout
        '
        resources.ApplyResources(Me.lblTotalPayout, "lblTotalPayout")
        Me.lblTotalPayout.ForeColor = System.Drawing.Color.Purple
        Me.lblTotalPayout.Name = "lblTotalPayout"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.Purple
        Me.Label41.Name = "Label41"
        '
        'btnScan
        '
        resources.ApplyResources(Me.btnScan, "btnScan")
        Me.btnScan.BackColor = System.Drawing.Color.Transparent
        Me.btnScan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnScan.Name = "btnScan"
        Me.btnScan.TabStop = False
        Me.btnScan.UseVisualStyleBackColor = False
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Name = "Label36"
        Me.Label36.Tag = "nc"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.BackColor = System.Drawing.Color.MediumOrchid
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Name = "Label35"
        Me.Label35.Tag = "nc"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.White
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Name = "Label34"
        Me.Label34.Tag = "nc"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Gold
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Name = "Label33"
        Me.Label33.Tag = "nc"
        '
        'tbItems
        '
        resources.ApplyResources(Me.tbItems, "tbItems")
        Me.tbItems.Controls.Add(Me.tbGold)
        Me.tbItems.Controls.Add(Me.tbDiamond)
        Me.tbItems.Controls.Add(Me.tbPlatinum)
        Me.tbItems.Controls.Add(Me.tbSilver)
        Me.tbItems.Name = "tbItems"
        Me.tbItems.SelectedIndex = 0
        '
        'tbGold
        '
        Me.tbGold.Controls.Add(Me.btnDeleteItem)
        Me.tbGold.Controls.Add(Me.btnAddItem)
        Me.tbGold.Controls.Add(Me.btnQuickCalc)
        Me.tbGold.Controls.Add(Me.cboGPromotion)
        Me.tbGold.Controls.Add(Me.Label46)
        Me.tbGold.Controls.Add(Me.txtGQty)
        Me.tbGold.Controls.Add(Me.txtGDescription)
        Me.tbGold.Controls.Add(Me.Label25)
        Me.tbGold.Controls.Add(Me.txtGValue)
        Me.tbGold.Controls.Add(Me.Label19)
        Me.tbGold.Controls.Add(Me.txtGGrams)
        Me.tbGold.Controls.Add(Me.Label9)
        Me.tbGold.Controls.Add(Me.Label8)
        Me.tbGold.Controls.Add(Me.cboGCarats)
        Me.tbGold.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.tbGold, "tbGold")
        Me.tbGold.Name = "tbGold"
        Me.tbGold.UseVisualStyleBackColor = True
        '
        'btnDeleteItem
        '
        Me.btnDeleteItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnDeleteItem, "btnDeleteItem")
        Me.btnDeleteItem.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteItem.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnDeleteItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.btnDeleteItem, CType(resources.GetObject("btnDeleteItem.HighlightOnFocus"), Boolean))
        Me.btnDeleteItem.Image = My.Resources.ImageResource32.delete
        Me.btnDeleteItem.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.btnDeleteItem.Name = "btnDeleteItem"
        Me.btnDeleteItem.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.btnDeleteItem, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnDeleteItem.SuperTooltip"), resources.GetString("btnDeleteItem.SuperTooltip1"), resources.GetString("btnDeleteItem.SuperTooltip2"), CType(resources.GetObject("btnDeleteItem.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnDeleteItem.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnDeleteItem.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnAddItem
        '
        Me.btnAddItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnAddItem, "btnAddItem")
        Me.btnAddItem.BackColor = System.Drawing.Color.Transparent
        Me.btnAddItem.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnAddItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.btnAddItem, CType(resources.GetObject("btnAddItem.HighlightOnFocus"), Boolean))
        Me.btnAddItem.Image = My.Resources.ImageResource32.plus
        Me.btnAddItem.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.btnAddItem, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnAddItem.SuperTooltip"), resources.GetString("btnAddItem.SuperTooltip1"), resources.GetString("btnAddItem.SuperTooltip2"), CType(resources.GetObject("btnAddItem.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnAddItem.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnAddItem.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnQuickCalc
        '
        resources.ApplyResources(Me.btnQuickCalc, "btnQuickCalc")
        Me.btnQuickCalc.Name = "btnQuickCalc"
        Me.btnQuickCalc.UseVisualStyleBackColor = True
        '
        'cboGPromotion
        '
        Me.cboGPromotion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboGPromotion, "cboGPromotion")
        Me.cboGPromotion.FormattingEnabled = True
        Me.cboGPromotion.Items.AddRange(New Object() {resources.GetString("cboGPromotion.Items"), resources.GetString("cboGPromotion.Items1"), resources.GetString("cboGPromotion.Items2"), resources.GetString("cboGPromotion.Items3"), resources.GetString("cboGPromotion.Items4"), resources.GetString("cboGPromotion.Items5")})
        Me.cboGPromotion.Name = "cboGPromotion"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Name = "Label46"
        '
        'txtGQty
        '
        resources.ApplyResources(Me.txtGQty, "txtGQty")
        Me.txtGQty.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtGQty.Name = "txtGQty"
        Me.txtGQty.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtGDescription
        '
        resources.ApplyResources(Me.txtGDescription, "txtGDescription")
        Me.txtGDescription.Name = "txtGDescription"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Name = "Label25"
        '
        'txtGValue
        '
        resources.ApplyResources(Me.txtGValue, "txtGValue")
        Me.txtGValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGValue.Name = "txtGValue"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Name = "Label19"
        '
        'txtGGrams
        '
        Me.txtGGrams.DecimalPlaces = 1
        resources.ApplyResources(Me.txtGGrams, "txtGGrams")
        Me.txtGGrams.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtGGrams.Name = "txtGGrams"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Name = "Label8"
        '
        'cboGCarats
        '
        Me.cboGCarats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboGCarats, "cboGCarats")
        Me.cboGCarats.FormattingEnabled = True
        Me.cboGCarats.Items.AddRange(New Object() {resources.GetString("cboGCarats.Items"), resources.GetString("cboGCarats.Items1"), resources.GetString("cboGCarats.Items2"), resources.GetString("cboGCarats.Items3"), resources.GetString("cboGCarats.Items4"), resources.GetString("cboGCarats.Items5")})
        Me.cboGCarats.Name = "cboGCarats"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Name = "Label7"
        '
        'tbDiamond
        '
        Me.tbDiamond.Controls.Add(Me.ButtonX1)
        Me.tbDiamond.Controls.Add(Me.ButtonX2)
        Me.tbDiamond.Controls.Add(Me.cboDPromotion)
        Me.tbDiamond.Controls.Add(Me.Label47)
        Me.tbDiamond.Controls.Add(Me.YF)
        Me.tbDiamond.Controls.Add(Me.YC)
        Me.tbDiamond.Controls.Add(Me.WF)
        Me.tbDiamond.Controls.Add(Me.WC)
        Me.tbDiamond.Controls.Add(Me.cboDDepth)
        Me.tbDiamond.Controls.Add(Me.cboDDiameter)
        Me.tbDiamond.Controls.Add(Me.txtDQty)
        Me.tbDiamond.Controls.Add(Me.txtDValue)
        Me.tbDiamond.Controls.Add(Me.Label32)
        Me.tbDiamond.Controls.Add(Me.txtDDescription)
        Me.tbDiamond.Controls.Add(Me.Label31)
        Me.tbDiamond.Controls.Add(Me.Label30)
        Me.tbDiamond.Controls.Add(Me.cboDCut)
        Me.tbDiamond.Controls.Add(Me.Label29)
        Me.tbDiamond.Controls.Add(Me.cboDType)
        Me.tbDiamond.Controls.Add(Me.Label28)
        Me.tbDiamond.Controls.Add(Me.Label10)
        Me.tbDiamond.Controls.Add(Me.Label11)
        Me.tbDiamond.Controls.Add(Me.cboDCarats)
        Me.tbDiamond.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.tbDiamond, "tbDiamond")
        Me.tbDiamond.Name = "tbDiamond"
        Me.tbDiamond.UseVisualStyleBackColor = True
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.ButtonX1, "ButtonX1")
        Me.ButtonX1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.ButtonX1, CType(resources.GetObject("ButtonX1.HighlightOnFocus"), Boolean))
        Me.ButtonX1.Image = My.Resources.ImageResource32.delete
        Me.ButtonX1.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.ButtonX1, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("ButtonX1.SuperTooltip"), resources.GetString("ButtonX1.SuperTooltip1"), resources.GetString("ButtonX1.SuperTooltip2"), CType(resources.GetObject("ButtonX1.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("ButtonX1.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("ButtonX1.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.ButtonX2, "ButtonX2")
        Me.ButtonX2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.ButtonX2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.ButtonX2, CType(resources.GetObject("ButtonX2.HighlightOnFocus"), Boolean))
        Me.ButtonX2.Image = My.Resources.ImageResource32.plus
        Me.ButtonX2.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.ButtonX2, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("ButtonX2.SuperTooltip"), resources.GetString("ButtonX2.SuperTooltip1"), resources.GetString("ButtonX2.SuperTooltip2"), CType(resources.GetObject("ButtonX2.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("ButtonX2.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("ButtonX2.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'cboDPromotion
        '
        Me.cboDPromotion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboDPromotion, "cboDPromotion")
        Me.cboDPromotion.FormattingEnabled = True
        Me.cboDPromotion.Items.AddRange(New Object() {resources.GetString("cboDPromotion.Items"), resources.GetString("cboDPromotion.Items1"), resources.GetString("cboDPromotion.Items2"), resources.GetString("cboDPromotion.Items3"), resources.GetString("cboDPromotion.Items4"), resources.GetString("cboDPromotion.Items5")})
        Me.cboDPromotion.Name = "cboDPromotion"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Name = "Label47"
        '
        'YF
        '
        Me.YF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.YF, "YF")
        Me.YF.FormattingEnabled = True
        Me.YF.Items.AddRange(New Object() {resources.GetString("YF.Items"), resources.GetString("YF.Items1"), resources.GetString("YF.Items2"), resources.GetString("YF.Items3"), resources.GetString("YF.Items4"), resources.GetString("YF.Items5"), resources.GetString("YF.Items6"), resources.GetString("YF.Items7"), resources.GetString("YF.Items8"), resources.GetString("YF.Items9"), resources.GetString("YF.Items10"), resources.GetString("YF.Items11"), resources.GetString("YF.Items12"), resources.GetString("YF.Items13"), resources.GetString("YF.Items14"), resources.GetString("YF.Items15"), resources.GetString("YF.Items16"), resources.GetString("YF.Items17"), resources.GetString("YF.Items18"), resources.GetString("YF.Items19"), resources.GetString("YF.Items20"), resources.GetString("YF.Items21"), resources.GetString("YF.Items22"), resources.GetString("YF.Items23"), resources.GetString("YF.Items24"), resources.GetString("YF.Items25"), resources.GetString("YF.Items26"), resources.GetString("YF.Items27"), resources.GetString("YF.Items28"), resources.GetString("YF.Items29"), resources.GetString("YF.Items30"), resources.GetString("YF.Items31"), resources.GetString("YF.Items32"), resources.GetString("YF.Items33"), resources.GetString("YF.Items34"), resources.GetString("YF.Items35"), resources.GetString("YF.Items36"), resources.GetString("YF.Items37"), resources.GetString("YF.Items38"), resources.GetString("YF.Items39"), resources.GetString("YF.Items40"), resources.GetString("YF.Items41"), resources.GetString("YF.Items42"), resources.GetString("YF.Items43"), resources.GetString("YF.Items44"), resources.GetString("YF.Items45"), resources.GetString("YF.Items46")})
        Me.YF.Name = "YF"
        '
        'YC
        '
        Me.YC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.YC, "YC")
        Me.YC.FormattingEnabled = True
        Me.YC.Items.AddRange(New Object() {resources.GetString("YC.Items"), resources.GetString("YC.Items1"), resources.GetString("YC.Items2"), resources.GetString("YC.Items3"), resources.GetString("YC.Items4"), resources.GetString("YC.Items5"), resources.GetString("YC.Items6"), resources.GetString("YC.Items7"), resources.GetString("YC.Items8"), resources.GetString("YC.Items9"), resources.GetString("YC.Items10"), resources.GetString("YC.Items11"), resources.GetString("YC.Items12"), resources.GetString("YC.Items13"), resources.GetString("YC.Items14"), resources.GetString("YC.Items15"), resources.GetString("YC.Items16"), resources.GetString("YC.Items17"), resources.GetString("YC.Items18"), resources.GetString("YC.Items19"), resources.GetString("YC.Items20"), resources.GetString("YC.Items21"), resources.GetString("YC.Items22"), resources.GetString("YC.Items23"), resources.GetString("YC.Items24"), resources.GetString("YC.Items25"), resources.GetString("YC.Items26"), resources.GetString("YC.Items27"), resources.GetString("YC.Items28"), resources.GetString("YC.Items29"), resources.GetString("YC.Items30"), resources.GetString("YC.Items31"), resources.GetString("YC.Items32"), resources.GetString("YC.Items33"), resources.GetString("YC.Items34"), resources.GetString("YC.Items35"), resources.GetString("YC.Items36"), resources.GetString("YC.Items37"), resources.GetString("YC.Items38"), resources.GetString("YC.Items39"), resources.GetString("YC.Items40"), resources.GetString("YC.Items41"), resources.GetString("YC.Items42"), resources.GetString("YC.Items43"), resources.GetString("YC.Items44"), resources.GetString("YC.Items45"), resources.GetString("YC.Items46")})
        Me.YC.Name = "YC"
        '
        'WF
        '
        Me.WF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.WF, "WF")
        Me.WF.FormattingEnabled = True
        Me.WF.Items.AddRange(New Object() {resources.GetString("WF.Items"), resources.GetString("WF.Items1"), resources.GetString("WF.Items2"), resources.GetString("WF.Items3"), resources.GetString("WF.Items4"), resources.GetString("WF.Items5"), resources.GetString("WF.Items6"), resources.GetString("WF.Items7"), resources.GetString("WF.Items8"), resources.GetString("WF.Items9"), resources.GetString("WF.Items10"), resources.GetString("WF.Items11"), resources.GetString("WF.Items12"), resources.GetString("WF.Items13"), resources.GetString("WF.Items14"), resources.GetString("WF.Items15"), resources.GetString("WF.Items16"), resources.GetString("WF.Items17"), resources.GetString("WF.Items18"), resources.GetString("WF.Items19"), resources.GetString("WF.Items20"), resources.GetString("WF.Items21"), resources.GetString("WF.Items22"), resources.GetString("WF.Items23"), resources.GetString("WF.Items24"), resources.GetString("WF.Items25"), resources.GetString("WF.Items26"), resources.GetString("WF.Items27"), resources.GetString("WF.Items28"), resources.GetString("WF.Items29"), resources.GetString("WF.Items30"), resources.GetString("WF.Items31"), resources.GetString("WF.Items32"), resources.GetString("WF.Items33"), resources.GetString("WF.Items34"), resources.GetString("WF.Items35"), resources.GetString("WF.Items36"), resources.GetString("WF.Items37"), resources.GetString("WF.Items38"), resources.GetString("WF.Items39"), resources.GetString("WF.Items40"), resources.GetString("WF.Items41"), resources.GetString("WF.Items42"), resources.GetString("WF.Items43"), resources.GetString("WF.Items44"), resources.GetString("WF.Items45"), resources.GetString("WF.Items46")})
        Me.WF.Name = "WF"
        '
        'WC
        '
        Me.WC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.WC, "WC")
        Me.WC.FormattingEnabled = True
        Me.WC.Items.AddRange(New Object() {resources.GetString("WC.Items"), resources.GetString("WC.Items1"), resources.GetString("WC.Items2"), resources.GetString("WC.Items3"), resources.GetString("WC.Items4"), resources.GetString("WC.Items5"), resources.GetString("WC.Items6"), resources.GetString("WC.Items7"), resources.GetString("WC.Items8"), resources.GetString("WC.Items9"), resources.GetString("WC.Items10"), resources.GetString("WC.Items11"), resources.GetString("WC.Items12"), resources.GetString("WC.Items13"), resources.GetString("WC.Items14"), resources.GetString("WC.Items15"), resources.GetString("WC.Items16"), resources.GetString("WC.Items17"), resources.GetString("WC.Items18"), resources.GetString("WC.Items19"), resources.GetString("WC.Items20"), resources.GetString("WC.Items21"), resources.GetString("WC.Items22"), resources.GetString("WC.Items23"), resources.GetString("WC.Items24"), resources.GetString("WC.Items25"), resources.GetString("WC.Items26"), resources.GetString("WC.Items27"), resources.GetString("WC.Items28"), resources.GetString("WC.Items29"), resources.GetString("WC.Items30"), resources.GetString("WC.Items31"), resources.GetString("WC.Items32"), resources.GetString("WC.Items33"), resources.GetString("WC.Items34"), resources.GetString("WC.Items35"), resources.GetString("WC.Items36"), resources.GetString("WC.Items37"), resources.GetString("WC.Items38"), resources.GetString("WC.Items39"), resources.GetString("WC.Items40"), resources.GetString("WC.Items41"), resources.GetString("WC.Items42"), resources.GetString("WC.Items43"), resources.GetString("WC.Items44"), resources.GetString("WC.Items45"), resources.GetString("WC.Items46")})
        Me.WC.Name = "WC"
        '
        'cboDDepth
        '
        Me.cboDDepth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboDDepth, "cboDDepth")
        Me.cboDDepth.FormattingEnabled = True
        Me.cboDDepth.Items.AddRange(New Object() {resources.GetString("cboDDepth.Items"), resources.GetString("cboDDepth.Items1"), resources.GetString("cboDDepth.Items2"), resources.GetString("cboDDepth.Items3"), resources.GetString("cboDDepth.Items4"), resources.GetString("cboDDepth.Items5"), resources.GetString("cboDDepth.Items6"), resources.GetString("cboDDepth.Items7"), resources.GetString("cboDDepth.Items8"), resources.GetString("cboDDepth.Items9"), resources.GetString("cboDDepth.Items10"), resources.GetString("cboDDepth.Items11"), resources.GetString("cboDDepth.Items12"), resources.GetString("cboDDepth.Items13"), resources.GetString("cboDDepth.Items14"), resources.GetString("cboDDepth.Items15"), resources.GetString("cboDDepth.Items16"), resources.GetString("cboDDepth.Items17"), resources.GetString("cboDDepth.Items18"), resources.GetString("cboDDepth.Items19"), resources.GetString("cboDDepth.Items20"), resources.GetString("cboDDepth.Items21"), resources.GetString("cboDDepth.Items22"), resources.GetString("cboDDepth.Items23"), resources.GetString("cboDDepth.Items24"), resources.GetString("cboDDepth.Items25"), resources.GetString("cboDDepth.Items26"), resources.GetString("cboDDepth.Items27"), resources.GetString("cboDDepth.Items28"), resources.GetString("cboDDepth.Items29"), resources.GetString("cboDDepth.Items30"), resources.GetString("cboDDepth.Items31"), resources.GetString("cboDDepth.Items32"), resources.GetString("cboDDepth.Items33"), resources.GetString("cboDDepth.Items34"), resources.GetString("cboDDepth.Items35"), resources.GetString("cboDDepth.Items36"), resources.GetString("cboDDepth.Items37"), resources.GetString("cboDDepth.Items38"), resources.GetString("cboDDepth.Items39"), resources.GetString("cboDDepth.Items40"), resources.GetString("cboDDepth.Items41"), resources.GetString("cboDDepth.Items42"), resources.GetString("cboDDepth.Items43"), resources.GetString("cboDDepth.Items44"), resources.GetString("cboDDepth.Items45"), resources.GetString("cboDDepth.Items46")})
        Me.cboDDepth.Name = "cboDDepth"
        '
        'cboDDiameter
        '
        Me.cboDDiameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboDDiameter, "cboDDiameter")
        Me.cboDDiameter.FormattingEnabled = True
        Me.cboDDiameter.Items.AddRange(New Object() {resources.GetString("cboDDiameter.Items"), resources.GetString("cboDDiameter.Items1"), resources.GetString("cboDDiameter.Items2"), resources.GetString("cboDDiameter.Items3"), resources.GetString("cboDDiameter.Items4"), resources.GetString("cboDDiameter.Items5"), resources.GetString("cboDDiameter.Items6"), resources.GetString("cboDDiameter.Items7"), resources.GetString("cboDDiameter.Items8"), resources.GetString("cboDDiameter.Items9"), resources.GetString("cboDDiameter.Items10"), resources.GetString("cboDDiameter.Items11"), resources.GetString("cboDDiameter.Items12"), resources.GetString("cboDDiameter.Items13"), resources.GetString("cboDDiameter.Items14"), resources.GetString("cboDDiameter.Items15"), resources.GetString("cboDDiameter.Items16"), resources.GetString("cboDDiameter.Items17"), resources.GetString("cboDDiameter.Items18"), resources.GetString("cboDDiameter.Items19"), resources.GetString("cboDDiameter.Items20"), resources.GetString("cboDDiameter.Items21"), resources.GetString("cboDDiameter.Items22"), resources.GetString("cboDDiameter.Items23"), resources.GetString("cboDDiameter.Items24"), resources.GetString("cboDDiameter.Items25"), resources.GetString("cboDDiameter.Items26"), resources.GetString("cboDDiameter.Items27"), resources.GetString("cboDDiameter.Items28"), resources.GetString("cboDDiameter.Items29"), resources.GetString("cboDDiameter.Items30"), resources.GetString("cboDDiameter.Items31"), resources.GetString("cboDDiameter.Items32"), resources.GetString("cboDDiameter.Items33"), resources.GetString("cboDDiameter.Items34"), resources.GetString("cboDDiameter.Items35"), resources.GetString("cboDDiameter.Items36"), resources.GetString("cboDDiameter.Items37"), resources.GetString("cboDDiameter.Items38"), resources.GetString("cboDDiameter.Items39"), resources.GetString("cboDDiameter.Items40"), resources.GetString("cboDDiameter.Items41"), resources.GetString("cboDDiameter.Items42"), resources.GetString("cboDDiameter.Items43"), resources.GetString("cboDDiameter.Items44"), resources.GetString("cboDDiameter.Items45"), resources.GetString("cboDDiameter.Items46")})
        Me.cboDDiameter.Name = "cboDDiameter"
        '
        'txtDQty
        '
        resources.ApplyResources(Me.txtDQty, "txtDQty")
        Me.txtDQty.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDQty.Name = "txtDQty"
        Me.txtDQty.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtDValue
        '
        resources.ApplyResources(Me.txtDValue, "txtDValue")
        Me.txtDValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDValue.Name = "txtDValue"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.Name = "Label32"
        '
        'txtDDescription
        '
        resources.ApplyResources(Me.txtDDescription, "txtDDescription")
        Me.txtDDescription.Name = "txtDDescription"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Name = "Label31"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Name = "Label30"
        '
        'cboDCut
        '
        Me.cboDCut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboDCut, "cboDCut")
        Me.cboDCut.FormattingEnabled = True
        Me.cboDCut.Items.AddRange(New Object() {resources.GetString("cboDCut.Items"), resources.GetString("cboDCut.Items1"), resources.GetString("cboDCut.Items2"), resources.GetString("cboDCut.Items3"), resources.GetString("cboDCut.Items4"), resources.GetString("cboDCut.Items5"), resources.GetString("cboDCut.Items6"), resources.GetString("cboDCut.Items7"), resources.GetString("cboDCut.Items8"), resources.GetString("cboDCut.Items9"), resources.GetString("cboDCut.Items10"), resources.GetString("cboDCut.Items11"), resources.GetString("cboDCut.Items12"), resources.GetString("cboDCut.Items13"), resources.GetString("cboDCut.Items14"), resources.GetString("cboDCut.Items15"), resources.GetString("cboDCut.Items16"), resources.GetString("cboDCut.Items17")})
        Me.cboDCut.Name = "cboDCut"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Name = "Label29"
        '
        'cboDType
        '
        Me.cboDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboDType, "cboDType")
        Me.cboDType.FormattingEnabled = True
        Me.cboDType.Items.AddRange(New Object() {resources.GetString("cboDType.Items"), resources.GetString("cboDType.Items1"), resources.GetString("cboDType.Items2"), resources.GetString("cboDType.Items3"), resources.GetString("cboDType.Items4")})
        Me.cboDType.Name = "cboDType"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Name = "Label28"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Name = "Label11"
        '
        'cboDCarats
        '
        Me.cboDCarats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboDCarats, "cboDCarats")
        Me.cboDCarats.FormattingEnabled = True
        Me.cboDCarats.Items.AddRange(New Object() {resources.GetString("cboDCarats.Items"), resources.GetString("cboDCarats.Items1"), resources.GetString("cboDCarats.Items2"), resources.GetString("cboDCarats.Items3"), resources.GetString("cboDCarats.Items4"), resources.GetString("cboDCarats.Items5"), resources.GetString("cboDCarats.Items6"), resources.GetString("cboDCarats.Items7"), resources.GetString("cboDCarats.Items8"), resources.GetString("cboDCarats.Items9"), resources.GetString("cboDCarats.Items10"), resources.GetString("cboDCarats.Items11"), resources.GetString("cboDCarats.Items12"), resources.GetString("cboDCarats.Items13"), resources.GetString("cboDCarats.Items14"), resources.GetString("cboDCarats.Items15"), resources.GetString("cboDCarats.Items16"), resources.GetString("cboDCarats.Items17"), resources.GetString("cboDCarats.Items18"), resources.GetString("cboDCarats.Items19"), resources.GetString("cboDCarats.Items20"), resources.GetString("cboDCarats.Items21"), resources.GetString("cboDCarats.Items22"), resources.GetString("cboDCarats.Items23"), resources.GetString("cboDCarats.Items24"), resources.GetString("cboDCarats.Items25"), resources.GetString("cboDCarats.Items26"), resources.GetString("cboDCarats.Items27"), resources.GetString("cboDCarats.Items28"), resources.GetString("cboDCarats.Items29"), resources.GetString("cboDCarats.Items30"), resources.GetString("cboDCarats.Items31"), resources.GetString("cboDCarats.Items32"), resources.GetString("cboDCarats.Items33"), resources.GetString("cboDCarats.Items34"), resources.GetString("cboDCarats.Items35"), resources.GetString("cboDCarats.Items36"), resources.GetString("cboDCarats.Items37"), resources.GetString("cboDCarats.Items38"), resources.GetString("cboDCarats.Items39"), resources.GetString("cboDCarats.Items40"), resources.GetString("cboDCarats.Items41"), resources.GetString("cboDCarats.Items42"), resources.GetString("cboDCarats.Items43"), resources.GetString("cboDCarats.Items44"), resources.GetString("cboDCarats.Items45"), resources.GetString("cboDCarats.Items46")})
        Me.cboDCarats.Name = "cboDCarats"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Name = "Label12"
        '
        'tbPlatinum
        '
        Me.tbPlatinum.Controls.Add(Me.ButtonX3)
        Me.tbPlatinum.Controls.Add(Me.ButtonX4)
        Me.tbPlatinum.Controls.Add(Me.cboPPromotion)
        Me.tbPlatinum.Controls.Add(Me.Label45)
        Me.tbPlatinum.Controls.Add(Me.txtPQty)
        Me.tbPlatinum.Controls.Add(Me.txtPDescription)
        Me.tbPlatinum.Controls.Add(Me.Label26)
        Me.tbPlatinum.Controls.Add(Me.txtPValue)
        Me.tbPlatinum.Controls.Add(Me.Label13)
        Me.tbPlatinum.Controls.Add(Me.txtPGrams)
        Me.tbPlatinum.Controls.Add(Me.Label15)
        Me.tbPlatinum.Controls.Add(Me.Label20)
        resources.ApplyResources(Me.tbPlatinum, "tbPlatinum")
        Me.tbPlatinum.Name = "tbPlatinum"
        Me.tbPlatinum.UseVisualStyleBackColor = True
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.ButtonX3, "ButtonX3")
        Me.ButtonX3.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.ButtonX3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.ButtonX3, CType(resources.GetObject("ButtonX3.HighlightOnFocus"), Boolean))
        Me.ButtonX3.Image = My.Resources.ImageResource32.delete
        Me.ButtonX3.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.ButtonX3, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("ButtonX3.SuperTooltip"), resources.GetString("ButtonX3.SuperTooltip1"), resources.GetString("ButtonX3.SuperTooltip2"), CType(resources.GetObject("ButtonX3.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("ButtonX3.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("ButtonX3.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'ButtonX4
        '
        Me.ButtonX4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.ButtonX4, "ButtonX4")
        Me.ButtonX4.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX4.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.ButtonX4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.ButtonX4, CType(resources.GetObject("ButtonX4.HighlightOnFocus"), Boolean))
        Me.ButtonX4.Image = My.Resources.ImageResource32.plus
        Me.ButtonX4.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonX4.Name = "ButtonX4"
        Me.ButtonX4.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.ButtonX4, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("ButtonX4.SuperTooltip"), resources.GetString("ButtonX4.SuperTooltip1"), resources.GetString("ButtonX4.SuperTooltip2"), CType(resources.GetObject("ButtonX4.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("ButtonX4.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("ButtonX4.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'cboPPromotion
        '
        Me.cboPPromotion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboPPromotion, "cboPPromotion")
        Me.cboPPromotion.FormattingEnabled = True
        Me.cboPPromotion.Items.AddRange(New Object() {resources.GetString("cboPPromotion.Items"), resources.GetString("cboPPromotion.Items1"), resources.GetString("cboPPromotion.Items2"), resources.GetString("cboPPromotion.Items3"), resources.GetString("cboPPromotion.Items4"), resources.GetString("cboPPromotion.Items5")})
        Me.cboPPromotion.Name = "cboPPromotion"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Name = "Label45"
        '
        'txtPQty
        '
        resources.ApplyResources(Me.txtPQty, "txtPQty")
        Me.txtPQty.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPQty.Name = "txtPQty"
        Me.txtPQty.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtPDescription
        '
        resources.ApplyResources(Me.txtPDescription, "txtPDescription")
        Me.txtPDescription.Name = "txtPDescription"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Name = "Label26"
        '
        'txtPValue
        '
        resources.ApplyResources(Me.txtPValue, "txtPValue")
        Me.txtPValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPValue.Name = "txtPValue"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Name = "Label13"
        '
        'txtPGrams
        '
        Me.txtPGrams.DecimalPlaces = 1
        resources.ApplyResources(Me.txtPGrams, "txtPGrams")
        Me.txtPGrams.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtPGrams.Name = "txtPGrams"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Name = "Label15"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Name = "Label20"
        '
        'tbSilver
        '
        Me.tbSilver.Controls.Add(Me.ButtonX5)
        Me.tbSilver.Controls.Add(Me.ButtonX6)
        Me.tbSilver.Controls.Add(Me.cboSPromotion)
        Me.tbSilver.Controls.Add(Me.Label43)
        Me.tbSilver.Controls.Add(Me.txtSQty)
        Me.tbSilver.Controls.Add(Me.txtSDescription)
        Me.tbSilver.Controls.Add(Me.Label21)
        Me.tbSilver.Controls.Add(Me.txtSValue)
        Me.tbSilver.Controls.Add(Me.Label22)
        Me.tbSilver.Controls.Add(Me.txtSGrams)
        Me.tbSilver.Controls.Add(Me.Label24)
        Me.tbSilver.Controls.Add(Me.Label27)
        resources.ApplyResources(Me.tbSilver, "tbSilver")
        Me.tbSilver.Name = "tbSilver"
        Me.tbSilver.UseVisualStyleBackColor = True
        '
        'ButtonX5
        '
        Me.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.ButtonX5, "ButtonX5")
        Me.ButtonX5.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.ButtonX5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.ButtonX5, CType(resources.GetObject("ButtonX5.HighlightOnFocus"), Boolean))
        Me.ButtonX5.Image = My.Resources.ImageResource32.delete
        Me.ButtonX5.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonX5.Name = "ButtonX5"
        Me.ButtonX5.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.ButtonX5, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("ButtonX5.SuperTooltip"), resources.GetString("ButtonX5.SuperTooltip1"), resources.GetString("ButtonX5.SuperTooltip2"), CType(resources.GetObject("ButtonX5.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("ButtonX5.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("ButtonX5.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'ButtonX6
        '
        Me.ButtonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.ButtonX6, "ButtonX6")
        Me.ButtonX6.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.ButtonX6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.ButtonX6, CType(resources.GetObject("ButtonX6.HighlightOnFocus"), Boolean))
        Me.ButtonX6.Image = My.Resources.ImageResource32.plus
        Me.ButtonX6.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.ButtonX6.Name = "ButtonX6"
        Me.ButtonX6.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SuperTooltip1.SetSuperTooltip(Me.ButtonX6, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("ButtonX6.SuperTooltip"), resources.GetString("ButtonX6.SuperTooltip1"), resources.GetString("ButtonX6.SuperTooltip2"), CType(resources.GetObject("ButtonX6.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("ButtonX6.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("ButtonX6.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'cboSPromotion
        '
        Me.cboSPromotion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboSPromotion, "cboSPromotion")
        Me.cboSPromotion.FormattingEnabled = True
        Me.cboSPromotion.Items.AddRange(New Object() {resources.GetString("cboSPromotion.Items"), resources.GetString("cboSPromotion.Items1"), resources.GetString("cboSPromotion.Items2"), resources.GetString("cboSPromotion.Items3"), resources.GetString("cboSPromotion.Items4"), resources.GetString("cboSPromotion.Items5")})
        Me.cboSPromotion.Name = "cboSPromotion"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Name = "Label43"
        '
        'txtSQty
        '
        resources.ApplyResources(Me.txtSQty, "txtSQty")
        Me.txtSQty.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSQty.Name = "txtSQty"
        Me.txtSQty.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtSDescription
        '
        resources.ApplyResources(Me.txtSDescription, "txtSDescription")
        Me.txtSDescription.Name = "txtSDescription"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Name = "Label21"
        '
        'txtSValue
        '
        resources.ApplyResources(Me.txtSValue, "txtSValue")
        Me.txtSValue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSValue.Name = "txtSValue"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Name = "Label22"
        '
        'txtSGrams
        '
        Me.txtSGrams.DecimalPlaces = 1
        resources.ApplyResources(Me.txtSGrams, "txtSGrams")
        Me.txtSGrams.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtSGrams.Name = "txtSGrams"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Name = "Label24"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Name = "Label27"
        '
        'txtLastName
        '
        resources.ApplyResources(Me.txtLastName, "txtLastName")
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLastName.Name = "txtLastName"
        '
        'txtFirstName
        '
        resources.ApplyResources(Me.txtFirstName, "txtFirstName")
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFirstName.Name = "txtFirstName"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Name = "Label4"
        '
        'lvItems
        '
        resources.ApplyResources(Me.lvItems, "lvItems")
        Me.lvItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader(10) {Me.colQty, Me.colDescription, Me.colCarats, Me.colGrams, Me.colOunces, Me.colDiameter, Me.colDepth, Me.colType, Me.colCut, Me.colPromotion, Me.colValue})
        Me.lvItems.FullRowSelect = True
        Me.lvItems.GridLines = True
        Me.lvItems.HideSelection = False
        Me.lvItems.MultiSelect = False
        Me.lvItems.Name = "lvItems"
        Me.lvItems.UseCompatibleStateImageBehavior = False
        Me.lvItems.View = System.Windows.Forms.View.Details
        Me.lvItems.ContextMenuStrip = Me.ContextMenuStrip2
        '
        'colQty
        '
        Me.colQty.Tag = "colQty"
        resources.ApplyResources(Me.colQty, "colQty")
        '
        'colDescription
        '
        Me.colDescription.Tag = "colDescription"
        resources.ApplyResources(Me.colDescription, "colDescription")
        '
        'colCarats
        '
        Me.colCarats.Tag = "colCarats"
        resources.ApplyResources(Me.colCarats, "colCarats")
        '
        'colGrams
        '
        Me.colGrams.Tag = "colGrams"
        resources.ApplyResources(Me.colGrams, "colGrams")
        '
        'colOunces
        '
        Me.colOunces.Tag = "colOunces"
        resources.ApplyResources(Me.colOunces, "colOunces")
        '
        'colDiameter
        '
        Me.colDiameter.Tag = "colDiameter"
        resources.ApplyResources(Me.colDiameter, "colDiameter")
        '
        'colDepth
        '
        Me.colDepth.Tag = "colDepth"
        resources.ApplyResources(Me.colDepth, "colDepth")
        '
        'colType
        '
        Me.colType.Tag = "colType"
        resources.ApplyResources(Me.colType, "colType")
        '
        'colCut
        '
        Me.colCut.Tag = "colCut"
        resources.ApplyResources(Me.colCut, "colCut")
        '
        'colPromotion
        '
        resources.ApplyResources(Me.colPromotion, "colPromotion")
        '
        'colValue
        '
        Me.colValue.Tag = "colValue"
        resources.ApplyResources(Me.colValue, "colValue")
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxMenuPrintMicroSaleReceipt, Me.ToolStripSeparator17, Me.ctxMenuVoidMicroSale})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip2, "ContextMenuStrip2")
        '
        'ctxMenuPrintMicroSaleReceipt
        '
        resources.ApplyResources(Me.ctxMenuPrintMicroSaleReceipt, "ctxMenuPrintMicroSaleReceipt")
        Me.ctxMenuPrintMicroSaleReceipt.Name = "ctxMenuPrintMicroSaleReceipt"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'ctxMenuVoidMicroSale
        '
        resources.ApplyResources(Me.ctxMenuVoidMicroSale, "ctxMenuVoidMicroSale")
        Me.ctxMenuVoidMicroSale.Name = "ctxMenuVoidMicroSale"
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'Highlighter1
        '
        Me.Highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'ctlGoldXChange
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xlMicroSale)
        Me.Name = "ctlGoldXChange"
        Me.xlMicroSale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xlMicroSale.AutoScroll = True
        Me.xlMicroSale.ResumeLayout(False)
        Me.xlMicroSale.PerformLayout()
        CType(Me.dtDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbItems.ResumeLayout(False)
        Me.tbGold.ResumeLayout(False)
        Me.tbGold.PerformLayout()
        CType(Me.txtGQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGGrams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbDiamond.ResumeLayout(False)
        Me.tbDiamond.PerformLayout()
        CType(Me.txtDQty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPlatinum.ResumeLayout(False)
        Me.tbPlatinum.PerformLayout()
        CType(Me.txtPQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPGrams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbSilver.ResumeLayout(False)
        Me.tbSilver.PerformLayout()
        CType(Me.txtSQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSGrams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xlMicroSale As XPanderControl.XPanderList
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxMenuPrintMicroSaleReceipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxMenuVoidMicroSale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents lblTotalPayout As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents tbItems As System.Windows.Forms.TabControl
    Friend WithEvents tbGold As System.Windows.Forms.TabPage
    Friend WithEvents btnQuickCalc As System.Windows.Forms.Button
    Friend WithEvents cboGPromotion As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtGQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtGDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtGValue As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtGGrams As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboGCarats As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbDiamond As System.Windows.Forms.TabPage
    Friend WithEvents cboDPromotion As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents YF As System.Windows.Forms.ComboBox
    Friend WithEvents YC As System.Windows.Forms.ComboBox
    Friend WithEvents WF As System.Windows.Forms.ComboBox
    Friend WithEvents WC As System.Windows.Forms.ComboBox
    Friend WithEvents cboDDepth As System.Windows.Forms.ComboBox
    Friend WithEvents cboDDiameter As System.Windows.Forms.ComboBox
    Friend WithEvents txtDQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtDValue As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtDDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboDCut As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboDType As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboDCarats As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbPlatinum As System.Windows.Forms.TabPage
    Friend WithEvents cboPPromotion As System.Windows.Forms.ComboBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtPQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtPDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtPValue As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPGrams As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbSilver As System.Windows.Forms.TabPage
    Friend WithEvents cboSPromotion As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtSQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtSDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSValue As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtSGrams As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lvItems As System.Windows.Forms.ListView
    Friend WithEvents colQty As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCarats As System.Windows.Forms.ColumnHeader
    Friend WithEvents colGrams As System.Windows.Forms.ColumnHeader
    Friend WithEvents colOunces As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDiameter As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDepth As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCut As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPromotion As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClear As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSaveNew As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSavePrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDeleteItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAddItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtDate As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker

End Class
