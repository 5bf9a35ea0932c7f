''' <summary>
''' The main window's check-cashing commands: a new transaction, more checks and other charges,
''' Save and New / Save and Print, today's list (receipt, void, Check21 status, history) and the
''' check-cashing screens of the ribbon (search, history, bad checks, quick insert, fees, do not
''' cash list, other charges).
''' </summary>
Partial Class frmFastCash

#Region " Transaction "
    Private Sub tbNewTransaction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbNewTransaction.Click
        Try
            ShowXObject(xlTransaction)
            ClearTransaction()
            txtFirstName.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnAddCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddCheck.Click
        Try
            If IsNothing(Customer) Then
                MessageBox.Show(TranslateText("You must first select a customer"), TranslateText("Add Check"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim frm As New frmMultiCheck
            ' The dialog is handed the form's MultiCheckList, and btnSave_Click later totals and
            ' saves that list's rows as the extra checks.
            frm.MultiCheckList = MultiCheckList
            ' The auto-feed timer is stopped while the modal dialog is open, so
            ' tmrCheckForDocument_Tick cannot start a scan into this form underneath. Afterwards
            ' the timer runs again only when AutoFeedDocument is set.
            tmrCheckForDocument.Enabled = False
            frm.ShowDialog(Me)
            tmrCheckForDocument.Enabled = SystemOptions.AutoFeedDocument
            ' CalculateFee is rerun with the same sender and arguments once the dialog closes,
            ' because the checks it lists may have changed.
            CalculateFee(sender, e)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnAddOther_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddOther.Click
        Try
            Dim frm As New frmAddOtherCharge
            frm.ShowDialog(Me)
            ' The total is rebuilt from every row of OtherChargeList each time, using column 4
            ' (the line total as currency text), so the box matches the list as it now stands. For
            ' example, rows of "$2.00" and "$3.50" give 5.5, shown as "$5.50".
            Dim OtherChargeTotal As Double = 0
            For Each itm As ListViewItem In OtherChargeList.Items
                OtherChargeTotal += Unformat(itm.SubItems(4).Text)
            Next
            txtOtherCharge.Text = OtherChargeTotal.ToString("C2")
            CalculateFee(sender, e)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Cashes the check on screen and the checks added to it: each check is saved with its own
    ''' transaction, the other charges and the store credit go with the first one, the payout comes
    ''' out of the drawer, and Save and Print prints the receipt (all of them on one).
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveNew.Click, btnSavePrint.Click
        ' Each validation below shows a message and returns before anything is written, so a
        ' failed check leaves the database and drawer untouched.
        Try
            If IsNothing(Customer) Then
                MessageBox.Show(TranslateText("You must first select a customer"), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFirstName.Focus()
                Exit Sub
            End If
            ' Company is the check maker that CatchCheckRead sets from the customer's account.
            ' With AlwaysSelectCompany on, a check without a maker cannot be cashed.
            If SystemOptions.AlwaysSelectCompany And IsNothing(Company) Then
                MessageBox.Show(TranslateText("Choose the maker of this check first (Wrong Maker?)."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' dblFeeAmount, ActualFee and ExpectedFee are read further down, so the fee is
            ' recalculated first from what is on screen now.
            CalculateFee(sender, e)
            Dim CheckAmount As Double = Unformat(txtCheckAmount.Text)
            If CheckAmount <= 0 Then
                MessageBox.Show(TranslateText("Invalid check amount") & vbNewLine & TranslateText("Please enter a valid check amount"), TranslateText("Invalid Check Amount"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCheckAmount.Focus()
                Exit Sub
            End If
            ' The check number later goes through CLng, so it must be numeric. IsNumeric also
            ' accepts a decimal such as "12.7", which CLng rounds to 13.
            If Not IsNumeric(txtCheckNo.Text) Then
                MessageBox.Show("Invalid Check Number" & vbNewLine & "Please enter a valid check number", "Invalid Check Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCheckNo.Focus()
                Exit Sub
            End If
            ' Total is the check on screen plus the column 2 amount of each extra check. For
            ' example, $400 + $250 + $300 = $950.
            Dim Total As Double = CheckAmount
            For Each itm As ListViewItem In MultiCheckList.Items
                Total += Unformat(itm.SubItems(2).Text)
            Next
            ' A MaxAmount of 0 means no limit. With a limit of $1,000, the $950 above passes,
            ' while $1,050 stops here.
            If SystemOptions.MaxAmount > 0 And Total > SystemOptions.MaxAmount Then
                MessageBox.Show(TranslateText("The checks total more than the maximum amount this store cashes") & " (" & SystemOptions.MaxAmount.ToString("C2") & ").", TranslateText("Maximum Amount"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            ' Only dblFeeAmount, the fee of the check on screen, is tested against
            ' AllowZeroDollarFees.
            If dblFeeAmount = 0 And Not SystemOptions.AllowZeroDollarFees Then
                MessageBox.Show(TranslateText("The fee table gives no fee for this check, and zero dollar fees are not allowed."), TranslateText("Invalid Fee"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' VerifyCheck also runs after a scan; it runs again here since the fields may have
            ' been edited since.
            If Not VerifyCheck() Then Exit Sub
            ' DayTotal adds this save's Total to what GetTotalAmountForCustomer returns. For
            ' example, 7,000 already returned plus 3,500 gives 10,500, which with a CTR amount of
            ' 10,000 asks for confirmation. Being exactly equal also triggers it, and a CTR amount
            ' of 0 turns the prompt off.
            Dim DayTotal As Double = GetTotalAmountForCustomer(Customer) + Total
            If SystemOptions.CTRMinimumAmount > 0 And DayTotal >= SystemOptions.CTRMinimumAmount Then
                If MessageBox.Show(TranslateText("This customer's checks today total") & " " & DayTotal.ToString("C2") & ", " & TranslateText("at or over the CTR amount of") & " " & SystemOptions.CTRMinimumAmount.ToString("C2") & "." & vbNewLine & TranslateText("A Currency Transaction Report must be filed. Cash the check?"), TranslateText("Currency Transaction Report"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> DialogResult.Yes Then Exit Sub
            End If

            ' The payout dialog shows the amount due; only OK goes on to the saving steps, so
            ' cancelling here still writes nothing.
            Dim payout As New frmChangeDue
            payout.Text = TranslateText("Amount Due")
            payout.lblCaption.Text = TranslateText("Amount Due:")
            payout.lblTransNoCaption.Text = TranslateText("Customer:")
            payout.lblTransNo.Text = Customer.FirstName & " " & Customer.LastName
            payout.txtAmountDue.Text = txtAmountDue.Text
            payout.ShowDialog(Me)
            payout.Dispose()
            If payout.DialogResult <> DialogResult.OK Then Exit Sub

            ' Saved keeps the order of the save: index 0 is the check on screen, then the list
            ' rows in list order. First, the other charges, TransIDs and the printed receipt all
            ' rely on index 0.
            Dim Saved As New List(Of ZaldaLia.Transaction)
            ' One timestamp is taken for the whole save, so every check cashed together gets the
            ' same TransDate.
            Dim TransDate As Date = Now
            ' The check on screen takes its MICR line, images, maker, bank and account from form
            ' fields that CatchCheckRead filled in.
            Saved.Add(SaveCheck(TransDate, CLng(txtCheckNo.Text), CheckAmount, dblFeeAmount, ActualFee, ExpectedFee, cboCheckType.Text, strRawMICR, picCheckImageS1, picCheckImageS2, Company, Bank, CustomerBanks))
            For Each itm As ListViewItem In MultiCheckList.Items
                ' Each list row carries the UIDs of its maker (column 11), bank (column 10) and
                ' customer account (column 12), which are looked up again as objects for
                ' SaveCheck.
                Dim c As ZaldaLia.Company = New ZaldaLia.Company(DataObject).GetCompany(itm.SubItems(11).Text)
                Dim b As ZaldaLia.Bank = New ZaldaLia.Bank(DataObject).GetBank(itm.SubItems(10).Text)
                Dim cb As ZaldaLia.CustomerBanks = New ZaldaLia.CustomerBanks(DataObject).GetCustomerBank(itm.SubItems(12).Text)
                ' Column map: the row text is the check number (Val, so "1234abc" gives 1234), 2
                ' amount, 3 fee, 7 fee charged, 6 fee expected, 13 check type, 4 raw MICR. The
                ' Tags of columns 8 and 9 hold the two check images.
                Saved.Add(SaveCheck(TransDate, CLng(Val(itm.Text)), Unformat(itm.SubItems(2).Text), Unformat(itm.SubItems(3).Text), itm.SubItems(7).Text, itm.SubItems(6).Text, itm.SubItems(13).Text, itm.SubItems(4).Text, itm.SubItems(8).Tag, itm.SubItems(9).Tag, c, b, cb))
            Next

            ' Every other charge is attached to the first transaction only.
            Dim First As ZaldaLia.Transaction = Saved(0)
            Dim OtherChargeTotal As Double = 0
            For Each itm As ListViewItem In OtherChargeList.Items
                ' Each OtherChargeList row becomes one OtherCharges record: its text is the item
                ' name, column 1 the description, 2 the quantity and 3 the price each. Column 4,
                ' the line total, feeds the drawer amount below.
                Dim chg As New ZaldaLia.OtherCharges(DataObject)
                chg.TransactionID = First.UID
                chg.ItemName = itm.Text
                chg.ItemDescription = itm.SubItems(1).Text
                ' Val before CInt makes a non-numeric quantity 0 instead of an error.
                chg.Quantity = CInt(Val(itm.SubItems(2).Text))
                chg.PriceEach = Unformat(itm.SubItems(3).Text)
                chg.AddNew()
                OtherChargeTotal += Unformat(itm.SubItems(4).Text)
            Next
            ' StoreCredit raises the customer's balance once per save. VoidTransaction later takes
            ' credit back from the transaction's STORE CREDIT charges.
            If StoreCredit > 0 Then
                Customer.Credit += StoreCredit
                Customer.Update()
            End If

            ' With no DrawerID, the checks and charges are still saved, but no drawer entries are
            ' written.
            If DrawerID <> "" Then
                Dim dr As ZaldaLia.Drawer = New ZaldaLia.Drawer(DataObject).GetDrawer(DrawerID)
                ' Each check's payout, its TotalAmount (amount minus fee), leaves the drawer as a
                ' separate NewTransaction entry under that transaction's UID. For example, a $400
                ' check with a $12 fee takes out $388.
                For Each t As ZaldaLia.Transaction In Saved
                    dr.TransactionID = t.UID
                    dr.DeductFromDrawer(t.Check.TotalAmount, ZaldaLia.Drawer.eEntryType.NewTransaction, "CHECK CASHED -- TRANS NO: " & t.TransactionNumber)
                Next
                ' The other charges are entered under First's UID with the NewTransaction type as
                ' well. Because VoidTransaction sums all NewTransaction entries of a UID, voiding
                ' the first transaction reverses its payout and these charges together.
                If OtherChargeTotal <> 0 Then
                    dr.TransactionID = First.UID
                    dr.AddToDrawer(OtherChargeTotal, ZaldaLia.Drawer.eEntryType.NewTransaction, "OTHER CHARGES -- TRANS NO: " & First.TransactionNumber)
                End If
            End If

            ' TransIDs is refilled with this save's UIDs in Saved order. The receipt printed after
            ' ClearTransaction uses TransIDs(0), the first check's transaction.
            ReDim TransIDs(Saved.Count - 1)
            For i As Integer = 0 To Saved.Count - 1
                TransIDs(i) = Saved(i).UID
            Next
            ' The screen is emptied, and today's list and the user's totals are reloaded, so the
            ' new transactions appear before any receipt prints.
            ClearTransaction()
            LoadTransactions()
            SetUserStats(UserSecurity.UserName)
            ' Both buttons share this handler; the sender tells Save and Print apart from Save and
            ' New.
            If sender Is btnSavePrint Then PrintReceipt(TransIDs(0))
            txtFirstName.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Saves one check and its transaction for the customer on screen; the checks cashed together share TransDate.</summary>
    Private Function SaveCheck(ByVal TransDate As Date, ByVal CheckNo As Long, ByVal Amount As Double, ByVal Fee As Double, ByVal FeeCharged As String, ByVal FeeExpected As String, ByVal CheckType As String, ByVal RawMICR As String, ByVal ImageS1 As Image, ByVal ImageS2 As Image, ByVal Maker As ZaldaLia.Company, ByVal MakerBank As ZaldaLia.Bank, ByVal Account As ZaldaLia.CustomerBanks) As ZaldaLia.Transaction
        ' The check is added first, then the transaction that points to it; once the transaction
        ' has its UID, the check is updated with TransID, so the two records reference each other.
        Dim chk As New ZaldaLia.Check(DataObject)
        chk.LocationID = StoreLocation.UID
        chk.CheckNo = CheckNo
        chk.TransDate = TransDate
        chk.TransAmount = Amount
        chk.TransFee = Fee
        ' TotalAmount is what the customer receives, for example $400 - $12 = $388. It is the
        ' amount btnSave_Click deducts from the drawer.
        chk.TotalAmount = Amount - Fee
        chk.FeeCharged = FeeCharged
        chk.FeeExpected = FeeExpected
        chk.CheckType = CheckType
        ' A Nothing MICR line, as for a typed-in check, is stored as an empty string.
        chk.RawMICR = If(RawMICR, "")
        chk.DummyMode = StoreLocation.DummyMode
        chk.CheckImageS1 = ImageS1
        chk.CheckImageS2 = ImageS2
        chk.AddNew()

        Dim t As New ZaldaLia.Transaction(DataObject)
        t.Customer = Customer
        ' Maker, bank and account are optional; each is set only when given, otherwise the
        ' transaction's property keeps its default.
        If Not IsNothing(Maker) Then t.Company = Maker
        If Not IsNothing(MakerBank) Then t.Bank = MakerBank
        If Not IsNothing(Account) Then t.CustomerBanks = Account
        t.Check = chk
        t.TransDate = chk.TransDate
        t.UserName = UserSecurity.UserName
        t.LocationID = StoreLocation.UID
        t.DrawerID = DrawerID
        t.Conductor = txtConductor.Text
        ' With Check21 in use, the transaction is marked "TBD" as waiting for a batch.
        ' ShowCheck21Status treats TBD as not yet sent, and VoidTransaction clears it.
        If StoreLocation.UseCheck21 <> 0 Then t.Check21ID = "TBD"
        t.AddNew()
        chk.TransID = t.UID
        chk.Update()
        Return t
    End Function

    ''' <summary>
    ''' Prints the receipt of the transaction and the checks cashed with it, with their other
    ''' charges (Reports\Receipts\Check Receipt.rpt), ReceiptCount times.
    ''' </summary>
    Public Sub PrintReceipt(ByVal TransID As String)
        ' ReceiptCount is a text setting read with Val: "2" prints two copies, and a non-numeric
        ' value gives 0.
        PrintReceiptReport("Check Receipt.rpt", New String() {"TransID"}, New String() {TransID}, CInt(Val(My.Settings.ReceiptCount)))
    End Sub

    ''' <summary>
    ''' Voids a transaction: its status becomes Void, the drawer gets back what the transaction
    ''' took out and the store credit it gave is taken off the customer. False when it was void
    ''' already or the user says no.
    ''' </summary>
    Public Function VoidTransaction(ByVal owner As IWin32Window, ByVal TransID As String) As Boolean
        ' An unknown TransID returns False without any message.
        Dim t As ZaldaLia.Transaction = New ZaldaLia.Transaction(DataObject).GetTransaction(TransID)
        If IsNothing(t) Then Return False
        If t.CurrentStatus = ZaldaLia.Transaction.StatusTypes.Void Then
            MessageBox.Show(owner, TranslateText("This transaction has already been voided."), TranslateText("Invalid Procedure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' No is the default button, so pressing Enter does not void.
        If MessageBox.Show(owner, TranslateText("Are you sure you want to VOID this transaction?"), TranslateText("Void Transaction?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Return False
        t.CurrentStatus = ZaldaLia.Transaction.StatusTypes.Void
        ' A voided check is not deposited: it leaves the Check21 batches still to be sent ("TBD").
        If t.Check21ID = "TBD" Then t.Check21ID = ""
        t.Update()

        ' net is the sum of all NewTransaction drawer entries recorded under this transaction,
        ' including the other charges added with the first check of a save. Adding its negation
        ' brings them back to zero under the VoidedTransaction type.
        Dim net As Object = DataObject.ExecuteScalar(DataObject.GetConnectionString, "SELECT SUM(EntryAmount) FROM DrawerEntries WHERE TransactionID = @p0 AND EntryType = @p1", New Object() {t.UID, CInt(ZaldaLia.Drawer.eEntryType.NewTransaction)})
        ' There is no drawer entry when the query finds no rows (SUM gives NULL), when the entries
        ' sum to zero, or when the transaction had no drawer.
        If Not IsNothing(net) AndAlso Not IsDBNull(net) AndAlso CDbl(net) <> 0 AndAlso t.DrawerID <> "" Then
            Dim dr As ZaldaLia.Drawer = New ZaldaLia.Drawer(DataObject).GetDrawer(t.DrawerID)
            dr.TransactionID = t.UID
            dr.AddToDrawer(-CDbl(net), ZaldaLia.Drawer.eEntryType.VoidedTransaction, "CHECK VOIDED -- TRANS NO: " & t.TransactionNumber)
        End If
        ' Store credit is taken back as quantity times price each for every STORE CREDIT item. For
        ' example, 2 × $5 removes $10 from Credit. The customer is updated whenever charges and a
        ' customer exist, even if none are store credit.
        Dim charges() As ZaldaLia.OtherCharges = New ZaldaLia.OtherCharges(DataObject).GetOtherCharges(t.UID)
        If Not IsNothing(charges) And Not IsNothing(t.Customer) Then
            For Each chg As ZaldaLia.OtherCharges In charges
                If chg.ItemName = "STORE CREDIT" Then t.Customer.Credit -= chg.Quantity * chg.PriceEach
            Next
            t.Customer.Update()
        End If
        LoadTransactions()
        SetUserStats(UserSecurity.UserName)
        Return True
    End Function
#End Region

#Region " Today's transactions "
    ''' <summary>
    ''' The list item's Tag holds the transaction UID; an empty string means nothing is selected,
    ''' which is what every caller tests.
    ''' </summary>
    Private Function SelectedTransID() As String
        If lvTransactions.SelectedItems.Count = 0 Then Return ""
        Return CStr(lvTransactions.SelectedItems(0).Tag)
    End Function

    Private Sub ctxMenuPrintReceipt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxMenuPrintReceipt.Click
        Try
            If SelectedTransID() <> "" Then PrintReceipt(SelectedTransID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub ctxMenuVoidTransaction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxMenuVoidTransaction.Click
        Try
            If SelectedTransID() <> "" Then VoidTransaction(Me, SelectedTransID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub ctxMenuViewCustomerHistoryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxMenuViewCustomerHistoryToolStripMenuItem.Click
        Try
            If SelectedTransID() = "" Then Exit Sub
            ' The customer comes from the stored transaction, not the screen, so history works for
            ' any row in today's list.
            Dim t As ZaldaLia.Transaction = New ZaldaLia.Transaction(DataObject).GetTransaction(SelectedTransID)
            If IsNothing(t) OrElse IsNothing(t.Customer) Then Exit Sub
            ShowHistory(t.Customer.UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Asks the Check21 service for the status of the batch the selected transaction went in.</summary>
    Private Sub ctxMenuGetCheck21Status_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxMenuGetCheck21Status.Click
        Try
            If SelectedTransID() <> "" Then ShowCheck21Status(Me, SelectedTransID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both an empty Check21ID and "TBD" count as not sent, so the service is called only for a
    ''' real batch ID.
    ''' </summary>
    Public Sub ShowCheck21Status(ByVal owner As IWin32Window, ByVal TransID As String)
        Dim t As ZaldaLia.Transaction = New ZaldaLia.Transaction(DataObject).GetTransaction(TransID)
        If IsNothing(t) Then Exit Sub
        If t.Check21ID = "" Or t.Check21ID = "TBD" Then
            MessageBox.Show(owner, TranslateText("This check has not been sent in a Check21 batch."), TranslateText("Check21 Status"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The request uses the store location's Check21 URL and credentials and asks for the
        ' status of the transaction's batch ID.
        Dim request As New TCProcessor.TCProcessorHelper
        request.URL = StoreLocation.Check21URL
        request.UserName = StoreLocation.Check21UserName
        request.Password = StoreLocation.Check21Password
        request.TenderType = TCProcessor.TCProcessorHelper.TenderTypes.Check21
        request.RequestCommand = TCProcessor.TCProcessorHelper.RequestCommands.Status
        request.TransactionID = t.Check21ID
        ' A Check21 request always carries the check's details: those of its MICR line.
        Dim micr As TCReader.CheckInfo = New TCReader.TCReader().ParseMICRString(If(t.Check.RawMICR, ""))
        Dim details As New TCProcessor.TCProcessorHelper.Check
        details.RoutingNumber = If(micr.RoutingNumber, "")
        details.AccountNumber = If(micr.AccountNumber, "")
        details.CheckNumber = If(micr.CheckNumber, "")
        details.RawMICR = If(t.Check.RawMICR, "")
        request.CheckDetails = details
        ' On success the batch's TransactionStatus is shown; on any other status the ErrorMessage
        ' is shown instead.
        Dim result As TCProcessor.TCProcessorHelper.Results = request.SendTransactions()
        If result.Status = TCProcessor.TCProcessorHelper.StatusCodes.Success Then
            MessageBox.Show(owner, TranslateText("Check21 batch") & " " & t.Check21ID & ": " & result.TransactionStatus, TranslateText("Check21 Status"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(owner, TranslateText("The Check21 status could not be read") & ":" & vbNewLine & result.ErrorMessage, TranslateText("Check21 Status"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
#End Region

#Region " Screens "
    ''' <summary>Opens a check-cashing screen, as a child window in the fixed style, else as a dialog.</summary>
    Private Sub ShowScreen(ByVal frm As Form)
        ' With FormStyle "fixed" (any case), the screen opens as an MDI child of mdiMain and the
        ' call returns at once. Otherwise it is modal, disposed on close, and the auto-feed timer
        ' is paused meanwhile. Code that callers run after ShowScreen therefore runs after the
        ' screen closes only in the dialog style.
        If My.Settings.FormStyle.ToLower = "fixed" Then
            frm.MdiParent = mdiMain
            frm.Show()
        Else
            tmrCheckForDocument.Enabled = False
            frm.ShowDialog(Me)
            frm.Dispose()
            tmrCheckForDocument.Enabled = SystemOptions.AutoFeedDocument
        End If
    End Sub

    Private Sub ShowHistory(ByVal CustomerUID As String)
        Dim frm As New frmHistory
        ' The history is loaded before the form opens, so it appears filled in either window
        ' style.
        frm.GetHistoryByCustomer(CustomerUID)
        ShowScreen(frm)
    End Sub

    Private Sub tbViewHistory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbViewHistory.Click
        Try
            Dim UID As String
            ' The customer on screen is used when there is one; otherwise a customer search is
            ' shown. Only OK with a selected row goes on, and that row's Tag is the customer UID.
            If Not IsNothing(Customer) Then
                UID = Customer.UID
            Else
                Dim s As New frmSearch
                s.SearchCustomers()
                ' ShowDialog fails on a form that is already visible, so the search form is hidden
                ' first.
                s.Visible = False
                s.ShowDialog(Me)
                If s.DialogResult <> DialogResult.OK Or s.lvResults.SelectedItems.Count = 0 Then Exit Sub
                UID = CStr(s.lvResults.SelectedItems(0).Tag)
            End If
            ShowHistory(UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tbSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbSearch.Click
        Try
            Dim s As New frmSearch
            s.SearchAll()
            ShowScreen(s)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tbBadChecks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbBadChecks.Click
        Try
            ShowScreen(New frmBadCheck)
            ' Today's list is reloaded once ShowScreen returns, so changes made in the bad checks
            ' screen show up.
            LoadTransactions()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tbQuickInsert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbQuickInsert.Click
        Try
            ShowScreen(New frmQuickInsert)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tbManageFees_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbManageFees.Click
        Try
            ShowScreen(New frmFees)
            ' The fee tables are read again after the fees screen, so cboTable reflects edits made
            ' there.
            GetFeeTables()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuDoNotCashList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDoNotCashList.Click
        Try
            ShowScreen(New frmDNCList)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuManageOtherCharges_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuManageOtherCharges.Click
        Try
            ShowScreen(New frmOthers)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Shows the customer's picture or ID full size.</summary>
    Private Sub picID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picID.Click, picPicture.Click
        Try
            ' sender is whichever of picID and picPicture was clicked; an empty picture opens
            ' nothing.
            Dim img As Image = CType(sender, PictureBox).Image
            If IsNothing(img) Then Exit Sub
            Dim frm As New frmPicture
            frm.picPicture.SizeMode = PictureBoxSizeMode.Zoom
            frm.picPicture.Image = img
            ' The picture form is used here only to view the image, so its capture button is
            ' hidden.
            frm.btnTakePicture.Visible = False
            frm.ShowDialog(Me)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        ' Closes the main form.
        Me.Close()
    End Sub
#End Region

#Region " Check scan "
    ''' <summary>
    ''' Reads the check in the scanner: its MICR line and both sides; the check maker then comes
    ''' from the customer's accounts (CatchCheckRead).
    ''' </summary>
    Private Sub btnScanCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScanCheck.Click
        Try
            ' A scan needs a customer, since CatchCheckRead looks up the check's account among
            ' that customer's accounts.
            If IsNothing(Customer) Then
                MessageBox.Show(TranslateText("You must first select a customer"), TranslateText("Scan Check"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Not IsScannerInitialized Or IsNothing(ChkReader) Then
                MessageBox.Show("Your scanner has not been properly initialized." & vbNewLine & vbNewLine & _
                              "Please verify that you have selected the correct scanner in Tools | Setup" & vbNewLine & _
                              "and that the scanner is properly configured and plugged in.", "Scanner Initialization Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' ProcessDocument reads the check in the scanner; any result other than Accepted asks
            ' for a rescan and stops.
            Dim chk As ZaldaLia.CheckReader = ChkReader.ProcessDocument
            If chk.Result <> ZaldaLia.CheckReader.Results.Accepted Then
                MessageBox.Show("Unable to read input" & vbNewLine & "Please re-scan the document", "Input Read Failure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The MICR text is parsed and both scanned sides are attached; a BadRead then stops
            ' without a further message.
            Dim CheckInfo As TCReader.CheckInfo = ParseMICRString(Me, chk.MICRData.RawMICRData)
            CheckInfo.CheckImageS1 = chk.MICRData.ImageS1
            CheckInfo.CheckImageS2 = chk.MICRData.ImageS2
            If CheckInfo.ReadStatus <> TCReader.ReadStatus.BadRead Then CatchCheckRead(CheckInfo)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Scans a check as soon as one is put in the scanner (auto feed) while a customer is chosen.</summary>
    Private Sub tmrCheckForDocument_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrCheckForDocument.Tick
        Try
            ' A scan starts only when a customer is chosen, the scanner is ready and a check is
            ' present. Any error in a tick is dropped without logging, and the timer keeps
            ' running.
            If Not IsNothing(Customer) AndAlso IsScannerInitialized AndAlso Not IsNothing(ChkReader) AndAlso ChkReader.IsCheckPresent Then btnScanCheck_Click(sender, e)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Takes a read check: its number, amount, MICR line and images, and the maker and bank of the
    ''' customer's account with that routing and account number; an account the customer has not
    ''' used yet is added in the customer wizard. The checks of VerifyCheck then run.
    ''' </summary>
    Public Sub CatchCheckRead(ByVal CheckInfo As TCReader.CheckInfo)
        Try
            ' The number, MICR line and images are set before the account lookup, so they stay on
            ' screen even if the wizard below is cancelled.
            txtCheckNo.Text = CheckInfo.CheckNumber
            strRawMICR = CheckInfo.RawMICR
            picCheckImageS1 = CheckInfo.CheckImageS1
            picCheckImageS2 = CheckInfo.CheckImageS2
            ' The amount is filled in only when the reader found one, so an amount typed by hand
            ' is otherwise kept.
            If CheckInfo.CheckAmount > 0 Then txtCheckAmount.Text = CheckInfo.CheckAmount.ToString("C2")

            ' The account is matched on the customer's UID with the check's routing and account
            ' numbers. When there is no match, the customer wizard opens in MinimumMode with those
            ' numbers and the front image filled in.
            Dim account As ZaldaLia.CustomerBanks = New ZaldaLia.CustomerBanks(DataObject).GetCustomerBank(Customer.UID, CheckInfo.RoutingNumber, CheckInfo.AccountNumber)
            If IsNothing(account) Then
                frmCustomerWizards = New frmCustomerWizard
                frmCustomerWizards.MinimumMode = True
                frmCustomerWizards.Customer = Customer
                frmCustomerWizards.txtBankRoutingNo.Text = CheckInfo.RoutingNumber
                frmCustomerWizards.txtCompanyAccountNo.Text = CheckInfo.AccountNumber
                frmCustomerWizards.MultiCheckImage = picCheckImageS1
                frmCustomerWizards.ShowDialog(Me)
                ' Cancelling the wizard, or closing it without a CustBank, stops here without
                ' setting a maker, bank or account.
                If frmCustomerWizards.DialogResult = DialogResult.Cancel OrElse IsNothing(frmCustomerWizards.CustBank) Then Exit Sub
                account = frmCustomerWizards.CustBank
            End If
            ' CustomerBanks, Company and Bank are the form state SaveCheck stores with the check
            ' on screen.
            CustomerBanks = account
            Company = New ZaldaLia.Company(DataObject).GetCompany(account.CompanyID)
            Bank = New ZaldaLia.Bank(DataObject).GetBank(account.BankID)
            ' The maker's fee table is selected only when cboTable already lists it; otherwise the
            ' current table stays.
            If Not IsNothing(Company) AndAlso Company.FeeTable <> "" AndAlso cboTable.Items.Contains(Company.FeeTable) Then cboTable.SelectedItem = Company.FeeTable
            ' For a customer of the Officer type, the conductor field gets the maker's company
            ' name.
            If Not IsNothing(Company) AndAlso Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Officer Then txtConductor.Text = Company.CompanyName
            ' When VerifyCheck fails, the whole transaction is cleared and the cursor goes back to
            ' the first name field.
            If Not VerifyCheck() Then
                ClearTransaction()
                txtFirstName.Focus()
                Exit Sub
            End If
            ' CalculateFee is called with Nothing for both arguments, as no control raised this
            ' call.
            CalculateFee(Nothing, Nothing)
            txtCheckAmount.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

End Class
