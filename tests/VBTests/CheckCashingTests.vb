Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports MelvaLor.mdlMain

''' <summary>
''' Check cashing from the main window of the started program: Save and Print, the refusals, other
''' charges and store credit, void, and the fee rules.
''' </summary>
Public Class CheckCashingProgram
    Implements IDisposable
    ''' <summary>
    ''' Started once for the whole CheckCashingTests class through xUnit's class fixture and shared
    ''' by every test in it, so the database and the main window carry over from test to test.
    ''' </summary>
    Public ReadOnly Program As StartedProgram

    ''' <summary>
    ''' The program started again on a new database: the store chosen and the closing of an earlier
    ''' start in this process are forgotten, as in a new process.
    ''' </summary>
    Public Sub New()
        ' Reset before the program starts, so the start sees no chosen store and no shutdown under
        ' way.
        strCurrentLocation = ""
        bShuttingDown = False
        Program = New StartedProgram
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Cleared again when the fixture is disposed, after the class's last test.
        strCurrentLocation = ""
    End Sub
End Class

''' <summary>
''' xUnit builds a new instance for each test, so Accept, Shown and Fill begin afresh and the
''' constructor and Dispose run around every test, while the program, its database and the main
''' window come from the shared fixture.
''' </summary>
Public Class CheckCashingTests
    Implements IClassFixture(Of CheckCashingProgram), IDisposable
    Private ReadOnly Program As StartedProgram
    Private ReadOnly Main As MelvaLor.frmFastCash
    ''' <summary>The answer the teller gives to Yes/No questions; Shown lists their captions.</summary>
    Private Accept As Boolean = True
    ''' <summary>
    ''' Holds each box's caption and, where it can be read, its text; it grows over the whole test
    ''' and tests check it with Contains.
    ''' </summary>
    Private Shown As New List(Of String)
    ''' <summary>What the teller does in the next screen the test opens, in place of cancelling it.</summary>
    Private Fill As Action(Of Form)

    ''' <summary>
    ''' Read from the program's module each time, so the tests query and write through the same
    ''' helper the running program uses.
    ''' </summary>
    Private ReadOnly Property Db As PeldaLin.PeldaLinHelper
        Get
            Return MelvaLor.mdlMain.DataObject
        End Get
    End Property

    Public Sub New(ByVal started As CheckCashingProgram)
        Program = started.Program
        ' A failed start stops each test here at once instead of letting it drive a window that
        ' never loaded.
        Assert.True(program.Started)
        Main = MelvaLor.My.MyProject.Forms.frmFastCash
        ' The same default form instance is both the window the tests drive and the program's
        ' frmMelvaLor.
        frmMelvaLor = Main
        DisableShutdownPrompts = True
        ' Walks up from the test's output folder to the first folder holding
        ' MelvaLor\Reports\Receipts; if none does, Parent becomes Nothing above the root and the
        ' next check throws.
        Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(dir.FullName, "MelvaLor", "Reports", "Receipts"))
            dir = dir.Parent
        Loop
        ApplicationPath = Path.Combine(dir.FullName, "MelvaLor")   ' where the program's Reports folder is
        ' Shown and pumped once so the window exists and is on screen before the tests set its
        ' controls or click its buttons.
        If Not Main.Visible Then Main.Show()
        Application.DoEvents()
        ' The teller answers the dialogs in place of the fixture's watchdog, which would cancel the payout.
        Watchdog.Stop()
        ' From here the teller timer answers the dialogs that open during the test.
        Teller.Start()
        ' Entering a modal loop also runs a tick at once; a screen not yet visible then is skipped
        ' by the Fill branch and taken by a later tick.
        AddHandler Application.EnterThreadModal, AddressOf Teller_Tick
    End Sub

    Private ReadOnly Property Watchdog As Timer
        Get
            Return Program.Watchdog
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Undoes the constructor in reverse, so the teller stops answering before the watchdog
        ' takes over again between tests.
        Teller.Stop()
        RemoveHandler Application.EnterThreadModal, AddressOf Teller_Tick
        Watchdog.Start()
    End Sub

    ''' <summary>
    ''' A Windows Forms timer, so its ticks run on the UI thread and keep coming inside the modal
    ''' loops that ShowDialog and message boxes run.
    ''' </summary>
    Private WithEvents Teller As New Timer With {.Interval = 10}

    Private Sub Teller_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Teller.Tick
        ' A copy of the open forms, because setting DialogResult closes a modal form and changes
        ' OpenForms while the loop walks it.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If TypeOf f Is MelvaLor.frmNewError Then
                ' The error's text is kept in the fixture's Errors for the tests to assert on,
                ' then the box is dismissed so the program carries on.
                Program.Errors.Add(CType(f, MelvaLor.frmNewError).txtError.Text)
                f.DialogResult = DialogResult.OK
            ElseIf TypeOf f Is MelvaLor.frmChangeDue Then
                f.DialogResult = DialogResult.OK
            ElseIf f.GetType.Name = "MessageBoxForm" Then
                Shown.Add(f.Text)
                Dim message As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If message IsNot Nothing Then Shown.Add(CStr(message.GetValue(f)))
                f.DialogResult = If(Accept, DialogResult.Yes, DialogResult.No)
            ElseIf f.Modal AndAlso Fill IsNot Nothing Then
                ' Once the screen runs, and outside this tick, so that the teller can answer the
                ' message boxes that the work brings up.
                If Not f.Visible Then Continue For
                ' Fill is taken and cleared before the work runs, so it fills only this one screen
                ' and the next modal screen falls to the cancel branch.
                Dim work As Action(Of Form) = Fill
                Fill = Nothing
                Dim screen As Form = f
                ' BeginInvoke posts the work to run after this tick returns; the work may open
                ' message boxes, and later ticks can answer them only once this tick is no longer
                ' running.
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    work(screen)
                                                    ' A screen the work leaves open with no result is
                                                    ' cancelled, so the click that opened it returns to
                                                    ' the test.
                                                    If screen.Visible AndAlso screen.DialogResult = DialogResult.None Then screen.DialogResult = DialogResult.Cancel
                                                End Sub))
            ElseIf f.Modal Then
                ' Any other modal form is cancelled, as when the teller backs out of it.
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every customer made here has the same last name; the first name tells them apart, and the
    ''' do-not-cash test matches on first and last name together.
    ''' </summary>
    Private Function NewCustomer(ByVal First As String) As ZaldaLia.Customer
        Dim c As New ZaldaLia.Customer(Db) With {.FirstName = First, .LastName = "Cashington"}
        c.AddNew()
        Return c
    End Function

    ''' <summary>Puts a check for the customer on the screen, as the teller types it.</summary>
    Private Sub EnterCheck(ByVal c As ZaldaLia.Customer, ByVal CheckNo As String, ByVal Amount As String)
        ' Cleared first so the screen starts from an empty transaction whatever the test before
        ' left on it.
        Main.ClearTransaction()
        Main.Customer = c
        ' The Default fee table, which the save tests expect to charge 1% of the check.
        Main.cboTable.SelectedItem = "Default"
        Main.txtCheckNo.Text = CheckNo
        Main.txtCheckAmount.Text = Amount
    End Sub

    ''' <summary>
    ''' One row per check of the customer, Transactions joined to Checks by CheckID, with the
    ''' check's amount, fee and total.
    ''' </summary>
    Private Function Transactions(ByVal c As ZaldaLia.Customer) As DataRowCollection
        Return Db.ExecuteDataset(Db.GetConnectionString, "SELECT Transactions.TransID, Transactions.CurrentStatus, Checks.TransAmount, Checks.TransFee, Checks.TotalAmount FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.CustomerID = @p0", New Object() {c.UID}).Tables(0).Rows
    End Function

    ''' <summary>
    ''' Ordered by EntryType so that entries(0) is the entry with the lowest type; the payout shows
    ''' as a negative amount, money leaving the drawer.
    ''' </summary>
    Private Function DrawerEntries(ByVal TransID As String) As DataRowCollection
        Return Db.ExecuteDataset(Db.GetConnectionString, "SELECT EntryAmount, EntryType FROM DrawerEntries WHERE TransactionID = @p0 ORDER BY EntryType", New Object() {TransID}).Tables(0).Rows
    End Function

    Private Sub OpenDrawer()
        ' An open drawer is reused across tests; a new one with 1000 in funds is made only when
        ' DrawerID is empty or names no drawer.
        If DrawerID <> "" AndAlso New ZaldaLia.Drawer(Db).GetDrawer(DrawerID) IsNot Nothing Then Exit Sub
        Dim d As New ZaldaLia.Drawer(Db) With {.LocationID = StoreLocation.UID, .UserID = UserSecurity.UID, .CurrentFunds = 1000}
        DrawerID = d.CreateDrawer()
    End Sub

    ''' <summary>The customer's checking account at a bank, with its maker, as the customer wizard leaves it.</summary>
    Private Function NewAccount(ByVal c As ZaldaLia.Customer, ByVal Routing As String, ByVal Account As String) As ZaldaLia.Company
        ' A scanned check whose routing and account numbers match these rows brings up this maker,
        ' which is why the maker is returned.
        Dim b As New ZaldaLia.Bank(Db) With {.RoutingNo = Routing, .BankName = "FIRST TEST BANK"}
        b.AddNew()
        Dim maker As New ZaldaLia.Company(Db) With {.CompanyName = "ACME " & Account}
        maker.AddNew()
        Dim cb As New ZaldaLia.CustomerBanks(Db) With {.CustomerID = c.UID, .BankID = b.UID, .CompanyID = maker.UID, .AccountNumber = Account, .BankType = ZaldaLia.CustomerBanks.BankTypes.ACH, .Active = True}
        cb.AddNew()
        Return maker
    End Function

    ''' <summary>The store sends its Check21 batches to the web services' stand-in.</summary>
    Private Sub UseCheck21()
        StoreLocation.UseCheck21 = 1
        ' The port comes from MELVALOR_WS_PORT when that variable is set, else 18733; the tests
        ' set UseCheck21 back to 0 afterwards but leave the URL and user name.
        StoreLocation.Check21URL = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("MELVALOR_WS_PORT"), "18733") & "/"
        StoreLocation.Check21UserName = "teller"
        StoreLocation.Check21TestMode = False
    End Sub

    ''' <summary>Puts the customer on a cleared screen and a check in the scanner (its MICR line and both sides), and presses Scan Check.</summary>
    Private Sub ScanCheck(ByVal c As ZaldaLia.Customer, ByVal MICR As String)
        Main.ClearTransaction()
        Main.Customer = c
        ' The folder the scanner driver reads when no DeviceFolder setting is given; a feed moves
        ' its files to the fed subfolder, so each scan writes them again.
        Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "micr.txt"), MICR)
        For Each side As String In New String() {"check-front.png", "check-back.png"}
            ' Blank 60 by 30 PNGs fill both sides of the check; the scanner driver returns images
            ' as they are.
            Using bmp As New Drawing.Bitmap(60, 30)
                bmp.Save(Path.Combine(folder, side), Drawing.Imaging.ImageFormat.Png)
            End Using
        Next
        ' The reader is made and initialised once per process, under the STX_USB name that opens
        ' the device folder, and kept in ChkReader for later scans.
        If IsNothing(ChkReader) Then
            ChkReader = New ZaldaLia.CheckReader With {.ReadType = ZaldaLia.CheckReader.ReadTypes.OCRRead, .DeviceName = "STX_USB"}
            IsScannerInitialized = ChkReader.InitializeScanner
        End If
        Main.btnScanCheck.RaiseClick()
    End Sub

    ''' <summary>
    ''' Save and Print on a $200 check: fee 2 at 1%, 198 paid, one drawer entry of -198, the row in
    ''' today's list and a receipt naming the transaction.
    ''' </summary>
    <Fact>
    Public Sub SaveAndPrintCashesTheCheckIntoTheDrawerAndPrintsTheReceipt()
        OpenDrawer()
        ' Set a second early, so the receipt printed by this save falls after it.
        Dim before As Date = Now.AddSeconds(-1)
        Dim c As ZaldaLia.Customer = NewCustomer("Paula")
        EnterCheck(c, "5150", "200")
        Main.btnSavePrint.PerformClick()
        Assert.Empty(Program.Errors)

        Dim rows As DataRowCollection = Transactions(c)
        Assert.Equal(1, rows.Count)
        Assert.Equal(200.0, CDbl(rows(0)("TransAmount")))
        Assert.Equal(2.0, CDbl(rows(0)("TransFee")))       ' the Default table's 1%
        Assert.Equal(198.0, CDbl(rows(0)("TotalAmount")))
        Dim entries As DataRowCollection = DrawerEntries(rows(0)("TransID").ToString)
        Assert.Equal(-198.0, CDbl(entries(0)("EntryAmount")))
        Assert.Contains(rows(0)("TransID").ToString, Main.lvTransactions.Items.Cast(Of ListViewItem).Select(Function(i) CStr(i.Tag)))
        ' Saving clears the customer from the screen.
        Assert.Null(Main.Customer)
        Dim text As String = PrintedSince(before)
        Assert.Contains("Check Cashing Receipt", text)
        Assert.Contains("TransID: " & rows(0)("TransID").ToString, text)
        Assert.Contains("198.00", text)                     ' paid, the receipt line's last column
        Assert.Empty(Program.Errors)
    End Sub

    ''' <summary>
    ''' A $300 check with fee 3 at the Default 1% and two $25 loads taken from the payout: the
    ''' drawer's entries for the transaction add up to -(300 - 3 - 50) = -247.
    ''' </summary>
    <Fact>
    Public Sub OtherChargesAreTakenFromThePayoutAndSaved()
        OpenDrawer()
        Dim c As ZaldaLia.Customer = NewCustomer("Oscar")
        EnterCheck(c, "77", "300")
        Dim itm As New ListViewItem("MASTERCARD LOAD")
        ' Sub-items after the name: description, quantity, unit price and line total, as the saved
        ' charge's Quantity and PriceEach show.
        itm.SubItems.AddRange(New String() {"MONEY LOADED ON MASTERCARD", "2", "$25.00", "$50.00"})
        Main.OtherChargeList.Items.Add(itm)
        Main.txtOtherCharge.Text = "$50.00"
        Main.btnSaveNew.PerformClick()

        Dim rows As DataRowCollection = Transactions(c)
        Assert.Equal(1, rows.Count)
        Dim net As Double = DrawerEntries(rows(0)("TransID").ToString).Cast(Of DataRow).Sum(Function(r) CDbl(r("EntryAmount")))
        Assert.Equal(-(300 - 3 - 50), net)
        Dim charges() As ZaldaLia.OtherCharges = New ZaldaLia.OtherCharges(Db).GetOtherCharges(rows(0)("TransID").ToString)
        Assert.Equal(1, charges.Length)
        Assert.Equal(2, charges(0).Quantity)
        Assert.Equal(25.0, charges(0).PriceEach)
    End Sub

    ''' <summary>
    ''' Worked example: a $200 check, fee 2, two money orders at $1.50 making 3, and 40 put on store
    ''' credit; other charges become 43, amount due 155, the drawer pays out 155 and the customer's
    ''' credit becomes 40.
    ''' </summary>
    <Fact>
    Public Sub ChangePutOnStoreCreditIsKeptFromThePayoutAndAddedToTheCustomersCredit()
        OpenDrawer()
        Dim c As ZaldaLia.Customer = NewCustomer("Celia")
        EnterCheck(c, "88", "200")
        Dim itm As New ListViewItem("MONEY ORDER")
        itm.SubItems.AddRange(New String() {"MONEY ORDER", "2", "$1.50", "$3.00"})
        Main.OtherChargeList.Items.Add(itm)
        Main.txtOtherCharge.Text = "$3.00"
        ' The teller leaves the amount box, which works out the amount due.
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Main.txtCheckAmount, New Object() {EventArgs.Empty})
        Dim access As Long = NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access
        Try
            ' A store that bought the store credit module.
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = access Or 16384
            Main.SetScreenSecurity()
            Fill = Sub(f)
                       ' The $40 entered here is the credit asserted on the customer at the end.
                       CType(f, MelvaLor.frmAddCredit).txtCredit.Text = 40.0.ToString("C2")
                       CType(f, MelvaLor.frmAddCredit).btnAdd.PerformClick()
                   End Sub
            Main.btnCredit.PerformClick()
            ' Each other charge counts at its line total, quantity times unit amount.
            Assert.Equal(43.0.ToString("C2"), Main.txtOtherCharge.Text)
            Assert.Equal((200 - 2 - 43).ToString("C2"), Main.txtAmountDue.Text)
            Main.btnSaveNew.PerformClick()
        Finally
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = access
            Main.SetScreenSecurity()
        End Try

        Dim rows As DataRowCollection = Transactions(c)
        Assert.Equal(1, rows.Count)
        Dim net As Double = DrawerEntries(rows(0)("TransID").ToString).Cast(Of DataRow).Sum(Function(r) CDbl(r("EntryAmount")))
        Assert.Equal(-(200 - 2 - 3 - 40), net)
        Assert.Contains("STORE CREDIT", New ZaldaLia.OtherCharges(Db).GetOtherCharges(rows(0)("TransID").ToString).Select(Function(o) o.ItemName))
        Assert.Equal(40.0, New ZaldaLia.Customer(Db).GetCustomer(c.UID).Credit)
    End Sub

    ''' <summary>
    ''' A $100 check saved at 1% pays out 99; voiding sets status 99, the drawer balance rises by
    ''' that 99, and the row leaves today's list.
    ''' </summary>
    <Fact>
    Public Sub AVoidSetsTheStatusAndPutsThePayoutBackInTheDrawer()
        OpenDrawer()
        Dim c As ZaldaLia.Customer = NewCustomer("Victor")
        EnterCheck(c, "12", "100")
        Main.btnSaveNew.PerformClick()
        Dim TransID As String = Transactions(c)(0)("TransID").ToString
        ' Read after the save, so the change measured is the void's alone.
        Dim balance As Double = GetDrawerBalance()

        ' Reloaded so the new transaction is in the list before it is selected for the context
        ' menu.
        Main.LoadTransactions()
        Main.lvTransactions.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = TransID).Selected = True
        Main.ctxMenuVoidTransaction.PerformClick()

        Assert.Equal(99, CInt(Transactions(c)(0)("CurrentStatus")))
        Assert.Equal(balance + 99.0, GetDrawerBalance())
        Assert.DoesNotContain(TransID, Main.lvTransactions.Items.Cast(Of ListViewItem).Select(Function(i) CStr(i.Tag)))
    End Sub

    ''' <summary>
    ''' Three refusals, each leaving the customer with no transaction and a message box whose
    ''' caption lands in Shown.
    ''' </summary>
    <Fact>
    Public Sub ADoNotCashCustomerAnEmptyAmountAndAnAmountOverTheMaximumAreRefused()
        Dim listed As ZaldaLia.Customer = NewCustomer("Dino")
        ' A customer-type entry with Prevent set, matched on first and last name.
        Dim dnc As New ZaldaLia.DNCList(Db) With {.MatchText = "Dino Cashington", .MatchType = ZaldaLia.DNCList.Types.Customer, .Prevent = True}
        dnc.Add()
        EnterCheck(listed, "1", "50")
        Main.btnSaveNew.PerformClick()
        Assert.Equal(0, Transactions(listed).Count)
        Assert.Contains("DNC Match Found", Shown)

        Dim c As ZaldaLia.Customer = NewCustomer("Ema")
        EnterCheck(c, "2", "")
        Main.btnSaveNew.PerformClick()
        Assert.Equal(0, Transactions(c).Count)
        Assert.Contains("Invalid Check Amount", Shown)

        ' A maximum of 100 is set for this part only and reset to 0 in Finally for the tests that
        ' follow.
        SystemOptions.MaxAmount = 100
        Try
            EnterCheck(c, "3", "500")
            Main.btnSaveNew.PerformClick()
            Assert.Equal(0, Transactions(c).Count)
            Assert.Contains("Maximum Amount", Shown)
        Finally
            SystemOptions.MaxAmount = 0
        End Try
    End Sub

    ''' <summary>
    ''' before is taken only after the save, so the receipt looked for is the one printed again from
    ''' today's list with the same TransID.
    ''' </summary>
    <Fact>
    Public Sub AReceiptIsPrintedAgainFromTodaysList()
        OpenDrawer()
        Dim c As ZaldaLia.Customer = NewCustomer("Rita")
        EnterCheck(c, "31", "80")
        Main.btnSaveNew.PerformClick()
        Dim TransID As String = Transactions(c)(0)("TransID").ToString
        Dim before As Date = Now.AddSeconds(-1)
        Main.lvTransactions.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = TransID).Selected = True
        Main.ctxMenuPrintReceipt.PerformClick()
        Assert.Contains("TransID: " & TransID, PrintedSince(before))
    End Sub

    <Fact>
    Public Sub AQuickInsertRecordsTheCheckForTheStore()
        ' A random six-digit check number picks out this test's row in CheckRecord, where it is
        ' queried as a Long.
        Dim no As String = CStr(New Random().Next(100000, 999999))
        Fill = Sub(f)
                   Dim q As MelvaLor.frmQuickInsert = CType(f, MelvaLor.frmQuickInsert)
                   q.txtRoutingNo.Text = "011000015"
                   q.txtAcctNo.Text = "4455"
                   q.txtBankName.Text = "FIRST TEST BANK"
                   q.txtCheckNo.Text = no
                   q.txtCheckAmount.Text = "125.50"
                   q.txtCompanyName.Text = "ACME"
                   q.txtCustomerName.Text = "QUENTIN CASHINGTON"
                   ' A check number that can't be saved leaves what was typed, to be put right.
                   q.txtCheckNo.Text = no & "A"
                   q.btnAdd.PerformClick()
                   q.txtCheckNo.Text = no
                   q.btnAdd.PerformClick()
               End Sub
        ' The first Add, with the A suffix, raises the error that Errors must hold; Errors belongs
        ' to the shared fixture, so it is cleared before later tests assert it empty.
        Main.tbQuickInsert.RaiseClick()
        Assert.NotEmpty(Program.Errors)
        Program.Errors.Clear()
        Dim rows As DataRowCollection = Db.ExecuteDataset(Db.GetConnectionString, "SELECT LocationID, CheckAmount, CurrentStatus FROM CheckRecord WHERE CheckNo = @p0", New Object() {CLng(no)}).Tables(0).Rows
        Assert.Equal(1, rows.Count)
        ' The quick insert stores the record under the store's UID with a QI- prefix, as a bad
        ' check.
        Assert.Equal("QI-" & StoreLocation.UID, rows(0)("LocationID").ToString)
        Assert.Equal(125.5, CDbl(rows(0)("CheckAmount")))
        Assert.Equal(CInt(ZaldaLia.CheckRecord.StatusTypes.Bad), CInt(rows(0)("CurrentStatus")))
    End Sub

    ''' <summary>
    ''' A GUID-based name keeps the fee table new in the shared database; the first pass adds 0 to
    ''' 500 at 3%, so a $100 check shows $3.00.
    ''' </summary>
    <Fact>
    Public Sub AFeeTableMadeInManageFeesIsOfferedOnTheMainWindow()
        Dim name As String = "F" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Fill = Sub(f)
                   Dim q As MelvaLor.frmFees = CType(f, MelvaLor.frmFees)
                   q.cboTable.Text = name
                   q.txtStart.Text = "0"
                   q.txtEnd.Text = "500"
                   q.txtFee.Text = "3%"
                   q.btnAdd.PerformClick()
               End Sub
        Main.tbManageFees.RaiseClick()
        Assert.Contains(name, Main.cboTable.Items.Cast(Of Object).Select(Function(i) CStr(i)))
        EnterCheck(NewCustomer("Felix"), "8", "100")
        Main.cboTable.SelectedItem = name
        Assert.Equal(3.0.ToString("C2"), Main.txtCheckFee.Text)

        ' A row edited and saved with OK keeps the table restricted.
        Fill = Sub(f)
                   Dim q As MelvaLor.frmFees = CType(f, MelvaLor.frmFees)
                   q.cboTable.Text = name
                   ' The table's only row, the one just added, is selected to be edited.
                   q.lvFees.Items(0).Selected = True
                   q.chkRestricted.Checked = True
                   q.txtFee.Text = "4%"
                   q.btnOK.PerformClick()
               End Sub
        Main.tbManageFees.RaiseClick()
        ' Read back from the database: the edit changed the fee to 4% and set Restricted.
        Dim fees() As ZaldaLia.Fee = New ZaldaLia.Fee(Db) With {.TableName = name}.Find()
        Assert.Equal("4%", fees(0).FeeAmount)
        Assert.True(fees(0).Restricted)
    End Sub

    ''' <summary>
    ''' optCompany stores a Business-type entry; the second pass selects that same entry by its UID
    ''' in the screen's list and clears Prevent, leaving one entry, not two.
    ''' </summary>
    <Fact>
    Public Sub AMakerPutOnTheDoNotCashListIsStored()
        Dim name As String = "MAKER " & Guid.NewGuid.ToString("N").Substring(0, 8).ToUpper
        Fill = Sub(f)
                   Dim q As MelvaLor.frmDNCList = CType(f, MelvaLor.frmDNCList)
                   q.optCompany.Checked = True
                   q.txtMatch.Text = name
                   q.chkPrevent.Checked = True
                   q.btnAdd.PerformClick()
                   q.btnOK.PerformClick()
               End Sub
        Main.mnuDoNotCashList.RaiseClick()
        Dim found() As ZaldaLia.DNCList = New ZaldaLia.DNCList(Db) With {.MatchText = name}.Find()
        Assert.Equal(1, found.Length)
        Assert.Equal(ZaldaLia.DNCList.Types.Business, found(0).MatchType)
        Assert.True(found(0).Prevent)

        ' Edited in place, the entry takes its new flags.
        Fill = Sub(f)
                   Dim q As MelvaLor.frmDNCList = CType(f, MelvaLor.frmDNCList)
                   q.lvDNC.Items.Cast(Of ListViewItem).Single(Function(i) CStr(i.Tag) = found(0).UID).Selected = True
                   q.optCompany.Checked = True
                   q.txtMatch.Text = name
                   q.chkPrevent.Checked = False
                   q.btnOK.PerformClick()
               End Sub
        Main.mnuDoNotCashList.RaiseClick()
        found = New ZaldaLia.DNCList(Db) With {.MatchText = name}.Find()
        Assert.Equal(1, found.Length)
        Assert.False(found(0).Prevent)
    End Sub

    <Fact>
    Public Sub AnOtherChargeAddedToTheListIsStored()
        ' Added through the screen, the charge is found by its unique name among all other
        ' charges, with its default price.
        Dim name As String = "NOTARY " & Guid.NewGuid.ToString("N").Substring(0, 6).ToUpper
        Fill = Sub(f)
                   Dim q As MelvaLor.frmOthers = CType(f, MelvaLor.frmOthers)
                   q.txtItemName.Text = name
                   q.txtDescription.Text = "NOTARY STAMP"
                   q.txtDefaultPrice.Text = "4.25"
                   q.btnAdd.PerformClick()
                   q.btnOK.PerformClick()
               End Sub
        Main.mnuManageOtherCharges.RaiseClick()
        Dim item As ZaldaLia.OtherChargesList = New ZaldaLia.OtherChargesList(Db).GetAllOtherCharges.Single(Function(o) o.ItemName = name)
        Assert.Equal(4.25, item.DefaultPrice)
    End Sub

    ''' <summary>
    ''' MICR read as the scanner gives it: routing 011000015 between the T's, account 55120 before
    ''' U, check number 4101 after it, and 0000012345 between the $ signs read as cents, 123.45.
    ''' </summary>
    <Fact>
    Public Sub AScannedCheckFillsTheScreenWithTheMakerOfTheAccount()
        Dim c As ZaldaLia.Customer = NewCustomer("Sam")
        Dim maker As ZaldaLia.Company = NewAccount(c, "011000015", "55120")
        ScanCheck(c, "T011000015T55120U4101$0000012345$")
        Assert.Equal("4101", Main.txtCheckNo.Text)
        Assert.Equal(123.45.ToString("C2"), Main.txtCheckAmount.Text)
        ' The maker comes from the account NewAccount made for this routing and account number.
        Assert.Equal(maker.UID, Main.Company.UID)
        Assert.Empty(Program.Errors)
    End Sub

    ''' <summary>
    ''' A second $50 check added in Add Check is saved with the typed $100 one, making two
    ''' transactions that total 150.
    ''' </summary>
    <Fact>
    Public Sub ACheckAddedInAddCheckIsCashedWithTheFirst()
        OpenDrawer()
        Dim c As ZaldaLia.Customer = NewCustomer("Molly")
        NewAccount(c, "021000021", "7788")
        EnterCheck(c, "61", "100")
        Fill = Sub(f)
                   Dim m As MelvaLor.frmMultiCheck = CType(f, MelvaLor.frmMultiCheck)
                   m.txtRoutingNo.Text = "021000021"
                   m.txtAcctNo.Text = "7788"
                   m.txtCheckNo.Text = "62"
                   m.txtCheckAmount.Text = "50"
                   m.btnAdd.PerformClick()
                   m.btnOK.PerformClick()
               End Sub
        Main.btnAddCheck.PerformClick()
        ' Add Check's OK leaves the added check in MultiCheckList, apart from the check on the
        ' main screen.
        Assert.Equal(1, Main.MultiCheckList.Items.Count)
        Main.btnSaveNew.PerformClick()
        Dim rows As DataRowCollection = Transactions(c)
        Assert.Equal(2, rows.Count)
        Assert.Equal(150.0, rows.Cast(Of DataRow).Sum(Function(r) CDbl(r("TransAmount"))))
        Assert.Empty(Program.Errors)
    End Sub

    ''' <summary>
    ''' A 2% table made directly in the database and picked in Add Check gives the added $100 check
    ''' a fee of $2.00, shown in the list's fourth column.
    ''' </summary>
    <Fact>
    Public Sub TheFeeTablePickedInAddCheckSetsTheAddedChecksFee()
        Dim name As String = "W" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim fee As New ZaldaLia.Fee(Db) With {.TableName = name, .StartAmount = 0, .EndAmount = 10000, .FeeAmount = "2%"}
        fee.AddNew()
        Dim c As ZaldaLia.Customer = NewCustomer("Wendy")
        NewAccount(c, "011000028", "7799")
        EnterCheck(c, "71", "100")
        Fill = Sub(f)
                   Dim m As MelvaLor.frmMultiCheck = CType(f, MelvaLor.frmMultiCheck)
                   ' The box is where the teller clicks: no other control of the list lies over it.
                   Dim at As Drawing.Point = m.XPanderList1.PointToClient(m.cboTable.PointToScreen(New Drawing.Point(m.cboTable.Width \ 2, m.cboTable.Height \ 2)))
                   ' The box's centre, moved into XPanderList1's coordinates, must hit the panel
                   ' holding the box and not some other child.
                   Assert.Same(m.cboTable.Parent, m.XPanderList1.GetChildAtPoint(at))
                   m.cboTable.SelectedItem = name
                   m.txtRoutingNo.Text = "011000028"
                   m.txtAcctNo.Text = "7799"
                   m.txtCheckNo.Text = "72"
                   m.txtCheckAmount.Text = "100"
                   m.btnAdd.PerformClick()
                   m.btnOK.PerformClick()
               End Sub
        Main.btnAddCheck.PerformClick()
        Assert.Equal(2.0.ToString("C2"), Main.MultiCheckList.Items(0).SubItems(3).Text)
        Assert.Empty(Program.Errors)
    End Sub

    ''' <summary>
    ''' A scanned $200 check (0000020000 in cents) is saved, then marked bad by its routing, account
    ''' and check number: the transaction takes the Bad status and one CheckRecord holds 200.
    ''' </summary>
    <Fact>
    Public Sub ACheckMarkedBadGetsItsStatusAndACheckRecord()
        OpenDrawer()
        Dim c As ZaldaLia.Customer = NewCustomer("Betty")
        NewAccount(c, "026009593", "90910")
        ScanCheck(c, "T026009593T90910U7301$0000020000$")
        Main.btnSaveNew.PerformClick()
        Assert.Equal(1, Transactions(c).Count)
        Fill = Sub(f)
                   Dim b As MelvaLor.frmBadCheck = CType(f, MelvaLor.frmBadCheck)
                   b.txtBankRoutingNo.Text = "026009593"
                   b.txtAcctNo.Text = "90910"
                   b.txtCheckNo.Text = "7301"
                   ' LookupCheck is called directly so the saved check is found from the three
                   ' numbers before it is accepted.
                   b.LookupCheck(Nothing, Nothing)
                   b.chkAccept.Checked = True
                   b.cboReason.SelectedIndex = 0
                   b.btnOK.PerformClick()
               End Sub
        Main.tbBadChecks.RaiseClick()
        Assert.Equal(CInt(ZaldaLia.Transaction.StatusTypes.Bad), CInt(Transactions(c)(0)("CurrentStatus")))
        Dim records As DataRowCollection = Db.ExecuteDataset(Db.GetConnectionString, "SELECT CurrentStatus, CheckAmount FROM CheckRecord WHERE CheckNo = @p0 AND RoutingNo = @p1", New Object() {7301L, "026009593"}).Tables(0).Rows
        Assert.Equal(1, records.Count)
        Assert.Equal(200.0, CDbl(records(0)("CheckAmount")))
    End Sub

    ''' <summary>
    ''' A saved check waits with the Check21ID TBD; sending replaces it with the batch's ID, and the
    ''' status shown for that batch counts 1 check of 300.00.
    ''' </summary>
    <Fact>
    Public Sub TheCheck21BatchIsSentAndItsStatusRead()
        OpenDrawer()
        UseCheck21()
        Try
            Dim c As ZaldaLia.Customer = NewCustomer("Carla")
            NewAccount(c, "011000015", "21210")
            ScanCheck(c, "T011000015T21210U8801$0000030000$")
            Main.btnSaveNew.PerformClick()
            Dim TransID As String = Transactions(c)(0)("TransID").ToString
            Assert.Equal("TBD", New ZaldaLia.Transaction(Db).GetTransaction(TransID).Check21ID)

            Main.mnuSendC21Transactions.RaiseClick()
            Dim batch As String = New ZaldaLia.Transaction(Db).GetTransaction(TransID).Check21ID
            Assert.NotEqual("TBD", batch)
            Assert.Contains("Check21 batch has been sent.", Shown)

            Main.LoadTransactions()
            Main.lvTransactions.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = TransID).Selected = True
            Main.ctxMenuGetCheck21Status.PerformClick()
            Assert.Contains(Shown, Function(m) m.Contains(batch) AndAlso m.Contains("1 check(s), 300.00"))
        Finally
            ' Turned off again even when an assertion fails, for the tests that follow.
            StoreLocation.UseCheck21 = 0
        End Try
    End Sub

    ''' <summary>
    ''' A check voided before the send keeps an empty Check21ID rather than a batch's ID.
    ''' </summary>
    <Fact>
    Public Sub AVoidedCheckIsLeftOutOfTheCheck21Batch()
        OpenDrawer()
        UseCheck21()
        Try
            Dim c As ZaldaLia.Customer = NewCustomer("Vera")
            NewAccount(c, "011000015", "21299")
            ScanCheck(c, "T011000015T21299U8802$0000008800$")
            Main.btnSaveNew.PerformClick()
            Dim TransID As String = Transactions(c)(0)("TransID").ToString
            Main.LoadTransactions()
            Main.lvTransactions.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = TransID).Selected = True
            Main.ctxMenuVoidTransaction.PerformClick()

            Main.mnuSendC21Transactions.RaiseClick()
            Assert.Equal("", New ZaldaLia.Transaction(Db).GetTransaction(TransID).Check21ID)
        Finally
            StoreLocation.UseCheck21 = 0
        End Try
    End Sub

    ''' <summary>The fee of the chosen table: a flat fee with its additional charge, and a percentage rounded up or down.</summary>
    <Theory>
    <InlineData("$10", ZaldaLia.Fee.eRound.None, 1.5, 11.5)>
    <InlineData("2.5%", ZaldaLia.Fee.eRound.Up, 0, 6)>
    <InlineData("2.5%", ZaldaLia.Fee.eRound.Down, 0, 5)>
    Public Sub TheFeeFollowsTheTable(ByVal FeeAmount As String, ByVal Round As ZaldaLia.Fee.eRound, ByVal Additional As Double, ByVal Expected As Double)
        ' Worked cases on $210: flat 10 plus 1.5 additional gives 11.50; 2.5% is 5.25, rounded up
        ' to 6 or down to 5; the amount due is 210 less the fee.
        Dim name As String = "T" & Guid.NewGuid.ToString("N").Substring(0, 8)
        ' The $ is trimmed so the flat fee is stored as 10; rounding by amount is set only when a
        ' rounding direction is given.
        Dim fee As New ZaldaLia.Fee(Db) With {.TableName = name, .StartAmount = 0, .EndAmount = 10000, .FeeAmount = FeeAmount.TrimStart("$"c), .Round = Round, .RoundType = If(Round = ZaldaLia.Fee.eRound.None, ZaldaLia.Fee.RoundTypes.None, ZaldaLia.Fee.RoundTypes.Amount), .AdditionalCharge = Additional}
        fee.AddNew()
        ' Reloaded so the main window's table list holds the table just added.
        Main.GetFeeTables()
        EnterCheck(NewCustomer("Fiona"), "9", "210")
        Main.cboTable.SelectedItem = name
        Assert.Equal(Expected.ToString("C2"), Main.txtCheckFee.Text)
        Assert.Equal((210 - Expected).ToString("C2"), Main.txtAmountDue.Text)
    End Sub
End Class
