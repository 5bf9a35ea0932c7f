' Runs a small point-of-sale screen where a product is picked by SKU scan or by name. Its price,
' extra price, tax and line total are worked out in the editor fields, and Add/Update copies them
' into lvInvoiceDetails, whose rows are then summed into the invoice totals. Saving turns those
' rows into InvoiceDetail objects and takes payment through the cash register and change dialogs.
' Only after both dialogs return OK does it store the invoice, book the drawer entry and reduce
' any customer credit used. CurrentProductIndex decides whether Add/Update appends a new row (-1)
' or overwrites the row being edited, and ClearSale resets it after each change, while lvSales
' lists today's completed sales for voiding and reprinting.
Imports ZaldaLia
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports PeldaLin
Imports System.Drawing.Printing
Imports TCProductBase
Imports TCInvoiceBase
Imports TCRecordsExport
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Keyboard
Public Class ctlMiniPOS
    ''' <summary>
    ''' Parallel to ProductNames: index i of both arrays and of cboProduct's items describe the same
    ''' product, as filled by ResetProductList.
    ''' </summary>
    Dim ProductUIDs() As String
    Dim ProductNames() As String
    ''' <summary>
    ''' Index of the lvInvoiceDetails row loaded into the editor by SetItemDetail; -1 means the
    ''' editor holds a new line.
    ''' </summary>
    Dim CurrentProductIndex As Integer = -1
    ''' <summary>
    ''' Last column clicked in either list view, used to spot a second click in a row on the same
    ''' column.
    ''' </summary>
    Dim mIntSelectedCol As Integer
    ''' <summary>
    ''' With intLastAge, stops repeated ID warnings within one sale; only ClearAllSales resets the
    ''' pair, ClearSale does not.
    ''' </summary>
    Dim bAgeWarned As Boolean = False
    Dim intLastAge As Integer = 0
    ''' <summary>
    ''' Taxable flag of the product last set by SetProduct; read by CalculateItemTotal and reset to
    ''' False by ClearSale.
    ''' </summary>
    Dim bTaxable As Boolean = False
    ''' <summary>
    ''' The touch keyboards are created only when My.Settings.TouchScreen is on, so both stay
    ''' Nothing otherwise.
    ''' </summary>
    Private virtualKeyboard As KeyboardControl
    Private virtualNumPad As KeyboardControl

