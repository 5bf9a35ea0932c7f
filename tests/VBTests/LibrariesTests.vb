Imports System.IO
Imports TCRecordsExport.TCRecordsExport
Imports Xunit

''' <summary>
''' Each test gets a new instance with its own GUID-named folder, which Dispose removes if a test
''' made it.
''' </summary>
Public Class RecordsExportTests
    Implements IDisposable

    ''' <summary>
    ''' Not created here; the first two tests rely on the exporters creating it for their files.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath, "export-" & Guid.NewGuid.ToString("N"))

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Two rows, the first with a last name holding a double quote and a comma, and Credit values
    ''' of 12.5 and 0.0, so CSV quoting and number text are both exercised.
    ''' </summary>
    Private Shared Function Table(ByVal name As String) As DataSet
        Dim ds As New DataSet
        Dim t = ds.Tables.Add(name)
        t.Columns.Add("UID", GetType(String))
        t.Columns.Add("CustomerLast", GetType(String))
        t.Columns.Add("Credit", GetType(Double))
        t.Rows.Add("1", "O""Hara, Jr", 12.5)
        t.Rows.Add("2", "Quintero", 0.0)
        Return ds
    End Function

    <Fact>
    Public Sub QuickenAndQuickBooksFilesHoldEachTransaction()
        Dim qif As New Global.TCRecordsExport.TCRecordsExport With {.ExportPath = Path.Combine(folder, "a.qif"), .Exporter = Exporters.QuickenFilePre2005}
        qif.AddData(New QuickenDataPre2005 With {.TransDate = #3/7/2024#, .Amount = 250, .Payee = "Maria Quintero", .Category = "Check Cashing", .Memo = "MelvaLor Transaction Number: 7"})
        qif.WriteData()
        Assert.Equal({"!Type:Bank", "D03/07/2024", "T250.00", "PMaria Quintero", "MMelvaLor Transaction Number: 7", "LCheck Cashing", "^"}, File.ReadAllLines(qif.ExportPath))

        Dim iif As New Global.TCRecordsExport.TCRecordsExport With {.ExportPath = Path.Combine(folder, "a.iif"), .Exporter = Exporters.QuickBooksFile}
        Dim q As New QuickBooksData With {.TrnsType = TransactionTypes.TRNS, .TransDate = #3/7/2024#, .Account = "MelvaLor Account", .AccountName = "Maria Quintero", .TransAmount = 250}
        ' The split mirrors the transaction under Income with the amount negated, so the pair nets
        ' to zero.
        q.SPLTrnsType = q.TrnsType : q.SPLTransDate = q.TransDate : q.SPLAccount = "Income" : q.SPLAccountName = q.AccountName : q.SPLTransAmount = -q.TransAmount
        iif.AddData(q)
        iif.WriteData()
        Dim lines = File.ReadAllLines(iif.ExportPath)
        ' Six lines: three header lines, then TRNS, SPL and ENDTRNS. The transaction type is
        ' written as GENERAL JOURNAL, and the TRNS line ends with a tab after 250.00.
        Assert.Equal(6, lines.Length)
        Assert.Equal("TRNS" & vbTab & "GENERAL JOURNAL" & vbTab & "03/07/2024" & vbTab & "MelvaLor Account" & vbTab & "Maria Quintero" & vbTab & "250.00" & vbTab, lines(3))
        Assert.StartsWith("SPL" & vbTab & "GENERAL JOURNAL" & vbTab & "03/07/2024" & vbTab & "Income", lines(4))
        Assert.Contains(vbTab & "-250.00" & vbTab, lines(4))
        Assert.Equal("ENDTRNS", lines(5))
    End Sub

    <Fact>
    Public Sub TablesExportToFilesThatReadBack()
        Dim csv As New Global.TCRecordsExport.TCRecordsExport With {.Exporter = Exporters.CSVFile}
        Dim xml As New Global.TCRecordsExport.TCRecordsExport With {.Exporter = Exporters.eXML}
        Dim xls As New Global.TCRecordsExport.TCRecordsExport With {.Exporter = Exporters.ExcelFile, .ExportPath = Path.Combine(folder, "book.xls")}
        ' One item reused for each table, as the export window does.
        Dim c As New CSVData, x As New XMLData, e As New ExcelData
        For Each name In {"Customers", "Banks"}
            c.CSVData = Table(name) : c.TableName = name : c.FilePath = Path.Combine(folder, name & ".csv")
            csv.AddData(c)
            x.XMLData = Table(name) : x.TableName = name : x.FilePath = Path.Combine(folder, name & ".xml")
            xml.AddData(x)
            ' Both Excel items point at the one book, so the two tables become two worksheets of
            ' the same file.
            e.ExcelData = Table(name) : e.TableName = name : e.FilePath = xls.ExportPath
            xls.AddData(e)
        Next
        ' The assertions need both tables written under their own names, although one item per
        ' exporter is changed between AddData calls.
        csv.WriteData() : xml.WriteData() : xls.WriteData()

        ' 2 rows × 2 tables = 4.
        Assert.Equal(4, csv.TotalRecords)
        ' The header and every text field are quoted, and an inner quote is doubled. Credit is
        ' left bare: 12.5 as is and 0.0 as 0.
        Assert.Equal({"""UID"",""CustomerLast"",""Credit""", """1"",""O""""Hara, Jr"",12.5", """2"",""Quintero"",0"}, File.ReadAllLines(Path.Combine(folder, "Banks.csv")))
        Dim back As New DataTable
        ' The XML reads back with its table name, the quoted text intact and Credit as the Double
        ' 12.5.
        back.ReadXml(Path.Combine(folder, "Customers.xml"))
        Assert.Equal("Customers", back.TableName)
        Assert.Equal("O""Hara, Jr", back.Rows(0)("CustomerLast"))
        Assert.Equal(12.5, back.Rows(0)("Credit"))
        ' The .xls is SpreadsheetML XML with one Worksheet per table in the order added. The first
        ' has 3 rows: a header and two data rows.
        Dim book = XDocument.Load(xls.ExportPath)
        Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        Assert.Equal({"Customers", "Banks"}, book.Root.Elements(ss + "Worksheet").Select(Function(w) w.Attribute(ss + "Name").Value).ToArray)
        Assert.Equal(3, book.Root.Elements(ss + "Worksheet").First.Descendants(ss + "Row").Count)
    End Sub

    <Fact>
    Public Sub AWriteErrorGoesToOnErrorWhenHandledElseItIsThrown()
        ' A file stands where the export's folder should be.
        Directory.CreateDirectory(folder)
        ' A file named taken sits where the CSV path needs a folder, so writing T.csv fails.
        File.WriteAllText(Path.Combine(folder, "taken"), "")
        Dim bad As New CSVData With {.CSVData = Table("T"), .TableName = "T", .FilePath = Path.Combine(folder, "taken", "T.csv")}
        Dim plain As New Global.TCRecordsExport.TCRecordsExport With {.Exporter = Exporters.CSVFile}
        plain.AddData(bad)
        ' With no OnError handler, the failure comes out of WriteData as an exception.
        Assert.ThrowsAny(Of Exception)(Sub() plain.WriteData())

        Dim watched As New Global.TCRecordsExport.TCRecordsExport With {.Exporter = Exporters.CSVFile}
        Dim reported As Exception = Nothing
        ' Once a handler is attached, the same failure is passed to it and WriteData returns
        ' normally.
        AddHandler watched.OnError, Sub(ex) reported = ex
        watched.AddData(bad)
        watched.WriteData()
        Assert.NotNull(reported)
    End Sub
End Class

Public Class BackupArchiveTests

    <Fact>
    Public Sub BackupFilesArePackedIntoATcbAndUnpackedForImport()
        Dim folder = Path.Combine(Path.GetTempPath, "backup-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            File.WriteAllText(Path.Combine(folder, "Customers.xml"), "<Customers />")
            File.WriteAllText(Path.Combine(folder, "Banks.xml"), "<Banks />")
            File.WriteAllText(Path.Combine(folder, "notes.txt"), "not part of the backup")
            Dim zip As New TCCompression.TCCompressionHelper With {.ArchiveName = "03072024.tcb", .DestinationPath = folder}
            ' Only *.xml files are added. DeleteOriginalFiles then removes them once packed, so
            ' the folder keeps the .tcb and the untouched notes.txt.
            zip.AddMultipleFilesToArchive(folder, "*.xml")
            zip.DeleteOriginalFiles = True
            zip.Compress()
            Assert.Equal({"03072024.tcb", "notes.txt"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray)

            ' Decompress into a new import subfolder returns the paths of the files it wrote, with
            ' their contents unchanged.
            Dim unpacked = zip.Decompress(Path.Combine(folder, "import"))
            Assert.Equal({"Banks.xml", "Customers.xml"}, unpacked.Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray)
            Assert.Equal("<Customers />", File.ReadAllText(Path.Combine(folder, "import", "Customers.xml")))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub
End Class

Public Class FCSecurityTests

    <Fact>
    Public Sub ModulesAndRightsAreGrantedOnlyWhenTheirBitsAreSet()
        ' Both masks are shared, so they are saved here and put back in Finally for other tests.
        Dim system = NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access, user = NortaVia.NortaViaHelper.FCSecurity.USER_Access
        Try
            ' &H3FBF has bits 0 to 5, 7 and 8 to 13 set. 2 (bit 1) is set, while 64 (bit 6) and
            ' 32768 (bit 15) are clear, so only the first check passes. UseIDVerification must
            ' fall on a clear bit too.
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = &H3FBF
            Assert.True(NortaVia.NortaViaHelper.FCSecurity.CheckSystemAccess(2))
            Assert.False(NortaVia.NortaViaHelper.FCSecurity.CheckSystemAccess(64))
            Assert.False(NortaVia.NortaViaHelper.FCSecurity.CheckSystemAccess(32768))
            Assert.False(NortaVia.NortaViaHelper.FCSecurity.CheckSystemAccess(NortaVia.NortaViaHelper.eSystemOptions.UseIDVerification))

            ' 34359738368 is 2 to the 35th, beyond 32 bits, so the user mask is a Long. The check
            ' for 512 passing means AddCustomer holds that bit.
            NortaVia.NortaViaHelper.FCSecurity.USER_Access = NortaVia.NortaViaHelper.ePermissions.AddCustomer Or 34359738368L
            Assert.True(NortaVia.NortaViaHelper.FCSecurity.CheckUserAccess(512))
            Assert.True(NortaVia.NortaViaHelper.FCSecurity.CheckUserAccess(34359738368L))
            Assert.False(NortaVia.NortaViaHelper.FCSecurity.CheckUserAccess(NortaVia.NortaViaHelper.ePermissions.MoneyServicesOFACOverride))
            ' AddCustomer Or MoneyServices fails even though AddCustomer is granted, so every bit
            ' asked for must be set, not just one of them.
            Assert.False(NortaVia.NortaViaHelper.FCSecurity.CheckUserAccess(NortaVia.NortaViaHelper.ePermissions.AddCustomer Or NortaVia.NortaViaHelper.ePermissions.MoneyServices))
        Finally
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = system
            NortaVia.NortaViaHelper.FCSecurity.USER_Access = user
        End Try
    End Sub

    <Fact>
    Public Sub ABumpCodeListsItsModules()
        ' 32768 + 64 + 2 = 32834. The result can hold Nothing entries, which are dropped before
        ' the three named modules are compared in order.
        Dim modules = NortaVia.NortaViaHelper.FCSecurity.GetBumpCodes(32768 + 64 + 2)
        Assert.Equal({"Cash Drawers", "Multiple Store Locations", "Gold Exchange"}, modules.Where(Function(m) m IsNot Nothing).ToArray)
        Assert.Equal("Loans", NortaVia.NortaViaHelper.FCSecurity.GetBumpCodeDescription(65536))
        ' A value with two bits (3) or a single high bit (1 << 40) gets an empty description.
        Assert.Equal("", NortaVia.NortaViaHelper.FCSecurity.GetBumpCodeDescription(3))
        Assert.Equal("", NortaVia.NortaViaHelper.FCSecurity.GetBumpCodeDescription(1L << 40))
    End Sub
End Class

Public Class BarCodeTests

    <Fact>
    Public Sub ParsesADriversLicenceBarcode()
        ' A card barcode layout: an @ line, a record separator and carriage return, an ANSI
        ' header, then one element per line whose three-letter code picks the field. DAQ is the ID
        ' number, DCS, DAC and DAD the last, first and middle names, DBA and DBB expiry and birth
        ' as MMDDYYYY, DBC sex (2 is female) and DAK the postal code.
        Dim text = "@" & vbLf & ChrW(30) & vbCr & "ANSI 636015030002DL00410278ZT03190008DLDAQ12345678" & vbCrLf &
                   "DCSQUINTERO" & vbCrLf & "DACMARIA" & vbCrLf & "DADELENA" & vbCrLf & "DBA03312027" & vbCrLf &
                   "DBB03071980" & vbCrLf & "DBC2" & vbCrLf & "DAG100 MAIN ST" & vbCrLf & "DAIAUSTIN" & vbCrLf &
                   "DAJTX" & vbCrLf & "DAK787011234  " & vbCrLf & vbCrLf
        Dim info = New TCReader.TCReader().ParseBarCodeString(text)
        Assert.Equal(TCReader.ReadStatus.Valid, info.ReadStatus)
        Assert.Equal("12345678", info.IDNumber)
        Assert.Equal("QUINTERO", info.LastName)
        Assert.Equal("MARIA", info.FirstName)
        Assert.Equal("ELENA", info.MiddleName)
        Assert.Equal(New Date(2027, 3, 31), info.ExpirationDate)
        Assert.Equal(New Date(1980, 3, 7), info.BirthDay)
        Assert.Equal(TCReader.Sexes.Female, info.Sex)
        ' The nine-digit DAK with trailing spaces comes out trimmed, with a hyphen before the last
        ' four digits.
        Assert.Equal("78701-1234", info.ZipCode)
        Assert.Equal("AUSTIN", info.City)

        ' Without the header, and with month 13 in the expiry, the read is BadRead and the expiry
        ' falls back to the far-future value asserted.
        Dim bad = New TCReader.TCReader().ParseBarCodeString("DCSQUINTERO" & vbCrLf & "DBA20271331")
        Assert.Equal(TCReader.ReadStatus.BadRead, bad.ReadStatus)
        Assert.Equal(#1/1/9999#, bad.ExpirationDate)
    End Sub
End Class

Public Class Check21Tests

    <Fact>
    Public Sub ABatchWithACheckThatBreaksTheRulesIsNotSent()
        Dim data As New PeldaLin.PeldaLinHelper
        Dim location As New ZaldaLia.Location(data)
        ' The Check21 URL is on the local machine, and the batch is expected to be refused before
        ' anything is sent.
        location.Check21URL = "http://127.0.0.1:9/unused"
        Dim good As New ZaldaLia.Check(data) With {.CheckNo = 1001, .TransAmount = 250, .RawMICR = "T011000015T12345678U1001"}
        ' The first check has both sides imaged; the second has neither.
        good.CheckImageS1 = New Drawing.Bitmap(8, 4) : good.CheckImageS2 = New Drawing.Bitmap(8, 4)
        Dim noImage As New ZaldaLia.Check(data) With {.CheckNo = 1002, .TransAmount = 90, .RawMICR = "T011000015T12345678U1002"}
        Dim trx = {New ZaldaLia.Transaction(data) With {.Check = good}, New ZaldaLia.Transaction(data) With {.Check = noImage}}

        ' The whole batch fails with one message naming check 1002, the one without images.
        Dim result = New TCCheck21.Check21().ProcessCheck21(location, trx, False)
        Assert.Equal(TCProcessor.TCProcessorHelper.StatusCodes.Failed, result.Status)
        Assert.Equal("Check 1002: both sides of the check must be imaged", result.ErrorMessage)
    End Sub

    <Fact>
    Public Sub ARequestWrittenUnderACommaCultureSendsItsAmountWithAPoint()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' German culture writes decimals with a comma. The Check21 file must still carry 315.40
        ' with a point and two decimals, while the CheckGuard file gives 315.4.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        ' One temp file is overwritten by each call and read back right after it.
        Dim request As New TCProcessor.TCProcessorHelper With {.FilePath = Path.GetTempFileName, .Amount = 315.4,
            .TenderType = TCProcessor.TCProcessorHelper.TenderTypes.Check21, .PaymentType = TCProcessor.TCProcessorHelper.PaymentTypes.Debit,
            .CheckDetails = New TCProcessor.TCProcessorHelper.Check With {.RoutingNumber = "011000015", .AccountNumber = "12345678", .CheckNumber = "1001", .RawMICR = ""}}
        Try
            Assert.Equal(TCProcessor.TCProcessorHelper.StatusCodes.Success, request.ProcessCheck21(False).Status)
            Assert.Equal("315.40", XDocument.Load(request.FilePath).Descendants("Payment").Single.@amount)
            Assert.Equal(TCProcessor.TCProcessorHelper.StatusCodes.Success, request.ProcessCheckGuard(False).Status)
            Assert.Equal("315.4", XDocument.Load(request.FilePath).Descendants("CheckDetails").Single.@amount)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            File.Delete(request.FilePath)
        End Try
    End Sub
End Class

Public Class PrintTests

    <Fact>
    Public Sub AReportIsPrintedWithItsParametersAndSelection()
        Dim folder = Path.Combine(Path.GetTempPath, "reports-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        ' One second back, so output written as the test starts still counts.
        Dim before As Date = Now.AddSeconds(-1)
        Try
            ' A .rpt here is a text file giving its title and its parameters StartDate, Teller and
            ' PrintDetails.
            File.WriteAllText(Path.Combine(folder, "Drawer Report.rpt"), "Title=Drawer Report" & vbLf & "Parameters=StartDate,Teller,PrintDetails")
            Dim helper As New TCPrint.TCPrintHelper
            ' EnumerateReports returns full paths joined with a backslash.
            Assert.Equal({folder & "\Drawer Report.rpt"}, helper.EnumerateReports(folder))
            helper.ReportPath = Path.Combine(folder, "Drawer Report.rpt")
            helper.SelectionFormula = "{Drawer.UID} = '7'"
            helper.PrintDetails = False
            ' Two parameters are passed by name and value, and PrintDetails comes from the
            ' property. The output must show the passed Teller, the property's False and the
            ' selection formula.
            helper.PrintReport(True, {"StartDate", "Teller"}, {"3/7/2024", "maria"})

            Dim printed = PrintedSince(before)
            Assert.Contains("Teller: maria", printed)
            Assert.Contains("PrintDetails: False", printed)
            Assert.Contains("Selection: {Drawer.UID} = '7'", printed)
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub
End Class
