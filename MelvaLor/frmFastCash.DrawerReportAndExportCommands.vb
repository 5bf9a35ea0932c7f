Imports System.IO

''' <summary>
''' The main window's cash drawer, report, filing, deposit slip, export and backup commands.
''' </summary>
Partial Class frmFastCash

#Region " Cash drawer "
    ''' <summary>
    ''' Deposits into or withdraws from the drawer signed out at log-on, through frmFunds, as the
    ''' drawer list does for any drawer. A withdrawal may not exceed the balance.
    ''' </summary>
    Private Sub mnuAddToDrawer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddToDrawer.Click, mnuRemoveFromDrawer.Click
        Try
            If DrawerID = "" Then
                MessageBox.Show(TranslateText("You have not signed out a drawer."), TranslateText("Drawer"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Builds a drawer object for the signed-out drawer so that its balance can be checked
            ' and the new entry recorded against it.
            Dim objDrawer As ZaldaLia.Drawer = New ZaldaLia.Drawer(DataObject).GetDrawer(DrawerID)
            ' One handler serves both menu items, and the clicked item decides the case: the add
            ' item makes a deposit and the remove item makes a withdrawal.
            Dim deposit As Boolean = sender Is mnuAddToDrawer
            Dim frmF As New frmFunds
            If deposit Then
                frmF.Text = TranslateText("Add To Drawer")
                frmF.lblHelp.Text = TranslateText("Enter the amount you wish to deposit")
            Else
                frmF.Text = TranslateText("Withdrawl From Drawer")
                ' The maximum shown to the user is the form-level drawer balance, formatted with
                ' "C2" as current-culture currency with two decimals.
                frmF.lblHelp.Text = TranslateText("Enter the amount you wish to withdrawl") & vbNewLine & "(" & TranslateText("max") & ": " & GetDrawerBalance.ToString("C2") & ")"
            End If
            If frmF.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub

            ' Val reads only the leading number of the unformatted text and gives 0 when there is
            ' none, so text with no digits fails the greater-than-zero test below.
            Dim dblAmount As Double = Val(Unformat(frmF.txtAmount.Text))
            ' IsNumeric checks the raw text, and the amount must be positive. A withdrawal must
            ' not exceed the drawer's own balance: with a balance of 100, a withdrawal of 150 is
            ' refused but a deposit of 150 passes. Because of And, the balance is read even for
            ' deposits.
            If Not IsNumeric(frmF.txtAmount.Text) OrElse dblAmount <= 0 OrElse (Not deposit And dblAmount > objDrawer.GetDrawerBalance) Then
                MsgBox(TranslateText("You have entered an invalid amount") & vbNewLine & TranslateText("Enter a valid amount greater than zero") & If(deposit, "", " " & TranslateText("and not more than the drawer amount")), MsgBoxStyle.Critical, TranslateText("Invalid Amount"))
                Exit Sub
            End If
            If deposit Then
                ' Both kinds of entry are recorded as Adjustment entries, with the reason text
                ' taken from frmF.cboFor.
                objDrawer.AddToDrawer(dblAmount, ZaldaLia.Drawer.eEntryType.Adjustment, frmF.cboFor.Text)
            Else
                objDrawer.DeductFromDrawer(dblAmount, ZaldaLia.Drawer.eEntryType.Adjustment, frmF.cboFor.Text)
            End If
            ' Refreshes the main window's balance box before the confirmation box is shown.
            txtDrawerBalance.Text = ConvertCurrencyHelper(GetDrawerBalance())
            ' Reads the balance again after the entry, so the confirmation shows the amount the
            ' drawer holds now.
            MsgBox(TranslateText("The new balance is now") & ": " & objDrawer.GetDrawerBalance.ToString("C2"), MsgBoxStyle.Information, frmF.Text)
        Catch ex As Exception
            ' Any failure in loading, validating or recording is only logged, and the balance box
            ' keeps whatever value it last had.
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Shows the signed-out drawer's opening amount and its balance, the sum of its entries.</summary>
    Private Sub mnuDrawerBalance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDrawerBalance.Click
        Try
            If DrawerID = "" Then
                MessageBox.Show(TranslateText("You have not signed out a drawer."), TranslateText("Drawer Balance"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim objDrawer As ZaldaLia.Drawer = New ZaldaLia.Drawer(DataObject).GetDrawer(DrawerID)
            ' Refreshes the main window's balance box while the figures are shown, so both
            ' displays agree.
            txtDrawerBalance.Text = ConvertCurrencyHelper(GetDrawerBalance())
            MessageBox.Show(TranslateText("Drawer") & " " & objDrawer.DrawerNumber & vbNewLine & _
                            TranslateText("Opening balance") & ": " & objDrawer.GetDrawerOpeningBalance.ToString("C2") & vbNewLine & _
                            TranslateText("Current balance") & ": " & objDrawer.GetDrawerBalance.ToString("C2"), TranslateText("Drawer Balance"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the drawer list modally, where drawers can be managed and their entries changed.
    ''' </summary>
    Private Sub mnuManageDrawers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuManageDrawers.Click
        Try
            Call New frmDrawerList().ShowDialog(Me)
            ' The balance box is refreshed only when a drawer is signed out, because with an empty
            ' DrawerID there is no balance to show.
            If DrawerID <> "" Then txtDrawerBalance.Text = ConvertCurrencyHelper(GetDrawerBalance())
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuOpenCashDrawer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenCashDrawer.Click
        ' OpenCashDrawer reports failure through its Boolean result rather than an exception, so
        ' the message here is the only sign to the user that the drawer stayed shut.
        If Not OpenCashDrawer() Then MessageBox.Show(TranslateText("The cash drawer could not be opened. Check the cash drawer under Tools | Setup | Devices."), TranslateText("Open Cash Drawer"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
#End Region

#Region " Reports and filings "
    ''' <summary>Shows the reports panel (ctlPrintReports) on the Print page of the backstage.</summary>
    Private Sub btnPrintReports_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrintReports.Click, tbPrintReports.Click
        Try
            ' The reports control is created only on the first click, and later clicks reuse the
            ' same instance already docked in the panel.
            If ItemPanel11.Controls.OfType(Of ctlPrintReports)().Count = 0 Then
                Dim ctl As New ctlPrintReports
                ctl.Dock = DockStyle.Fill
                ItemPanel11.Controls.Add(ctl)
            End If
            ' Selects the Print tab before making the tab control visible and bringing it in front
            ' of the main window's other controls.
            SuperTabControl1.SelectedTab = mnuPrint
            SuperTabControl1.Visible = True
            SuperTabControl1.BringToFront()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Asks for a day (frmDatePicker); Nothing when cancelled.</summary>
    Private Function AskDate(ByVal Title As String) As Date?
        ' Used by the CTR commands: it shows the picker in single-date mode and returns the chosen
        ' day with its time part removed.
        Dim frm As New frmDatePicker
        frm.Text = TranslateText(Title)
        frm.ShowDateSelector()
        ' Returning Nothing from a Date? function yields a value with HasValue False, which
        ' callers test to detect a cancel.
        If frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return Nothing
        Return frm.DT1.Value.Date
    End Function

    ''' <summary>
    ''' Prints, or with Preview shows, a report of the Reports folder on the report printer (or
    ''' the printer given), logged on to the store database.
    ''' </summary>
    Private Sub PrintStoreReport(ByVal ReportName As String, ByVal Preview As Boolean, ByVal PrinterName As String, ByVal SelectionFormula As String, ByVal Fields() As String, ByVal Values() As String)
        Dim pr As New TCPrint.TCPrintHelper
        Dim print As TCPrint.TCPrintHelper.PrinterInfo
        ' An empty printer name falls back to the report printer in My.Settings; the deposit slip
        ' command relies on this when its own printer setting is empty.
        print.PrinterName = If(PrinterName = "", My.Settings.ReportPrinter, PrinterName)
        pr.Preview = Preview
        ' Report files are looked up by name in the Reports folder under ApplicationPath.
        pr.ReportPath = Path.Combine(ApplicationPath, "Reports", ReportName)
        pr.ReportLoginInfo = ReportLogin()
        pr.SelectionFormula = SelectionFormula
        pr.Printer = print
        pr.WindowProperties.Text = "MelvaLor Print"
        ' Fields and Values are paired by position, so both arrays must list the same parameters
        ' in the same order.
        pr.PrintReport(True, Fields, Values)
    End Sub

    ''' <summary>Shows the CTR report of a day: each customer whose checks add up to the CTR minimum.</summary>
    Private Sub mnuCTRReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCTRReport.Click
        Try
            Dim day As Date? = AskDate("CTR Report")
            ' The report runs from the chosen day's short date to the same day with " 11:59:59 PM"
            ' appended, which covers the whole day. It is filtered to this store, with the teller
            ' parameter set to "ALL".
            If day.HasValue Then PrintStoreReport("Currency Transaction Report.rpt", True, "", "", New String() {"StartDate", "EndDate", "Store", "Teller"}, New String() {day.Value.ToShortDateString, day.Value.ToShortDateString & " 11:59:59 PM", StoreLocation.UID, "ALL"})
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Prints a CTR report for each customer of a day over the CTR minimum.</summary>
    Private Sub mnuMultipleCTRReports_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMultipleCTRReports.Click
        Dim day As Date? = AskDate("Multiple CTR Reports")
        ' This handler has no Try block of its own, so any error handling is left to
        ' PrintCTRReports, which receives the chosen day and the configured CTR minimum.
        If day.HasValue Then PrintCTRReports(day.Value, SystemOptions.CTRMinimumAmount)
    End Sub

    ''' <summary>Writes the electronic CTR filing (BSAFilings) of a day.</summary>
    Private Sub mnuCreateElectronicCTR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCreateElectronicCTR.Click
        Try
            Dim day As Date? = AskDate("Create Electronic CTR")
            ' AndAlso ensures the filing is created only when a day was chosen. LastCTRPrint is
            ' set to today only when CreateElectronicCTRReport returns True.
            If day.HasValue AndAlso CreateElectronicCTRReport(day.Value, day.Value) Then SaveUserConfig("LastCTRPrint", Today.Date)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Shows the IRS report of a year: each customer whose checks add up to the IRS minimum.</summary>
    Private Sub mnuIRSYearly_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuIRSYearly.Click
        Try
            Dim frm As New frmDatePicker
            frm.Text = TranslateText("IRS Yearly Report")
            frm.ShowYearSelector()
            If frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' CInt converts the picker's year text; the report then spans 1 January to 31 December
            ' of that year, ending at 11:59:59 PM.
            Dim nYear As Integer = CInt(frm.cboYear.Text)
            PrintStoreReport("IRS Yearly Report.rpt", True, "", "", New String() {"StartDate", "EndDate", "Store", "Teller"}, New String() {New Date(nYear, 1, 1).ToShortDateString, New Date(nYear, 12, 31).ToShortDateString & " 11:59:59 PM", StoreLocation.UID, "ALL"})
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuCreateTaxCDRom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCreateTaxCDRom.Click
        Try
            ' Opens frmCDBurn modally.
            Call New frmCDBurn().ShowDialog(Me)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Deposit slips "
    Private Sub mnuPrintAllDepositSlips_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintAllDepositSlips.Click
        Try
            ' Selects the checks of this store that are not yet printed (Printed = 0) and whose
            ' status is not 99. The store ID is passed as parameter @p0 rather than joined into
            ' the SQL.
            Dim ds As DataSet = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT CheckID FROM Transactions WHERE Printed = 0 AND CurrentStatus <> 99 AND LocationID = @p0", New Object() {StoreLocation.UID})
            ' The first column of each row, CheckID, is turned into a string list.
            PrintDepositSlips(ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToList)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuPrintSelectedDepositSlips_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintSelectedDepositSlips.Click
        Try
            Dim frm As New frmDepositSlipSelector
            If frm.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Each checked row's Tag holds its CheckID, and only the checked rows go on the slip.
            PrintDepositSlips(frm.lvItems.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.Tag.ToString).ToList)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the deposit slip of the checks on the deposit slip printer, then marks their
    ''' transactions printed.
    ''' </summary>
    Private Sub PrintDepositSlips(ByVal CheckIDs As List(Of String))
        ' With no checks, only a message is shown; nothing is printed and nothing is marked.
        If CheckIDs.Count = 0 Then
            MessageBox.Show(TranslateText("There are no checks to put on a deposit slip."), TranslateText("Deposit Slips"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Builds a report selection formula that ORs one equality test per check, doubling single
        ' quotes inside IDs. For IDs A1 and B'2 the formula is "{Checks.CheckID} = 'A1' or
        ' {Checks.CheckID} = 'B''2'".
        Dim formula As String = String.Join(" or ", CheckIDs.Select(Function(id) "{Checks.CheckID} = '" & id.Replace("'", "''") & "'"))
        ' Prints straight to the printer with no preview.
        PrintStoreReport("Deposit Slip.rpt", False, My.Settings.DepositSlipPrinter, formula, New String() {"Store"}, New String() {StoreLocation.UID})
        ' Checks are marked only after PrintStoreReport returns, so a print error leaves all of
        ' them unprinted. Each update runs as a separate statement, so a failure partway through
        ' leaves the earlier checks marked.
        For Each id As String In CheckIDs
            DataObject.ExecuteNonQuery(DataObject.GetConnectionString, "UPDATE Transactions SET Printed = 1 WHERE CheckID = @p0", New Object() {id})
        Next
    End Sub
#End Region

#Region " Exports "
    ''' <summary>Fills the Export page's options the first time it is shown, as frmExport does on load.</summary>
    Private Sub LoadExportOptions()
        ' The folder setting wins when it is set; otherwise the default is the Export folder under
        ' CommonDataPath. Either way the box ends up non-empty, and callers use that to tell that
        ' the options are loaded.
        txtExportPath.Text = If(My.Settings.ExportPath = "", Path.Combine(CommonDataPath, "Export"), My.Settings.ExportPath)
        chkUseDateAsFileName.Checked = My.Settings.UseDateForExportFile
        ' The account names are read from the per-user VB settings store under the product's name,
        ' with defaults for first use.
        txtQBBankAccount.Text = GetSetting(Application.ProductName, "QuickBooks", "BankAccount", "MelvaLor Account")
        txtQBIncomeAccount.Text = GetSetting(Application.ProductName, "QuickBooks", "IncomeAccount", "")
        txtQNPIncomeAccount.Text = GetSetting(Application.ProductName, "QuickenPre2005", "IncomeAccount", "")
        ' Each user table of the database is added, already checked, to all three table lists.
        ' Items.Add returns the new index, which SetItemChecked then uses.
        For Each table As String In DataObject.GetUserTables
            xmlTableList.SetItemChecked(xmlTableList.Items.Add(table), True)
            csvTableList.SetItemChecked(csvTableList.Items.Add(table), True)
            xlsTableList.SetItemChecked(xlsTableList.Items.Add(table), True)
        Next
        ' Starts both CSV combos on their first entry.
        cboDelimiter.SelectedIndex = 0
        cboTextQualifier.SelectedIndex = 0
        ' The default file name is the company name in proper case.
        txtFileName.Text = StrConv(StoreLocation.CompanyName, VbStrConv.ProperCase)
    End Sub

    ''' <summary>The Export page's format pages, in the order of their buttons, and their file extensions.</summary>
    Private ReadOnly Property ExportPanels As Control()
        Get
            ' The array index is the format number used by btnExport_Click: 0 MS Money, 1 Quicken,
            ' 2 Quicken before 2005, 3 QuickBooks, 4 Excel, 5 CSV and 6 XML. ExportExtensions and
            ' the button arrays in btnExportMSMoney_Click must keep this same order.
            Return New Control() {navPanelMSMoney, navPanelQuicken, navPanelQuickenPre2005, navPanelQuickBooks, navPanelExcel, navPanelCSV, navPanelXML}
        End Get
    End Property
    ''' <summary>
    ''' Indexed by the same format number as ExportPanels, so the two MS Money and Quicken entries
    ''' both give OFX.
    ''' </summary>
    Private ReadOnly ExportExtensions() As String = {"OFX", "OFX", "QIF", "IIF", "xls", "csv", "xml"}

    ''' <summary>Shows the Export page of the backstage with the options of the chosen format.</summary>
    Private Sub btnExportMSMoney_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportMSMoney.Click, btnExportQuicken.Click, btnExportQuickenPre2005.Click, btnExportQuickBooks.Click, btnExportExcel.Click, btnExportCSV.Click, btnExportXML.Click
        Try
            ' An empty path box means the page has not been filled yet.
            If txtExportPath.Text = "" Then LoadExportOptions()
            Dim buttons() As Object = {btnExportMSMoney, btnExportQuicken, btnExportQuickenPre2005, btnExportQuickBooks, btnExportExcel, btnExportCSV, btnExportXML}
            Dim pages() As DevComponents.DotNetBar.ButtonItem = {btnPanelMSMoney, btnPanelQuicken, btnPanelQuickenPre2005, btnPanelQuickBooks, btnPanelExcel, btnPanelCSV, btnPanelXML}
            ' The clicked button's position picks the matching page button, and raising its click
            ' shows that format's panel. A sender that is not in the list gives index -1, and the
            ' resulting error is logged.
            pages(Array.IndexOf(buttons, sender)).RaiseClick()
            SuperTabControl1.SelectedTab = mnuExport
            SuperTabControl1.Visible = True
            SuperTabControl1.BringToFront()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Exports in the format of the page shown, as frmExport does: the transactions of the dates
    ''' to Quicken or QuickBooks, or the checked tables to Excel, CSV or XML.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExport.Click
        ' The format is whichever panel is visible; when none is visible, nothing is exported.
        Dim fmt As Integer = Array.FindIndex(ExportPanels, Function(p) p.Visible)
        If fmt < 0 Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim ext As String = ExportExtensions(fmt)
            ' A date-based name uses month, day, four-digit year, 12-hour hour, minutes and
            ' seconds; otherwise the typed file name is used.
            Dim name As String = If(chkUseDateAsFileName.Checked, Strings.Format(GetToday(True), "MMddyyyyhhmmss"), txtFileName.Text)
            ' A new exporter is created for each export and kept in the form's tcRE field.
            tcRE = New TCRecordsExport.TCRecordsExport
            ' For Excel, and for the two transaction formats that add rows, this is the file that
            ' is written. CSV and XML name their own files per table below.
            tcRE.ExportPath = Path.Combine(txtExportPath.Text, name & "." & ext)
            If fmt <= 3 Then
                ' MS Money and Quicken (OFX) add no rows, as in frmExport.
                Dim t1 As New ZaldaLia.Transaction(DataObject)
                ' The search starts at the first date, which is joined into the filter string.
                t1.SearchDate = ">=" & dt1.Value.Date
                ' Ascending date order lets the loop stop at the first transaction past the end
                ' date.
                For Each t As ZaldaLia.Transaction In t1.Find("Transactions.TransDate", ZaldaLia.Transaction.Direction.Ascending)
                    ' The bound is the day after the end date, taken exclusively, so transactions
                    ' at any time on the end day are included.
                    If t.TransDate >= dt2.Value.Date.AddDays(1) Then Exit For
                    Dim payee As String = t.Customer.FirstName & " " & t.Customer.LastName
                    Dim memo As String = "MelvaLor Transaction Number: " & t.TransactionNumber
                    ' Only formats 2 and 3 set the exporter and add data, and they do so inside
                    ' the loop. If no transaction is found, no exporter type is set.
                    If fmt = 2 Then
                        tcRE.Exporter = TCRecordsExport.TCRecordsExport.Exporters.QuickenFilePre2005
                        Dim QData As New TCRecordsExport.TCRecordsExport.QuickenDataPre2005
                        QData.TransDate = t.TransDate.Date
                        QData.Category = txtQNPIncomeAccount.Text
                        ' Payee names are converted to proper case unless the preserve-case box is
                        ' checked.
                        QData.Payee = If(chkQNPPreserveCase.Checked, payee, StrConv(payee, VbStrConv.ProperCase))
                        QData.Amount = t.Check.TotalAmount
                        If chkQNPAddTransNoToMemo.Checked Then QData.Memo = memo
                        tcRE.AddData(QData)
                        ' The income account is saved again on every transaction, so it is kept
                        ' only when at least one transaction is exported.
                        SaveSetting(Application.ProductName, "QuickenPre2005", "IncomeAccount", txtQNPIncomeAccount.Text)
                    ElseIf fmt = 3 Then
                        tcRE.Exporter = TCRecordsExport.TCRecordsExport.Exporters.QuickBooksFile
                        Dim QBData As New TCRecordsExport.TCRecordsExport.QuickBooksData
                        QBData.TrnsType = TCRecordsExport.TCRecordsExport.TransactionTypes.TRNS
                        QBData.TransDate = t.TransDate.Date
                        QBData.Account = txtQBBankAccount.Text
                        QBData.AccountName = If(chkQBPreserveCase.Checked, payee, StrConv(payee, VbStrConv.ProperCase))
                        QBData.TransAmount = t.Check.TotalAmount
                        ' The split line repeats the type, date and name but carries the opposite
                        ' amount, so each entry balances. A check of 250 gives +250 to the bank
                        ' account and -250 to the income account.
                        QBData.SPLTrnsType = QBData.TrnsType
                        QBData.SPLTransDate = QBData.TransDate
                        QBData.SPLAccount = txtQBIncomeAccount.Text
                        QBData.SPLAccountName = QBData.AccountName
                        QBData.SPLTransAmount = -QBData.TransAmount
                        If chkQBAddTransNoToMemo.Checked Then
                            QBData.Memo = memo
                            QBData.SPLMemo = memo
                        End If
                        tcRE.AddData(QBData)
                        SaveSetting(Application.ProductName, "QuickBooks", "BankAccount", txtQBBankAccount.Text)
                        SaveSetting(Application.ProductName, "QuickBooks", "IncomeAccount", txtQBIncomeAccount.Text)
                    End If
                Next
            Else
                ' The list order matches formats 4 to 6, so fmt - 4 selects the Excel, CSV or XML
                ' list.
                Dim lists() As CheckedListBox = {xlsTableList, csvTableList, xmlTableList}
                tcRE.Exporter = {TCRecordsExport.TCRecordsExport.Exporters.ExcelFile, TCRecordsExport.TCRecordsExport.Exporters.CSVFile, TCRecordsExport.TCRecordsExport.Exporters.XMLFile}(fmt - 4)
                If fmt = 5 Then
                    ' The bracketed names map to their characters, and any other text is used as
                    ' the delimiter itself. Empty text leaves the exporter's own delimiter
                    ' unchanged.
                    Select Case cboDelimiter.Text.ToLower
                        Case "<comma>" : tcRE.Delimiter = ","
                        Case "<pipe>" : tcRE.Delimiter = "|"
                        Case "<tab>" : tcRE.Delimiter = vbTab
                        Case "<space>" : tcRE.Delimiter = " "
                        Case Else : If cboDelimiter.Text <> "" Then tcRE.Delimiter = cboDelimiter.Text
                    End Select
                    ' An empty qualifier leaves the exporter's default in place.
                    If cboTextQualifier.Text <> "" Then tcRE.TextQualifier = cboTextQualifier.Text
                End If
                For Each TableName As String In lists(fmt - 4).CheckedItems
                    ' Lets the window repaint and respond between table queries.
                    Application.DoEvents()
                    Dim dSet As DataSet = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT * FROM " & TableName)
                    ' Excel puts every table in one workbook; CSV and XML write a file a table.
                    Dim file As String = If(fmt = 4, tcRE.ExportPath, Path.Combine(txtExportPath.Text, name & "_" & TableName & "." & ext))
                    Select Case fmt
                        Case 4 : tcRE.AddData(New TCRecordsExport.TCRecordsExport.ExcelData With {.ExcelData = dSet, .FilePath = file, .TableName = TableName})
                        Case 5 : tcRE.AddData(New TCRecordsExport.TCRecordsExport.CSVData With {.CSVData = dSet, .FilePath = file, .TableName = TableName})
                        Case 6 : tcRE.AddData(New TCRecordsExport.TCRecordsExport.XMLData With {.XMLData = dSet, .FilePath = file, .TableName = TableName})
                    End Select
                Next
            End If
            ' The record count is taken from the queued data before WriteData runs.
            Dim records As Long = tcRE.TotalRecords
            tcRE.WriteData()
            ' The folder and the date-name choice are saved only after a successful write.
            SaveConfig("ExportPath", txtExportPath.Text)
            SaveConfig("UseDateForExportFile", chkUseDateAsFileName.Checked)
            Me.Cursor = Cursors.Default
            ' The format's name is taken from the text of the visible panel's parent item.
            MessageBox.Show(records & " records have been sucesfully exported to " & CType(ExportPanels(fmt), DevComponents.DotNetBar.NavigationPanePanel).ParentItem.Text & " at " & tcRE.ExportPath, "Export Succeeded", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Restores the cursor that was set to wait at the start, since the success path never
            ' ran.
            Me.Cursor = Cursors.Default
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Exports the customers, their banks, companies and makers to XML in the export folder.</summary>
    Private Sub btnExportCustomerRecords_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportCustomerRecords.Click
        ' Loads the export options first if the Export page has not been filled, so the folder box
        ' has a path.
        If txtExportPath.Text = "" Then LoadExportOptions()
        ' The confirmation is shown only when ExportCustomers returns True.
        If ExportCustomers(txtExportPath.Text, pExport) Then MessageBox.Show(TranslateText("The customer records have been exported to") & " " & txtExportPath.Text, TranslateText("Export Succeeded"), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region " Backups "
    Private Sub mnuBackup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBackup.Click
        BackupData()
    End Sub

    ''' <summary>Reads a backup archive (.tcb) back into the database.</summary>
    Private Sub mnuImportBackup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuImportBackup.Click
        Try
            ' The file dialog starts in the backup folder with its generic variables replaced; an
            ' empty result means the user cancelled.
            Dim archive As String = OpenFilePath(ReplaceGenericVars(My.Settings.BackupPath), "MelvaLor Backup (*.tcb)|*.tcb")
            If archive = "" Then Exit Sub
            Dim zip As New TCCompression.TCCompressionHelper
            ' The helper takes the archive as a folder plus a file name.
            zip.DestinationPath = Path.GetDirectoryName(archive)
            zip.ArchiveName = Path.GetFileName(archive)
            ' The archive is unpacked into a temp folder named after it without its extension.
            Dim folder As String = Path.Combine(TempPath, Path.GetFileNameWithoutExtension(archive))
            zip.Decompress(folder)
            Me.Cursor = Cursors.WaitCursor
            ' A new helper is kept in the form's Backup field, and its CancelBackup flag is read
            ' after the import to choose the message.
            Backup = New TCBackup.TCBackupHelper(DataObject)
            Backup.Import(folder)
            Me.Cursor = Cursors.Default
            ' Removes the unpacked folder and everything in it before the result is shown. If
            ' Import throws, this step is skipped and the Catch only restores the cursor.
            Directory.Delete(folder, True)
            If Backup.CancelBackup Then
                MessageBox.Show(TranslateText("The backup could not be imported."), TranslateText("Import Backup"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(TranslateText("The backup has been imported."), TranslateText("Import Backup"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LogError(ex)
        End Try
    End Sub
#End Region

End Class
