Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Setup, registration, users, administration and updates, through the started program's own
''' screens and main-window commands (the web services' stand-in must run for the update check).
''' </summary>
Public Class SetupAndAdminTests
    Implements IClassFixture(Of StartedProgram)
    Private ReadOnly Program As StartedProgram

    Public Sub New(ByVal program As StartedProgram)
        Me.Program = program
        Assert.True(program.Started)
        ' Points the program's main-window reference at the default form instance, so code that
        ' reaches the main window through that global uses the same form the tests click.
        MelvaLor.mdlMain.frmMelvaLor = MelvaLor.My.MyProject.Forms.frmFastCash
    End Sub

    ''' <summary>
    ''' Returns the default main form, makes it the global main window, shows it if hidden and pumps
    ''' messages so its Load has run before a command is used.
    ''' </summary>
    Private Shared Function Main() As MelvaLor.frmFastCash
        Dim f As MelvaLor.frmFastCash = MelvaLor.My.MyProject.Forms.frmFastCash
        MelvaLor.mdlMain.frmMelvaLor = f
        If Not f.Visible Then f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>A main-window command, private ones included.</summary>
    Private Shared Sub Click(ByVal name As String)
        ' Looks the command up by property name with reflection, non-public members included, on
        ' the shown main form; a name with no such property leaves GetProperty with Nothing and
        ' the call fails with a NullReferenceException.
        Dim item = GetType(MelvaLor.frmFastCash).GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Main)
        CType(item, DevComponents.DotNetBar.ButtonItem).RaiseClick()
    End Sub

    <Fact>
    Public Sub StoreAndSystemOptionsAreSavedAndReadBack()
        ' The fixture's error list is shared by all tests in the class, so it is emptied first and
        ' only errors raised by this setup are checked.
        Program.Errors.Clear()
        Using setup = DeviceSetupTests.OpenSetup()
            setup.txtCTRMin.Text = "12345"
            setup.chkWarnSequential.Checked = True
            setup.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, setup.DialogResult)
        End Using
        Assert.Empty(Program.Errors)
        Dim options As New ZaldaLia.SystemOptions(MelvaLor.mdlMain.DataObject)
        ' The options are read again from the database, not from the form, so these checks prove
        ' the values were stored.
        Assert.Equal(12345.0, options.CTRMinimumAmount)
        Assert.True(options.WarnOnSequentialCheck)
        ' Saving the setup must leave the store's company name as it was.
        Assert.Equal("Harbor Check Cashing", New ZaldaLia.Location(MelvaLor.mdlMain.DataObject).GetLocation(MelvaLor.mdlMain.StoreLocation.UID).CompanyName)
        ' A new setup form loads its fields from the database on Show; the amount is shown
        ' formatted, so it is unformatted before the compare.
        Using again As New MelvaLor.frmSetup
            again.Show()
            Application.DoEvents()
            Assert.Equal(12345.0, MelvaLor.mdlMain.Unformat(again.txtCTRMin.Text))
            Assert.Equal("Harbor Check Cashing", again.txtCompanyName.Text)
            again.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ASetupMissingTheStoreNameIsNotSaved()
        Using setup As New MelvaLor.frmSetup
            setup.Show()
            Application.DoEvents()
            ' With the company name blank, OK must not close the form with OK, and the amount
            ' typed with it must not reach the database.
            setup.txtCompanyName.Text = ""
            setup.txtCTRMin.Text = "777"
            setup.btnOK.PerformClick()
            Assert.NotEqual(DialogResult.OK, setup.DialogResult)
            setup.Close()
        End Using
        Assert.NotEqual(777.0, New ZaldaLia.SystemOptions(MelvaLor.mdlMain.DataObject).CTRMinimumAmount)
    End Sub

    <Fact>
    Public Sub AStoreLocationIsAddedAndThenUpdatedFromSetupsButtons()
        ' The access flags are global and shared with the other tests, so they are kept here and
        ' put back in Finally even if an assert fails.
        Dim access As Long = NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access
        Dim before As Integer = New ZaldaLia.Location(MelvaLor.mdlMain.DataObject).GetLocations.Length
        Program.Errors.Clear()
        Try
            ' A store that bought the multiple locations module.
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = access Or 64
            Using setup As New MelvaLor.frmSetup
                setup.Show()
                setup.TabControl1.SelectedTab = setup.tbCompany
                Application.DoEvents()
                setup.btnAddLocation.PerformClick()
                setup.txtCompanyName.Text = "Lakeside Branch"
                setup.txtCity.Text = "Peoria"
                setup.btnAddLocation.PerformClick()
                ' The name typed must still be there after the second Add, so Update works on the
                ' location just added.
                Assert.Equal("Lakeside Branch", setup.txtCompanyName.Text)
                setup.txtCity.Text = "Riverton"
                setup.btnUpdateLocation.PerformClick()
                setup.Close()
            End Using
        Finally
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = access
        End Try
        Assert.Empty(Program.Errors)
        Dim locations = New ZaldaLia.Location(MelvaLor.mdlMain.DataObject).GetLocations
        ' Two presses of Add and one of Update must leave exactly one more location, and that
        ' location holds the city given before Update.
        Assert.Equal(before + 1, locations.Length)
        Assert.Equal("Riverton", locations.Single(Function(l) l.CompanyName = "Lakeside Branch").City)
    End Sub

    <Fact>
    Public Sub AUserIsAddedChangedAndDeletedOnTheSecurityScreen()
        Dim data = MelvaLor.mdlMain.DataObject
        Using screen As New MelvaLor.frmSecurity
            screen.Show()
            Application.DoEvents()
            screen.btnNew.PerformClick()
            screen.txtUserName.Text = "Teller One"
            ' The combo's index is set straight from the enum value, so this relies on the list's
            ' items standing in the enum's order.
            screen.cboUserType.SelectedIndex = ZaldaLia.UserSecurity.UserTypes.Supervisor
            screen.btnSave.PerformClick()
            Dim added = New ZaldaLia.UserSecurity(data) With {.UserName = "Teller One"}.Find
            Assert.Single(added)
            Assert.Equal(ZaldaLia.UserSecurity.UserTypes.Supervisor, added(0).UserType)

            ' The same name again is refused.
            screen.btnNew.PerformClick()
            screen.txtUserName.Text = "Teller One"
            screen.btnSave.PerformClick()
            ' A second save under a name already in use must not add a second user.
            Assert.Single(New ZaldaLia.UserSecurity(data) With {.UserName = "Teller One"}.Find)

            ' Selecting the new user in the list is what makes the next Save change that user
            ' rather than add one.
            screen.lvUsers.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Teller One").Selected = True
            screen.lstReports.Items.Add("Customer List")
            screen.lstReports.SetItemChecked(screen.lstReports.Items.Count - 1, True)
            screen.btnSave.PerformClick()
            ' Checked reports are stored as one string with a comma before and after each name, so
            ' one report reads ",Customer List,".
            Assert.Equal(",Customer List,", New ZaldaLia.UserSecurity(data).GetUser(added(0).UID).Reports)

            ' Confirmation boxes captioned "Users and Security" are answered Yes while both
            ' deletes run.
            Using New Answers(Program, New Dictionary(Of String, DialogResult) From {{"Users and Security", DialogResult.Yes}})
                screen.lvUsers.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Teller One").Selected = True
                screen.btnDelete.PerformClick()
                ' The signed-in administrator stays.
                screen.lvUsers.Items.Cast(Of ListViewItem).First(Function(i) i.Text = MelvaLor.mdlMain.UserSecurity.UserName).Selected = True
                screen.btnDelete.PerformClick()
            End Using
            screen.Close()
        End Using
        Assert.Empty(New ZaldaLia.UserSecurity(data) With {.UserName = "Teller One"}.Find)
        ' After trying to delete the signed-in user, that user must still be found exactly once.
        Assert.Single(New ZaldaLia.UserSecurity(data) With {.UserName = MelvaLor.mdlMain.UserSecurity.UserName}.Find)
    End Sub

    <Fact>
    Public Sub TheShippedABABankListIsImportedIntoBanksAfterACustomersCompanyIsSentToCheckGuard()
        Main()
        ' The program's folder, where the bank list ships, which under the test host is not the one it starts from.
        MelvaLor.mdlMain.ApplicationPath = AppDomain.CurrentDomain.BaseDirectory
        ' A customer with a company and bank saved online with CheckGuard on, whose company request is written to the
        ' data folder's aba.xml.
        Dim store As ZaldaLia.Location = MelvaLor.mdlMain.StoreLocation
        store.UseCheckGuard = True
        ' The service address comes from MELVALOR_WS_URL when that is set, otherwise from the
        ' default base address, with the CheckGuard page added.
        store.ServiceURL = If(Environment.GetEnvironmentVariable("MELVALOR_WS_URL"), "http://127.0.0.1:18733/") & "checkguard.asmx"
        ' Marking the program as online is what lets the customer's save send the company request.
        MelvaLor.mdlMain.InetConnected = True
        Try
            Dim f As New MelvaLor.frmCustomers
            f.Show()
            Application.DoEvents()
            f.txtCustFirst.Text = "Mona"
            f.txtCustLast.Text = "Morrow"
            f.txtCompanyName.Text = "MORROW FLORAL LLC"
            f.txtBankRoutingNo.Text = "999888666"
            f.txtBankName.Text = "MORROW COUNTY BANK"
            f.txtCompanyAccountNo.Text = "4400123"
            f.btnApply.PerformClick()
            f.Close()
        Finally
            ' Only the CheckGuard switch is put back; the online flag stays as set above.
            store.UseCheckGuard = False
        End Try
        Assert.Empty(Program.Errors)

        Dim db As PeldaLin.PeldaLinHelper = MelvaLor.mdlMain.DataObject
        ' The Banks table is emptied first, so every row counted afterwards comes from the import.
        db.ExecuteNonQuery(db.GetConnectionString, "DELETE FROM Banks", New Object() {})
        Click("mnuImportABABanks")
        ' The import is waited for by polling for up to 30 seconds, pumping messages between
        ' checks, until at least two banks exist.
        Dim until As Date = Now.AddSeconds(30)
        Do While New ZaldaLia.Bank(db).Find.Length < 2 And Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Dim banks = New ZaldaLia.Bank(db).Find
        Assert.Contains(banks, Function(b) b.RoutingNo = "999888760" And b.BankName = "SECOND EXAMPLE SAVINGS")
        ' Exactly two banks must come in from the import.
        Assert.Equal(2, banks.Length)
    End Sub

    <Fact>
    Public Sub TheUpdateCheckAsksTheServiceAndDownloadsItsFiles()
        Main()
        Dim folder As String = Path.Combine(MelvaLor.mdlMain.CommonDataPath, "Updates")
        ' The Updates folder is removed first, so the release notes found afterwards must have
        ' come from this check.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        ' The box captioned "Check for Updates" is answered Yes; every caption shown is recorded,
        ' and none may mention an error.
        Using a As New Answers(Program, New Dictionary(Of String, DialogResult) From {{"Check for Updates", DialogResult.Yes}})
            Main().btnCheckUpdates.RaiseClick()
            Assert.DoesNotContain(a.Captions, Function(c) c.Contains("Error"))
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "ReleaseNotes.txt")))
    End Sub

    <Fact>
    Public Sub TheMICRTestScreenFromTheToolsTabParsesAMICRLine()
        Dim results As String = "", repeated As String = "", trailing As String = ""
        Using a As New Answers(Program, New Dictionary(Of String, DialogResult))
            ' The handler gets the MICR test screen when it opens and runs all three lines there,
            ' keeping each result text for the asserts after the screen closes.
            a.Fill = Sub(f)
                         Dim screen As MelvaLor.frmTestMICR = CType(f, MelvaLor.frmTestMICR)
                         screen.txtProcess.Text = "U004321U T011000015T 12345678U $0000012500$"
                         screen.btnProcess.PerformClick()
                         results = screen.txtResults.Text
                         ' The check number's digits also stand in the account, before it or after it.
                         screen.txtProcess.Text = "U004321U T011000015T 99004321U $0000012500$"
                         screen.btnProcess.PerformClick()
                         repeated = screen.txtResults.Text
                         screen.txtProcess.Text = "T011000015T 10012345U 1001 $0000012500$"
                         screen.btnProcess.PerformClick()
                         trailing = screen.txtResults.Text
                     End Sub
            Click("mnuTestMICR")
        End Using
        Assert.Contains("Routing Number: 011000015", results)
        Assert.Contains("Account Number: 12345678", results)
        Assert.Contains("Check Number: 004321", results)
        ' The ten amount digits 0000012500 are read as cents, so 12500 gives an amount of 125.
        Assert.Contains("Amount: 125", results)
        ' The account 99004321 ends with the check number's digits 004321, yet it must be kept
        ' whole.
        Assert.Contains("Account Number: 99004321", repeated)
        ' Here the check number 1001 follows the account and its digits also begin the account
        ' 10012345, which must still be kept whole.
        Assert.Contains("Account Number: 10012345", trailing)
    End Sub

    <Fact>
    Public Sub AGeneratedErrorIsShownAndLogged()
        Main()
        Dim log As String = Path.Combine(MelvaLor.mdlMain.CommonDataPath, "MelvaLor.log")
        ' The log's length before the command is taken, with 0 when the log does not exist yet, so
        ' growth proves a new entry was written.
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        Program.Errors.Clear()
        Click("mnuGenerateError")
        Assert.Contains(Program.Errors, Function(e) e.Contains("This is a test error."))
        ' The deliberate error is cleared so the shared list does not carry it into later tests.
        Program.Errors.Clear()
        Assert.True(New FileInfo(log).Length > before)
    End Sub

    <Fact>
    Public Sub ATickedSendErrorReachesTheErrorService()
        Main()
        ' The program's setting names the error service: here a free port that the test answers on.
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim url As String = "http://127.0.0.1:" & CType(free.LocalEndpoint, Net.IPEndPoint).Port & "/"
        free.Stop()
        Dim settings = Configuration.ConfigurationManager.AppSettings
        ' AppSettings is read-only at run time, so its IsReadOnly flag is switched off by
        ' reflection to point the error service at the local listener.
        GetType(Specialized.NameObjectCollectionBase).GetProperty("IsReadOnly", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(settings, False)
        settings("ErrServiceURL") = url & "ErrService.asmx"
        Using service As New Net.HttpListener
            service.Prefixes.Add(url)
            service.Start()
            ' The wait for a request starts before the error is raised, so the report sent while
            ' the error box is answered is caught.
            Dim received = service.GetContextAsync()
            Using a As New Answers(Program, New Dictionary(Of String, DialogResult))
                ' The error box is filled by ticking Send Error, which is what makes it post the
                ' report.
                a.Fill = Sub(f) CType(f, MelvaLor.frmNewError).chkSendError.Checked = True
                Click("mnuGenerateError")
            End Using
            Program.Errors.Clear()
            ' The report must arrive within ten seconds, and its body must hold the error text.
            Assert.True(received.Wait(10000))
            Assert.Contains("This is a test error.", New StreamReader(received.Result.Request.InputStream).ReadToEnd)
            ' Closing the response ends the request that is waiting for an answer.
            received.Result.Response.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AWrongServiceCodeIsAskedAgainAndClearsNoData()
        Dim data = MelvaLor.mdlMain.DataObject
        ' A customer is added so the count is above zero and any deletion would show in the later
        ' compare.
        Call New ZaldaLia.Customer(data) With {.FirstName = "Kept", .LastName = "Customer"}.AddNew()
        Dim count As Object = data.ExecuteScalar(data.GetConnectionString, "SELECT COUNT(*) FROM Customers", New Object() {})
        Using setup As New MelvaLor.frmSetup
            setup.Show()
            setup.TabControl1.SelectedTab = setup.tbDatabase
            Application.DoEvents()
            setup.btnTestConnection.PerformClick()
            Using a As New Answers(Program, New Dictionary(Of String, DialogResult) From {{"Confirm Data Delete", DialogResult.Yes}, {"Confirm Delete", DialogResult.Yes}, {"Service Code", DialogResult.OK}})
                ' The first service code box gets a wrong answer, the one after it none (a cancel).
                Dim wrong As Action(Of Form) = Nothing
                ' On a box captioned "Service Code" the handler types WRONG and does not set Fill
                ' again; on any other form it sets Fill back to itself.
                wrong = Sub(f) If f.Text = "Service Code" Then f.Controls.OfType(Of TextBox).First.Text = "WRONG" Else a.Fill = wrong
                a.Fill = wrong
                setup.btnClearDatabase.PerformClick()
                ' Exactly three service code boxes must be shown, and the last box shown must be
                ' captioned "Delete Data".
                Assert.Equal(3, a.Captions.Where(Function(c) c = "Service Code").Count)
                Assert.Equal("Delete Data", a.Captions.Last)
            End Using
            setup.Close()
        End Using
        ' The customer count must match the one taken before, so no data was cleared.
        Assert.Equal(CInt(count), CInt(data.ExecuteScalar(data.GetConnectionString, "SELECT COUNT(*) FROM Customers", New Object() {})))
    End Sub

    <Fact>
    Public Sub ABumpCodeAddedInSetupStaysThroughSetupsOKAndApply()
        Dim access As Long = NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access
        Dim store As ZaldaLia.Location = MelvaLor.mdlMain.StoreLocation, bump As Long = store.BumpCode
        ' Reads the bump code back from the database each time, so the checks see what was saved
        ' and not the object in memory.
        Dim saved = Function() New ZaldaLia.Location(MelvaLor.mdlMain.DataObject).GetLocation(store.UID).BumpCode
        Program.Errors.Clear()
        Try
            ' Multiple Store Locations, then OK; Gold, then Apply.
            For Each code As Long In {64, 32768}
                Using setup = DeviceSetupTests.OpenSetup()
                    ' Add Bump Code is behind the representative's service code: the test begins behind it, with the
                    ' running store holding and saving the added module as the button leaves it.
                    With MelvaLor.mdlMain.StoreLocation
                        ' The module is added to the store's bump code and saved, and the running
                        ' access flags are set to match, so the setup opened above sees the module
                        ' as held.
                        .BumpCode = NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access + code
                        .Update()
                        NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = .BumpCode
                    End With
                    ' After OK the first module must already be saved; with access A the stored
                    ' code is A + 64, and Apply adds 32768 on the second pass.
                    If code = 64 Then setup.btnOK.PerformClick() : Assert.Equal(access + 64, saved()) Else setup.btnApply.PerformClick()
                    setup.Close()
                End Using
            Next
            Assert.Empty(Program.Errors)
            ' With access A, both passes must leave A + 64 + 32768 stored.
            Assert.Equal(access + 64 + 32768, saved())
        Finally
            ' The access flags and the store's bump code are put back and saved, so later tests
            ' start from the earlier state.
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = access
            MelvaLor.mdlMain.StoreLocation.BumpCode = bump
            MelvaLor.mdlMain.StoreLocation.Update()
        End Try
    End Sub

    <Fact>
    Public Sub WorkingOfflineTakesTheProgramOffTheInternet()
        Main()
        ' Starts online, so the first click must turn working offline on and take the program off
        ' the internet.
        MelvaLor.mdlMain.WorkingOffline = False
        Main().mnuWorkOffline.RaiseClick()
        Assert.True(MelvaLor.mdlMain.WorkingOffline)
        Assert.False(MelvaLor.mdlMain.InetConnected)
        Assert.True(Main().mnuWorkOffline.Checked)
        ' A second click must turn working offline off again.
        Main().mnuWorkOffline.RaiseClick()
        Assert.False(MelvaLor.mdlMain.WorkingOffline)
    End Sub

    <Fact>
    Public Sub TheUtilitiesReIndexCheckAndSetTheServersMemoryOnSQLServersStandIn()
        Dim data = MelvaLor.mdlMain.DataObject
        Dim index As String = "SELECT relfilenode FROM pg_class WHERE relname = @p0"
        ' The index's file node is read first; reindexing gives a rebuilt index a new file node,
        ' so a changed value proves the re-index ran.
        Dim before As Object = data.ExecuteScalar(data.GetConnectionString, index, New Object() {"location_pkey"})
        Program.Errors.Clear()
        Using a As New Answers(Program, New Dictionary(Of String, DialogResult) From {{"Database Re-Index", DialogResult.OK}, {"Database Repair Tool", DialogResult.OK}, {"Set Max Memory", DialogResult.OK}})
            Click("mnuReIndexDatabase")
            Click("mnuDatabaseRepairTool")
            ' The handler is set only before the last command, so the single text box of the
            ' memory setting box gets 1536.
            a.Fill = Sub(f) f.Controls.OfType(Of TextBox).Single.Text = "1536"
            Click("mnuSetMaxMemory")
            ' The captions must come in this exact order, with two boxes captioned Set Max Memory.
            Assert.Equal({"Database Re-Index", "Database Repair Tool", "Set Max Memory", "Set Max Memory"}, a.Captions)
        End Using
        Assert.Empty(Program.Errors)
        Assert.NotEqual(before, data.ExecuteScalar(data.GetConnectionString, index, New Object() {"location_pkey"}))
        ' The value set through the menu must be read back from the server's setting.
        Assert.Equal("1536", data.ExecuteScalar(data.GetConnectionString, "SHOW sqlserver.max_server_memory_mb"))
    End Sub

    <Fact>
    Public Sub ARegistrationSerialIsRefusedAndTheDemoStays()
        ' The stored registration code is kept, so it can be shown unchanged after the serial is
        ' refused.
        Dim code As String = MelvaLor.mdlMain.StoreLocation.RegistrationCode
        Using reg As New MelvaLor.frmRegister
            reg.Show()
            Application.DoEvents()
            reg.txtSerialNumber.Text = "ABCDE-12345-FGHIJ-67890"
            reg.btnRegister.PerformClick()
            Assert.NotEqual(DialogResult.OK, reg.DialogResult)
            reg.Close()
        End Using
        Assert.Equal(code, New ZaldaLia.Location(MelvaLor.mdlMain.DataObject).GetLocation(MelvaLor.mdlMain.StoreLocation.UID).RegistrationCode)
        ' The refused serial must leave the program in demo mode.
        Assert.True(MelvaLor.mdlMain.IsDEMO)
    End Sub

End Class

''' <summary>
''' The database setup on a database without tables, through the program's own start: a process of its own, as the
''' start then goes on to another database (MelvaLorEmpty on the stand-in's server, made here).
''' </summary>
Public Class DatabaseSetupTests
    Implements IClassFixture(Of StartedProgram)
    Private ReadOnly Program As StartedProgram

    Public Sub New(ByVal program As StartedProgram)
        Me.Program = program
    End Sub

    <Fact>
    Public Sub AStartOnAnEmptyDatabaseOpensTheSetupWhoseCreateDatabaseMakesTheTablesAndTheStartGoesOnToTheLogOn()
        Dim messages As New List(Of String), captions As List(Of String)
        ' Connects to the master database through the ODBC data source named by the Server
        ' setting, so a database can be dropped and made again.
        Using master As New Data.Odbc.OdbcConnection("DSN=" & CStr(MelvaLor.My.MySettings.Default("Server")) & ";Database=master;UID=melvalor;PWD=melvalor")
            master.Open()
            ' The empty database is dropped and made again, so each run starts without tables.
            Call New Data.Odbc.OdbcCommand("DROP DATABASE IF EXISTS ""MelvaLorEmpty""", master).ExecuteNonQuery()
            Call New Data.Odbc.OdbcCommand("CREATE DATABASE ""MelvaLorEmpty""", master).ExecuteNonQuery()
            MelvaLor.My.MySettings.Default("Database") = "MelvaLorEmpty"
            ' With the connection string cleared, the Database setting alone names the database to
            ' open.
            MelvaLor.My.MySettings.Default("ConnectionString") = ""
            ' A new install's first database, as the fixture starts: its demo days are still to come.
            MelvaLor.My.MySettings.Default("FCVal4") = ""
            MelvaLor.My.MySettings.Default("FCVal5") = "0"
            Program.Errors.Clear()
            ' The setup stays open (None) while its buttons are pressed from its own message loop, so that the boxes
            ' they open are answered; each box's text is kept.
            Using a As New Answers(Program, New Dictionary(Of String, DialogResult) From {{"Setup", DialogResult.None}, {"Confirm Create", DialogResult.Yes}})
                Dim pressed As Boolean, watch As Action(Of Form) = Nothing
                watch = Sub(f)
                            ' The handler sets Fill back to itself on each form, so it sees every
                            ' form opened during the start.
                            a.Fill = watch
                            ' A form with a private msgbox_text field has its text kept, so the
                            ' messages can be checked in order afterwards.
                            Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                            If text IsNot Nothing Then messages.Add(CStr(text.GetValue(f)))
                            ' Once the setup shows the login of the settings (its Load has run).
                            If pressed OrElse TypeOf f IsNot MelvaLor.frmSetup OrElse CType(f, MelvaLor.frmSetup).txtDBName.Text <> "MelvaLorEmpty" Then Exit Sub
                            pressed = True
                            ' BeginInvoke puts the presses on the setup's own message loop after
                            ' the handler returns, so boxes they open are answered too.
                            f.BeginInvoke(New Action(Sub()
                                                         Dim setup As MelvaLor.frmSetup = CType(f, MelvaLor.frmSetup)
                                                         setup.btnTestConnection.PerformClick()
                                                         ' Replacing a database that exists is behind the service code: the empty one goes first.
                                                         Call New Data.Odbc.OdbcCommand("DROP DATABASE ""MelvaLorEmpty""", master).ExecuteNonQuery()
                                                         MelvaLor.mdlMain.ApplicationPath = AppDomain.CurrentDomain.BaseDirectory
                                                         setup.btnCreateDatabase.PerformClick()
                                                         ' Setting OK closes the setup, letting the start go
                                                         ' on.
                                                         setup.DialogResult = DialogResult.OK
                                                     End Sub))
                        End Sub
                a.Fill = watch
                ' The start is expected to return False.
                Assert.False(MelvaLor.mdlMain.StartUp())
                captions = a.Captions
            End Using
        End Using
        ' The first message kept must be the one shown when the database has no tables.
        Assert.Equal("Database Does Not Exist or Access Is Denied" & vbCrLf & "Please create a new database or check your security settings", messages(0))
        Assert.Contains("Database created sucessfully", messages)
        Assert.Equal("Log On", captions.Last)
        Assert.Equal("MelvaLorEmpty", MelvaLor.mdlMain.Database)
        ' The tables created must include location, compared in lower case.
        Assert.Contains("location", MelvaLor.mdlMain.DataObject.GetUserTables.Select(Function(t) t.ToLower))
        ' The program's own restart (Application.Restart) can't start a test's process again.
        Assert.All(Program.Errors, Sub(e) Assert.Contains("Restart", e))
    End Sub
End Class
