Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Cash drawers, reports, deposit slips and exports through the main window and the forms that
''' the program starts for them, on the program started by its own start-up (StartedProgram).
''' </summary>
Public Class DrawerAndReportTests
    Implements IClassFixture(Of StartedProgram)
    ''' <summary>
    ''' The shared fixture. Tests read Started, Errors and Watchdog from it. Each test that ends in
    ''' Assert.Empty(Program.Errors) fails if any error was recorded while it ran.
    ''' </summary>
    Private ReadOnly Program As StartedProgram
    ''' <summary>
    ''' The program's own main window, the same one the constructor stores in the module's
    ''' frmMelvaLor, so menu clicks here act on the state the program's code reads.
    ''' </summary>
    Private ReadOnly Main As MelvaLor.frmFastCash
    ''' <summary>
    ''' Ticks every 20 ms, but only while started. That happens around the two frmFunds menu clicks
    ''' in the drawer test, where it answers in place of the fixture's watchdog.
    ''' </summary>
    Private WithEvents Answer As New Timer With {.Interval = 20}
    ''' <summary>
    ''' The amount Answer_Tick types into frmFunds. Each step sets it before the click that opens
    ''' that dialog.
    ''' </summary>
    Private AnswerFunds As String

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this runs before each one. DoEvents lets the
    ''' main window finish showing before any test raises a click on it.
    ''' </summary>
    Public Sub New(ByVal program As StartedProgram)
        Me.Program = program
        Main = MelvaLor.My.MyProject.Forms.frmFastCash
        MelvaLor.mdlMain.frmMelvaLor = Main
        ' The program's report files are beside the tests; the test host runs from elsewhere.
        MelvaLor.mdlMain.ApplicationPath = AppDomain.CurrentDomain.BaseDirectory
        Main.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Answers frmFunds with AnswerFunds and closes the messages after it, in place of the fixture's watchdog.</summary>
    Private Sub Answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answer.Tick
        ' The open forms are copied to an array first, because setting DialogResult closes a form
        ' and would change Application.OpenForms in the middle of the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If TypeOf f Is MelvaLor.frmFunds Then
                ' The amount goes into the box before OK is set, so it is there when the dialog
                ' closes. Every other modal form, such as a message that follows, is cancelled,
                ' and non-modal ones like the main window are left alone.
                CType(f, MelvaLor.frmFunds).txtAmount.Text = AnswerFunds
                f.DialogResult = DialogResult.OK
            ElseIf f.Modal Then
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    Private Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Return MelvaLor.mdlMain.DataObject.ExecuteScalar(MelvaLor.mdlMain.DataObject.GetConnectionString, sql, values)
    End Function

    ''' <summary>A check cashed by a new customer at the store on a day; returns the customer's ID.</summary>
    Private Function CashCheck(ByVal Last As String, ByVal Day As Date, ByVal ParamArray Amounts() As Double) As String
        Dim db As PeldaLin.PeldaLinHelper = MelvaLor.mdlMain.DataObject
        ' A GUID customer ID makes each call a new customer, and lets the report tests find
        ' exactly this customer's rows by plain text search.
        Dim customer As String = Guid.NewGuid.ToString
        db.ExecuteNonQuery(db.GetConnectionString, "INSERT INTO Customers (CustomerID, CustomerFirst, CustomerLast) VALUES (@p0, @p1, @p2)", New Object() {customer, "Test", Last})
        ' Each amount becomes one Checks row and one Transactions row tied by fresh GUIDs. Both
        ' are at the current store, with check number 1001 and user Administrator. The fee is 0,
        ' and @p3 fills both TransAmount and TotalAmount, so they are equal. For example, amounts
        ' 2000 and 1500 give one customer with two checks summing 3500 that day; no amounts gives
        ' the customer row alone.
        For Each amount As Double In Amounts
            Dim check As String = Guid.NewGuid.ToString, trans As String = Guid.NewGuid.ToString
            db.ExecuteNonQuery(db.GetConnectionString, "INSERT INTO Checks (CheckID, TransID, CheckNo, TransDate, TransAmount, TransFee, TotalAmount, LocationID) VALUES (@p0, @p1, 1001, @p2, @p3, 0, @p3, @p4)", New Object() {check, trans, Day, amount, MelvaLor.mdlMain.StoreLocation.UID})
            db.ExecuteNonQuery(db.GetConnectionString, "INSERT INTO Transactions (TransID, CheckID, CustomerID, LocationID, UserName, TransDate) VALUES (@p0, @p1, @p2, @p3, 'Administrator', @p4)", New Object() {trans, check, customer, MelvaLor.mdlMain.StoreLocation.UID, Day})
        Next
        Return customer
    End Function

    ''' <summary>An item of the backstage's lists, which the main window keeps private.</summary>
    Private Function Backstage(ByVal Name As String) As DevComponents.DotNetBar.BaseItem
        ' Reflection reads the non-public instance property called Name from frmFastCash and casts
        ' it to BaseItem. A name with no such property makes GetProperty return Nothing, and the
        ' call then fails with a NullReferenceException.
        Return CType(GetType(MelvaLor.frmFastCash).GetProperty(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main), DevComponents.DotNetBar.BaseItem)
    End Function

    <Fact>
    Public Sub ADrawerSignedOutHoldsItsCountLessCashOutsPlusFunds()
        Assert.True(Program.Started)
        ' DrawerCount 2 gives the drawer list a second entry, and index 1 opens drawer number 2,
        ' as asserted below. Counting 10 twenties and 1.50 in quarters gives 10 × 20 + 1.50 =
        ' 201.5.
        MelvaLor.mdlMain.StoreLocation.DrawerCount = 2
        Using frm As New MelvaLor.frmCashDrawer
            frm.Show()
            Application.DoEvents()
            frm.cboDrawer.SelectedIndex = 1
            frm.txt20.Text = "10"
            frm.txt25c.Text = "1.50"
            ' Open is clicked inside the Using block, while the form is still shown, before it is
            ' disposed.
            frm.btnOpen.PerformClick()
        End Using
        ' Opening the drawer sets the module's DrawerID, which is used below to load the drawer
        ' back from the database.
        Assert.NotEqual("", MelvaLor.mdlMain.DrawerID)
        Dim drawer As ZaldaLia.Drawer = New ZaldaLia.Drawer(MelvaLor.mdlMain.DataObject).GetDrawer(MelvaLor.mdlMain.DrawerID)
        Assert.Equal(2, drawer.DrawerNumber)
        Assert.Equal(201.5, drawer.GetDrawerOpeningBalance)

        ' A cash-out of 50 leaves 151.5, and adding 75 brings it to 226.5. The final 226.5 is
        ' 201.5 − 50 + 75, so the request to remove 500, more than the 226.5 then in the drawer,
        ' must leave the balance unchanged.
        drawer.DeductFromDrawer(50, ZaldaLia.Drawer.eEntryType.NewTransaction, "")
        Dim watchdog As Timer = Program.Watchdog
        ' The watchdog is stopped so it cannot cancel frmFunds before Answer_Tick fills it in.
        ' AnswerFunds changes only after each click returns, so each dialog gets its own amount.
        ' The watchdog runs again before the asserts.
        watchdog.Stop()
        Answer.Start()
        AnswerFunds = "75"
        Main.mnuAddToDrawer.RaiseClick()
        AnswerFunds = "500"
        Main.mnuRemoveFromDrawer.RaiseClick()
        Answer.Stop()
        watchdog.Start()
        Assert.Equal(226.5, MelvaLor.mdlMain.GetDrawerBalance)
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheStartsDrawerScreenStaysOpenAfterItsMessageThenOpensTheCountedDrawer()
        Assert.True(Program.Started)
        MelvaLor.mdlMain.StoreLocation.DrawerCount = 2
        ' Update writes the two-drawer setting back before StartUp runs.
        MelvaLor.mdlMain.StoreLocation.Update()
        ' messages collects the captions of the boxes answered. stayedOpen records whether the
        ' drawer screen was still visible after the first box. stepNo is 0 before the first Open
        ' click, 1 after it and 2 after the second.
        Dim messages As New List(Of String), stayedOpen As Boolean, stepNo As Integer
        Dim user As New Timer With {.Interval = 100}
        ' One step a tick, the clicks posted, as the user answers each screen in turn.
        AddHandler user.Tick, Sub()
                                  ' Each tick first answers any modal form other than the drawer
                                  ' screen with OK. Only when none is open does it move the drawer
                                  ' screen on by one step.
                                  Dim drawer As MelvaLor.frmCashDrawer = Application.OpenForms.OfType(Of MelvaLor.frmCashDrawer).FirstOrDefault
                                  Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal And f IsNot drawer)
                                  If box IsNot Nothing Then
                                      messages.Add(box.Text)
                                      box.DialogResult = DialogResult.OK
                                  ElseIf drawer IsNot Nothing AndAlso stepNo = 0 Then
                                      ' Step 0 clicks Open with nothing counted, which must raise
                                      ' the single "Invalid Drawer" box asserted below.
                                      stepNo = 1
                                      ' BeginInvoke posts the click, so this tick returns first
                                      ' and the box the click raises is answered by a later tick
                                      ' rather than from inside this one.
                                      drawer.BeginInvoke(New Action(AddressOf drawer.btnOpen.PerformClick))
                                  ElseIf drawer IsNot Nothing AndAlso stepNo = 1 AndAlso messages.Count > 0 Then
                                      ' Step 1 waits until that box has been answered. It then
                                      ' picks the first drawer, counts 5 twenties (5 × 20 = 100.0,
                                      ' the opening balance asserted) and clicks Open again.
                                      stepNo = 2
                                      stayedOpen = drawer.Visible
                                      drawer.cboDrawer.SelectedIndex = 0
                                      drawer.txt20.Text = "5"
                                      drawer.BeginInvoke(New Action(AddressOf drawer.btnOpen.PerformClick))
                                  End If
                              End Sub
        ' The watchdog would cancel the start-up screens, so only the user timer answers them, and
        ' only for the length of the StartUp call.
        Program.Watchdog.Stop()
        user.Start()
        Dim started As Boolean = MelvaLor.mdlMain.StartUp()
        user.Stop()
        Program.Watchdog.Start()
        ' Exactly one caption means the second Open, with a count entered, raised no message.
        Assert.Equal({"Invalid Drawer"}, messages)
        Assert.True(stayedOpen)
        Assert.True(started)
        Dim drawn As ZaldaLia.Drawer = New ZaldaLia.Drawer(MelvaLor.mdlMain.DataObject).GetDrawer(MelvaLor.mdlMain.DrawerID)
        Assert.Equal(1, drawn.DrawerNumber)
        Assert.Equal(100.0, drawn.GetDrawerOpeningBalance)
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheCTRReportHoldsTheCustomersOverTheThresholdOnly()
        Assert.True(Program.Started)
        Dim day As Date = Today.AddDays(-3)
        ' The over customer has two checks an hour before the under customer's single check of
        ' 2999. Neither 2000 nor 1500 alone exceeds 2999, which is left out, so this customer is
        ' included only through the day's total of 3500.
        Dim over As String = CashCheck("CtrOver", day.AddHours(10), 2000, 1500)
        Dim under As String = CashCheck("CtrUnder", day.AddHours(11), 2999)
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The report file is loaded from ApplicationPath, which the constructor set to the test
        ' folder.
        report.Load(Path.Combine(MelvaLor.mdlMain.ApplicationPath, "Reports\Currency Transaction Report.Rpt"))
        ' The program's connection string is passed in the server-name place of the logon.
        report.SetDatabaseLogon("melvalor", "melvalor", MelvaLor.mdlMain.ConnectionString, "")
        report.SetParameterValue("StartDate", day.ToShortDateString)
        ' The end parameter is the last second of that day, so StartDate to EndDate covers the
        ' whole day, both the 10:00 and the 11:00 checks.
        report.SetParameterValue("EndDate", day.ToShortDateString & " 11:59:59 PM")
        report.SetParameterValue("Store", MelvaLor.mdlMain.StoreLocation.UID)
        report.SetParameterValue("Teller", "ALL")
        ' A GUID file name in the temp folder keeps runs apart. The CSV export is read back as
        ' plain text, so the GUID customer IDs can be searched for directly.
        Dim file As String = Path.Combine(Path.GetTempPath, "ctr-" & Guid.NewGuid.ToString & ".csv")
        report.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.CharacterSeparatedValues, file)
        Dim text As String = IO.File.ReadAllText(file)
        Assert.Contains(over, text)
        Assert.Contains("3500", text)
        Assert.DoesNotContain(under, text)
    End Sub

    <Fact>
    Public Sub TheElectronicCTRFilesACustomersChecksFromEachCompanyApart()
        Assert.True(Program.Started)
        Dim day As Date = Today.AddDays(-5)
        ' Two checks, of 20000 and 15000, for one customer on one day five days back.
        Dim customer As String = CashCheck("CtrTwo", day.AddHours(10), 20000, 15000)
        Dim db As PeldaLin.PeldaLinHelper = MelvaLor.mdlMain.DataObject
        ' An ID issuer whose last word is one letter, and a FEIN that starts with a zero.
        db.ExecuteNonQuery(db.GetConnectionString, "UPDATE Customers SET IssuedBy = 'State of X' WHERE CustomerID = @p0", New Object() {customer})
        MelvaLor.mdlMain.StoreLocation.FEIN = "012345678"
        ' Each check's transaction gets its own new company, matched through its TransAmount, so
        ' the customer's 35000 is split between two makers.
        For Each amount As Double In {20000, 15000}
            Dim company As String = Guid.NewGuid.ToString
            db.ExecuteNonQuery(db.GetConnectionString, "INSERT INTO Company (CompanyID, CompanyName) VALUES (@p0, 'Maker')", New Object() {company})
            db.ExecuteNonQuery(db.GetConnectionString, "UPDATE Transactions SET CompanyID = @p0 WHERE CustomerID = @p1 AND CheckID IN (SELECT CheckID FROM Checks WHERE TransAmount = @p2)", New Object() {company, customer, amount})
        Next
        Assert.True(MelvaLor.mdlMain.CreateElectronicCTRReport(day, day))
        ' The filing is written under CommonDataPath in BSAFilings. The file with the latest write
        ' time is taken as the one just written, since the folder may hold others.
        Dim folder As New DirectoryInfo(Path.Combine(New TCBSAEFiling.CTR(MelvaLor.mdlMain.DataObject, MelvaLor.mdlMain.StoreLocation).CommonDataPath, "BSAFilings"))
        Dim text As String = File.ReadAllText(folder.GetFiles.OrderBy(Function(f) f.LastWriteTime).Last.FullName)
        ' Amounts are zero-padded to 15 digits; 20000, for example, is ten zeros then 20000. Each
        ' company's amount is filed apart, so the combined 35000 must not appear. The FEIN keeps
        ' its leading zero.
        Assert.Contains("000000000020000", text)
        Assert.Contains("000000000015000", text)
        Assert.DoesNotContain("000000000035000", text)
        Assert.Contains("012345678", text)
    End Sub

    <Fact>
    Public Sub ACustomersHistoryHoldsTheirChecks()
        Assert.True(Program.Started)
        Dim db As PeldaLin.PeldaLinHelper = MelvaLor.mdlMain.DataObject
        ' Two checks, of 40 and 60, six days back; a new bank with a routing number is then set on
        ' both of this customer's transactions.
        Dim customer As String = CashCheck("History", Today.AddDays(-6), 40, 60), bank As String = Guid.NewGuid.ToString
        db.ExecuteNonQuery(db.GetConnectionString, "INSERT INTO Banks (BankID, RoutingNo) VALUES (@p0, '011000015')", New Object() {bank})
        db.ExecuteNonQuery(db.GetConnectionString, "UPDATE Transactions SET BankID = @p0 WHERE CustomerID = @p1", New Object() {bank, customer})
        Dim history As New ZaldaLia.History(db)
        history.Customer = New ZaldaLia.Customer(db).GetCustomer(customer)
        ' Find's order is not relied on; the amounts are sorted before being compared with 40 then
        ' 60.
        Assert.Equal({40.0, 60.0}, history.Find.Select(Function(t) t.Check.TransAmount).OrderBy(Function(a) a))
    End Sub

    <Fact>
    Public Sub AllDepositSlipsPrintTheUnprintedChecksAndMarkThemPrinted()
        Assert.True(Program.Started)
        ' The insert leaves Printed unset. After the menu runs, the count below requires that no
        ' transaction at this store is left at Printed = 0, including any left by earlier tests.
        CashCheck("Deposit", Now, 120)
        Main.mnuPrintAllDepositSlips.RaiseClick()
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Transactions WHERE Printed = 0 AND LocationID = @p0", MelvaLor.mdlMain.StoreLocation.UID)))
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheDepositSlipSelectorListsTheChecksOfThePickedDays()
        Assert.True(Program.Started)
        ' One check three days back at 10:00 and one now; the picked range runs from three days
        ' back to two days back.
        CashCheck("Slipold", Today.AddDays(-3).AddHours(10), 55)
        CashCheck("Slipnew", Now, 66)
        ' The search comes newest first, so the checks after the picked days come before theirs.
        Using frm As New MelvaLor.frmDepositSlipSelector
            frm.Show()
            frm.DT1.Value = Today.AddDays(-3)
            frm.DT2.Value = Today.AddDays(-2)
            frm.btnRefresh.PerformClick()
            ' Column 3 must start with the customer's last name, and the row is looked for
            ' anywhere in the list rather than at a given position.
            Assert.Contains(frm.lvItems.Items.Cast(Of ListViewItem), Function(i) i.SubItems(3).Text.StartsWith("Slipold"))
        End Using
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub ABackupLandsInTheBackupFolder()
        Assert.True(Program.Started)
        Dim folder As String = Path.Combine(Path.GetTempPath, "backup-" & Guid.NewGuid.ToString)
        Directory.CreateDirectory(folder)
        ' These settings are not put back afterwards, so later tests see the temp folder and
        ' backup type "0".
        MelvaLor.My.MySettings.Default.BackupPath = folder
        MelvaLor.My.MySettings.Default.BackupType = "0"
        ' The progress window runs the backup and closes itself.
        Using New Answers(Program, New Dictionary(Of String, DialogResult) From {{"Progress", DialogResult.None}, {"MelvaLor Backup Progress" & Space(255), DialogResult.None}})
            Main.mnuBackup.RaiseClick()
        End Using
        ' The program's own day, formatted MMddyyyy, names both the subfolder and the .tcb file,
        ' so the backup lands at folder\day\day.tcb.
        Dim day As String = MelvaLor.mdlMain.GetToday().ToString("MMddyyyy")
        Assert.True(File.Exists(Path.Combine(folder, day, day & ".tcb")))
        Assert.Empty(Program.Errors)
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub TheExportPanelWritesTheChosenTablesAndTheTransactionsOfTheDates()
        Assert.True(Program.Started)
        Dim day As Date = Today.AddDays(-40)
        ' The exported check is at 09:00 on a day 40 days back. The second check is two days
        ' later, outside the one-day range used for QuickBooks.
        CashCheck("Exported", day.AddHours(9), 321.25)
        CashCheck("Later", day.AddDays(2), 99)
        ' The folder is not created here, so the export itself must create it.
        Dim folder As String = Path.Combine(Path.GetTempPath, "export-" & Guid.NewGuid.ToString)

        ' The backstage buttons are private and reached through Backstage. The XML panel comes
        ' first.
        Backstage("btnExportXML").RaiseClick()
        Main.txtExportPath.Text = folder
        Main.txtFileName.Text = "t"
        Main.chkUseDateAsFileName.Checked = False
        ' Only the item whose text is "customers", in any case, stays checked. That yields exactly
        ' one file, t_customers.xml, named from the file name t and the table.
        For i As Integer = 0 To Main.xmlTableList.Items.Count - 1
            Main.xmlTableList.SetItemChecked(i, CStr(Main.xmlTableList.Items(i)).ToLower = "customers")
        Next
        Main.btnExport.PerformClick()
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(folder, "t_customers.xml"))
        ' The XML must hold every row of Customers, counted directly from the database.
        Assert.Equal(CInt(Scalar("SELECT COUNT(*) FROM Customers")), ds.Tables(0).Rows.Count)
        Assert.Single(Directory.GetFiles(folder))

        ' The QuickBooks panel reuses the path and the file name t. dt1 and dt2 are both midnight
        ' of day, yet the 09:00 check is exported, so the range covers the whole end day.
        Backstage("btnExportQuickBooks").RaiseClick()
        Main.dt1.Value = day
        Main.dt2.Value = day
        Main.btnExport.PerformClick()
        Dim iif As String = IO.File.ReadAllText(Path.Combine(folder, "t.IIF"))
        ' The check appears as 321.25 and as -321.25, each between tabs. The check two days later,
        ' 99.00, must not appear.
        Assert.Contains(vbTab & "321.25" & vbTab, iif)
        Assert.Contains(vbTab & "-321.25" & vbTab, iif)
        Assert.DoesNotContain("99.00", iif)
        Assert.Empty(Program.Errors)
    End Sub
End Class