#Region " Procedures "

    ''' <summary>
    ''' Resets the whole sale: editor, age warning state and invoice rows. CalculateInvoice runs
    ''' after the rows are cleared so the totals show zero, then LoadSales refreshes the sales list
    ''' and the POS display goes back to showing the time.
    ''' </summary>
    Public Sub ClearAllSales()
        Try
            ClearSale()

            bAgeWarned = False
            intLastAge = 0

            lvInvoiceDetails.Items.Clear()

            CalculateInvoice()

            LoadSales()

            txtSKU.Focus()

            ' Re-enables POS display refresh, which Add and Save turn off while a sale is in
            ' progress.
            AllowPOSTextRefresh = True

            SendDataToPOSDisplay(Now)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears only the line editor, not the invoice rows; resetting quantity and the price boxes
    ''' fires CalculateItemTotal through txtQty_ValueChanged.
    ''' </summary>
    Private Sub ClearSale()
        Try
            ' Returning to -1 makes the next Add/Update click append a new row rather than
            ' overwrite the one that was selected.
            CurrentProductIndex = -1
            txtSKU.ResetText()
            cboProduct.ResetText()
            txtItemDescription.ResetText()
            txtInvoiceDescription.ResetText()
            txtProductPrice.ResetText()
            txtExtPrice.ResetText()
            txtTax.ResetText()
            txtTotal.ResetText()
            txtQty.Value = 1
            ' Re-queries products each time, so a product created during Add shows up in
            ' cboProduct and the parallel arrays for the next line.
            ResetProductList()

            txtSKU.Focus()

            bTaxable = False

            ' The selection handler ignores an empty selection, so clearing it leaves the editor
            ' empty.
            lvInvoiceDetails.SelectedItems.Clear()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills lvSales with today's completed invoices at this store location, newest first; the UID
    ''' in each row's Tag is what void and reprint use.
    ''' </summary>
    Public Sub LoadSales()
        Try

            Dim los As New Invoice(DataObject)
            lvSales.Items.Clear()
            los.SaleDate = Now.Date
            los.LocationID = StoreLocation.UID
            ' Non-administrators see only their own sales; administrators see all cashiers and get
            ' an extra column with the cashier name.
            If Not UserSecurity.UserType = UserSecurity.UserTypes.Administrator Then
                los.CashierName = UserSecurity.UserName
            End If
            los.Status = Invoice.StatusTypes.Completed
            Dim sales() = los.Find("SaleDate", PeldaLin.PeldaLinHelper.SortDirections.Descending)
            For i As Integer = 0 To sales.Length - 1
                Dim itm As ListViewItem = lvSales.Items.Add(sales(i).SaleDate.ToLongTimeString)
                itm.Tag = sales(i).UID
                itm.SubItems.Add(sales(i).InvoiceNo)
                itm.SubItems.Add(sales(i).Description)
                itm.SubItems.Add(sales(i).Total.ToString("C2"))
                If UserSecurity.UserType = UserSecurity.UserTypes.Administrator Then
                    itm.SubItems.Add(sales(i).CashierName)
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tax on the line's subtotal, with the default rate read as a percentage: qty 2, price $3.00,
    ''' extra $0.50 and rate 8 give 2 × 3.50 = 7.00 and tax 7.00 × 0.08 = $0.56.
    ''' </summary>
    Private Sub CalculateTax()
        Try
            Dim subTotal As Double = CDbl(txtQty.Value) * (Unformat(txtProductPrice.Text) + Unformat(txtExtPrice.Text))
            Dim taxRate As Single = SystemOptions.DefaultSalesTaxRate
            Dim tax As Double = subTotal * (taxRate / 100)
            txtTax.Text = tax.ToString("C2")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tax is written into txtTax first and then read back, so the line total in the CalculateTax
    ''' example is 7.00 + 0.56 = $7.56; a non-taxable product gets a zero tax.
    ''' </summary>
    Private Sub CalculateItemTotal()
        Try
            Dim subTotal As Double
            If bTaxable Then
                CalculateTax()
            Else
                txtTax.Text = CDbl("0").ToString("C2")
            End If
            subTotal = CDbl(txtQty.Value) * (Unformat(txtProductPrice.Text) + Unformat(txtExtPrice.Text)) + Unformat(txtTax.Text)
            txtTotal.Text = (subTotal).ToString("C2")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub CalculateInvoiceTotal()
        Try
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the invoice totals from the list rows alone. Subtotal is recomputed as quantity ×
    ''' (price + extra) per row, while tax and grand total are sums of the stored tax and total
    ''' columns; rows of 7.56 (tax 0.56) and 2.00 (no tax) give subtotal 9.00, tax 0.56, total 9.56.
    ''' </summary>
    Private Sub CalculateInvoice()
        Try
            Dim quantity As Integer = 0
            Dim itemPrice, extPrice As Double
            Dim itemTotal, subTotal, totalTax, grandTotal As Double
            For i As Integer = 0 To lvInvoiceDetails.Items.Count - 1
                ' Row layout, shared with SetItemDetail, btnAddItem_Click and btnSave_Click: Text
                ' is quantity, then 1 name, 2 description, 3 price, 4 extra price, 5 discount, 6
                ' tax, 7 line total.
                quantity = CInt(Unformat(lvInvoiceDetails.Items.Item(i).Text))
                itemPrice = Unformat(lvInvoiceDetails.Items.Item(i).SubItems(3).Text)
                extPrice = Unformat(lvInvoiceDetails.Items.Item(i).SubItems(4).Text)
                itemTotal = quantity * (itemPrice + extPrice)
                subTotal += itemTotal
                totalTax += Unformat(lvInvoiceDetails.Items.Item(i).SubItems(6).Text)
                grandTotal += Unformat(lvInvoiceDetails.Items.Item(i).SubItems(7).Text)
            Next
            txtSubTotal.Text = subTotal.ToString("C2")
            txtTotalTax.Text = totalTax.ToString("C2")
            txtInvoiceTotal.Text = grandTotal.ToString("C2")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Blocks adding a line with no product name or a zero price; if an exception is logged the
    ''' function falls through with the default False, so nothing is added.
    ''' </summary>
    Private Function ValidateItemAdd() As Boolean
        Try
            If cboProduct.Text.Trim = "" Then
                MessageBox.Show(TranslateText("You cannot add an empty item to this invoice."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            ElseIf Unformat(txtProductPrice.Text) = 0 Then
                MessageBox.Show(TranslateText("You cannot add a zero dollar item to this invoice."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

#End Region

#Region " Product Functions "

    ''' <summary>
    ''' Loads every product ordered by name into cboProduct and into ProductUIDs/ProductNames at
    ''' matching indexes.
    ''' </summary>
    Public Sub ResetProductList()
        Try
            Dim srcProduct As New Product(DataObject)
            Dim Products() = srcProduct.Find("ProductName")
            ReDim ProductUIDs(Products.GetUpperBound(0))
            ReDim ProductNames(Products.GetUpperBound(0))
            cboProduct.Items.Clear()
            For i As Integer = 0 To Products.GetUpperBound(0)
                ProductUIDs(i) = Products(i).UID
                ProductNames(i) = Products(i).Name
                cboProduct.Items.Add(Products(i).Name)
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies a list row into the editor and records its index, which switches btnAddItem_Click
    ''' into update mode for that row. Setting quantity and prices fires CalculateItemTotal, so tax
    ''' and total are copied from the row last to overwrite what that recalculation wrote.
    ''' </summary>
    Private Sub SetItemDetail(ByVal listIndex As Integer)
        Try
            CurrentProductIndex = listIndex
            txtQty.Value = CDec(lvInvoiceDetails.Items(listIndex).Text)
            cboProduct.Text = lvInvoiceDetails.Items(listIndex).SubItems(1).Text
            txtItemDescription.Text = lvInvoiceDetails.Items(listIndex).SubItems(2).Text
            txtProductPrice.Text = lvInvoiceDetails.Items(listIndex).SubItems(3).Text
            txtExtPrice.Text = lvInvoiceDetails.Items(listIndex).SubItems(4).Text
            txtTax.Text = lvInvoiceDetails.Items(listIndex).SubItems(6).Text
            txtTotal.Text = lvInvoiceDetails.Items(listIndex).SubItems(7).Text
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a product by exact name and returns its UID, or the string "-1" when none matches
    ''' or the lookup fails; callers test against "-1" rather than Nothing.
    ''' </summary>
    Private Function ProductExists(ProductName As String) As String
        Try
            Dim srcProduct As New Product(DataObject)
            srcProduct.Name = ProductName
            Dim resultsProduct() = srcProduct.Find()
            If resultsProduct.Count > 0 Then
                Return resultsProduct(0).UID
            Else
                Return "-1"
            End If
        Catch ex As Exception
            LogError(ex)
            Return "-1"
        End Try
    End Function

    ''' <summary>
    ''' Fills the editor from a product, warns about age limits and moves focus to quantity.
    ''' </summary>
    Private Sub SetProduct(Product As Product)
        Try
            ' Set before the price boxes, because writing them fires CalculateItemTotal, which
            ' must see this product's taxable flag.
            bTaxable = Product.Taxable
            txtSKU.Text = Product.SKU
            cboProduct.Text = Product.Name
            txtItemDescription.Text = Product.Description
            txtProductPrice.Text = Product.Price.ToString("C2")
            txtExtPrice.Text = Product.ExtPrice.ToString("C2")
            Dim origDate As Date = Nothing
            ' Warns when the product has a minimum age and either no warning has been shown in
            ' this sale or this age is higher than the last one warned. After a warning for 18, a
            ' product needing 21 warns again, but a later 18 product does not, since 18 is not
            ' above 21.
            If ((Product.MinimumAge > 0) And ((Not bAgeWarned) Or (Product.MinimumAge > intLastAge))) Then
                ' The cutoff birth date is today minus the minimum age in years.
                origDate = DateAdd(DateInterval.Year, -Product.MinimumAge, Now())
                MessageBox.Show("CHECK ID!" & vbCrLf & "Customer must be born on or before " & origDate.ToShortDateString, "CHECK ID!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bAgeWarned = True
                intLastAge = Product.MinimumAge
            End If
            txtQty.Focus()
            ' Sends the product name, description, unit price plus extra, and the current subtotal
            ' and invoice total to the POS display.
            SendDataToPOSDisplay(Product.Name, Product.Description, Product.Price + Product.ExtPrice, Unformat(txtSubTotal.Text), Unformat(txtInvoiceTotal.Text))
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Case-insensitive search of ProductNames; returns the index that maps into ProductUIDs, or -1
    ''' when no name matches.
    ''' </summary>
    Private Function GetProductIndexFromName(ProductName As String) As Integer
        Try
            For i As Integer = 0 To ProductNames.GetUpperBound(0)
                If ProductNames(i).ToLower = ProductName.ToLower Then
                    Return i
                End If
            Next
            Return -1
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Serves both the Add and Update buttons and also runs from txtSKU_KeyDown for auto-added
    ''' scans. With CurrentProductIndex at -1 it appends a row, offering first to create an unknown
    ''' product; otherwise it rewrites the selected row in place.
    ''' </summary>
    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click, btnUpdateItem.Click
        Try

            Dim itm As ListViewItem
            If ValidateItemAdd() Then
                AllowPOSTextRefresh = False
                Dim Result As MsgBoxResult = MsgBoxResult.Yes
                Dim ProductUID As String
                ' A typed name with no matching product triggers the create prompt; answering No
                ' clears the editor and leaves the invoice unchanged.
                If CurrentProductIndex = -1 Then
                    ProductUID = ProductExists(cboProduct.Text)
                    If ProductUID = "-1" Then
                        Result = MessageBox.Show(TranslateText("Not product exists with that name.") & vbCrLf & vbCrLf & TranslateText("Would you like to add this as a new product?"), TranslateText("Create New Product?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    If Result = MsgBoxResult.Yes Then
                        If ProductUID = "-1" Then
                            ' The new product is stored with only name, description and price, and
                            ' its UID becomes the row's Tag like any existing product.
                            Dim newProduct As New Product(DataObject)
                            newProduct.Name = cboProduct.Text.Trim
                            newProduct.Description = txtItemDescription.Text.Trim
                            newProduct.Price = Unformat(txtProductPrice.Text)
                            newProduct.AddNew()
                            ProductUID = newProduct.UID
                        End If
                        itm = lvInvoiceDetails.Items.Add(txtQty.Text.Trim)
                        itm.Tag = ProductUID
                        itm.SubItems.Add(cboProduct.Text.Trim)
                        itm.SubItems.Add(txtItemDescription.Text.Trim)
                        itm.SubItems.Add(txtProductPrice.Text)
                        itm.SubItems.Add(txtExtPrice.Text)
                        ' The discount column is written as zero here, and no other method in this
                        ' control writes it.
                        itm.SubItems.Add(CDbl("0").ToString("C2"))
                        itm.SubItems.Add(txtTax.Text)
                        itm.SubItems.Add(txtTotal.Text)
                        lvInvoiceDetails.EnsureVisible(lvInvoiceDetails.Items.Count - 1)
                        ClearSale()
                    Else
                        ClearSale()
                        Exit Sub
                    End If
                Else
                    ' Update leaves the Tag and discount column as they were, so the row keeps its
                    ' original product UID even if the name was changed.
                    lvInvoiceDetails.Items(CurrentProductIndex).Text = CStr(txtQty.Value)
                    lvInvoiceDetails.Items(CurrentProductIndex).SubItems(1).Text = cboProduct.Text.Trim
                    lvInvoiceDetails.Items(CurrentProductIndex).SubItems(2).Text = txtItemDescription.Text.Trim
                    lvInvoiceDetails.Items(CurrentProductIndex).SubItems(3).Text = txtProductPrice.Text
                    lvInvoiceDetails.Items(CurrentProductIndex).SubItems(4).Text = txtExtPrice.Text.Trim
                    lvInvoiceDetails.Items(CurrentProductIndex).SubItems(6).Text = txtTax.Text.Trim
                    lvInvoiceDetails.Items(CurrentProductIndex).SubItems(7).Text = txtTotal.Text.Trim
                    ClearSale()
                End If
                ' Totals are recomputed after either branch; the No branch exits before reaching
                ' this.
                CalculateInvoice()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the row loaded in the editor after confirmation; does nothing when no row is being
    ''' edited.
    ''' </summary>
    Private Sub btnDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteItem.Click
        Try
            If Not CurrentProductIndex = -1 Then
                Dim Result As MsgBoxResult
                Result = MessageBox.Show(TranslateText("Are you sure you wish to remove this product from the invoice?"), TranslateText("Remove Product?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Result = MsgBoxResult.No Then Exit Sub
                lvInvoiceDetails.Items.RemoveAt(CurrentProductIndex)
                ClearSale()
                CalculateInvoice()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lvInvoiceDetails_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvInvoiceDetails.MouseClick
        Try
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also wired to DoubleClick, so clicking an already selected row loads it again.
    ''' </summary>
    Private Sub lvInvoiceDetails_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvInvoiceDetails.SelectedIndexChanged, lvInvoiceDetails.DoubleClick
        Try
            If lvInvoiceDetails.SelectedItems.Count > 0 Then
                SetItemDetail(lvInvoiceDetails.SelectedItems(0).Index)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Sales Functions "

    Private Sub lvSales_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSales.DoubleClick
        Try
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lvSales_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvSales.MouseClick
        Try
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lvSales_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSales.SelectedIndexChanged
        Try
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both list views; sender is late-bound, so the same code sorts whichever list was
    ''' clicked. The first row's text in that column decides numeric, date or text comparison. A
    ''' second click in a row on the same column sets AltSort and resets mIntSelectedCol to -1, so a
    ''' third click counts as a first click again.
    ''' </summary>
    Private Sub lvSales_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvSales.ColumnClick, lvInvoiceDetails.ColumnClick
        Try
            Dim objSort As New SortClass
            objSort.column = e.Column
            ' Lists with no rows are left as they are.
            If sender.Items.Count = 0 Then Exit Sub
            If IsNumeric(sender.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSort.Numeric = True
            ElseIf IsDate(sender.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                objSort.IsDate = True
            Else
                objSort.Numeric = False
            End If
            If mIntSelectedCol = e.Column Then
                objSort.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            sender.ListViewItemSorter = objSort
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a typed product name only when no SKU was entered, since a SKU lookup has already
    ''' filled the editor.
    ''' </summary>
    Private Sub cboProduct_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.Leave
        Try
            If cboProduct.Text.Trim <> "" And txtSKU.Text.Trim = "" Then
                txtItemDescription.ResetText()
                ' Price is zeroed first so a name with no product keeps no stale price; the user
                ' must then type one before ValidateItemAdd lets the line in.
                txtProductPrice.Text = CDbl(0.0).ToString("C2")
                Dim ProductUID As String = ProductExists(cboProduct.Text.Trim)
                If ProductUID <> "-1" Then
                    Dim Product As New Product(DataObject)
                    ' ProductExists only confirms the name; the UID actually loaded comes from the
                    ' cached arrays via GetProductIndexFromName.
                    Product = Product.GetProduct(ProductUIDs(GetProductIndexFromName(cboProduct.Text.Trim)))
                    SetProduct(Product)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as cboProduct_Leave but without the SKU check, since picking from the list
    ''' always replaces the product.
    ''' </summary>
    Private Sub cboProduct_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.SelectedIndexChanged
        Try
            txtItemDescription.ResetText()
            txtProductPrice.Text = CDbl(0.0).ToString("C2")
            Dim ProductUID As String = ProductExists(cboProduct.Text.Trim)
            If ProductUID <> "-1" Then
                Dim Product As New Product(DataObject)
                Product = Product.GetProduct(ProductUIDs(GetProductIndexFromName(cboProduct.Text.Trim)))
                SetProduct(Product)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Forces upper case while typing; the caret position is saved and restored because replacing
    ''' Text moves it.
    ''' </summary>
    Private Sub cboProduct_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.TextChanged
        Try
            Dim intPos As Integer = cboProduct.SelectionStart
            cboProduct.Text = cboProduct.Text.ToUpper
            cboProduct.SelectionStart = intPos
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        Try
            ClearAllSales()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both save buttons; the clicked button's caption decides later whether a receipt is
    ''' printed.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSavePrint.Click, btnSaveNew.Click
        Try

            ' Saving stops with a message once more than 25 sales exist.
            If GetSalesCount() > 25 Then
                MessageBox.Show("This version of MelvaLor only allows you to create a maximum of " & 25 & " transactions." & vbCrLf & vbCrLf & "Please contact CyviNia if you need a full version of MelvaLor", "Maximum Transaction Count Exceeded", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim inv As New Invoice(DataObject)
            Dim items() As InvoiceDetail = {}
            Dim ResultsNew As DataSet
            Dim total As Double = 0.0
            Dim InvoiceNumber As Long = 0
            ' The next invoice number is one above the highest stored: a max of 1050 gives 1051,
            ' while no invoices (NULL) or a max of 0 start at 1000 and give 1001.
            ResultsNew = DataObject.ExecuteDataset(DataObject.GetConnectionString(), "SELECT MAX(InvoiceNo) FROM Invoices")
            If ResultsNew.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(ResultsNew.Tables(0).Rows(0).Item(0)) Then
                    InvoiceNumber = Val(ResultsNew.Tables(0).Rows(0).Item(0))
                End If
            End If
            If InvoiceNumber = 0 Then
                InvoiceNumber = 1000
            End If
            InvoiceNumber = InvoiceNumber + 1
            ' Each row becomes an InvoiceDetail, the array growing one slot at a time; total is
            ' the sum of the line totals, which already include tax.
            For i As Integer = 0 To lvInvoiceDetails.Items.Count - 1
                ReDim Preserve items(i)
                items(i) = New InvoiceDetail(DataObject)
                items(i).ProductUID = lvInvoiceDetails.Items(i).Tag
                items(i).Quantity = lvInvoiceDetails.Items(i).Text
                items(i).ItemName = lvInvoiceDetails.Items(i).SubItems(1).Text
                items(i).ItemDescription = lvInvoiceDetails.Items(i).SubItems(2).Text
                items(i).PriceEa = Unformat(lvInvoiceDetails.Items(i).SubItems(3).Text)
                items(i).PriceExt = Unformat(lvInvoiceDetails.Items(i).SubItems(4).Text)
                items(i).Discount = Unformat(lvInvoiceDetails.Items(i).SubItems(5).Text)
                items(i).Tax = Unformat(lvInvoiceDetails.Items(i).SubItems(6).Text)
                items(i).Total = Unformat(lvInvoiceDetails.Items(i).SubItems(7).Text)
                total += Unformat(lvInvoiceDetails.Items(i).SubItems(7).Text)
            Next
            AllowPOSTextRefresh = False
            SendDataToPOSDisplay("Total Due:", HorizontalAlignment.Left, total.ToString("C2"), HorizontalAlignment.Right)
            ' The cash register dialog gets the total due; on OK its lblCalculator holds the
            ' amount tendered.
            Dim frmPayment As New frmCashRegister
            frmPayment.lblCalculator.Text = ""
            frmPayment.lblTotal.Text = "Total: " & total.ToString("C2")
            frmPayment.TotalDue = total
            frmPayment.ShowDialog(Me)
            If frmPayment.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Change is the amount tendered minus the total: $20.00 tendered on $9.56 gives
                ' $10.44.
                Dim changeDue As Double = Unformat(frmPayment.lblCalculator.Text) - total
                SendDataToPOSDisplay("Change Due:", HorizontalAlignment.Left, changeDue.ToString("C2"), HorizontalAlignment.Right)
                Dim frmChange As New frmChangeDue
                frmChange.txtAmountDue.Text = changeDue.ToString("C2")
                frmChange.lblTransNo.Text = InvoiceNumber
                frmChange.ShowDialog(Me)
                frmChange.Dispose()
                SendDataToPOSDisplay(Now)
                ' The invoice, drawer entry and credit change are written only when both the
                ' payment and change dialogs returned OK; a cancel in either leaves the rows in
                ' place and shows the total due again.
                If frmChange.DialogResult = Windows.Forms.DialogResult.OK Then
                    inv.InvoiceNo = InvoiceNumber
                    inv.LocationID = StoreLocation.UID
                    inv.DrawerID = DrawerID
                    inv.Description = txtInvoiceDescription.Text
                    inv.Status = Invoice.StatusTypes.Completed
                    inv.CashierName = UserSecurity.UserName
                    inv.ItemDetails = items
                    ' Subtotal and Total are both set to the tax-inclusive sum.
                    inv.Subtotal = total
                    inv.Total = total
                    inv.AddNew()
                    ' A drawer entry is booked only when a drawer is open (non-empty DrawerID),
                    ' tagged with the invoice UID.
                    If DrawerID <> "" Then
                        Dim dr As New ZaldaLia.Drawer(DataObject)
                        dr = dr.GetDrawer(DrawerID)
                        dr.TransactionID = inv.UID
                        dr.AddToDrawer(total, ZaldaLia.Drawer.eEntryType.Sale, "SALE -- INVOICE NO: " & InvoiceNumber)
                    End If
                    ' Store credit used during payment is subtracted from that customer's balance.
                    If frmPayment.CreditAmountUsed > 0 Then
                        Dim Customer As New ZaldaLia.Customer(DataObject)
                        Customer = Customer.GetCustomer(frmPayment.CreditCustomerUID)
                        If Not IsNothing(Customer) Then
                            Customer.Credit = Customer.Credit - frmPayment.CreditAmountUsed
                            Customer.Update()
                        End If
                    End If
                    frmMelvaLor.txtDrawerBalance.Text = ConvertCurrencyHelper(GetDrawerBalance())
                    LoadSales()
                    ' inv keeps its UID after the screen is cleared, so the receipt can still
                    ' print; a caption containing "print" in any case prints
                    ' My.Settings.ReceiptCount copies.
                    ClearAllSales()
                    If sender.text.tolower.contains("print") Then
                        PrintSalesReceipt(inv.UID, My.Settings.ReceiptCount)
                    End If
                Else
                    SendDataToPOSDisplay("Total Due:", HorizontalAlignment.Left, total.ToString("C2"), HorizontalAlignment.Right)
                End If
            Else
                SendDataToPOSDisplay("Total Due:", HorizontalAlignment.Left, total.ToString("C2"), HorizontalAlignment.Right)
            End If
            frmPayment.Dispose()
            frmMelvaLor.SetUserStats(UserSecurity.UserName)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Voids the sale selected in lvSales after confirmation, with No as the default button; an
    ''' invoice already void is refused, so the drawer is not debited twice.
    ''' </summary>
    Private Sub ctxMenuVoidMicroSale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxMenuVoidMicroSale.Click
        Try
            If lvSales.Items.Count > 0 Then
                Dim Result As DialogResult
                Result = MessageBox.Show(TranslateText("Are you sure you want to VOID this sale?"), TranslateText("Void Sale?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If Result = Windows.Forms.DialogResult.Yes Then
                    Dim inv As New Invoice(DataObject)
                    inv = inv.GetInvoice(lvSales.SelectedItems(0).Tag.ToString())
                    If inv.Status = Invoice.StatusTypes.Void Then
                        MessageBox.Show(TranslateText("This sale has already been voided."), TranslateText("Invalid Procedure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        inv.Void(inv)
                        If DrawerID <> "" Then
                            Dim dr As New ZaldaLia.Drawer(DataObject)
                            dr = dr.GetDrawer(DrawerID)
                            dr.TransactionID = inv.UID
                            ' The full invoice total is taken back out of the open drawer, tagged
                            ' with the invoice UID.
                            dr.DeductFromDrawer(inv.Total, Drawer.eEntryType.VoidedSale, "SALE VOIDED -- INVOICE NO: " & inv.InvoiceNo)
                        End If
                        LoadSales()
                        frmMelvaLor.SetUserStats(UserSecurity.UserName)
                    End If

                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reprints the selected sale's receipt, using the invoice UID kept in its Tag.
    ''' </summary>
    Private Sub ctxMenuPrintMicroSaleReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxMenuPrintMicroSaleReceipt.Click
        Try
            If lvSales.SelectedItems.Count > 0 Then
                PrintSalesReceipt(lvSales.SelectedItems(0).Tag.ToString())
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub picRefreshSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRefreshSales.Click
        LoadSales()
    End Sub

#End Region

    ''' <summary>
    ''' Enter in the SKU box looks the product up by SKU. A hit fills the editor and, with
    ''' AutoAddOnBarCodeScan on, adds the line at once; a miss moves focus to the product name box
    ''' for manual entry.
    ''' </summary>
    Sub txtSKU_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSKU.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim objProduct As New Product(DataObject)
                objProduct = objProduct.GetProductBySKU(txtSKU.Text)
                If Not IsNothing(objProduct) Then
                    ' A scan that is added at once starts a new line, not the one selected for editing.
                    If SystemOptions.AutoAddOnBarCodeScan And CurrentProductIndex <> -1 Then ClearSale()
                    SetProduct(objProduct)
                    If SystemOptions.AutoAddOnBarCodeScan Then
                        btnAddItem_Click(sender, e)
                    End If
                Else
                    cboProduct.Focus()
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Swallows every key, so the invoice total cannot be typed over.
    ''' </summary>
    Private Sub txtInvoiceTotal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceTotal.KeyDown
        e.SuppressKeyPress = True
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Recalculates the line whenever quantity, price or extra price changes, including changes
    ''' made by code in SetProduct, SetItemDetail and ClearSale.
    ''' </summary>
    Private Sub txtQty_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.ValueChanged, txtProductPrice.TextChanged, txtExtPrice.TextChanged
        Try
            CalculateItemTotal()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only on touch screens. A numeric pad is placed just right of the price box and attached
    ''' to price, quantity and extra price, and a full keyboard over the sales list is attached to
    ''' the text fields; both start hidden.
    ''' </summary>
    Private Sub ctlMiniPOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.TouchScreen Then
            virtualNumPad = New KeyboardControl()
            virtualNumPad.Left = xlMiniSale.Left + txtProductPrice.Left + txtProductPrice.Width + 5
            virtualNumPad.Top = xlMiniSale.Top + txtProductPrice.Top
            virtualNumPad.Size = New Size(237, 296)
            virtualNumPad.Visible = False
            virtualNumPad.Text = "Touch Keyboard"
            virtualNumPad.Keyboard = CreateNumericKeyboard()
            Me.Controls.Add(virtualNumPad)
            virtualNumPad.BringToFront()

            virtualNumPad.AttachTo(Me.txtProductPrice)
            virtualNumPad.AttachTo(Me.txtQty)
            virtualNumPad.AttachTo(Me.txtExtPrice)

            virtualKeyboard = New KeyboardControl()
            virtualKeyboard.Location = lvSales.Location
            virtualKeyboard.Size = xlMiniSale.Size
            virtualKeyboard.Visible = False
            virtualKeyboard.Text = "Touch Keyboard"
            virtualKeyboard.Keyboard = CreateStandardKeyboard()
            Me.Controls.Add(virtualKeyboard)
            virtualKeyboard.BringToFront()

            virtualKeyboard.AttachTo(Me.txtSKU)
            virtualKeyboard.AttachTo(Me.cboProduct)
            virtualKeyboard.AttachTo(Me.txtItemDescription)
            virtualKeyboard.AttachTo(Me.txtInvoiceDescription)

        End If
    End Sub

    ''' <summary>
    ''' The keyboards exist only on touch screens, so the Nothing check skips this otherwise; on
    ''' resize the keyboard is kept over lvSales and the pad beside the price box.
    ''' </summary>
    Private Sub ctlMiniPOS_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        If Not IsNothing(virtualKeyboard) Then
            virtualKeyboard.Left = xlMiniSale.Left + lvSales.Left
            virtualKeyboard.Top = xlMiniSale.Top + lvSales.Top
            virtualKeyboard.Height = lvSales.Height
            virtualKeyboard.Width = lvSales.Width

            virtualNumPad.Left = xlMiniSale.Left + txtProductPrice.Left + txtProductPrice.Width + 5
            virtualNumPad.Top = xlMiniSale.Top + txtProductPrice.Top
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole contents on focus so typing replaces the old value; NumericUpDown has no
    ''' SelectAll, so its text is selected by range.
    ''' </summary>
    Private Sub FocusSet(sender As Object, e As EventArgs) Handles txtSKU.GotFocus, cboProduct.GotFocus, txtInvoiceDescription.GotFocus, _
        txtItemDescription.GotFocus, txtProductPrice.GotFocus, txtQty.GotFocus, txtExtPrice.GotFocus
        If TypeOf sender Is NumericUpDown Then sender.Select(0, sender.Text.Length) Else sender.SelectAll()
    End Sub

End Class
