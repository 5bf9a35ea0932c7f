Imports System.IO
Imports PeldaLin
Imports Xunit

''' <summary>
''' Creates the database with the program's own create-database route (MelvaLor.sql split at its
''' separator lines, each part through PeldaLin) on SQL Server's stand-in, once for the class.
''' The stand-in is started by .ci/run; MELVALOR_TEST_DSN is the ODBC connection string.
''' </summary>
Public Class MelvaLorDatabase
    Public ReadOnly Data As New PeldaLinHelper

    Public Sub New()
        Dim login As New PeldaLinHelper.eLoginInfo
        login.UseDSN = True
        ' The two-argument If takes the environment variable whenever it is set and falls back to
        ' the built-in DSN string only when it is Nothing.
        login.ConnectionString = If(Environment.GetEnvironmentVariable("MELVALOR_TEST_DSN"), "DSN=MelvaLor;UID=melvalor;PWD=melvalor")
        Data.LoginInfo = login
        Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Climbs parent folders from the test binaries' folder until one holds
        ' MelvaLor/MelvaLor.sql. If no ancestor has it, dir.Parent becomes Nothing at the drive
        ' root and the next dir.FullName throws.
        Do Until File.Exists(Path.Combine(dir.FullName, "MelvaLor", "MelvaLor.sql"))
            dir = dir.Parent
        Loop
        Dim script As String = File.ReadAllText(Path.Combine(dir.FullName, "MelvaLor", "MelvaLor.sql"))
        ' Each occurrence of the text "GO" is turned into a NUL character so that Split can cut
        ' the script on a single char. Every piece between two occurrences then runs as its own
        ' batch.
        For Each part As String In script.Replace("GO", vbNullChar).Split(vbNullChar)
            ' Blank pieces are skipped, and so is any piece containing CREATE DATABASE. Only the
            ' statements that build objects inside the database named by the connection string
            ' run. And evaluates both sides, which is harmless here.
            If part.Trim <> "" And Not part.Trim.Contains("CREATE DATABASE") Then
                ' ExecuteNonQuery reports failure by returning False. Rethrowing the stored error
                ' makes the fixture constructor fail, and xUnit then fails every test in the class
                ' instead of letting them run against a half-built schema.
                If Not Data.ExecuteNonQuery(Data.GetConnectionString, part.Trim) Then Throw Data.LastDataError.GetException
            End If
        Next
    End Sub
End Class

''' <summary>
''' IClassFixture makes xUnit build one MelvaLorDatabase for the whole class and hand it to every
''' test instance, so all tests share rows. Each test therefore uses its own names, routing and
''' account numbers, because the Single and Empty assertions would break if another test's rows
''' matched the same filter.
''' </summary>
Public Class DatabaseTests
    Implements IClassFixture(Of MelvaLorDatabase)

    Private ReadOnly data As PeldaLinHelper

    Public Sub New(ByVal db As MelvaLorDatabase)
        data = db.Data
    End Sub

    <Fact>
    Public Sub CreateDatabaseMakesTheTables()
        ' Table names are lowered so the membership check below does not depend on how the script
        ' capitalised them.
        Dim tables = data.GetUserTables.Select(Function(t) t.ToLower).ToArray
        For Each name In {"location", "customers", "checks", "transactions", "custbanks", "banks", "company", "drawer", "drawerentries", "feetable", "fees", "security", "loan"}
            Assert.Contains(name, tables)
        Next
    End Sub

    <Fact>
    Public Sub ABackupIsMadeAndImportedBack()
        Dim c As New ZaldaLia.Customer(data) With {.FirstName = "Teodoro", .LastName = "Backupson"}
        c.AddNew()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath, "backup-" & Guid.NewGuid.ToString)
        Dim backup As New TCBackup.TCBackupHelper(data) With {.DestinationPath = folder}
        backup.Backup(New String() {}, New String() {})
        Assert.False(backup.CancelBackup)
        ' Either capitalisation of the exported file name is accepted.
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "customers.xml")) Or IO.File.Exists(IO.Path.Combine(folder, "Customers.xml")))

        ' Changes the last name behind the object's back, with @p0 and @p1 filled in order from
        ' the object array. The later assertion can then only pass if Import overwrites existing
        ' rows rather than skipping them.
        data.ExecuteNonQuery(data.GetConnectionString, "UPDATE Customers SET CustomerLast = @p0 WHERE CustomerID = @p1", New Object() {"Changed", c.UID})
        backup.Import(folder)
        Assert.False(backup.CancelBackup)
        Assert.Equal("Backupson", New ZaldaLia.Customer(data).GetCustomer(c.UID).LastName)
        ' Runs only after every assertion passed, so a failing run leaves the temp folder behind.
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub SavesFindsAndUpdatesACustomer()
        Dim c As New ZaldaLia.Customer(data) With {.FirstName = "Maria", .LastName = "Quintero", .City = "Austin", .DOB = "3/7/1980"}
        c.AddNew()
        ' The lowercase partial last name expects Find to match a substring regardless of case,
        ' and Assert.Single expects that no other test's customer matches it.
        Dim search As New ZaldaLia.Customer(data) With {.LastName = "quint"}
        Dim found = search.Find()
        Assert.Single(found)
        Assert.Equal(c.UID, found(0).UID)
        found(0).City = "Dallas"
        found(0).Update()
        Dim again = New ZaldaLia.Customer(data).GetCustomer(c.UID)
        Assert.Equal("Dallas", again.City)
        ' DOB was given as text, so CDate parses the stored value with the current culture before
        ' comparing it with the Date built from year, month and day.
        Assert.Equal(New Date(1980, 3, 7), CDate(again.DOB))
        ' Active was never set, so this checks that AddNew or the table stores new customers as
        ' active.
        Assert.True(again.Active)
    End Sub

    <Fact>
    Public Sub SavesACompanyWithItsBank()
        Dim company As New ZaldaLia.Company(data) With {.CompanyName = "Acme Roofing", .City = "Waco"}
        company.AddNew()
        Dim bank As New ZaldaLia.Bank(data) With {.RoutingNo = "111000025", .BankName = "First Waco", .NSFCharge = 25}
        bank.AddNew()
        ' The empty CustomerID leaves this account tied only to the company.
        Dim link As New ZaldaLia.CustomerBanks(data) With {.CustomerID = "", .CompanyID = company.UID, .BankID = bank.UID, .AccountNumber = "778899", .Memo = ""}
        link.AddNew()

        Dim lookup As New ZaldaLia.Bank(data) With {.RoutingNo = "111000025"}
        Dim banks = lookup.Find()
        Assert.Equal("First Waco", banks.Single.BankName)
        Dim accounts = New ZaldaLia.CustomerBanks(data) With {.BankID = banks(0).UID, .AccountNumber = "778899", .BankType = ZaldaLia.CustomerBanks.BankTypes.ACH}.Find()
        Dim payee = New ZaldaLia.Company(data).GetCompany(accounts.Single.CompanyID)
        Assert.Equal("Acme Roofing", payee.CompanyName)
        payee.Phone = "254-555-0100"
        payee.Update()
        Assert.Equal("254-555-0100", New ZaldaLia.Company(data).GetCompany(company.UID).Phone)
        ' An uppercase prefix is expected to find the saved company, so the company search must
        ' also match partially and without regard to case.
        Assert.Single(New ZaldaLia.Company(data) With {.CompanyName = "ACME"}.Find())
    End Sub

    <Fact>
    Public Sub SavesACheckWithItsTransactionAndFlagsItBad()
        Dim customer As New ZaldaLia.Customer(data) With {.FirstName = "Lee", .LastName = "Okafor"}
        customer.AddNew()
        Dim company As New ZaldaLia.Company(data) With {.CompanyName = "Okafor Payroll"}
        company.AddNew()
        Dim bank As New ZaldaLia.Bank(data) With {.RoutingNo = "222000111", .BankName = "Second Bank"}
        bank.AddNew()
        Dim account As New ZaldaLia.CustomerBanks(data) With {.CustomerID = customer.UID, .CompanyID = company.UID, .BankID = bank.UID, .AccountNumber = "5551234", .Memo = ""}
        account.AddNew()
        ' The amounts agree with a 3% fee: 3% of 310.5 is 9.315, which rounds to 9.32, and 310.5 −
        ' 9.32 = 301.18.
        Dim check As New ZaldaLia.Check(data) With {.LocationID = "", .TransID = "", .CheckNo = 1042, .TransDate = Now, .TransAmount = 310.5, .TransFee = 9.32, .TotalAmount = 301.18, .RawMICR = "", .Memo = "payroll", .FeeCharged = "3%", .FeeExpected = "3%"}
        ' A tiny bitmap is enough to check that a check image survives the save and the later
        ' Find.
        check.CheckImageS1 = New Drawing.Bitmap(8, 4)
        check.AddNew()
        Dim trans As New ZaldaLia.Transaction(data) With {.Customer = customer, .Company = company, .Bank = bank, .CustomerBanks = account, .Check = check, .TransDate = Now, .UserName = "teller"}
        trans.AddNew()

        ' A new Transaction exposes its own Bank, CustomerBanks and Check objects, so search
        ' criteria are set on those nested objects.
        Dim search As New ZaldaLia.Transaction(data)
        search.Bank.RoutingNo = "222000111"
        search.CustomerBanks.AccountNumber = "5551234"
        search.Check.CheckNo = 1042
        ' TransDate is cleared so that the date plays no part in the filter and only routing,
        ' account and check numbers select the row.
        search.TransDate = Nothing
        Dim found = search.Find()
        Assert.Equal(trans.UID, found.Single.UID)
        Assert.Equal(310.5, found(0).Check.TransAmount)
        Assert.NotNull(found(0).Check.CheckImageS1)
        found(0).CurrentStatus = ZaldaLia.Transaction.StatusTypes.Bad
        found(0).Update()
        found(0).Note = "returned NSF"
        found(0).AddNote()
        ' Uses the original customer object, so HasBadChecks must query the database rather than
        ' rely on state in that object.
        Assert.True(customer.HasBadChecks())
    End Sub

    <Fact>
    Public Sub LooksUpTheFeeForAnAmount()
        ' Two bands of one table: 0–100 with a fee of "3" and 100.01–500 with "2%".
        For Each band In {New Object() {0.0, 100.0, "3"}, New Object() {100.01, 500.0, "2%"}}
            Dim fee As New ZaldaLia.Fee(data) With {.TableName = "Standard", .StartAmount = band(0), .EndAmount = band(1), .FeeAmount = band(2)}
            fee.AddNew()
        Next
        ' The amount 250 falls only in the second band, so "2%" is expected. The lowercase table
        ' name expects the table match to ignore case.
        Dim lookup As New ZaldaLia.Fee(data) With {.TableName = "standard", .Amount = 250}
        Assert.Equal("2%", lookup.GetFeeAmount().FeeAmount)
    End Sub

    <Fact>
    Public Sub OpensADrawerWithItsEntries()
        Dim drawer As New ZaldaLia.Drawer(data) With {.LocationID = "store-1", .UserID = "teller-7", .CurrentFunds = 200, .DrawerNumber = 3}
        drawer.CreateDrawer()
        ' Starting from 200 funds, adding 75 and deducting 50 gives the 225 asserted below.
        drawer.AddToDrawer(75, ZaldaLia.Drawer.eEntryType.NewTransaction, "check cashed")
        drawer.DeductFromDrawer(50, ZaldaLia.Drawer.eEntryType.Manual, "change")
        Dim open = New ZaldaLia.Drawer(data).GetUserDrawer(Today, "teller-7")
        Assert.Equal(drawer.DrawerID, open.DrawerID)
        ' Three entries rather than two means CreateDrawer is expected to record the opening funds
        ' as an entry of its own.
        Assert.Equal(3, open.DrawerEntries.Length)
        Assert.Equal(225.0, open.GetDrawerBalance())
        open.CloseDrawer()
        ' Once closed, the drawer is no longer returned as the user's drawer for today.
        Assert.Null(New ZaldaLia.Drawer(data).GetUserDrawer(Today, "teller-7"))
    End Sub

    <Fact>
    Public Sub KeepsACustomersDetailsAndFindsThemByCardAndByPage()
        Dim ana As New ZaldaLia.Customer(data) With {.FirstName = "Ana", .LastName = "Pagewood", .RFID = "RF-0042", .Credit = 12.5, .DLExpireDate = "05/2027", .HomeOwnership = ZaldaLia.Customer.HomeOwnerships.Rent}
        ana.Picture = New Drawing.Bitmap(4, 4)
        ana.AddNew()
        ' Together with Ana this makes five customers sharing one last name.
        For i As Integer = 1 To 4
            Dim other As New ZaldaLia.Customer(data) With {.FirstName = "P" & i, .LastName = "Pagewood"}
            other.AddNew()
        Next

        Dim byCard = New ZaldaLia.Customer(data) With {.RFID = "RF-0042"}.FindNoImages()
        Assert.Equal(ana.UID, byCard.Single.UID)
        Assert.Null(byCard(0).Picture)
        Assert.Equal(12.5, byCard(0).Credit)
        Dim search As New ZaldaLia.Customer(data) With {.LastName = "Pagewood"}
        ' The last argument caps the result at 3 of the 5 matches.
        Assert.Equal(3, search.Find("CustomerFirst", ZaldaLia.Customer.Direction.Ascending, False, 3).Length)
        ' Sorted by first name the five are Ana, P1, P2, P3 and P4. With pages of 2, the second
        ' page holds P2 and P3.
        Dim page = search.FindNoImagesWithPaging("CustomerFirst", ZaldaLia.Customer.Direction.Ascending, False, 2, 2)
        Assert.Equal({"P2", "P3"}, page.Select(Function(c) c.FirstName).ToArray)

        ana.Delete(ana)
        ' With the deleted customer hidden, four remain. Passing 0 as the count is expected to
        ' impose no cap.
        Assert.Equal(4, search.Find("", ZaldaLia.Customer.Direction.Ascending, False, 0).Length)
        ana.UnDelete(ana)
        Dim again = New ZaldaLia.Customer(data).GetCustomer(ana.UID)
        Assert.True(again.Active)
        Assert.Equal("05/2027", again.DLExpireDate)
        Assert.Equal(ZaldaLia.Customer.HomeOwnerships.Rent, again.HomeOwnership)
        Assert.NotNull(again.Picture)
        again.DeleteCustomerPicture()
        Assert.Null(New ZaldaLia.Customer(data).GetCustomer(ana.UID).Picture)
        ' An unknown ID is expected to give Nothing rather than throw.
        Assert.Null(New ZaldaLia.Customer(data).GetCustomerNoImages("no such customer"))
    End Sub

    <Fact>
    Public Sub SavesTheSystemOptions()
        Dim options As New ZaldaLia.SystemOptions(data)
        options = New ZaldaLia.SystemOptions(data)
        ' 100 is expected as the stored default because no other test in this class changes the
        ' options.
        Assert.Equal(100, options.MaxSearch)
        options.MaxSearch = 250
        options.SuperimposeSide = ZaldaLia.SystemOptions.SuperimposeSides.Back
        options.WarnOnExpiredID = False
        options.CurrencySymbol = "€"
        options.Update()
        Dim again As New ZaldaLia.SystemOptions(data)
        Assert.Equal(250, again.MaxSearch)
        Assert.Equal(ZaldaLia.SystemOptions.SuperimposeSides.Back, again.SuperimposeSide)
        Assert.False(again.WarnOnExpiredID)
        Assert.Equal("€", again.CurrencySymbol)
    End Sub

    <Fact>
    Public Sub MovesACheckToAnotherCustomerAndKeepsItsAccountsMaker()
        Dim owner As New ZaldaLia.Customer(data) With {.FirstName = "Rui", .LastName = "Transferson"}
        owner.AddNew()
        Dim heir As New ZaldaLia.Customer(data) With {.FirstName = "Ines", .LastName = "Transferson"}
        heir.AddNew()
        Dim maker As New ZaldaLia.Company(data) With {.CompanyName = "Maker Mills", .CompanyType = ZaldaLia.Company.CompanyTypes.Payee}
        maker.AddNew()
        Dim bank As New ZaldaLia.Bank(data) With {.RoutingNo = "333000222", .BankName = "Third Bank"}
        bank.AddNew()
        Dim account As New ZaldaLia.CustomerBanks(data) With {.CustomerID = owner.UID, .CompanyID = maker.UID, .BankID = bank.UID, .MakerID = maker.UID, .AccountNumber = "9001", .Memo = ""}
        account.AddNew()
        Dim check As New ZaldaLia.Check(data) With {.LocationID = "", .TransID = "", .CheckNo = 77, .TransDate = Now, .TransAmount = 40, .RawMICR = "", .Memo = "", .FeeCharged = "", .FeeExpected = "", .CheckType = "Payroll"}
        check.AddNew()
        Dim trans As New ZaldaLia.Transaction(data) With {.Customer = owner, .Company = maker, .Bank = bank, .CustomerBanks = account, .Check = check, .TransDate = Now}
        trans.AddNew()

        Assert.Equal(maker.UID, New ZaldaLia.CustomerBanks(data).GetCustomerBank(account.UID).MakerID)
        ' Checks are looked up by the transaction number as text, sorted on the qualified
        ' TransDate column and capped at 10.
        Dim byNumber = New ZaldaLia.Check(data) With {.TransactionNo = CStr(trans.TransactionNumber)}.Find("Checks.TransDate", ZaldaLia.Check.Direction.DirUp, 10)
        Assert.Equal("Payroll", byNumber.Single.CheckType)
        byNumber(0).TransferCheckTo(heir.UID)
        ' Re-reading the transaction shows that TransferCheckTo moved its customer link to the
        ' second customer.
        Assert.Equal(heir.UID, New ZaldaLia.Transaction(data).GetTransaction(trans.UID).Customer.UID)

        account.Delete()
        account.UnDelete()
        ' After Delete then UnDelete the owner's account is back among the default search results.
        Assert.Single(New ZaldaLia.CustomerBanks(data) With {.CustomerID = owner.UID}.Find())
        account.Delete(True)
        ' Even with AllBanks the account is gone, so Delete(True) is expected to remove the row
        ' rather than just hide it.
        Assert.Empty(New ZaldaLia.CustomerBanks(data) With {.CustomerID = owner.UID, .BankType = ZaldaLia.CustomerBanks.BankTypes.AllBanks}.Find())
    End Sub

    <Fact>
    Public Sub KeepsAFeesAdditionalChargeAndFindsOtherCharges()
        Dim fee As New ZaldaLia.Fee(data) With {.TableName = "Extra", .StartAmount = 0, .EndAmount = 1000, .FeeAmount = "1%", .AdditionalCharge = 1.5}
        fee.AddNew()
        Dim saved = New ZaldaLia.Fee(data).GetFee(fee.UID)
        Assert.Equal(1.5, saved.AdditionalCharge)
        saved.AdditionalCharge = 2
        saved.Update(saved)
        ' Reading the row back through a table-name search shows that Update stored the new charge
        ' of 2.
        Assert.Equal(2.0, New ZaldaLia.Fee(data) With {.TableName = "Extra"}.Find().Single.AdditionalCharge)

        Dim item As New ZaldaLia.OtherChargesList(data) With {.ItemName = "MASTERCARD LOAD"}
        ' The item must not exist yet, which also means no earlier test may add one with this
        ' name.
        Assert.Empty(item.Find())
        item.ItemDescription = ""
        item.AddNew()
        Assert.Equal(item.UID, New ZaldaLia.OtherChargesList(data) With {.ItemName = "MASTERCARD LOAD"}.Find().Single.UID)
    End Sub

    <Fact>
    Public Sub TheOdbcRouteRewritesTopAndBrackets()
        ' TOP n moves to a trailing LIMIT n and brackets around identifiers are dropped. The
        ' quoted literal keeps both its brackets and its TOP text.
        Assert.Equal("SELECT * FROM Checks WHERE Memo = 'a [b] TOP 1' ORDER BY CheckNo DESC LIMIT 100",
                     PeldaLinHelper.OdbcSql("SELECT TOP 100 * FROM [Checks] WHERE Memo = 'a [b] TOP 1' ORDER BY [CheckNo] DESC"))
        ' The double-dot database..table form collapses to a single dot.
        Assert.Equal("SELECT * FROM master.sysdatabases WHERE Name = 'x'", PeldaLinHelper.OdbcSql("SELECT * FROM master..sysdatabases WHERE Name = 'x'"))
    End Sub

End Class
