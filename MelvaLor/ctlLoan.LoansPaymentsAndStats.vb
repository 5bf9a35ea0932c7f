Imports ZaldaLia

''' <summary>
''' The loan panel's lookup and payments: the chosen customer's loans, the payments of a loan and
''' its balance, Save &amp; New and Save &amp; Print (a payment is a closed invoice whose lines name
''' the loan), and the loan statistics of the main window.
''' </summary>
Partial Class ctlLoan

    ''' <summary>
    ''' This is the customer whose loans fill cboLoanNumber. Loans is kept in the same order as the
    ''' combo's items, so a SelectedIndex is also an index into Loans. Loans starts as an empty
    ''' array, so Length and For Each work before any customer is set.
    ''' </summary>
    Private Customer As Customer
    Private Loans() As Loan = {}
    ''' <summary>
    ''' This is the loan whose payments are listed and to which btnSave_Click books a payment. It
    ''' stays Nothing until ShowLoan runs, and while it is Nothing, saving is refused.
    ''' </summary>
    Private CurrentLoan As Loan
    ''' <summary>
    ''' This is True while the code itself fills or selects cboLoanNumber, so SelectedIndexChanged
    ''' doesn't run ShowLoan for those changes. SetCustomer resets it in its Catch, and ShowLoan
    ''' resets it in Finally, so a failure doesn't leave the box ignoring the user.
    ''' </summary>
    Private bInternal As Boolean = False

    ''' <summary>
    ''' These item names are written on payment lines. LoanBalance and the Outstanding figure count
    ''' only lines named PaymentItem, so late payments are listed and counted as collected but never
    ''' lower a balance. Changing the text stops earlier rows from matching.
    ''' </summary>
    Private Const PaymentItem As String = "Loan Payment"
    Private Const LatePaymentItem As String = "Late Payment"

