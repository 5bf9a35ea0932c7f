' Runs a quick point-of-sale panel: the cashier picks or types a product, adjusts its description
' and price, and builds invoice lines in lvInvoiceDetails, while lvSales lists today's closed
' invoices for this store location. Product choices come from ResetProductList, which fills
' cboProduct and the parallel ProductUIDs and ProductNames arrays used to find a typed name's
' record. CurrentProductIndex makes the add/update handler either append a new line or overwrite
' the selected one, and ClearSale sets it back to -1. Saving totals the lines, shows frmChangeDue,
' stores the invoice, credits the drawer when DrawerID is set and reloads the sales list; voiding
' deducts the total from the drawer again. Most handlers pass exceptions to LogError instead of
' letting them propagate.
Imports DevComponents.DotNetBar
Imports MelvaLor.mdlMain


Public Class ctlMicroPOS
    ''' <summary>
    ''' Parallel to ProductNames and to the order of cboProduct's items, so one index gives a
    ''' product's name and its UID.
    ''' </summary>
    Private ProductUIDs() As String
    Private ProductNames() As String
    ''' <summary>
    ''' -1 means the entry fields describe a new line; any other value is the row index in
    ''' lvInvoiceDetails being edited, and it decides whether Add/Update appends or overwrites.
    ''' </summary>
    Private CurrentProductIndex As Integer = -1
    ''' <summary>
    ''' Last column sorted in either list view; both views share it, so clicking the same column
    ''' twice in a row in either one reverses the sort.
    ''' </summary>
    Private mIntSelectedCol As Integer
    ''' <summary>
    ''' Created only when the TouchScreen setting is on; otherwise it stays Nothing, and the Resize
    ''' handler tests this field before moving either touch control.
    ''' </summary>
    Private virtualKeyboard As DevComponents.DotNetBar.Keyboard.KeyboardControl
    Private virtualNumPad As DevComponents.DotNetBar.Keyboard.KeyboardControl


    ''' <summary>
    ''' Starts a new sale: empties the entry fields, the invoice lines and the invoice description,
    ''' then refreshes the day's sales list.
    ''' </summary>
    Public Sub ClearAllSales()
        Try
            ClearSale()
            lvInvoiceDetails.Items.Clear()
            txtInvoiceDescription.ResetText()
            LoadSales()
            cboProduct.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the entry fields into new-item mode and reloads products from the data store, so a
    ''' product created during Add appears in the combo box at once.
    ''' </summary>
    Private Sub ClearSale()
        Try
            CurrentProductIndex = -1
            cboProduct.ResetText()
            txtItemDescription.ResetText()
            ' Shows zero as currency text; the other code always keeps prices in this formatted
            ' form and reads them back through Unformat.
            txtProductPrice.Text = 0D.ToString("C2")
            ResetProductList()
            cboProduct.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds an Invoice with today's date, this store's location, status Closed and, for anyone
    ''' other than an administrator, the current cashier's name, then lists the results of Find
    ''' sorted by SaleDate.
    ''' </summary>
    Public Sub LoadSales()
        Try
            Dim CurrentMicroSales As New TCInvoiceBase.Invoice(DataObject)
            lvSales.Items.Clear()
            CurrentMicroSales.SaleDate = Now.Date
            CurrentMicroSales.LocationID = StoreLocation.UID
            ' Non-administrators see only their own sales; administrators see every cashier's
            ' sales plus an extra cashier column.
            If UserSecurity.UserType <> ZaldaLia.UserSecurity.UserTypes.Administrator Then
                CurrentMicroSales.CashierName = UserSecurity.UserName
            End If
            CurrentMicroSales.Status = TCInvoiceBase.Invoice.StatusTypes.Closed

            For Each SalesRecord As TCInvoiceBase.Invoice In CurrentMicroSales.Find("SaleDate", PeldaLin.PeldaLinHelper.SortDirections.Ascending)
                Dim lvItem As ListViewItem = lvSales.Items.Add(SalesRecord.SaleDate.ToLongTimeString)
                ' The invoice UID kept in Tag is what the void and reprint menu items use to fetch
                ' the invoice.
                lvItem.Tag = SalesRecord.UID
                lvItem.SubItems.Add(SalesRecord.InvoiceNo)
                lvItem.SubItems.Add(SalesRecord.Description)
                lvItem.SubItems.Add(SalesRecord.Total.ToString("C2"))
                If UserSecurity.UserType = ZaldaLia.UserSecurity.UserTypes.Administrator Then
                    lvItem.SubItems.Add(SalesRecord.CashierName)
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rejects a blank product name or a price that parses to zero. If an exception is logged, the
    ''' function falls through and returns False, so nothing is added.
    ''' </summary>
    Private Function ValidateItemAdd() As Boolean
        Try
            If cboProduct.Text.Trim = "" Then
                MessageBox.Show(TranslateText("You cannot add an empty item to this invoice."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            ElseIf Unformat(txtProductPrice.Text) = 0D Then
                MessageBox.Show(TranslateText("You cannot add a zero dollar item to this invoice."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Reads every product sorted by name and rebuilds the combo items and both parallel arrays
    ''' together, keeping their indexes aligned.
    ''' </summary>
    Sub ResetProductList()
        Dim x As Integer
        Try
            Dim CurrentProduct As New TCProductBase.Product(DataObject)
            Dim ProductList() As TCProductBase.Product = CurrentProduct.Find("ProductName")
            ReDim ProductUIDs(ProductList.GetUpperBound(0))
            ReDim ProductNames(ProductList.GetUpperBound(0))
            cboProduct.Items.Clear()
            For x = 0 To ProductList.GetUpperBound(0)
                ProductUIDs(x) = ProductList(x).UID
                ProductNames(x) = ProductList(x).Name
                cboProduct.Items.Add(ProductList(x).Name)
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies a detail row into the entry fields and records its index, which puts Add/Update into
    ''' overwrite mode for that row.
    ''' </summary>
    Private Sub SetItemDetail(ByVal listIndex As Integer)
        Try
            CurrentProductIndex = listIndex
            cboProduct.Text = lvInvoiceDetails.Items(listIndex).Text
            txtItemDescription.Text = lvInvoiceDetails.Items(listIndex).SubItems(1).Text
            txtProductPrice.Text = lvInvoiceDetails.Items(listIndex).SubItems(2).Text
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Queries by name through Find and reports whether any match came back; an exception is logged
    ''' and yields False.
    ''' </summary>
    Private Function ProductExists(ByVal ProductName As String) As Boolean
        Try
            Dim prodCheck As New TCProductBase.Product(DataObject)
            Dim prodList() As TCProductBase.Product
            prodCheck.Name = ProductName
            prodList = prodCheck.Find()
            If prodList.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Compares in lower case, so the upper-cased combo text matches a product stored in mixed
    ''' case; returns -1 when no name matches.
    ''' </summary>
    Private Function GetProductIndexFromName(ByVal ProductName As String) As Integer
        Try
            For x As Integer = 0 To ProductNames.GetUpperBound(0)
                If ProductNames(x).ToLower = ProductName.ToLower Then
                    Return x
                End If
            Next
            Return -1
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Serves both the Add and Update buttons; CurrentProductIndex, not the button pressed, decides
    ''' between appending and overwriting.
    ''' </summary>
    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click, btnUpdateItem.Click
        Try
            Dim lvItem As ListViewItem
            If ValidateItemAdd() Then
                If CurrentProductIndex = -1 Then
                    Dim doSave As MsgBoxResult = MsgBoxResult.Yes
                    ' When the name is unknown, the user may create a product from the entry
                    ' fields. Declining skips only the product record; the line is still added to
                    ' the invoice below.
                    If ProductExists(cboProduct.Text) = False Then
                        doSave = MessageBox.Show(TranslateText("Not product exists with that name.") & vbNewLine & vbNewLine & TranslateText("Would you like to add this as a new product?"), TranslateText("Create New Product?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If doSave = MsgBoxResult.Yes Then
                            Dim newProd As New TCProductBase.Product(DataObject)
                            newProd.Name = cboProduct.Text.Trim
                            newProd.Description = txtItemDescription.Text.Trim
                            newProd.Price = Unformat(txtProductPrice.Text)
                            newProd.AddNew()
                        End If
                    End If
                    lvItem = lvInvoiceDetails.Items.Add(cboProduct.Text.Trim)
                    lvItem.SubItems.Add(txtItemDescription.Text.Trim)
                    ' The price is stored as the displayed currency text and is parsed again with
                    ' Unformat when the invoice is saved.
                    lvItem.SubItems.Add(txtProductPrice.Text)
                    ' Scrolls to the row just appended, which is always last.
                    lvInvoiceDetails.EnsureVisible(lvInvoiceDetails.Items.Count - 1)
                    ClearSale()
                Else
                    lvInvoiceDetails.Items(CurrentProductIndex).Text = cboProduct.Text.Trim
                    lvInvoiceDetails.Items(CurrentProductIndex).SubItems(1).Text = txtItemDescription.Text.Trim
                    lvInvoiceDetails.Items(CurrentProductIndex).SubItems(2).Text = txtProductPrice.Text
                    ClearSale()
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub btnDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteItem.Click
        Try
            Dim doDel As MsgBoxResult
            ' Does nothing unless a detail row was selected first, which set CurrentProductIndex.
            If CurrentProductIndex <> -1 Then
                doDel = MessageBox.Show(TranslateText("Are you sure you wish to remove this product from the invoice?"), TranslateText("Remove Product?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If doDel = MsgBoxResult.No Then
                    Return
                End If
                ' ClearSale next resets the index, because the removal shifts later rows and the
                ' old index would point at a different line.
                lvInvoiceDetails.Items.RemoveAt(CurrentProductIndex)
                ClearSale()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub lvInvoiceDetails_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvInvoiceDetails.MouseClick
        Try
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles both selection change and double-click, so either one loads the row into the entry
    ''' fields.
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

    Private Sub lvSales_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSales.DoubleClick
        Try
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub lvSales_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvSales.MouseClick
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
    ''' Shared by both list views, which is why it works through sender. The comparison kind comes
    ''' only from the first row's cell in the clicked column: numeric text sorts as numbers, date
    ''' text as dates, anything else as text.
    ''' </summary>
    Private Sub lvSales_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvSales.ColumnClick, lvInvoiceDetails.ColumnClick
        Try
            Dim myCompare As New SortClass
            myCompare.column = e.Column
            If sender.Items.Count = 0 Then
                Exit Sub
            End If
            If IsNumeric(sender.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then

                myCompare.Numeric = True
            ElseIf IsDate(sender.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                myCompare.IsDate = True
            Else
                myCompare.Numeric = False
            End If

            ' Toggle: the first click on a column stores it and sorts normally; a second click
            ' sets AltSort and resets the stored column to -1, so a third click sorts normally
            ' again. Setting ListViewItemSorter applies the sort.
            If mIntSelectedCol = e.Column Then
                myCompare.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            sender.ListViewItemSorter = myCompare
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also runs on SelectedIndexChanged. It clears description and price and, if the name exists,
    ''' fills them from the product found through the parallel arrays.
    ''' </summary>
    Private Sub cboProduct_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProduct.Leave, cboProduct.SelectedIndexChanged
        Try
            If cboProduct.Text.Trim <> "" Then

                txtItemDescription.ResetText()
                txtProductPrice.Text = 0D.ToString("C2")
                If ProductExists(cboProduct.Text.Trim) = True Then
                    Dim CurrentProduct As New TCProductBase.Product(DataObject)
                    ' The UID comes from ProductUIDs at the index of the matching name, so this
                    ' relies on ResetProductList having loaded the arrays from the same product
                    ' data.
                    CurrentProduct = CurrentProduct.GetProduct(ProductUIDs(GetProductIndexFromName(cboProduct.Text.Trim)))
                    If IsNothing(CurrentProduct) = False Then
                        txtItemDescription.Text = CurrentProduct.Description
                        txtProductPrice.Text = CurrentProduct.Price.ToString("C2")
                    End If
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Forces product names to upper case while typing; the caret position is saved and restored
    ''' because assigning Text moves the caret.
    ''' </summary>
    Private Sub cboProduct_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProduct.TextChanged
        Try
            Dim nSelPos As Integer
            nSelPos = cboProduct.SelectionStart
            cboProduct.Text = cboProduct.Text.ToUpper
            cboProduct.SelectionStart = nSelPos
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            ClearAllSales()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles both Save buttons; whether to print afterwards is decided from the clicked button's
    ''' caption.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSavePrint.Click, btnSaveNew.Click
        Try

            Dim change As frmChangeDue
            ' Refuses to save once GetSalesCount returns more than 25.
            If GetSalesCount() > 25 Then
                MessageBox.Show("This version of MelvaLor only allows you to create a maximum of " & 25 & " transactions." & vbNewLine & vbNewLine & "Please contact CyviNia if you need a full version of MelvaLor", "Maximum Transaction Count Exceeded", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim invoice As New TCInvoiceBase.Invoice(DataObject)
            Dim invoiceDetailList() As TCInvoiceBase.InvoiceDetail = {}
            Dim dTotal As Double = 0
            Dim dTransNo As Long = 0
            ' The next invoice number is the current maximum plus one, and an empty table or a
            ' zero maximum starts at 1000. For example, a maximum of 1050 gives 1051, and no
            ' invoices at all gives 1001.
            Dim idsLastTransNo As DataSet = DataObject.ExecuteDataset(DataObject.GetConnectionString(), "SELECT MAX(InvoiceNo) FROM Invoices")
            Dim x As Integer

            If idsLastTransNo.Tables(0).Rows.Count > 0 Then
                If IsDBNull(idsLastTransNo.Tables(0).Rows(0)(0)) = False Then
                    dTransNo = Val(idsLastTransNo.Tables(0).Rows(0)(0))
                End If
            End If

            If dTransNo = 0 Then
                dTransNo = 1000
            End If

            dTransNo += 1

            ' Every line is saved with Quantity 1 and its displayed price, and dTotal sums those
            ' prices: lines of 2.50 and 3.00 give a subtotal and total of 5.50.
            For x = 0 To (lvInvoiceDetails.Items.Count - 1)
                ReDim Preserve invoiceDetailList(x)
                invoiceDetailList(x) = New TCInvoiceBase.InvoiceDetail(DataObject)
                invoiceDetailList(x).Quantity = 1
                invoiceDetailList(x).ItemName = lvInvoiceDetails.Items(x).Text
                invoiceDetailList(x).ItemDescription = lvInvoiceDetails.Items(x).SubItems(1).Text
                invoiceDetailList(x).PriceEa = Unformat(lvInvoiceDetails.Items(x).SubItems(2).Text)
                dTotal += Unformat(lvInvoiceDetails.Items(x).SubItems(2).Text)
            Next
            change = New frmChangeDue
            change.Text = "Amount Due"
            change.txtAmountDue.Text = dTotal.ToString("C2")
            change.lblTransNo.Text = dTransNo
            change.lblCaption.Text = "Total Amount Due:"
            ' A modal dialog shows the amount due and the proposed invoice number; the invoice is
            ' written only if it closes with OK.
            change.ShowDialog(Me)
            change.Dispose()
            If change.DialogResult = Windows.Forms.DialogResult.OK Then
                invoice.InvoiceNo = dTransNo
                invoice.LocationID = StoreLocation.UID
                invoice.DrawerID = DrawerID
                invoice.Description = txtInvoiceDescription.Text
                invoice.Status = TCInvoiceBase.Invoice.StatusTypes.Closed
                invoice.CashierName = UserSecurity.UserName
                invoice.ItemDetails = invoiceDetailList
                invoice.Subtotal = dTotal
                invoice.Total = dTotal
                invoice.AddNew()
                ' Records the sale in the drawer only when one is assigned, linking the entry to
                ' the new invoice's UID, which is available after AddNew.
                If (DrawerID <> "") Then
                    Dim CurrentTenderDrawer As New ZaldaLia.Drawer(DataObject)

                    CurrentTenderDrawer = CurrentTenderDrawer.GetDrawer(DrawerID)
                    CurrentTenderDrawer.TransactionID = invoice.UID
                    CurrentTenderDrawer.AddToDrawer(dTotal, ZaldaLia.Drawer.eEntryType.SaleEntry, "SALE -- INVOICE NO: " & dTransNo)
                End If
                ' Refreshes the main form's drawer balance, clears the sale (ClearAllSales also
                ' reloads the list), then prints when the caption contains "print".
                frmMelvaLor.txtDrawerBalance.Text = ConvertCurrencyHelper(GetDrawerBalance())
                LoadSales()
                ClearAllSales()
                ' Changing the Save button captions changes this branch, because it tests the
                ' button text, not which button was clicked.
                If sender.text.tolower.contains("print") Then PrintSalesReceipt(invoice.UID, My.Settings.ReceiptCount)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Defaults to No, so an accidental Enter does not void. An already voided invoice is refused;
    ''' otherwise the invoice is voided and its full total is deducted from the assigned drawer.
    ''' </summary>
    Private Sub ctxMenuVoidMicroSale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxMenuVoidMicroSale.Click
        Try
            Dim doDel As DialogResult
            If lvSales.SelectedItems.Count > 0 Then
                doDel = MessageBox.Show(TranslateText("Are you sure you want to VOID this sale?"), TranslateText("Void Sale?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If doDel = Windows.Forms.DialogResult.Yes Then
                    Dim invoice As New TCInvoiceBase.Invoice(DataObject)
                    invoice = invoice.GetInvoice(lvSales.SelectedItems(0).Tag.ToString)
                    If invoice.Status = TCInvoiceBase.Invoice.StatusTypes.Voided Then
                        MessageBox.Show(TranslateText("This sale has already voided."), TranslateText("Invalid Procedure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    invoice.Void(invoice)
                    If DrawerID <> "" Then
                        Dim CurrentTenderDrawer As New ZaldaLia.Drawer(DataObject)
                        CurrentTenderDrawer = CurrentTenderDrawer.GetDrawer(DrawerID)
                        CurrentTenderDrawer.TransactionID = invoice.UID
                        CurrentTenderDrawer.DeductFromDrawer(invoice.Total, ZaldaLia.Drawer.eEntryType.Void, "SALE VOIDED -- INVOICE NO: " & invoice.InvoiceNo)

                    End If
                    LoadSales()
                    frmMelvaLor.SetUserStats(UserSecurity.UserName)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reprints the selected sale using the UID held in the row's Tag.
    ''' </summary>
    Private Sub ctxMenuPrintMicroSaleReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxMenuPrintMicroSaleReceipt.Click
        Try

            If lvSales.SelectedItems.Count > 0 Then
                PrintSalesReceipt(lvSales.SelectedItems(0).Tag.ToString)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub picRefreshSales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRefreshSales.Click
        LoadSales()
    End Sub

    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click

    End Sub

    ''' <summary>
    ''' With the TouchScreen setting on, adds a numeric pad 5 pixels right of the price box and a
    ''' full keyboard covering the sales list, attached to the text inputs. Both start hidden, are
    ''' brought in front of the other controls, and are positioned relative to xlMicroSale.
    ''' </summary>
    Private Sub ctlMicroPOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.TouchScreen Then
            virtualNumPad = New DevComponents.DotNetBar.Keyboard.KeyboardControl
            virtualNumPad.Left = xlMicroSale.Left + txtProductPrice.Left + txtProductPrice.Width + 5
            virtualNumPad.Top = xlMicroSale.Top + txtProductPrice.Top
            virtualNumPad.Size = New Size(237, 296)
            virtualNumPad.Visible = False
            virtualNumPad.Text = "Touch Keyboard"
            virtualNumPad.Keyboard = CreateNumericKeyboard()
            Me.Controls.Add(virtualNumPad)
            virtualNumPad.BringToFront()
            virtualNumPad.AttachTo(txtProductPrice)

            virtualKeyboard = New DevComponents.DotNetBar.Keyboard.KeyboardControl
            ' The starting bounds differ from the ones the Resize handler sets; once a resize
            ' occurs, the keyboard again covers lvSales exactly.
            virtualKeyboard.Location = lvSales.Location
            virtualKeyboard.Size = xlMicroSale.Size
            virtualKeyboard.Visible = False
            virtualKeyboard.Text = "Touch Keyboard"
            virtualKeyboard.Keyboard = CreateStandardKeyboard()
            Me.Controls.Add(virtualKeyboard)
            virtualKeyboard.BringToFront()
            virtualKeyboard.AttachTo(cboProduct)
            virtualKeyboard.AttachTo(txtItemDescription)

            virtualKeyboard.AttachTo(txtInvoiceDescription)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the touch controls lined up with lvSales and the price box as the control changes
    ''' size. Both are created together, so checking only virtualKeyboard covers the numeric pad
    ''' too.
    ''' </summary>
    Private Sub ctlMicroPOS_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If IsNothing(virtualKeyboard) = False Then
            virtualKeyboard.Left = xlMicroSale.Left + lvSales.Left
            virtualKeyboard.Top = xlMicroSale.Top + lvSales.Top
            virtualKeyboard.Height = lvSales.Height
            virtualKeyboard.Width = lvSales.Width

            virtualNumPad.Left = xlMicroSale.Left + txtProductPrice.Left + txtProductPrice.Width + 5
            virtualNumPad.Top = xlMicroSale.Top + txtProductPrice.Top
        End If
    End Sub

    ''' <summary>
    ''' Selects all existing text when a field gets focus, so new input replaces it instead of being
    ''' appended.
    ''' </summary>
    Private Sub FocusSet(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProductPrice.GotFocus, txtItemDescription.GotFocus, txtInvoiceDescription.GotFocus, cboProduct.GotFocus
        sender.SelectAll()
    End Sub
End Class
