<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlMiniPOS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlMiniPOS))
        Me.xlMiniSale = New XPanderControl.XPanderList()
        Me.txtInvoiceTotal = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTotalTax = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSubTotal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtTax = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtExtPrice = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtSKU = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.picRefreshSales = New System.Windows.Forms.PictureBox()
        Me.txtInvoiceDescription = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnDeleteItem = New DevComponents.DotNetBar.ButtonX()
        Me.btnUpdateItem = New DevComponents.DotNetBar.ButtonX()
        Me.btnAddItem = New DevComponents.DotNetBar.ButtonX()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lvInvoiceDetails = New System.Windows.Forms.ListView()
        Me.colQty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colPrice = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colExtPrice = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colDiscount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTax = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTotal = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtProductPrice = New System.Windows.Forms.TextBox()
        Me.txtItemDescription = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cboProduct = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lvSales = New System.Windows.Forms.ListView()
        Me.colMiniTime = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMiniInvoiceNo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMiniDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colMiniAmount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxMenuPrintMicroSaleReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxMenuVoidMicroSale = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnClear = New DevComponents.DotNetBar.ButtonX()
        Me.btnSaveNew = New DevComponents.DotNetBar.ButtonX()
        Me.btnSavePrint = New DevComponents.DotNetBar.ButtonX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.xlMiniSale.SuspendLayout()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRefreshSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'xlMiniSale
        '
        resources.ApplyResources(Me.xlMiniSale, "xlMiniSale")
        Me.xlMiniSale.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.xlMiniSale.Controls.Add(Me.txtInvoiceTotal)
        Me.xlMiniSale.Controls.Add(Me.Label3)
        Me.xlMiniSale.Controls.Add(Me.txtTotalTax)
        Me.xlMiniSale.Controls.Add(Me.Label2)
        Me.xlMiniSale.Controls.Add(Me.txtSubTotal)
        Me.xlMiniSale.Controls.Add(Me.Label1)
        Me.xlMiniSale.Controls.Add(Me.txtTotal)
        Me.xlMiniSale.Controls.Add(Me.Label28)
        Me.xlMiniSale.Controls.Add(Me.txtTax)
        Me.xlMiniSale.Controls.Add(Me.Label27)
        Me.xlMiniSale.Controls.Add(Me.txtExtPrice)
        Me.xlMiniSale.Controls.Add(Me.Label26)
        Me.xlMiniSale.Controls.Add(Me.txtQty)
        Me.xlMiniSale.Controls.Add(Me.Label25)
        Me.xlMiniSale.Controls.Add(Me.txtSKU)
        Me.xlMiniSale.Controls.Add(Me.Label24)
        Me.xlMiniSale.Controls.Add(Me.picRefreshSales)
        Me.xlMiniSale.Controls.Add(Me.txtInvoiceDescription)
        Me.xlMiniSale.Controls.Add(Me.Label18)
        Me.xlMiniSale.Controls.Add(Me.btnDeleteItem)
        Me.xlMiniSale.Controls.Add(Me.btnUpdateItem)
        Me.xlMiniSale.Controls.Add(Me.btnAddItem)
        Me.xlMiniSale.Controls.Add(Me.Label19)
        Me.xlMiniSale.Controls.Add(Me.lvInvoiceDetails)
        Me.xlMiniSale.Controls.Add(Me.txtProductPrice)
        Me.xlMiniSale.Controls.Add(Me.txtItemDescription)
        Me.xlMiniSale.Controls.Add(Me.Label20)
        Me.xlMiniSale.Controls.Add(Me.Label21)
        Me.xlMiniSale.Controls.Add(Me.Label22)
        Me.xlMiniSale.Controls.Add(Me.cboProduct)
        Me.xlMiniSale.Controls.Add(Me.Label23)
        Me.xlMiniSale.Controls.Add(Me.lvSales)
        Me.xlMiniSale.Controls.Add(Me.btnClear)
        Me.xlMiniSale.Controls.Add(Me.btnSaveNew)
        Me.xlMiniSale.Controls.Add(Me.btnSavePrint)
        Me.xlMiniSale.Name = "xlMiniSale"
        '
        'txtInvoiceTotal
        '
        resources.ApplyResources(Me.txtInvoiceTotal, "txtInvoiceTotal")
        Me.txtInvoiceTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInvoiceTotal.ForeColor = System.Drawing.Color.Red
        Me.Highlighter1.SetHighlightOnFocus(Me.txtInvoiceTotal, CType(resources.GetObject("txtInvoiceTotal.HighlightOnFocus"), Boolean))
        Me.txtInvoiceTotal.Name = "txtInvoiceTotal"
        Me.txtInvoiceTotal.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Name = "Label3"
        '
        'txtTotalTax
        '
        resources.ApplyResources(Me.txtTotalTax, "txtTotalTax")
        Me.txtTotalTax.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightOnFocus(Me.txtTotalTax, CType(resources.GetObject("txtTotalTax.HighlightOnFocus"), Boolean))
        Me.txtTotalTax.Name = "txtTotalTax"
        Me.txtTotalTax.ReadOnly = True
        Me.txtTotalTax.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'txtSubTotal
        '
        resources.ApplyResources(Me.txtSubTotal, "txtSubTotal")
        Me.txtSubTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightOnFocus(Me.txtSubTotal, CType(resources.GetObject("txtSubTotal.HighlightOnFocus"), Boolean))
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.ReadOnly = True
        Me.txtSubTotal.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTotal, "txtTotal")
        Me.Highlighter1.SetHighlightOnFocus(Me.txtTotal, CType(resources.GetObject("txtTotal.HighlightOnFocus"), Boolean))
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.TabStop = False
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Name = "Label28"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightOnFocus(Me.txtTax, CType(resources.GetObject("txtTax.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtTax, "txtTax")
        Me.txtTax.Name = "txtTax"
        Me.txtTax.ReadOnly = True
        Me.txtTax.TabStop = False
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Name = "Label27"
        '
        'txtExtPrice
        '
        Me.txtExtPrice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightOnFocus(Me.txtExtPrice, CType(resources.GetObject("txtExtPrice.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtExtPrice, "txtExtPrice")
        Me.txtExtPrice.Name = "txtExtPrice"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Name = "Label26"
        '
        'txtQty
        '
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightOnFocus(Me.txtQty, CType(resources.GetObject("txtQty.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtQty, "txtQty")
        Me.txtQty.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtQty.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Name = "Label25"
        '
        'txtSKU
        '
        resources.ApplyResources(Me.txtSKU, "txtSKU")
        Me.txtSKU.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightOnFocus(Me.txtSKU, CType(resources.GetObject("txtSKU.HighlightOnFocus"), Boolean))
        Me.txtSKU.Name = "txtSKU"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Name = "Label24"
        '
        'picRefreshSales
        '
        resources.ApplyResources(Me.picRefreshSales, "picRefreshSales")
        Me.picRefreshSales.BackColor = System.Drawing.Color.Transparent
        Me.picRefreshSales.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.picRefreshSales, CType(resources.GetObject("picRefreshSales.HighlightOnFocus"), Boolean))
        Me.picRefreshSales.Name = "picRefreshSales"
        Me.SuperTooltip1.SetSuperTooltip(Me.picRefreshSales, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("picRefreshSales.SuperTooltip"), resources.GetString("picRefreshSales.SuperTooltip1"), resources.GetString("picRefreshSales.SuperTooltip2"), CType(resources.GetObject("picRefreshSales.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("picRefreshSales.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("picRefreshSales.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor), CType(resources.GetObject("picRefreshSales.SuperTooltip6"), Boolean), CType(resources.GetObject("picRefreshSales.SuperTooltip7"), Boolean), CType(resources.GetObject("picRefreshSales.SuperTooltip8"), System.Drawing.Size)))
        Me.picRefreshSales.TabStop = False
        '
        'txtInvoiceDescription
        '
        resources.ApplyResources(Me.txtInvoiceDescription, "txtInvoiceDescription")
        Me.txtInvoiceDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightOnFocus(Me.txtInvoiceDescription, CType(resources.GetObject("txtInvoiceDescription.HighlightOnFocus"), Boolean))
        Me.txtInvoiceDescription.Name = "txtInvoiceDescription"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Name = "Label18"
        '
        'btnDeleteItem
        '
        Me.btnDeleteItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnDeleteItem, "btnDeleteItem")
        Me.btnDeleteItem.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteItem.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDeleteItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.btnDeleteItem, CType(resources.GetObject("btnDeleteItem.HighlightOnFocus"), Boolean))
        Me.btnDeleteItem.Image = My.Resources.ImageResource32.delete
        Me.btnDeleteItem.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.btnDeleteItem.Name = "btnDeleteItem"
        Me.btnDeleteItem.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnDeleteItem, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnDeleteItem.SuperTooltip"), resources.GetString("btnDeleteItem.SuperTooltip1"), resources.GetString("btnDeleteItem.SuperTooltip2"), CType(resources.GetObject("btnDeleteItem.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnDeleteItem.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnDeleteItem.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnUpdateItem
        '
        Me.btnUpdateItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnUpdateItem, "btnUpdateItem")
        Me.btnUpdateItem.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdateItem.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnUpdateItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.btnUpdateItem, CType(resources.GetObject("btnUpdateItem.HighlightOnFocus"), Boolean))
        Me.btnUpdateItem.Image = My.Resources.ImageResource32.save
        Me.btnUpdateItem.ImageFixedSize = New System.Drawing.Size(25, 25)
        Me.btnUpdateItem.Name = "btnUpdateItem"
        Me.btnUpdateItem.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnUpdateItem, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnUpdateItem.SuperTooltip"), resources.GetString("btnUpdateItem.SuperTooltip1"), resources.GetString("btnUpdateItem.SuperTooltip2"), CType(resources.GetObject("btnUpdateItem.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnUpdateItem.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnUpdateItem.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnAddItem
        '
        Me.btnAddItem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnAddItem, "btnAddItem")
        Me.btnAddItem.BackColor = System.Drawing.Color.Transparent
        Me.btnAddItem.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAddItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Highlighter1.SetHighlightOnFocus(Me.btnAddItem, CType(resources.GetObject("btnAddItem.HighlightOnFocus"), Boolean))
        Me.btnAddItem.Image = My.Resources.ImageResource32.plus
        Me.btnAddItem.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnAddItem, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnAddItem.SuperTooltip"), resources.GetString("btnAddItem.SuperTooltip1"), resources.GetString("btnAddItem.SuperTooltip2"), CType(resources.GetObject("btnAddItem.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnAddItem.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnAddItem.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Name = "Label19"
        '
        'lvInvoiceDetails
        '
        resources.ApplyResources(Me.lvInvoiceDetails, "lvInvoiceDetails")
        Me.lvInvoiceDetails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colQty, Me.colItem, Me.colDescription, Me.colPrice, Me.colExtPrice, Me.colDiscount, Me.colTax, Me.colTotal})
        Me.lvInvoiceDetails.FullRowSelect = True
        Me.lvInvoiceDetails.GridLines = True
        Me.lvInvoiceDetails.MultiSelect = False
        Me.lvInvoiceDetails.Name = "lvInvoiceDetails"
        Me.lvInvoiceDetails.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvInvoiceDetails.TabStop = False
        Me.lvInvoiceDetails.UseCompatibleStateImageBehavior = False
        Me.lvInvoiceDetails.View = System.Windows.Forms.View.Details
        '
        'colQty
        '
        resources.ApplyResources(Me.colQty, "colQty")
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
        'colExtPrice
        '
        resources.ApplyResources(Me.colExtPrice, "colExtPrice")
        '
        'colDiscount
        '
        resources.ApplyResources(Me.colDiscount, "colDiscount")
        '
        'colTax
        '
        resources.ApplyResources(Me.colTax, "colTax")
        '
        'colTotal
        '
        resources.ApplyResources(Me.colTotal, "colTotal")
        '
        'txtProductPrice
        '
        Me.txtProductPrice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightOnFocus(Me.txtProductPrice, CType(resources.GetObject("txtProductPrice.HighlightOnFocus"), Boolean))
        resources.ApplyResources(Me.txtProductPrice, "txtProductPrice")
        Me.txtProductPrice.Name = "txtProductPrice"
        '
        'txtItemDescription
        '
        resources.ApplyResources(Me.txtItemDescription, "txtItemDescription")
        Me.txtItemDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Highlighter1.SetHighlightOnFocus(Me.txtItemDescription, CType(resources.GetObject("txtItemDescription.HighlightOnFocus"), Boolean))
        Me.txtItemDescription.Name = "txtItemDescription"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Name = "Label22"
        '
        'cboProduct
        '
        resources.ApplyResources(Me.cboProduct, "cboProduct")
        Me.cboProduct.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboProduct.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboProduct.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cboProduct, CType(resources.GetObject("cboProduct.HighlightOnFocus"), Boolean))
        Me.cboProduct.Name = "cboProduct"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Name = "Label23"
        Me.Label23.Tag = "Sales You've Completed"
        '
        'lvSales
        '
        Me.lvSales.AllowColumnReorder = True
        resources.ApplyResources(Me.lvSales, "lvSales")
        Me.lvSales.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colMiniTime, Me.colMiniInvoiceNo, Me.colMiniDescription, Me.colMiniAmount})
        Me.lvSales.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lvSales.FullRowSelect = True
        Me.lvSales.GridLines = True
        Me.lvSales.Name = "lvSales"
        Me.lvSales.TabStop = False
        Me.lvSales.UseCompatibleStateImageBehavior = False
        Me.lvSales.View = System.Windows.Forms.View.Details
        '
        'colMiniTime
        '
        resources.ApplyResources(Me.colMiniTime, "colMiniTime")
        '
        'colMiniInvoiceNo
        '
        resources.ApplyResources(Me.colMiniInvoiceNo, "colMiniInvoiceNo")
        '
        'colMiniDescription
        '
        resources.ApplyResources(Me.colMiniDescription, "colMiniDescription")
        '
        'colMiniAmount
        '
        resources.ApplyResources(Me.colMiniAmount, "colMiniAmount")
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
        'btnClear
        '
        Me.btnClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnClear, "btnClear")
        Me.btnClear.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnClear, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnClear.SuperTooltip"), resources.GetString("btnClear.SuperTooltip1"), resources.GetString("btnClear.SuperTooltip2"), CType(resources.GetObject("btnClear.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnClear.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnClear.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnSaveNew
        '
        Me.btnSaveNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnSaveNew, "btnSaveNew")
        Me.btnSaveNew.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveNew.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnSaveNew, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnSaveNew.SuperTooltip"), resources.GetString("btnSaveNew.SuperTooltip1"), resources.GetString("btnSaveNew.SuperTooltip2"), CType(resources.GetObject("btnSaveNew.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnSaveNew.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnSaveNew.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'btnSavePrint
        '
        Me.btnSavePrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        resources.ApplyResources(Me.btnSavePrint, "btnSavePrint")
        Me.btnSavePrint.BackColor = System.Drawing.Color.Transparent
        Me.btnSavePrint.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnSavePrint.Name = "btnSavePrint"
        Me.btnSavePrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.btnSavePrint, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnSavePrint.SuperTooltip"), resources.GetString("btnSavePrint.SuperTooltip1"), resources.GetString("btnSavePrint.SuperTooltip2"), CType(resources.GetObject("btnSavePrint.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnSavePrint.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnSavePrint.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "YOUR_DOTNETBAR_LICENSE_KEY"
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.LicenseKey = "YOUR_DOTNETBAR_LICENSE_KEY"
        '
        'ctlMiniPOS
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xlMiniSale)
        Me.Name = "ctlMiniPOS"
        Me.xlMiniSale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xlMiniSale.AutoScroll = True
        Me.xlMiniSale.ResumeLayout(False)
        Me.xlMiniSale.PerformLayout()
        CType(Me.txtQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRefreshSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xlMiniSale As XPanderControl.XPanderList
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtTax As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents txtExtPrice As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents txtQty As NumericUpDown
    Friend WithEvents Label25 As Label
    Friend WithEvents txtSKU As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents picRefreshSales As PictureBox
    Friend WithEvents txtInvoiceDescription As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents btnDeleteItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnUpdateItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAddItem As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label19 As Label
    Friend WithEvents lvInvoiceDetails As ListView
    Friend WithEvents colItem As ColumnHeader
    Friend WithEvents colDescription As ColumnHeader
    Friend WithEvents colPrice As ColumnHeader
    Friend WithEvents txtProductPrice As TextBox
    Friend WithEvents txtItemDescription As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents cboProduct As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents lvSales As ListView
    Friend WithEvents colMiniTime As ColumnHeader
    Friend WithEvents colMiniInvoiceNo As ColumnHeader
    Friend WithEvents colMiniDescription As ColumnHeader
    Friend WithEvents colMiniAmount As ColumnHeader
    Friend WithEvents btnClear As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSaveNew As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSavePrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents ctxMenuPrintMicroSaleReceipt As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents ctxMenuVoidMicroSale As ToolStripMenuItem
    Friend WithEvents txtInvoiceTotal As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtTotalTax As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtSubTotal As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents colExtPrice As ColumnHeader
    Friend WithEvents colTax As ColumnHeader
    Friend WithEvents colTotal As ColumnHeader
    Friend WithEvents colQty As ColumnHeader
    Friend WithEvents colDiscount As ColumnHeader
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
End Class