#Region " Lookup "
    ''' <summary>Lists the customer's loans; with none, offers to make one with the loan wizard.</summary>
    Public Sub SetCustomer(ByVal oCustomer As Customer)
        Try
            ' A Nothing customer leaves the panel as it was.
            If IsNothing(oCustomer) Then Exit Sub
            Customer = oCustomer
            ' Loans is reloaded from the database on each call, so a loan the wizard has just made
            ' is included.
            Loans = New Loan(DataObject).GetLoans(oCustomer.UID)
            ' Clearing and refilling the items can change the selected index, and this flag stops
            ' those changes from reaching ShowLoan.
            bInternal = True
            txtFirstName.Text = oCustomer.FirstName
            txtLastName.Text = oCustomer.LastName
            bNameChanged = False
            cboLoanNumber.Items.Clear()
            For Each oLoan As Loan In Loans
                cboLoanNumber.Items.Add(oLoan.LoanNumber)
            Next
            bInternal = False
            If Loans.Length > 0 Then
                ' bInternal is already False here, so this selection goes through
                ' SelectedIndexChanged and ShowLoan shows the first loan.
                cboLoanNumber.SelectedIndex = 0
            ElseIf MessageBox.Show(TranslateText("This customer has no loans.") & vbNewLine & TranslateText("Would you like to make a new loan?"), TranslateText("New Loan?"), _
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' When the wizard makes a loan, NewLoan calls SetCustomer again, and the reloaded
                ' list then holds that loan.
                NewLoan()
            End If
        Catch ex As Exception
            ' The flag is reset here so that later selections by the user are not ignored.
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Makes a loan for the customer in the loan wizard, then shows it.</summary>
    Public Sub NewLoan()
        Dim wizard As New frmLoanWizard
        wizard.Customer = Customer
        If wizard.ShowDialog(Me) = DialogResult.OK AndAlso Not IsNothing(wizard.Loan) Then
            ' SetCustomer reloads Loans and selects the first one. The next line then moves to the
            ' new loan, firing SelectedIndexChanged again. If the loan isn't found, FindIndex
            ' gives -1, which clears the selection, and the handler exits.
            SetCustomer(wizard.Customer)
            cboLoanNumber.SelectedIndex = Array.FindIndex(Loans, Function(l) l.UID = wizard.Loan.UID)
        End If
    End Sub

    ''' <summary>The customer picked in the main window's results is the one whose loans are listed.</summary>
    Private Sub cboLoanNumber_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLoanNumber.Enter, cboLoanNumber.DropDown
        ' Entering or dropping down the loan box syncs it with the main window's customer. It
        ' reloads only when the UIDs differ, so the list and selection stay as they are for the
        ' same person.
        If IsNothing(frmMelvaLor.Customer) Then Exit Sub
        If IsNothing(Customer) OrElse Customer.UID <> frmMelvaLor.Customer.UID Then SetCustomer(frmMelvaLor.Customer)
    End Sub

    Private Sub cboLoanNumber_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLoanNumber.SelectedIndexChanged
        ' This skips selections made by the code itself and the -1 of a cleared box.
        If bInternal Or cboLoanNumber.SelectedIndex < 0 Then Exit Sub
        ShowLoan(Loans(cboLoanNumber.SelectedIndex))
    End Sub

    ''' <summary>Shows a loan (SetTransactionData), its payments and what is left to pay.</summary>
    Private Sub ShowLoan(ByVal oLoan As Loan)
        Try
            ' The user's index is saved and put back after the loan numbers are added. bInternal
            ' keeps that re-selection from re-entering ShowLoan.
            Dim index As Integer = cboLoanNumber.SelectedIndex
            bInternal = True
            SetTransactionData(oLoan)
            For Each l As Loan In Loans
                cboLoanNumber.Items.Add(l.LoanNumber)
            Next
            cboLoanNumber.SelectedIndex = index
            CurrentLoan = oLoan
            ' Sharing the customer with the main window makes cboLoanNumber_Enter find them equal,
            ' so it doesn't reload.
            frmMelvaLor.Customer = Customer

            lvInvoiceDetails.Items.Clear()
            ' This lists every line booked against the loan, whether a payment or a late payment,
            ' from invoices that aren't void, oldest first. The loan's UID is stored as each
            ' line's ProductUID.
            Dim ds As DataSet = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT Invoices.SaleDate, InvoiceDetails.ItemName, InvoiceDetails.ItemDescription, InvoiceDetails.Total FROM Invoices INNER JOIN InvoiceDetails ON InvoiceDetails.InvoiceUID = Invoices.UID WHERE InvoiceDetails.ProductUID = @p0 AND Invoices.Status <> @p1 ORDER BY Invoices.SaleDate", _
                                                         New Object() {oLoan.UID, CInt(TCInvoiceBase.Invoice.StatusTypes.Void)})
            For Each row As DataRow In ds.Tables(0).Rows
                Dim item As ListViewItem = lvInvoiceDetails.Items.Add(CDate(row("SaleDate")).ToString("g"))
                item.SubItems.Add((row("ItemName").ToString & " " & row("ItemDescription").ToString).Trim)
                item.SubItems.Add(CDbl(row("Total")).ToString("C2"))
            Next
            ' With a TotalLoanRepayment of 1,200.00 and payments of 450.00 and 300.00, the balance
            ' is 450.00. That balance is shown in the label and offered as the default payment.
            Dim balance As Double = LoanBalance(oLoan)
            lblLoanBalance.Text = "(Loan Balance: " & balance.ToString("C2") & ")"
            txtLoanPayment.Text = balance.ToString("C2")
        Catch ex As Exception
            LogError(ex)
        Finally
            bInternal = False
        End Try
    End Sub

    ''' <summary>What is left of the loan's total repayment after its payments (voided ones aside).</summary>
    Public Shared Function LoanBalance(ByVal oLoan As Loan) As Double
        ' Only lines named PaymentItem on invoices that aren't void are summed; late-payment lines
        ' are left out.
        Dim paid As Object = DataObject.ExecuteScalar(DataObject.GetConnectionString, "SELECT SUM(InvoiceDetails.Total) FROM InvoiceDetails INNER JOIN Invoices ON Invoices.UID = InvoiceDetails.InvoiceUID WHERE InvoiceDetails.ProductUID = @p0 AND InvoiceDetails.ItemName = @p1 AND Invoices.Status <> @p2", _
                                                       New Object() {oLoan.UID, PaymentItem, CInt(TCInvoiceBase.Invoice.StatusTypes.Void)})
        ' SUM over no rows gives NULL, which is read as 0, so a loan with no payments owes its
        ' full repayment.
        If IsNothing(paid) OrElse IsDBNull(paid) Then paid = 0
        ' The result is rounded to cents to drop remainders of the Double subtraction. The code
        ' doesn't clamp it, so an overpaid loan gives a negative balance.
        Return Math.Round(oLoan.TotalLoanRepayment - CDbl(paid), 2)
    End Function
#End Region

