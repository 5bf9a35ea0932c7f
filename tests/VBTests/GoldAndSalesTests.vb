Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Gold buying and the point of sale in the started program: the panels' own buttons, with the
''' dialogs they open answered as a cashier would (tender keys, OK, Yes).
''' </summary>
Public Class GoldAndSalesTests
    Implements IClassFixture(Of StartedProgram), IDisposable
    ''' <summary>
    ''' The shared fixture; Answer_Tick adds to its Errors, and its Watchdog is paused for the life
    ''' of this instance.
    ''' </summary>
    Private ReadOnly Program As StartedProgram
    Private ReadOnly Main As MelvaLor.frmFastCash
    ''' <summary>
    ''' The program's data object, read when the instance is built. Products, counts and gold rows
    ''' all go through it.
    ''' </summary>
    Private ReadOnly Data As PeldaLin.PeldaLinHelper = MelvaLor.mdlMain.DataObject
    ''' <summary>
    ''' Started in the constructor and stopped in Dispose. xUnit builds and disposes an instance per
    ''' test, so dialogs are answered for one test at a time.
    ''' </summary>
    Private WithEvents Answer As New Timer With {.Interval = 20}
    ''' <summary>
    ''' Kept so Dispose can restart the timer the constructor stopped.
    ''' </summary>
    Private ReadOnly Watchdog As Timer
    ''' <summary>The keys pressed on the payment keypad, e.g. {"$20", "Finish"}.</summary>
    Private Tender() As String = {}
    ''' <summary>The captions of the message boxes shown; "Void Sale?" and the like are answered Yes.</summary>
    Private ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' The amount text of the last frmChangeDue, read before its OK is clicked; it stays empty
    ''' until one shows.
    ''' </summary>
    Private ChangeShown As String = ""

    Public Sub New(ByVal program As StartedProgram)
        Me.Program = program
        Assert.True(program.Started)
        ' This class answers the dialogs itself, so the fixture's watchdog (which cancels them) rests.
        Watchdog = program.Watchdog
        Watchdog.Stop()
        Main = MelvaLor.My.MyProject.Forms.frmFastCash
        MelvaLor.mdlMain.frmMelvaLor = Main
        MelvaLor.mdlMain.DisableShutdownPrompts = True
        ' Under the test host the program's folder (with its Reports) is this one, not the host's.
        MelvaLor.mdlMain.ApplicationPath = AppDomain.CurrentDomain.BaseDirectory
        ' The main window comes from the shared default instance, so only the first test class to
        ' get here shows it.
        If Not Main.Visible Then Main.Show()
        Application.DoEvents()
        ' Answering starts last, once the window is up.
        Answer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answer.Stop()
        Watchdog.Start()
    End Sub

    ''' <summary>
    ''' Dialogs already handled, kept across ticks so each is answered only once. The list belongs
    ''' to this instance, so it starts empty for each test.
    ''' </summary>
    Private ReadOnly Answered As New List(Of Form)

    ''' <summary>Answers each dialog once, after this tick returns (a dialog may open another); one still open afterwards is cancelled.</summary>
    Private Sub Answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answer.Tick
        ' A snapshot, since answering closes forms and changes Application.OpenForms. Its last
        ' entry is the one the still-open rule below applies to.
        Dim forms() As Form = Application.OpenForms.Cast(Of Form).ToArray
        For Each f As Form In forms
            ' Error windows are recorded and closed before the Modal check, so they are caught
            ' whether modal or not.
            If TypeOf f Is MelvaLor.frmNewError Then
                Program.Errors.Add(CType(f, MelvaLor.frmNewError).txtError.Text)
                f.DialogResult = DialogResult.OK
            ElseIf Not f.Modal Then
            ElseIf Answered.Contains(f) Then
                ' An answered dialog that is still open is cancelled only when it is last in the
                ' list. One that has opened another dialog on top is left until that one closes.
                If f Is forms.Last Then f.DialogResult = DialogResult.Cancel
            Else
                Answered.Add(f)
                Dim form As Form = f
                ' The keypad keys are pressed in Tender's order from a posted call, so this tick
                ' returns first. Any dialog those clicks open, such as change due or a message, is
                ' then answered by a later tick.
                If TypeOf f Is MelvaLor.frmCashRegister Then
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        For Each key As String In Tender
                                                            FindButton(form, key).PerformClick()
                                                        Next
                                                    End Sub))
                ElseIf TypeOf f Is MelvaLor.frmChangeDue Then
                    ' The change text is read before OK closes the form.
                    ChangeShown = CType(f, MelvaLor.frmChangeDue).txtAmountDue.Text
                    f.BeginInvoke(New MethodInvoker(Sub() CType(form, MelvaLor.frmChangeDue).btnOK.PerformClick()))
                Else
                    ' Any other dialog has its caption added to Messages. A caption ending in "?"
                    ' gets Yes. A form with an OK button, unless its type is named MessageBoxForm,
                    ' has OK clicked from a posted call. Everything else is cancelled.
                    Messages.Add(f.Text)
                    Dim ok As Button = FindButton(f, "OK")
                    If f.Text.EndsWith("?") Then
                        f.DialogResult = DialogResult.Yes
                    ElseIf ok IsNot Nothing AndAlso f.GetType.Name <> "MessageBoxForm" Then
                        f.BeginInvoke(New MethodInvoker(Sub() ok.PerformClick()))
                    Else
                        f.DialogResult = DialogResult.Cancel
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Depth-first over the control tree, matching Button captions regardless of case, so "finish"
    ''' finds "Finish". The first match in control order wins, and Nothing comes back when none
    ''' matches.
    ''' </summary>
    Private Shared Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text.ToLower = text.ToLower Then Return CType(c, Button)
            Dim inner As Button = FindButton(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Private Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        ' values fill @p0, @p1 and so on in order, as the queries below use them.
        Return Data.ExecuteScalar(Data.GetConnectionString, sql, values)
    End Function

    Private Function NewProduct(ByVal sku As String, ByVal price As Double, ByVal ext As Double, ByVal taxable As Boolean) As TCProductBase.Product
        ' ext goes to ExtPrice; the ring-up passes 1 for the taxable product on top of its 4.00
        ' price.
        Dim p As New TCProductBase.Product(Data) With {.SKU = sku, .Name = "ITEM " & sku, .Price = price, .ExtPrice = ext, .Taxable = taxable}
        p.AddNew()
        Return p
    End Function

    ''' <summary>Rings up 2 x a taxable $4.00 + $1.00 item and 1 x an untaxed $3.00 one, by SKU, at 8% tax.</summary>
    Private Function RingUpTwoProducts() As MelvaLor.ctlMiniPOS
        ' Eight hex characters from a GUID keep the SKUs unique, so products saved by earlier runs
        ' never match.
        Dim tag As String = Guid.NewGuid.ToString("N").Substring(0, 8)
        NewProduct("T" & tag, 4, 1, True)
        NewProduct("U" & tag, 3, 0, False)
        ' Worked total: 2 × (4.00 + 1.00) = 10.00 taxable; 8% of that is 0.80; adding the untaxed
        ' 3.00 gives 13.80. The rate is set on the shared options and stays set.
        MelvaLor.mdlMain.SystemOptions.DefaultSalesTaxRate = 8
        Main.mnuNewSale.RaiseClick()
        Dim pos As MelvaLor.ctlMiniPOS = Main.frmMiniPOS
        Assert.True(pos.Visible)
        pos.txtSKU.Text = "T" & tag
        ' The KeyDown handler is called directly with Enter to look the SKU up. The 13.80 total
        ' needs the second line at quantity 1, so the quantity is back at 1 after the first add.
        pos.txtSKU_KeyDown(pos.txtSKU, New KeyEventArgs(Keys.Enter))
        pos.txtQty.Value = 2
        pos.btnAddItem.PerformClick()
        pos.txtSKU.Text = "U" & tag
        pos.txtSKU_KeyDown(pos.txtSKU, New KeyEventArgs(Keys.Enter))
        pos.btnAddItem.PerformClick()
        Return pos
    End Function

    <Fact>
    Public Sub ASaleOfTwoProductsWithTaxAndChangeSavesItsInvoice()
        Dim pos As MelvaLor.ctlMiniPOS = RingUpTwoProducts()
        Assert.Equal(2, pos.lvInvoiceDetails.Items.Count)
        Assert.Equal(0.8, MelvaLor.mdlMain.Unformat(pos.txtTotalTax.Text), 2)
        Assert.Equal(13.8, MelvaLor.mdlMain.Unformat(pos.txtInvoiceTotal.Text), 2)

        ' $20 against 13.80 leaves 6.20, which frmChangeDue must show.
        Tender = {"$20", "Finish"}
        pos.btnSaveNew.PerformClick()
        Assert.Equal(6.2, MelvaLor.mdlMain.Unformat(ChangeShown), 2)
        ' The newest sale is first in lvSales, and its Tag holds the invoice UID. The query
        ' requires Status 2 and two detail rows for it, and column 4 must show the signed-in user.
        Dim uid As String = CStr(pos.lvSales.Items(0).Tag)
        Assert.Equal(13.8, CDbl(Scalar("SELECT Total FROM Invoices WHERE UID = @p0 AND Status = 2", uid)), 2)
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM InvoiceDetails WHERE InvoiceUID = @p0", uid)))
        Assert.Equal(MelvaLor.mdlMain.UserSecurity.UserName, pos.lvSales.Items(0).SubItems(4).Text)
        Assert.Equal(0, pos.lvInvoiceDetails.Items.Count)
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub ATenderShortOfTheTotalSavesNothing()
        Dim pos As MelvaLor.ctlMiniPOS = RingUpTwoProducts()
        Dim before As Object = Scalar("SELECT COUNT(*) FROM Invoices")
        ' $5 is short of 13.80, so a "Change Due" message shows and no invoice is written. Counts
        ' are compared as text so the boxed numbers compare by value whatever type the query
        ' returns.
        Tender = {"$5", "Finish"}
        pos.btnSaveNew.PerformClick()
        Assert.Contains("Change Due", Messages)
        Assert.Equal(before.ToString, Scalar("SELECT COUNT(*) FROM Invoices").ToString)
        ' 20 less 10 is short of the total as well.
        Tender = {"$20", "-", "$10", "=", "Finish"}
        pos.btnSaveNew.PerformClick()
        Assert.Equal(before.ToString, Scalar("SELECT COUNT(*) FROM Invoices").ToString)
        ' Both lines stay on the invoice after the refused tenders.
        Assert.Equal(2, pos.lvInvoiceDetails.Items.Count)

        pos.txtSKU.Text = "NO SUCH SKU"
        pos.txtSKU_KeyDown(pos.txtSKU, New KeyEventArgs(Keys.Enter))
        ' An unknown SKU leaves the product box empty.
        Assert.Equal("", pos.cboProduct.Text)

        ' A scan added at once while a line is selected adds a line of its own.
        MelvaLor.mdlMain.SystemOptions.AutoAddOnBarCodeScan = True
        ' Finally puts the shared option back even if the scan fails, so later tests ring up as
        ' usual.
        Try
            pos.lvInvoiceDetails.Items(0).Selected = True
            pos.txtSKU.Text = NewProduct("A" & Guid.NewGuid.ToString("N").Substring(0, 8), 2, 0, False).SKU
            pos.txtSKU_KeyDown(pos.txtSKU, New KeyEventArgs(Keys.Enter))
        Finally
            MelvaLor.mdlMain.SystemOptions.AutoAddOnBarCodeScan = False
        End Try
        ' Three distinct column-1 values mean the scan added a new line instead of changing the
        ' selected one.
        Assert.Equal(3, pos.lvInvoiceDetails.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).Distinct.Count)
        ' Clear empties the invoice so nothing is left for the next test.
        pos.btnClear.PerformClick()
    End Sub

    <Fact>
    Public Sub AVoidReversesTheSaleAndItsReceiptReprints()
        Dim pos As MelvaLor.ctlMiniPOS = RingUpTwoProducts()
        Tender = {"$20", "Finish"}
        pos.btnSaveNew.PerformClick()
        Main.btnSalesStats.RaiseClick()
        ' The sales count is read after btnSalesStats refreshes it.
        Dim sales As Integer = CInt(Main.txtSalesTotalTrans.Text)
        Dim uid As String = CStr(pos.lvSales.Items(0).Tag)
        ' The new sale is selected so both context commands act on it.
        pos.lvSales.Items(0).Selected = True

        ' The reprint runs first; only the absence of errors checks it.
        pos.ctxMenuPrintMicroSaleReceipt.PerformClick()
        pos.ctxMenuVoidMicroSale.PerformClick()
        ' A void sets Status to 99, drops the sale from the list and lowers the count by one.
        Assert.Equal(99, CInt(Scalar("SELECT Status FROM Invoices WHERE UID = @p0", uid)))
        Assert.DoesNotContain(uid, pos.lvSales.Items.Cast(Of ListViewItem).Select(Function(i) CStr(i.Tag)))
        Assert.Equal(sales - 1, CInt(Main.txtSalesTotalTrans.Text))
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheProductListAddsChangesAndDeletesProducts()
        ' "L" plus eight hex characters keeps the SKU unique.
        Dim sku As String = "L" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Using list As New MelvaLor.frmProductList
            list.Show()
            list.txtSKU.Text = sku
            list.txtName.Text = "LIST " & sku
            list.txtPrice.Text = "2.50"
            list.chkTaxable.Checked = True
            ' With no row selected, Save adds the product.
            list.btnSave.PerformClick()
            Dim saved As TCProductBase.Product = New TCProductBase.Product(Data).GetProductBySKU(sku)
            Assert.Equal(2.5, saved.Price, 2)
            Assert.True(saved.Taxable)

            ' Selecting the row and then saving changes that product instead of adding another.
            list.lvProducts.Items.Cast(Of ListViewItem).First(Function(i) i.Text = sku).Selected = True
            list.txtPrice.Text = "3.75"
            list.btnSave.PerformClick()
            Assert.Equal(3.75, New TCProductBase.Product(Data).GetProductBySKU(sku).Price, 2)

            ' New clears the form, so the same SKU is offered as a new product; it must be refused
            ' with "Validation Error", leaving a single row.
            list.btnNew.PerformClick()
            list.txtSKU.Text = sku
            list.txtName.Text = "SAME SKU"
            list.btnSave.PerformClick()
            Assert.Contains("Validation Error", Messages)
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Products WHERE SKU = @p0", sku)))

            list.lvProducts.Items.Cast(Of ListViewItem).First(Function(i) i.Text = sku).Selected = True
            list.btnDelete.PerformClick()
            ' Once deleted, the lookup by SKU returns Nothing.
            Assert.Null(New TCProductBase.Product(Data).GetProductBySKU(sku))
            list.Close()
        End Using
    End Sub

    ''' <summary>The gold panel itself: Buy Gold is behind bump code 32768, which a demo lacks.</summary>
    Private Function GoldPanelWithCustomer() As MelvaLor.ctlGoldXChange
        ' The Buy Gold menu is hidden here, so the panel is brought up directly. The customer gets
        ' a unique last name and is set on the panel by UID.
        Assert.False(Main.mnuGold.Visible)
        Dim gold As MelvaLor.ctlGoldXChange = ShownGoldPanel()
        Dim customer As New GXAPI.Customer(Data) With {.First = "GOLDIE", .Last = "SELLER" & Guid.NewGuid.ToString("N").Substring(0, 6)}
        customer.AddNew()
        gold.SetCustomer(customer.UID)
        Return gold
    End Function

    ''' <summary>The gold panel brought up as Buy Gold does (its buttons act only while it shows).</summary>
    Private Function ShownGoldPanel() As MelvaLor.ctlGoldXChange
        Dim gold As MelvaLor.ctlGoldXChange = Main.frmGold
        ' Both sale panels are hidden and the gold panel is brought forward, then cleared of any
        ' lines an earlier test left.
        For Each panel As Control In New Control() {Main.frmMiniPOS, Main.frmMicroPOS}
            panel.Visible = False
        Next
        gold.Visible = True
        gold.BringToFront()
        gold.ClearAllSales()
        Return gold
    End Function

    <Fact>
    Public Sub AGoldPurchaseOfTwoItemsTotalsAndSavesAndAVoidTakesItBack()
        Dim gold As MelvaLor.ctlGoldXChange = GoldPanelWithCustomer()
        ' Two gold items of 31.1 g at $150.00. The line shows 1.000 ounces because 31.1 g is about
        ' one troy ounce, so the ounces column is per item.
        gold.txtGQty.Value = 2
        gold.txtGGrams.Value = 31.1D
        gold.txtGValue.Text = "$150.00"
        gold.btnAddItem.PerformClick()
        gold.tbItems.SelectedTab = gold.tbSilver
        ' A silver line of 40 is added with ButtonX6 while the silver tab is showing.
        gold.txtSValue.Text = "40"
        gold.ButtonX6.PerformClick()
        Assert.Equal(2, gold.lvItems.Items.Count)
        Assert.Equal("1.000", gold.lvItems.Items(0).SubItems(gold.colOunces.Index).Text)
        ' 2 × 150 + 40 = 340, so the gold value is per item and multiplied by its quantity.
        Assert.Equal(340.0, MelvaLor.mdlMain.Unformat(gold.lblTotalPayout.Text), 2)

        gold.btnSaveNew.PerformClick()
        ' The purchase just saved is the one with the highest PurchaseNo.
        Dim uid As String = CStr(Scalar("SELECT UID FROM GoldPurchases ORDER BY PurchaseNo DESC LIMIT 1"))
        Assert.Equal(340.0, CDbl(Scalar("SELECT Total FROM GoldPurchases WHERE UID = @p0 AND Status = 2", uid)), 2)
        ' The grams are stored per item: 31.1 × 2 = 62.2.
        Assert.Equal(62.2, CDbl(Scalar("SELECT SUM(Grams * Quantity) FROM GoldPurchaseItems WHERE PurchaseUID = @p0 AND Metal = 'Gold'", uid)), 2)
        Assert.Equal(0, gold.lvItems.Items.Count)
        Dim count As Integer = CInt(Main.txtTotalTransactions.Text)
        Assert.True(count >= 1)

        ' The void sets Status 99 and lowers the transaction count by one.
        gold.ctxMenuVoidMicroSale.PerformClick()
        Assert.Equal(99, CInt(Scalar("SELECT Status FROM GoldPurchases WHERE UID = @p0", uid)))
        Assert.Equal(count - 1, CInt(Main.txtTotalTransactions.Text))
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub AGoldPurchaseNeedsACustomerAndAValue()
        Dim gold As MelvaLor.ctlGoldXChange = ShownGoldPanel()
        ' An empty value adds no line and shows one "Validation Error". The value "10" then adds a
        ' line. Saving with no customer set writes nothing and shows the second, so there are
        ' exactly two. Messages belongs to this instance, so only this test's boxes count.
        gold.txtGValue.Text = ""
        gold.btnAddItem.PerformClick()
        Assert.Equal(0, gold.lvItems.Items.Count)
        gold.txtGValue.Text = "10"
        gold.btnAddItem.PerformClick()
        Dim before As String = Scalar("SELECT COUNT(*) FROM GoldPurchases").ToString
        gold.btnSaveNew.PerformClick()
        Assert.Equal(before, Scalar("SELECT COUNT(*) FROM GoldPurchases").ToString)
        Assert.Equal(2, Messages.Where(Function(m) m = "Validation Error").Count)
    End Sub
End Class
