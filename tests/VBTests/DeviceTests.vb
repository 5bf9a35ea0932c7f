Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports PeldaLin
Imports Xunit

''' <summary>
''' The device jobs through the program's own device code, on the stand-ins' device folder ("devices"
''' beside the tests, as no DeviceFolder setting is given). The fingerprint tests use the same folder,
''' so both classes are one collection and never run at once.
''' </summary>
<Collection("Device folder")>
Public Class DeviceTests
    Implements IDisposable

    ''' <summary>
    ''' Same path as the other device classes; that is why they share one collection.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")

    Public Sub New()
        ' Starts each test from an empty folder, with only the files the test writes.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Writes a PNG of the given size with one red pixel at (1, 1); width and height must be at
    ''' least 2 for that pixel. The tests check only the sizes.
    ''' </summary>
    Private Sub DropImage(ByVal name As String, ByVal width As Integer, ByVal height As Integer)
        Using bmp As New Bitmap(width, height)
            bmp.SetPixel(1, 1, Color.Red)
            bmp.Save(Path.Combine(folder, name), ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' Asserts InitializeScanner here, so a test fails at the point where the scanner would not
    ''' open.
    ''' </summary>
    Private Function OpenReader(ByVal readType As ZaldaLia.CheckReader.ReadTypes) As ZaldaLia.CheckReader
        Dim reader As New ZaldaLia.CheckReader
        reader.ReadType = readType
        reader.DeviceName = "STX_USB"
        Assert.True(reader.InitializeScanner)
        Return reader
    End Function

    <Fact>
    Public Sub ACheckScanFillsTheCheckInfoFromItsMICRLine()
        ' The asserts below read this line as routing 011000015, account 12345678 and check 1001,
        ' with 0000012345 as the amount 123.45.
        File.WriteAllText(Path.Combine(folder, "micr.txt"), "T011000015T12345678U1001$0000012345$")
        ' Front and back images; the front's width of 60 comes back as ImageS1.Width.
        DropImage("check-front.png", 60, 30)
        DropImage("check-back.png", 60, 30)
        Dim reader = OpenReader(ZaldaLia.CheckReader.ReadTypes.OCRRead)
        Assert.True(reader.IsCheckPresent)

        Dim scanned = reader.ProcessDocument()
        Assert.Equal(ZaldaLia.CheckReader.Results.Success, scanned.Result)
        ' The raw MICR text is parsed separately from the scan.
        Dim info = New TCReader.TCReader().ParseMICRString(scanned.MICRData.RawMICRData)
        Assert.Equal(TCReader.ReadStatus.Valid, info.ReadStatus)
        Assert.Equal("011000015", info.RoutingNumber)
        Assert.Equal("12345678", info.AccountNumber)
        Assert.Equal("1001", info.CheckNumber)
        Assert.Equal(123.45, info.CheckAmount)
        Assert.Equal(60, scanned.MICRData.ImageS1.Width)
        Assert.NotNull(scanned.MICRData.ImageS2)
        ' The fed check has left the feeder, so auto-feed does not scan it twice.
        Assert.False(reader.IsCheckPresent)
        reader.CloseScanner()
    End Sub

    <Fact>
    Public Sub ACheckWithoutAMICRLineIsRejectedButKeepsItsImages()
        ' Only a front image is written, with no micr.txt, so the scan has no MICR line.
        DropImage("check-front.png", 40, 20)
        Dim reader = OpenReader(ZaldaLia.CheckReader.ReadTypes.Manual)
        ' The return value is ignored; the reader's own Result and MICRData are checked.
        reader.ProcessDocument()
        Assert.Equal(ZaldaLia.CheckReader.Results.Rejected, reader.Result)
        ' Rejected, yet the front image is still kept.
        Assert.NotNull(reader.MICRData.ImageS1)
        ' Nothing left in the feeder: the next scan fails.
        reader.ProcessDocument()
        Assert.Equal(ZaldaLia.CheckReader.Results.Failed, reader.Result)
        ' A failed scan leaves no image.
        Assert.Null(reader.MICRData.ImageS1)
    End Sub

    <Fact>
    Public Sub ACardSwipeFillsTheCustomersIDFields()
        ' Name field DOE$JOHN$Q gives last name DOE and first name JOHN; the third track gives the
        ' ZIP 78701-1234.
        File.WriteAllText(Path.Combine(folder, "swipe.txt"), "%TXAUSTIN^DOE$JOHN$Q^100 MAIN ST^?" & ";6360151234567=2104197301159?" & "%!!787011234" & Space(18) & "M600?")
        ' A reader made for one swipe opens its device for the call, as the customer forms use it.
        Dim reader As New ZaldaLia.CheckReader
        reader.ReadType = ZaldaLia.CheckReader.ReadTypes.MaGRead
        reader.DeviceName = "IMAGESAFE.IMAGESAFE001"
        ' No InitializeScanner call: ProcessDocument alone handles this swipe.
        reader.ProcessDocument()
        ' A swipe ends as Accepted, whereas a check scan ends as Success.
        Assert.Equal(ZaldaLia.CheckReader.Results.Accepted, reader.Result)
        ' The swipe text comes back in RawMICRData and is parsed as magnetic-stripe data.
        Dim mag = New TCReader.TCReader().ParseMAGString(reader.MICRData.RawMICRData)
        Assert.Equal(TCReader.ReadStatus.Success, mag.ReadStatus)
        Assert.Equal("JOHN", mag.FirstName)
        Assert.Equal("DOE", mag.LastName)
        Assert.Equal("100 MAIN ST", mag.Address)
        Assert.Equal("78701-1234", mag.ZipCode)
    End Sub

    <Fact>
    Public Sub AnIDScanGivesTheCardImage()
        ' A 50×32 card image; its height of 32 comes back in ImageS1.
        DropImage("idcard.png", 50, 32)
        Dim reader As New ZaldaLia.CheckReader
        reader.ReadType = ZaldaLia.CheckReader.ReadTypes.Scan
        reader.DeviceName = "STX.STX001"
        reader.ColorOption = "1"
        ' With ColorOption "1", the Color capability must be something other than NONE.
        Assert.NotEqual("NONE", reader.GetDeviceCapabilities("Color"))
        Assert.Equal(ZaldaLia.CheckReader.Results.Success, reader.ProcessDocument.Result)
        Assert.Equal(32, reader.MICRData.ImageS1.Height)
    End Sub

    <Fact>
    Public Sub AScannerThatIsNotAttachedFailsToInitialise()
        ' Without the folder no devices are found; it is recreated at the end because Dispose
        ' deletes it, and Directory.Delete throws on a missing folder.
        Directory.Delete(folder, True)
        Dim reader As New ZaldaLia.CheckReader
        Assert.Empty(reader.GetAvailableDevices)
        reader.DeviceName = "STX_USB"
        Assert.False(reader.InitializeScanner)
        Assert.Equal(60, reader.LastErrorCode)
        ' A different device name fails the test in the same way.
        Assert.False(reader.TestScanner("EXCELLA_USB"))
        Directory.CreateDirectory(folder)
    End Sub

    <Fact>
    Public Sub AWebcamPictureComesAtThePreviewSize()
        ' An 80×60 image serves as the only camera, so exactly one device is listed.
        DropImage("webcam.png", 80, 60)
        Dim capture As New TCVideo.Capture
        Dim cams = capture.GetAvailableDevices
        Assert.Single(cams)
        Using box As New Windows.Forms.PictureBox
            ' A 40×30 preview is half the image's 80×60; the asserts expect the picture scaled to
            ' the preview size.
            box.Size = New Size(40, 30)
            Using cam As New TCVideo.Capture(cams(0).DeviceName, box)
                Dim img = cam.GetCurrentImage
                Assert.Equal(40, img.Width)
                Assert.Equal(30, img.Height)
                ' Taking the picture also puts it in the preview box.
                Assert.NotNull(box.Image)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub OpenCashDrawerPopsTheDrawerOfTheSettings()
        ' Settings are changed in memory only; Reload in Finally discards them whatever the
        ' outcome.
        With MelvaLor.My.MySettings.Default
            Try
                ' Through the receipt printer, with the setup screen's pop codes.
                .Item("CashDrawer") = "Direct (through receipt printer)"
                ' The printer name picks the output file printers/Receipt.prn in the device
                ' folder.
                .Item("ReceiptPrinter") = "Receipt"
                .Item("PopCodes") = "27,112,0,25,250"
                Assert.True(MelvaLor.mdlMain.OpenCashDrawer())
                Assert.Equal(New Byte() {27, 112, 0, 25, 250}, File.ReadAllBytes(Path.Combine(folder, "printers", "Receipt.prn")))
                ' A code that is not a byte sends nothing.
                .Item("PopCodes") = "27,300"
                ' 300 is not a byte, so nothing is sent; the file stays at the earlier five bytes.
                Assert.False(MelvaLor.mdlMain.OpenCashDrawer())
                Assert.Equal(5, New FileInfo(Path.Combine(folder, "printers", "Receipt.prn")).Length)
                ' A drawer of its own gets the drawer kick on its device.
                .Item("CashDrawer") = Path.Combine(folder, "drawer")
                Assert.True(MelvaLor.mdlMain.OpenCashDrawer())
                Assert.Equal(New Byte() {27, 112, 0, 25, 250}, File.ReadAllBytes(Path.Combine(folder, "drawer")))
                .Item("CashDrawer") = "None"
                ' "None" opens no drawer and returns False.
                Assert.False(MelvaLor.mdlMain.OpenCashDrawer())
            Finally
                .Reload()
            End Try
        End With
    End Sub

    <Fact>
    Public Sub AnINIValueIsWrittenAndReadBack()
        Dim ini As New TCINIAccess.TCINIAccess
        Dim iniPath = Path.Combine(folder, "micrdev.ini")
        ini.WriteINI(iniPath, "DEVICE0", "Name", "STX_ETHER")
        ini.WriteINI(iniPath, "DEVICE0", "ConnectionString", "127.0.0.1")
        ini.WriteINI(iniPath, "Server", "Port", "1200")
        ' Lowercase section and key overwrite the same entry, so the read below with the original
        ' casing gets the new value.
        ini.WriteINI(iniPath, "device0", "connectionstring", "127.0.0.2")
        Assert.Equal("STX_ETHER", ini.ReadINI(iniPath, "DEVICE0", "Name", ""))
        ' The value exists, so the default is ignored.
        Assert.Equal("127.0.0.2", ini.ReadINI(iniPath, "DEVICE0", "ConnectionString", "192.168.1.254"))
        ' A missing section gives back the default.
        Assert.Equal("192.168.1.254", ini.ReadINI(iniPath, "DEVICE1", "ConnectionString", "192.168.1.254"))
        ' Reading with only the path lists the section names, each ending in a null character, in
        ' the order they were written.
        Assert.Equal("DEVICE0" & vbNullChar & "Server" & vbNullChar, ini.ReadINI(iniPath))
        ini.DeleteINI(iniPath, "DEVICE0", "Name")
        ' Reading a section lists its keys; after Name is deleted only ConnectionString remains,
        ' in its first-written casing.
        Assert.Equal("ConnectionString" & vbNullChar, ini.ReadINI(iniPath, "DEVICE0"))
        ' DeleteINI without a key removes the whole section.
        ini.DeleteINI(iniPath, "DEVICE0")
        Assert.Equal("1200", ini.ReadINI(iniPath, "Server", "Port"))
        Assert.Equal("Server" & vbNullChar, ini.ReadINI(iniPath))
    End Sub
End Class

''' <summary>
''' The fingerprint reader's jobs on the program's database (the stand-in started by .ci/run).
''' </summary>
<Collection("Device folder")>
Public Class FingerprintTests
    Implements IClassFixture(Of MelvaLorDatabase)

    ''' <summary>
    ''' Database helper from the shared fixture, passed to each fingerprint object.
    ''' </summary>
    Private ReadOnly data As PeldaLinHelper
    Private ReadOnly folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
    ''' <summary>
    ''' Set by the event handlers; each assert reads it right after the call, so the events are
    ''' raised before Enroll or Identify returns.
    ''' </summary>
    Private enrolled As String
    Private identified As String

    Public Sub New(ByVal db As MelvaLorDatabase)
        data = db.Data
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
    End Sub

    ''' <summary>
    ''' A new fingerprint object whose completion events record their results in the two fields.
    ''' </summary>
    Private Function Reader() As TCFingerprint.TCFingerprint
        Dim fp As New TCFingerprint.TCFingerprint(data, Nothing)
        AddHandler fp.OnEnrollmentComplete, Sub(status, result) enrolled = result
        AddHandler fp.OnIdentifyComplete, Sub(result) identified = result
        Return fp
    End Function

    <Fact>
    Public Sub AnEnrolledFingerprintIdentifiesItsCustomer()
        ' New GUIDs keep these customers apart from any enrolled in the shared database before.
        Dim first = Guid.NewGuid.ToString, second = Guid.NewGuid.ToString
        Using bmp As New Bitmap(16, 16)
            ' A random colour at one pixel makes this run's print unlike prints enrolled on
            ' earlier runs.
            bmp.SetPixel(3, 5, Color.FromArgb(New Random().Next))
            bmp.Save(Path.Combine(folder, "fingerprint.png"), ImageFormat.Png)
        End Using
        Using fp = Reader()
            fp.Enroll(first)
            ' Enrolment results as strings: "0" here, "-2" when the same customer is enrolled
            ' again, and the first customer's id when another customer offers the same print.
            Assert.Equal("0", enrolled)
            Assert.Equal(16, fp.Picture.Width)
            fp.Identify()
            Assert.Equal(first, identified)
            ' The same print is not enrolled again, for this customer or another.
            fp.Enroll(first)
            Assert.Equal("-2", enrolled)
            fp.Enroll(second)
            Assert.Equal(first, enrolled)
            fp.Delete(first)
            fp.Identify()
            ' After Delete, the print is no longer identified, so the result is empty.
            Assert.Equal("", identified)
        End Using
        ' This class has no Dispose, so the test removes the folder itself.
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub AFingerprintEnrolledThroughTheClientIsIdentifiedByTheServerAndRemoved()
        ' The server's table in the tests' data source, and a server configuration that names it.
        Dim login As New System.Data.Odbc.OdbcConnectionStringBuilder(If(Environment.GetEnvironmentVariable("MELVALOR_TEST_DSN"), "DSN=MelvaLor;UID=melvalor;PWD=melvalor"))
        Using cn As New System.Data.Odbc.OdbcConnection(login.ConnectionString)
            cn.Open()
            ' The script next to the tests builds the server's table before the server starts.
            Call New System.Data.Odbc.OdbcCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FirTable.sql")), cn).ExecuteNonQuery()
        End Using
        Dim config As String = Path.Combine(Path.GetTempPath(), "dralevio-test.config")
        ' One setting per LF-ended line; dbname and provider both take the DSN.
        File.WriteAllText(config, "dbtype=2" & vbLf & "dbname=" & login.Dsn & vbLf & "provider=" & login.Dsn & vbLf & "username=" & CStr(login("UID")) & vbLf & "password=" & CStr(login("PWD")) & vbLf)
        ' Port 0 lets the system pick a free loopback port; the listener is stopped so that the
        ' server can bind to it.
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        ' The DBPath value exists only around Listen and is deleted right after, so the server
        ' reads its configuration while starting.
        Using key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\DraleVio")
            key.SetValue("DBPath", config)
            Call New NorveRia.BioSocket().Listen(port)
            key.DeleteValue("DBPath")
        End Using
        ' The print on the reader stand-in gives the template, sent as the FIR's text.
        Using bmp As New Bitmap(16, 16)
            bmp.SetPixel(3, 5, Color.FromArgb(New Random().Next))
            bmp.Save(Path.Combine(folder, "fingerprint.png"), ImageFormat.Png)
        End Using
        Dim template() As Byte = Nothing, picture As Image = Nothing
        ' Capture fills template and picture through its ByRef arguments and returns True on
        ' success.
        Assert.True(New FingerprintReader.FingerReader().Capture(template, picture))
        Dim fir As String = Convert.ToBase64String(template)

        ' The client connects to the host and port in these shared fields.
        DraleVio.DraleVioAPI.pRemoteHost = "127.0.0.1"
        DraleVio.DraleVioAPI.pRemotePort = port
        Dim client As New DraleVio.NorveRia
        client.Connect()
        Assert.Equal(0, client.EnrollFIR(fir, 42, "customer-42", DraleVio.DraleVioAPI.eRole.ROLE_ADMIN, True))
        ' The same FIR under another customer gives the code 10701 instead of 0.
        Assert.Equal(10701, client.EnrollFIR(fir, 43, "customer-43", DraleVio.DraleVioAPI.eRole.ROLE_USER, True))
        Assert.Equal(0, client.IdentifyFIR(fir))
        ' A successful identification puts the match's name, number and role in shared fields of
        ' the API.
        Assert.Equal("customer-42", DraleVio.DraleVioAPI.pAlpha)
        Assert.Equal(42, DraleVio.DraleVioAPI.pNumeric)
        Assert.Equal(DraleVio.DraleVioAPI.eRole.ROLE_ADMIN, DraleVio.DraleVioAPI.pRole)
        Assert.Equal(0, client.svrRemoveFIR(fir))
        ' Once the FIR is removed, identifying the same FIR returns 10202.
        Assert.Equal(10202, client.IdentifyFIR(fir))
        client.Disconnect()
        Directory.Delete(folder, True)
    End Sub
End Class