#Region " Payment "
    ''' <summary>
    ''' Takes the payment (and late payment) as an invoice of the drawer, as the point of sale
    ''' does; Save &amp; Print prints its receipt. The panel then starts over.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveNew.Click, btnSavePrint.Click
        Try
            Dim payment As Double = Unformat(txtLoanPayment.Text)
            Dim late As Double = Unformat(txtLatePayment.Text)
            If IsNothing(CurrentLoan) Then
                MessageBox.Show(TranslateText("Please choose the customer's loan first."), TranslateText("No Loan Selected"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboLoanNumber.Focus()
                Exit Sub
            End If
            ' Either part may be zero, but neither may be negative, and their sum must be above
            ' zero. A payment of 0 with a late payment of 15 passes; 0 and 0 is refused.
            If payment < 0 Or late < 0 Or payment + late <= 0 Then
                MessageBox.Show(TranslateText("You have specified an invalid payment amount."), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtLoanPayment.Focus()
                Exit Sub
            End If
            If cboPaymentType.SelectedIndex < 0 Then
                MessageBox.Show(TranslateText("Please choose the payment type."), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cboPaymentType.Focus()
                Exit Sub
            End If

            ' Numbered as the sales are: the next after the highest, from 1001.
            Dim last As Object = DataObject.ExecuteScalar(DataObject.GetConnectionString(), "SELECT MAX(InvoiceNo) FROM Invoices")
            ' A highest InvoiceNo of 1057 gives 1058. An empty table (NULL) or a maximum that Val
            ' reads as 0 gives 1001.
            Dim transNo As Long = If(IsNothing(last) OrElse IsDBNull(last) OrElse Val(last) = 0, 1000, CLng(Val(last))) + 1

            Dim lines As New List(Of TCInvoiceBase.InvoiceDetail)
            ' Zero amounts are skipped, so the invoice has one or two lines. Each line carries the
            ' loan's UID as ProductUID, which is how ShowLoan, LoanBalance and SetLoanStats find
            ' it.
            For Each line As KeyValuePair(Of String, Double) In New KeyValuePair(Of String, Double)() {New KeyValuePair(Of String, Double)(PaymentItem, payment), New KeyValuePair(Of String, Double)(LatePaymentItem, late)}
                If line.Value = 0 Then Continue For
                Dim detail As New TCInvoiceBase.InvoiceDetail(DataObject)
                detail.ProductUID = CurrentLoan.UID
                detail.ItemName = line.Key
                detail.ItemDescription = (cboPaymentType.Text & " " & txtRefNo.Text).Trim
                detail.Quantity = 1
                detail.PriceEa = line.Value
                detail.PriceExt = line.Value
                detail.Total = line.Value
                lines.Add(detail)
            Next
            Dim invoice As New TCInvoiceBase.Invoice(DataObject)
            invoice.InvoiceNo = transNo
            invoice.LocationID = StoreLocation.UID
            invoice.DrawerID = DrawerID
            invoice.CashierName = UserSecurity.UserName
            invoice.Description = "LOAN PAYMENT -- LOAN NO: " & CurrentLoan.LoanNumber
            ' Closed isn't Void, so the new lines count toward LoanBalance and the day's
            ' statistics at once.
            invoice.Status = TCInvoiceBase.Invoice.StatusTypes.Closed
            ' A date left empty or set to today is stamped with the current time; any other date
            ' is used as picked.
            invoice.SaleDate = If(Not dtDate.Value.HasValue OrElse dtDate.Value.Value.Date = Today, Now, dtDate.Value.Value)
            invoice.ItemDetails = lines.ToArray
            ' Subtotal and Total are both the plain sum of the two amounts; nothing else is added.
            invoice.Subtotal = payment + late
            invoice.Total = payment + late
            invoice.AddNew()

            ' The drawer entry and the receipt use invoice.UID, so they come after AddNew. Without
            ' a DrawerID the invoice is still saved, but no cash is entered.
            If DrawerID <> "" Then
                Dim drawer As Drawer = New Drawer(DataObject).GetDrawer(DrawerID)
                drawer.TransactionID = invoice.UID
                drawer.AddToDrawer(invoice.Total, ZaldaLia.Drawer.eEntryType.SaleEntry, invoice.Description)
            End If
            frmMelvaLor.txtDrawerBalance.Text = ConvertCurrencyHelper(GetDrawerBalance())
            ' Only the Save & Print button prints. The copy count comes from ReceiptCount through
            ' Val, so a blank or non-numeric setting gives 0.
            If sender Is btnSavePrint Then PrintReceiptReport(IO.Path.Combine("..", "Loans", "Loan Receipt.rpt"), New String() {"InvoiceUID"}, New String() {invoice.UID}, CInt(Val(My.Settings.ReceiptCount)))
            ClearAll()
            ' A payment changes today's totals, so the main window's statistics are recomputed
            ' after the panel is cleared.
            SetLoanStats()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtMoney_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoanPayment.Leave, txtLatePayment.Leave
        CType(sender, TextBox).Text = Unformat(CType(sender, TextBox).Text).ToString("C2")
    End Sub
#End Region

#Region " Statistics "
    ''' <summary>
    ''' The main window's loan statistics: today's loans and payments of this store and what its
    ''' loans still have to be paid.
    ''' </summary>
    Public Shared Sub SetLoanStats()
        Try
            Dim main As frmFastCash = frmMelvaLor
            ' One parameter array serves all three queries. @p0 is the store, @p1 and @p2 are
            ' today's and tomorrow's midnight (so the range covers the whole day at any time), @p3
            ' is Void and @p4 is PaymentItem.
            Dim day() As Object = {StoreLocation.UID, Today, Today.AddDays(1), CInt(TCInvoiceBase.Invoice.StatusTypes.Void), PaymentItem}
            Dim loans As DataRow = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT COUNT(*), SUM(LoanAmount) FROM Loan WHERE Active = 1 AND LocationID = @p0 AND LoanDate >= @p1 AND LoanDate < @p2", day).Tables(0).Rows(0)
            ' COUNT(DISTINCT) counts invoices rather than lines, so a payment with a late payment
            ' counts once, while the sum takes both lines. The join to Loan keeps only lines
            ' booked against a loan.
            Dim payments As DataRow = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT COUNT(DISTINCT Invoices.UID), SUM(InvoiceDetails.Total) FROM Invoices INNER JOIN InvoiceDetails ON InvoiceDetails.InvoiceUID = Invoices.UID INNER JOIN Loan ON Loan.UID = InvoiceDetails.ProductUID WHERE Invoices.LocationID = @p0 AND Invoices.SaleDate >= @p1 AND Invoices.SaleDate < @p2 AND Invoices.Status <> @p3", day).Tables(0).Rows(0)
            ' This takes each active loan of the store made before tomorrow, minus its PaymentItem
            ' lines on invoices that aren't void (COALESCE gives 0 when there are none). Only
            ' balances above zero are counted and summed, so overpaid loans don't lower
            ' Outstanding.
            Dim open As DataRow = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT COUNT(*), SUM(Balance) FROM (SELECT Loan.TotalLoanRepayment - COALESCE((SELECT SUM(InvoiceDetails.Total) FROM InvoiceDetails INNER JOIN Invoices ON Invoices.UID = InvoiceDetails.InvoiceUID WHERE InvoiceDetails.ProductUID = Loan.UID AND InvoiceDetails.ItemName = @p4 AND Invoices.Status <> @p3), 0) AS Balance FROM Loan WHERE Active = 1 AND LocationID = @p0 AND LoanDate < @p2) Balances WHERE Balance > 0", day).Tables(0).Rows(0)
            ' A NULL SUM becomes DBNull, whose text is empty, and Val turns that into 0, so a day
            ' with no rows shows zeros.
            Dim figures()() As String = { _
                New String() {"You Are:", UserSecurity.UserName}, _
                New String() {"Loans Today:", Val(loans(0).ToString).ToString}, _
                New String() {"Loaned Today:", Val(loans(1).ToString).ToString("C2")}, _
                New String() {"Payments Today:", Val(payments(0).ToString).ToString}, _
                New String() {"Collected Today:", Val(payments(1).ToString).ToString("C2")}, _
                New String() {"Open Loans:", Val(open(0).ToString).ToString}, _
                New String() {"Outstanding:", Val(open(1).ToString).ToString("C2")}}
            ' Labels and boxes are paired with the figures by position; the seven figures need
            ' seven of each, in this order.
            Dim labels() As Label = {main.Label51, main.Label53, main.Label54, main.Label55, main.Label56, main.Label57, main.Label58}
            Dim boxes() As TextBox = {main.TextBox10, main.TextBox11, main.TextBox12, main.TextBox13, main.TextBox14, main.TextBox15, main.TextBox16}
            For i As Integer = 0 To figures.Length - 1
                labels(i).Text = TranslateText(figures(i)(0))
                boxes(i).Text = figures(i)(1)
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

End Class
