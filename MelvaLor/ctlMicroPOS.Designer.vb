<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlMicroPOS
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlMicroPOS))
        Me.xlMicroSale = New XPanderControl.XPanderList
        Me.picRefreshSales = New System.Windows.Forms.PictureBox
        Me.txtInvoiceDescription = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnDeleteItem = New DevComponents.DotNetBar.ButtonX
        Me.btnUpdateItem = New DevComponents.DotNetBar.ButtonX
        Me.btnAddItem = New DevComponents.DotNetBar.ButtonX
        Me.Label16 = New System.Windows.Forms.Label
        Me.lvInvoiceDetails = New System.Windows.Forms.ListView
        Me.colItem = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.colPrice = New System.Windows.Forms.ColumnHeader
        Me.txtProductPrice = New System.Windows.Forms.TextBox
        Me.txtItemDescription = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lvSales = New System.Windows.Forms.ListView
        Me.colMicroTime = New System.Windows.Forms.ColumnHeader
        Me.colMicroInvNo = New System.Windows.Forms.ColumnHeader
        Me.colMicroDesc = New System.Windows.Forms.ColumnHeader
        Me.colMicroAmount = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxMenuPrintMicroSaleReceipt = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxMenuVoidMicroSale = New System.Windows.Forms.ToolStripMenuItem
        Me.btnClear = New DevComponents.DotNetBar.ButtonX
        Me.btnSaveNew = New DevComponents.DotNetBar.ButtonX
        Me.btnSavePrint = New DevComponents.DotNetBar.ButtonX
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter
        Me.xlMicroSale.SuspendLayout()
        CType(Me.picRefreshSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'xlMicroSale
        '
        resources.ApplyResources(Me.xlMicroSale, "xlMicroSale")
        Me.xlMicroSale.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.xlMicroSale.Controls.Add(Me.picRefreshSales)
        Me.xlMicroSale.Controls.Add(Me.txtInvoiceDescription)
        Me.xlMicroSale.Controls.Add(Me.Label17)
        Me.xlMicroSale.Controls.Add(Me.btnDeleteItem)
        Me.xlMicroSale.Controls.Add(Me.btnUpdateItem)
        Me.xlMicroSale.Controls.Add(Me.btnAddItem)
        Me.xlMicroSale.Controls.Add(Me.Label16)
        Me.xlMicroSale.Controls.Add(Me.lvInvoiceDetails)
        Me.xlMicroSale.Controls.Add(Me.txtProductPrice)
        Me.xlMicroSale.Controls.Add(Me.txtItemDescription)
        Me.xlMicroSale.Controls.Add(Me.Label15)
        Me.xlMicroSale.Controls.Add(Me.Label13)
        Me.xlMicroSale.Controls.Add(Me.Label14)
        Me.xlMicroSale.Controls.Add(Me.cboProduct)
        Me.xlMicroSale.Controls.Add(Me.Label12)
        Me.xlMicroSale.Controls.Add(Me.lvSales)
        Me.xlMicroSale.Controls.Add(Me.btnClear)
        Me.xlMicroSale.Controls.Add(Me.btnSaveNew)
        Me.xlMicroSale.Controls.Add(Me.btnSavePrint)
        Me.Highlighter1.SetHighlightColor(Me.xlMicroSale, CType(resources.GetObject("xlMicroSale.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.xlMicroSale, CType(resources.GetObject("xlMicroSale.HighlightOnFocus"), Boolean))
        Me.xlMicroSale.Name = "xlMicroSale"
        Me.SuperTooltip1.SetSuperTooltip(Me.xlMicroSale, CType(resources.GetObject("xlMicroSale.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'picRefreshSales
        '
        resources.ApplyResources(Me.picRefreshSales, "picRefreshSales")
        Me.picRefreshSales.BackColor = System.Drawing.Color.Transparent
        Me.picRefreshSales.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightColor(Me.picRefreshSales, CType(resources.GetObject("picRefreshSales.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.picRefreshSales, CType(resources.GetObject("picRefreshSales.HighlightOnFocus"), Boolean))
        Me.picRefreshSales.Name = "picRefreshSales"
        Me.SuperTooltip1.SetSuperTooltip(Me.picRefreshSales, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("picRefreshSales.SuperTooltip"), resources.GetString("picRefreshSales.SuperTooltip1"), resources.GetString("picRefreshSales.SuperTooltip2"), CType(resources.GetObject("picRefreshSales.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("picRefreshSales.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("picRefreshSales.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.picRefreshSales.TabStop = False
        '
        'txtInvoiceDescription
        '
        resources.ApplyResources(Me.txtInvoiceDescription, "txtInvoiceDescription")
        Me.txtInvoiceDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightColor(Me.txtInvoiceDescription, CType(resources.GetObject("txtInvoiceDescription.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.txtInvoiceDescription, CType(resources.GetObject("txtInvoiceDescription.HighlightOnFocus"), Boolean))
        Me.txtInvoiceDescription.Name = "txtInvoiceDescription"
        Me.SuperTooltip1.SetSuperTooltip(Me.txtInvoiceDescription, CType(resources.GetObject("txtInvoiceDescription.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Highlighter1.SetHighlightColor(Me.Label17, CType(resources.GetObject("Label17.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.Label17, CType(resources.GetObject("Label17.HighlightOnFocus"), Boolean))
        Me.Label17.Name = "Label17"
        Me.SuperTooltip1.SetSuperTooltip(Me.Label17, CType(resources.GetObject("Label17.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'btnDeleteItem
        '
        resources.ApplyResources(Me.btnDeleteItem, "btnDeleteItem")
        Me.btnDeleteItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDeleteItem.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteItem.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnDeleteItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightColor(Me.btnDeleteItem, CType(resources.GetObject("btnDeleteItem.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.btnDeleteItem, CType(resources.GetObject("btnDeleteItem.HighlightOnFocus"), Boolean))
        Me.btnDeleteItem.Image = My.Resources.ImageResource32.delete
        Me.btnDeleteItem.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.btnDeleteItem.Name = "btnDeleteItem"
        Me.btnDeleteItem.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnDeleteItem, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnDeleteItem.SuperTooltip"), resources.GetString("btnDeleteItem.SuperTooltip1"), resources.GetString("btnDeleteItem.SuperTooltip2"), CType(resources.GetObject("btnDeleteItem.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnDeleteItem.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnDeleteItem.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnUpdateItem
        '
        resources.ApplyResources(Me.btnUpdateItem, "btnUpdateItem")
        Me.btnUpdateItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUpdateItem.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdateItem.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnUpdateItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpdateItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Highlighter1.SetHighlightColor(Me.btnUpdateItem, CType(resources.GetObject("btnUpdateItem.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.btnUpdateItem, CType(resources.GetObject("btnUpdateItem.HighlightOnFocus"), Boolean))
        Me.btnUpdateItem.Image = My.Resources.ImageResource32.save
        Me.btnUpdateItem.ImageFixedSize = New System.Drawing.Size(25, 25)
        Me.btnUpdateItem.Name = "btnUpdateItem"
        Me.btnUpdateItem.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnUpdateItem, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnUpdateItem.SuperTooltip"), resources.GetString("btnUpdateItem.SuperTooltip1"), resources.GetString("btnUpdateItem.SuperTooltip2"), CType(resources.GetObject("btnUpdateItem.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnUpdateItem.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnUpdateItem.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnAddItem
        '
        resources.ApplyResources(Me.btnAddItem, "btnAddItem")
        Me.btnAddItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAddItem.BackColor = System.Drawing.Color.Transparent
        Me.btnAddItem.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnAddItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightColor(Me.btnAddItem, CType(resources.GetObject("btnAddItem.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.btnAddItem, CType(resources.GetObject("btnAddItem.HighlightOnFocus"), Boolean))
        Me.btnAddItem.Image = My.Resources.ImageResource32.plus
        Me.btnAddItem.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnAddItem, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnAddItem.SuperTooltip"), resources.GetString("btnAddItem.SuperTooltip1"), resources.GetString("btnAddItem.SuperTooltip2"), CType(resources.GetObject("btnAddItem.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnAddItem.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnAddItem.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Highlighter1.SetHighlightColor(Me.Label16, CType(resources.GetObject("Label16.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.Label16, CType(resources.GetObject("Label16.HighlightOnFocus"), Boolean))
        Me.Label16.Name = "Label16"
        Me.SuperTooltip1.SetSuperTooltip(Me.Label16, CType(resources.GetObject("Label16.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'lvInvoiceDetails
        '
        resources.ApplyResources(Me.lvInvoiceDetails, "lvInvoiceDetails")
        Me.lvInvoiceDetails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colItem, Me.colDescription, Me.colPrice})
        Me.lvInvoiceDetails.FullRowSelect = True
        Me.lvInvoiceDetails.GridLines = True
        Me.Highlighter1.SetHighlightColor(Me.lvInvoiceDetails, CType(resources.GetObject("lvInvoiceDetails.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.lvInvoiceDetails, CType(resources.GetObject("lvInvoiceDetails.HighlightOnFocus"), Boolean))
        Me.lvInvoiceDetails.MultiSelect = False
        Me.lvInvoiceDetails.Name = "lvInvoiceDetails"
        Me.lvInvoiceDetails.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.SuperTooltip1.SetSuperTooltip(Me.lvInvoiceDetails, CType(resources.GetObject("lvInvoiceDetails.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        Me.lvInvoiceDetails.TabStop = False
        Me.lvInvoiceDetails.UseCompatibleStateImageBehavior = False
        Me.lvInvoiceDetails.View = System.Windows.Forms.View.Details
        '
        'colItem
        '
        resources.ApplyResources(Me.colItem, "colItem")
        '
        'colDescription
        '
        resources.ApplyResources(Me.colDescription, "colDescription")
        '
        'colPrice
        '
        resources.ApplyResources(Me.colPrice, "colPrice")
        '
        'txtProductPrice
        '
        resources.ApplyResources(Me.txtProductPrice, "txtProductPrice")
        Me.txtProductPrice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightColor(Me.txtProductPrice, CType(resources.GetObject("txtProductPrice.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.txtProductPrice, CType(resources.GetObject("txtProductPrice.HighlightOnFocus"), Boolean))
        Me.txtProductPrice.Name = "txtProductPrice"
        Me.SuperTooltip1.SetSuperTooltip(Me.txtProductPrice, CType(resources.GetObject("txtProductPrice.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'txtItemDescription
        '
        resources.ApplyResources(Me.txtItemDescription, "txtItemDescription")
        Me.txtItemDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightColor(Me.txtItemDescription, CType(resources.GetObject("txtItemDescription.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.txtItemDescription, CType(resources.GetObject("txtItemDescription.HighlightOnFocus"), Boolean))
        Me.txtItemDescription.Name = "txtItemDescription"
        Me.SuperTooltip1.SetSuperTooltip(Me.txtItemDescription, CType(resources.GetObject("txtItemDescription.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Highlighter1.SetHighlightColor(Me.Label15, CType(resources.GetObject("Label15.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.Label15, CType(resources.GetObject("Label15.HighlightOnFocus"), Boolean))
        Me.Label15.Name = "Label15"
        Me.SuperTooltip1.SetSuperTooltip(Me.Label15, CType(resources.GetObject("Label15.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Highlighter1.SetHighlightColor(Me.Label13, CType(resources.GetObject("Label13.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.Label13, CType(resources.GetObject("Label13.HighlightOnFocus"), Boolean))
        Me.Label13.Name = "Label13"
        Me.SuperTooltip1.SetSuperTooltip(Me.Label13, CType(resources.GetObject("Label13.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Highlighter1.SetHighlightColor(Me.Label14, CType(resources.GetObject("Label14.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.Label14, CType(resources.GetObject("Label14.HighlightOnFocus"), Boolean))
        Me.Label14.Name = "Label14"
        Me.SuperTooltip1.SetSuperTooltip(Me.Label14, CType(resources.GetObject("Label14.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'cboProduct
        '
        resources.ApplyResources(Me.cboProduct, "cboProduct")
        Me.cboProduct.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboProduct.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboProduct.FormattingEnabled = True
        Me.Highlighter1.SetHighlightColor(Me.cboProduct, CType(resources.GetObject("cboProduct.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.cboProduct, CType(resources.GetObject("cboProduct.HighlightOnFocus"), Boolean))
        Me.cboProduct.Name = "cboProduct"
        Me.SuperTooltip1.SetSuperTooltip(Me.cboProduct, CType(resources.GetObject("cboProduct.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Highlighter1.SetHighlightColor(Me.Label12, CType(resources.GetObject("Label12.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.Label12, CType(resources.GetObject("Label12.HighlightOnFocus"), Boolean))
        Me.Label12.Name = "Label12"
        Me.SuperTooltip1.SetSuperTooltip(Me.Label12, CType(resources.GetObject("Label12.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        Me.Label12.Tag = "Sales You've Completed"
        '
        'lvSales
        '
        resources.ApplyResources(Me.lvSales, "lvSales")
        Me.lvSales.AllowColumnReorder = True
        Me.lvSales.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMicroTime, Me.colMicroInvNo, Me.colMicroDesc, Me.colMicroAmount})
        Me.lvSales.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lvSales.FullRowSelect = True
        Me.lvSales.GridLines = True
        Me.Highlighter1.SetHighlightColor(Me.lvSales, CType(resources.GetObject("lvSales.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.lvSales, CType(resources.GetObject("lvSales.HighlightOnFocus"), Boolean))
        Me.lvSales.Name = "lvSales"
        Me.SuperTooltip1.SetSuperTooltip(Me.lvSales, CType(resources.GetObject("lvSales.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        Me.lvSales.TabStop = False
        Me.lvSales.UseCompatibleStateImageBehavior = False
        Me.lvSales.View = System.Windows.Forms.View.Details
        '
        'colMicroTime
        '
        resources.ApplyResources(Me.colMicroTime, "colMicroTime")
        '
        'colMicroInvNo
        '
        resources.ApplyResources(Me.colMicroInvNo, "colMicroInvNo")
        '
        'colMicroDesc
        '
        resources.ApplyResources(Me.colMicroDesc, "colMicroDesc")
        '
        'colMicroAmount
        '
        resources.ApplyResources(Me.colMicroAmount, "colMicroAmount")
        '
        'ContextMenuStrip2
        '
        resources.ApplyResources(Me.ContextMenuStrip2, "ContextMenuStrip2")
        Me.Highlighter1.SetHighlightColor(Me.ContextMenuStrip2, CType(resources.GetObject("ContextMenuStrip2.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.ContextMenuStrip2, CType(resources.GetObject("ContextMenuStrip2.HighlightOnFocus"), Boolean))
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxMenuPrintMicroSaleReceipt, Me.ToolStripSeparator17, Me.ctxMenuVoidMicroSale})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.SuperTooltip1.SetSuperTooltip(Me.ContextMenuStrip2, CType(resources.GetObject("ContextMenuStrip2.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        '
        'ctxMenuPrintMicroSaleReceipt
        '
        resources.ApplyResources(Me.ctxMenuPrintMicroSaleReceipt, "ctxMenuPrintMicroSaleReceipt")
        Me.ctxMenuPrintMicroSaleReceipt.Name = "ctxMenuPrintMicroSaleReceipt"
        '
        'ToolStripSeparator17
        '
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        '
        'ctxMenuVoidMicroSale
        '
        resources.ApplyResources(Me.ctxMenuVoidMicroSale, "ctxMenuVoidMicroSale")
        Me.ctxMenuVoidMicroSale.Name = "ctxMenuVoidMicroSale"
        '
        'btnClear
        '
        resources.ApplyResources(Me.btnClear, "btnClear")
        Me.btnClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClear.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.Highlighter1.SetHighlightColor(Me.btnClear, CType(resources.GetObject("btnClear.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.btnClear, CType(resources.GetObject("btnClear.HighlightOnFocus"), Boolean))
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnClear, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClear.SuperTooltip"), resources.GetString("btnClear.SuperTooltip1"), resources.GetString("btnClear.SuperTooltip2"), CType(resources.GetObject("btnClear.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClear.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClear.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnSaveNew
        '
        resources.ApplyResources(Me.btnSaveNew, "btnSaveNew")
        Me.btnSaveNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSaveNew.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveNew.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.Highlighter1.SetHighlightColor(Me.btnSaveNew, CType(resources.GetObject("btnSaveNew.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.btnSaveNew, CType(resources.GetObject("btnSaveNew.HighlightOnFocus"), Boolean))
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnSaveNew, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnSaveNew.SuperTooltip"), resources.GetString("btnSaveNew.SuperTooltip1"), resources.GetString("btnSaveNew.SuperTooltip2"), CType(resources.GetObject("btnSaveNew.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnSaveNew.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnSaveNew.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnSavePrint
        '
        resources.ApplyResources(Me.btnSavePrint, "btnSavePrint")
        Me.btnSavePrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSavePrint.BackColor = System.Drawing.Color.Transparent
        Me.btnSavePrint.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.Highlighter1.SetHighlightColor(Me.btnSavePrint, CType(resources.GetObject("btnSavePrint.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me.btnSavePrint, CType(resources.GetObject("btnSavePrint.HighlightOnFocus"), Boolean))
        Me.btnSavePrint.Name = "btnSavePrint"
        Me.btnSavePrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnSavePrint, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnSavePrint.SuperTooltip"), resources.GetString("btnSavePrint.SuperTooltip1"), resources.GetString("btnSavePrint.SuperTooltip2"), CType(resources.GetObject("btnSavePrint.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnSavePrint.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnSavePrint.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        resources.ApplyResources(Me.Highlighter1, "Highlighter1")
        Me.Highlighter1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'ctlMicroPOS
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xlMicroSale)
        Me.Highlighter1.SetHighlightColor(Me, CType(resources.GetObject("$this.HighlightColor"), DevComponents.DotNetBar.Validator.eHighlightColor))
        Me.Highlighter1.SetHighlightOnFocus(Me, CType(resources.GetObject("$this.HighlightOnFocus"), Boolean))
        Me.Name = "ctlMicroPOS"
        Me.xlMicroSale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xlMicroSale.AutoScroll = True
        Me.SuperTooltip1.SetSuperTooltip(Me, CType(resources.GetObject("$this.SuperTooltip"), DevComponents.DotNetBar.SuperTooltipInfo))
        Me.xlMicroSale.ResumeLayout(False)
        Me.xlMicroSale.PerformLayout()
        CType(Me.picRefreshSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xlMicroSale As XPanderControl.XPanderList
    Friend WithEvents picRefreshSales As System.Windows.Forms.PictureBox
    Friend WithEvents txtInvoiceDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnUpdateItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAddItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lvInvoiceDetails As System.Windows.Forms.ListView
    Friend WithEvents colItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPrice As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtProductPrice As System.Windows.Forms.TextBox
    Friend WithEvents txtItemDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lvSales As System.Windows.Forms.ListView
    Friend WithEvents colMicroTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMicroInvNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMicroDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMicroAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClear As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSaveNew As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSavePrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxMenuPrintMicroSaleReceipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxMenuVoidMicroSale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter

End Class
