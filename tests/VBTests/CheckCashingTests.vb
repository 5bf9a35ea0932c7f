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
    Public ReadOnly Program As StartedProgram

    ''' <summary>
    ''' The program started again on a new database: the store chosen and the closing of an earlier
    ''' start in this process are forgotten, as in a new process.
    ''' </summary>
    Public Sub New()
        strCurrentLocation = ""
        bShuttingDown = False
        Program = New StartedProgram
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        strCurrentLocation = ""
    End Sub
End Class

Public Class CheckCashingTests
    Implements IClassFixture(Of CheckCashingProgram), IDisposable
    Private ReadOnly Program As StartedProgram
    Private ReadOnly Main As MelvaLor.frmFastCash
    ''' <summary>The answer the teller gives to Yes/No questions; Shown lists their captions.</summary>
    Private Accept As Boolean = True
    Private Shown As New List(Of String)

    Private ReadOnly Property Db As PeldaLin.PeldaLinHelper
        Get
            Return MelvaLor.mdlMain.DataObject
        End Get
    End Property

    Public Sub New(ByVal started As CheckCashingProgram)
        Program = started.Program
        Assert.True(program.Started)
        Main = MelvaLor.My.MyProject.Forms.frmFastCash
        frmMelvaLor = Main
        DisableShutdownPrompts = True
        Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(dir.FullName, "019_MelvaLor", "src", "Reports", "Receipts"))
            dir = dir.Parent
        Loop
        ApplicationPath = Path.Combine(dir.FullName, "019_MelvaLor", "src")   ' where the program's Reports folder is
        If Not Main.Visible Then Main.Show()
        Application.DoEvents()
        ' The teller answers the dialogs in place of the fixture's watchdog, which would cancel the payout.
        Watchdog.Stop()
        Teller.Start()
        AddHandler Application.EnterThreadModal, AddressOf Teller_Tick
    End Sub

    Private ReadOnly Property Watchdog As Timer
        Get
            Return Program.Watchdog
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Teller.Stop()
        RemoveHandler Application.EnterThreadModal, AddressOf Teller_Tick
        Watchdog.Start()
    End Sub

    Private WithEvents Teller As New Timer With {.Interval = 10}

    Private Sub Teller_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Teller.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If TypeOf f Is MelvaLor.frmNewError Then
                Program.Errors.Add(CType(f, MelvaLor.frmNewError).txtError.Text)
                f.DialogResult = DialogResult.OK
            ElseIf TypeOf f Is MelvaLor.frmChangeDue Then
                f.DialogResult = DialogResult.OK
            ElseIf f.GetType.Name = "MessageBoxForm" Then
                Shown.Add(f.Text)
                f.DialogResult = If(Accept, DialogResult.Yes, DialogResult.No)
            ElseIf f.Modal Then
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    Private Function NewCustomer(ByVal First As String) As ZaldaLia.Customer
        Dim c As New ZaldaLia.Customer(Db) With {.FirstName = First, .LastName = "Cashington"}
        c.AddNew()
        Return c
    End Function

    ''' <summary>Puts a check for the customer on the screen, as the teller types it.</summary>
    Private Sub EnterCheck(ByVal c As ZaldaLia.Customer, ByVal CheckNo As String, ByVal Amount As String)
        Main.ClearTransaction()
        Main.Customer = c
        Main.cboTable.SelectedItem = "Default"
        Main.txtCheckNo.Text = CheckNo
        Main.txtCheckAmount.Text = Amount
    End Sub

    Private Function Transactions(ByVal c As ZaldaLia.Customer) As DataRowCollection
        Return Db.ExecuteDataset(Db.GetConnectionString, "SELECT Transactions.TransID, Transactions.CurrentStatus, Checks.TransAmount, Checks.TransFee, Checks.TotalAmount FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.CustomerID = @p0", New Object() {c.UID}).Tables(0).Rows
    End Function

    Private Function DrawerEntries(ByVal TransID As String) As DataRowCollection
        Return Db.ExecuteDataset(Db.GetConnectionString, "SELECT EntryAmount, EntryType FROM DrawerEntries WHERE TransactionID = @p0 ORDER BY EntryType", New Object() {TransID}).Tables(0).Rows
    End Function

    Private Sub OpenDrawer()
        If DrawerID <> "" AndAlso New ZaldaLia.Drawer(Db).GetDrawer(DrawerID) IsNot Nothing Then Exit Sub
        Dim d As New ZaldaLia.Drawer(Db) With {.LocationID = StoreLocation.UID, .UserID = UserSecurity.UserName, .CurrentFunds = 1000}
        DrawerID = d.CreateDrawer()
    End Sub

    <Fact>
    Public Sub SaveAndPrintCashesTheCheckIntoTheDrawerAndPrintsTheReceipt()
        OpenDrawer()
        Dim folder As String = If(Configuration.ConfigurationManager.AppSettings("ReportOutputFolder"), "")
        If folder = "" Then folder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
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
        Assert.Null(Main.Customer)
        Dim receipt As FileInfo = New DirectoryInfo(folder).GetFiles("Check Cashing Receipt*.pdf").Where(Function(f) f.LastWriteTime >= before).OrderBy(Function(f) f.LastWriteTime).LastOrDefault
        Assert.NotNull(receipt)
        Dim text As String = File.ReadAllText(receipt.FullName)
        Assert.Contains("TransID: " & rows(0)("TransID").ToString, text)
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub OtherChargesAreTakenFromThePayoutAndSaved()
        OpenDrawer()
        Dim c As ZaldaLia.Customer = NewCustomer("Oscar")
        EnterCheck(c, "77", "300")
        Dim itm As New ListViewItem("MASTERCARD LOAD")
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

    <Fact>
    Public Sub AVoidSetsTheStatusAndPutsThePayoutBackInTheDrawer()
        OpenDrawer()
        Dim c As ZaldaLia.Customer = NewCustomer("Victor")
        EnterCheck(c, "12", "100")
        Main.btnSaveNew.PerformClick()
        Dim TransID As String = Transactions(c)(0)("TransID").ToString
        Dim balance As Double = GetDrawerBalance()

        Main.LoadTransactions()
        Main.lvTransactions.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = TransID).Selected = True
        Main.ctxMenuVoidTransaction.PerformClick()

        Assert.Equal(99, CInt(Transactions(c)(0)("CurrentStatus")))
        Assert.Equal(balance + 99.0, GetDrawerBalance())
        Assert.DoesNotContain(TransID, Main.lvTransactions.Items.Cast(Of ListViewItem).Select(Function(i) CStr(i.Tag)))
    End Sub

    <Fact>
    Public Sub ADoNotCashCustomerAnEmptyAmountAndAnAmountOverTheMaximumAreRefused()
        Dim listed As ZaldaLia.Customer = NewCustomer("Dino")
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

    ''' <summary>The fee of the chosen table: a flat fee with its additional charge, and a percentage rounded up or down.</summary>
    <Theory>
    <InlineData("$10", ZaldaLia.Fee.eRound.None, 1.5, 11.5)>
    <InlineData("2.5%", ZaldaLia.Fee.eRound.Up, 0, 6)>
    <InlineData("2.5%", ZaldaLia.Fee.eRound.Down, 0, 5)>
    Public Sub TheFeeFollowsTheTable(ByVal FeeAmount As String, ByVal Round As ZaldaLia.Fee.eRound, ByVal Additional As Double, ByVal Expected As Double)
        Dim name As String = "T" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim fee As New ZaldaLia.Fee(Db) With {.TableName = name, .StartAmount = 0, .EndAmount = 10000, .FeeAmount = FeeAmount.TrimStart("$"c), .Round = Round, .RoundType = If(Round = ZaldaLia.Fee.eRound.None, ZaldaLia.Fee.RoundTypes.None, ZaldaLia.Fee.RoundTypes.Amount), .AdditionalCharge = Additional}
        fee.AddNew()
        Main.GetFeeTables()
        EnterCheck(NewCustomer("Fiona"), "9", "210")
        Main.cboTable.SelectedItem = name
        Assert.Equal(Expected.ToString("C2"), Main.txtCheckFee.Text)
        Assert.Equal((210 - Expected).ToString("C2"), Main.txtAmountDue.Text)
    End Sub
End Class
