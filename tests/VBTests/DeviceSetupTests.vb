Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The device page of the started program's setup screen: each device's test or choice raised from its
''' own control, on the device stand-ins' folder ("devices" beside the tests, as no DeviceFolder setting
''' is given).
''' </summary>
Public Class DeviceSetupTests
    Implements IClassFixture(Of StartedProgram)
    Implements IDisposable

    Private ReadOnly Program As StartedProgram
    ''' <summary>
    ''' Fixture shared by the whole class; the constructor asserts it started, and the tests read
    ''' and clear its Errors list.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
    ''' <summary>
    ''' Every settings value found at construction, by name; Dispose writes each one back, undoing
    ''' what the setup screen's OK saved during the test.
    ''' </summary>
    Private ReadOnly settings As New Dictionary(Of String, Object)

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this runs before every test.
    ''' </summary>
    Public Sub New(ByVal program As StartedProgram)
        Me.Program = program
        Assert.True(program.Started)
        ' Sets the program's main-form reference to frmFastCash, so program code that reaches the
        ' main form through frmMelvaLor gets this form.
        MelvaLor.mdlMain.frmMelvaLor = MelvaLor.My.MyProject.Forms.frmFastCash
        ' Deleting first drops files left by an earlier test; CreateDirectory alone would keep
        ' them.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        ' Errors collected before this test are dropped, so each test's Assert.Empty sees only its
        ' own.
        program.Errors.Clear()
        ' Each value is copied by name into the dictionary that Dispose restores from.
        For Each v As System.Configuration.SettingsPropertyValue In MelvaLor.My.MySettings.Default.PropertyValues
            settings(v.Name) = v.PropertyValue
        Next
    End Sub

    ''' <summary>The setup saves the devices chosen: the next test class starts on the settings it found.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Recursive delete, which also removes anything written under it, such as printers output.
        Directory.Delete(folder, True)
        For Each name As String In settings.Keys
            ' The settings indexer takes the name, so each captured value goes back to the same
            ' setting.
            MelvaLor.My.MySettings.Default(name) = settings(name)
        Next
        ' Without Save the restored values would stay in memory only, and the values the test's OK
        ' saved would remain in the store.
        MelvaLor.My.MySettings.Default.Save()
    End Sub

    ''' <summary>
    ''' Friend and Shared, so other test classes can open the setup screen in the same way.
    ''' </summary>
    Friend Shared Function OpenSetup() As MelvaLor.frmSetup
        Dim setup As New MelvaLor.frmSetup
        setup.Show()
        ' DoEvents lets the messages from Show be processed before the test starts setting
        ' controls.
        Application.DoEvents()
        ' The store's required fields, so that OK saves.
        setup.txtCompanyName.Text = "Harbor Check Cashing"
        setup.txtCity.Text = "Springfield"
        setup.txtST.Text = "IL"
        setup.txtZip.Text = "62701"
        setup.txtOwner1.Text = "Ann Owner"
        ' The caller owns the form and disposes it with Using.
        Return setup
    End Function

    ''' <summary>
    ''' Raises a button, answering the boxes it opens by their caption (Answers); onBox acts on the first box
    ''' first. Returns the captions seen.
    ''' </summary>
    Private Function Press(ByVal button As Button, ByVal replies As Dictionary(Of String, DialogResult), Optional ByVal onBox As Action(Of Form) = Nothing) As List(Of String)
        ' Answers is in place before the click, so boxes the handler opens are answered during the
        ' call; the Return reads Captions before Using disposes it.
        Using answers As New Answers(Program, replies) With {.Fill = onBox}
            ' PerformClick runs the click handler synchronously; every box it opens is handled
            ' before it returns.
            button.PerformClick()
            Return answers.Captions
        End Using
    End Function

    ''' <summary>
    ''' Depth-first search for the first visible PictureBox that has an image; a control is checked
    ''' before its children, and Nothing comes back when none is found.
    ''' </summary>
    Private Shared Function ShownImage(ByVal parent As Control) As Bitmap
        For Each c As Control In parent.Controls
            ' The image is copied into a new Bitmap, so the result stays usable after the form and
            ' its picture are disposed.
            If TypeOf c Is PictureBox AndAlso c.Visible AndAlso CType(c, PictureBox).Image IsNot Nothing Then Return New Bitmap(CType(c, PictureBox).Image)
            Dim inner As Bitmap = ShownImage(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub TheTestedCheckScannerBecomesTheProgramsScanner()
        ' MICR text the scanner device reads; the test checks that it comes back unchanged.
        File.WriteAllText(Path.Combine(folder, "micr.txt"), "T011000015T12345678U1001$0000012345$")
        Using setup = OpenSetup()
            setup.chkScanner.Checked = True
            setup.cboCOMPort.SelectedItem = "STX_USB"
            ' PerformClick does nothing on a disabled button, so this assert keeps the click below
            ' from passing silently.
            Assert.True(setup.btnTestScanner.Enabled)
            ' Only "Success" gets a reply; the captions are expected as Success and then
            ' Configuration Complete, in that order.
            Dim boxes = Press(setup.btnTestScanner, New Dictionary(Of String, DialogResult) From {{"Success", DialogResult.Yes}})
            Assert.Equal({"Success", "Configuration Complete"}, boxes)
            setup.Close()
        End Using
        ' Checked after the form is closed: the test button has set the program's global reader on
        ' the chosen device.
        Assert.True(MelvaLor.mdlMain.IsScannerInitialized)
        Assert.Equal("STX_USB", MelvaLor.mdlMain.ChkReader.DeviceName)
        ' The program's reader now feeds the scanner's check.
        Assert.True(MelvaLor.mdlMain.ChkReader.IsCheckPresent)
        ' The raw MICR data is expected to match the file byte for byte.
        Assert.Equal("T011000015T12345678U1001$0000012345$", MelvaLor.mdlMain.ChkReader.ProcessDocument().MICRData.RawMICRData)
        ' Closes the global reader before the next test opens the scanner.
        MelvaLor.mdlMain.ChkReader.CloseScanner()
    End Sub

    <Fact>
    Public Sub ACardSwipeOnTheReaderChosenInSetupFillsTheCustomer()
        ' Swipe data whose name field SETUP$SALLY$Q is read as last name SETUP and first name
        ' SALLY, as the asserts below check.
        File.WriteAllText(Path.Combine(folder, "swipe.txt"), "%TXAUSTIN^SETUP$SALLY$Q^100 MAIN ST^?" & ";6360151234567=2104197301159?" & "%!!787011234" & Space(18) & "M600?")
        Using setup = OpenSetup()
            setup.TabControl1.SelectedTab = setup.tbPrinters
            ' Takes the first entry whose name starts with IMAGESAFE, ignoring case; First throws
            ' if none does, which fails the test.
            setup.cboMSR.SelectedItem = setup.cboMSR.Items.Cast(Of String).First(Function(d) d.ToUpper.StartsWith("IMAGESAFE"))
            ' OK closes with DialogResult.OK because OpenSetup filled the required fields; it
            ' saves the chosen reader.
            setup.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, setup.DialogResult)
        End Using
        ' A new customers form gets the reader from the saved settings, not from the setup form.
        Using customers As New MelvaLor.frmCustomers
            customers.Show()
            Application.DoEvents()
            customers.btnScanMAG.PerformClick()
            Assert.Equal("SALLY", customers.txtCustFirst.Text)
            Assert.Equal("SETUP", customers.txtCustLast.Text)
            customers.Close()
        End Using
        ' No error was reported during the setup or the swipe.
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheWebcamTestShowsTheCamerasPicture()
        ' An 80×60 picture filled red is used as the webcam image; its centre pixel is checked
        ' below.
        Using bmp As New Bitmap(80, 60)
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.Red)
            End Using
            bmp.Save(Path.Combine(folder, "webcam.png"), ImageFormat.Png)
        End Using
        ' shown is set inside the box callback; camera keeps the chosen name for the check made
        ' after the form is gone.
        Dim shown As Bitmap = Nothing, camera As String
        Using setup = OpenSetup()
            setup.TabControl1.SelectedTab = setup.tbPrinters
            ' Index 1 picks the second entry; its text is compared with the Camera setting
            ' afterwards.
            setup.cboCameras.SelectedIndex = 1
            camera = setup.cboCameras.Text
            Assert.True(setup.btnTestWebcam.Enabled)
            ' No replies are given; when frmPicture opens, its picture is copied before the form
            ' is closed.
            Dim boxes = Press(setup.btnTestWebcam, New Dictionary(Of String, DialogResult), Sub(f) If TypeOf f Is MelvaLor.frmPicture Then shown = ShownImage(f))
            Assert.Single(boxes)
            setup.Close()
        End Using
        ' Integer division picks the centre pixel, here (40, 30) of the 80×60 copy.
        Assert.Equal(Color.Red.ToArgb, shown.GetPixel(shown.Width \ 2, shown.Height \ 2).ToArgb)
        ' The form is closed without OK, yet the Camera setting already holds the tested camera.
        Assert.Equal(camera, MelvaLor.My.MySettings.Default.Camera)
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheOPOSButtonListsThePointOfSaleDevices()
        ' Each line is type, name, description; the description keeps its own comma, as "Pole
        ' display, 2 lines" in the expected list shows.
        File.WriteAllLines(Path.Combine(folder, "posdevices.txt"), {"LineDisplay,PoleDisplay1,Pole display, 2 lines", "CashDrawer,Drawer1,Cash drawer"})
        Using setup = OpenSetup()
            setup.TabControl1.SelectedTab = setup.tbMisc
            ' The POS page lies in a tab control nested in the Misc tab, so both tabs are
            ' selected.
            setup.TabControl2.SelectedTab = setup.tbPOS
            setup.Button1.PerformClick()
            ' Only the descriptions are listed, in the order of the file.
            Assert.Equal({"Pole display, 2 lines", "Cash drawer"}, setup.ListBox1.Items.Cast(Of String))
            setup.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheDirectCashDrawerChosenInSetupPopsThroughTheReceiptPrinter()
        Using setup = OpenSetup()
            setup.TabControl1.SelectedTab = setup.tbPrinters
            setup.cboCashDrawer.SelectedItem = "Direct (through receipt printer)"
            ' Choosing the direct drawer shows the pop-codes box.
            Assert.True(setup.txtPopCodes.Visible)
            ' Comma-separated decimal byte values; the printer file must get exactly these five
            ' bytes.
            setup.txtPopCodes.Text = "27,112,0,25,250"
            ' The machine's printer (stubs/printer).
            setup.cboReceiptPrinter.SelectedItem = "PDF"
            setup.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, setup.DialogResult)
        End Using
        Assert.Equal("PDF", MelvaLor.My.MySettings.Default.ReceiptPrinter)
        ' Opening the form again shows that setup loads the saved printer back into the combo.
        Using again = OpenSetup()
            Assert.Equal("PDF", again.cboReceiptPrinter.Text)
            again.Close()
        End Using
        ' Clicking the main form's open-drawer menu sends the pop codes to the chosen printer,
        ' written to printers/PDF.prn in the device folder.
        MelvaLor.My.MyProject.Forms.frmFastCash.mnuOpenCashDrawer.RaiseClick()
        Assert.Equal(New Byte() {27, 112, 0, 25, 250}, File.ReadAllBytes(Path.Combine(folder, "printers", "PDF.prn")))
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheM2SYSProviderChosenInSetupIsWrittenToThePlugInsINI()
        Using setup = OpenSetup()
            ' The SecuGen server's port gives way to the plug-in's own.
            setup.cboBioProvider.SelectedIndex = 0
            setup.txtBioPort.Text = "10001"
            ' Port 10001 is typed while provider 0 is selected; after the switch to provider 1 the
            ' INI gets 1200, as asserted below.
            setup.cboBioProvider.SelectedIndex = 1
            ' The server box is enabled only once provider 1 is chosen.
            Assert.True(setup.txtBioServer.Enabled)
            setup.txtBioServer.Text = "127.0.0.1"
            setup.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, setup.DialogResult)
        End Using
        Dim ini As New TCINIAccess.TCINIAccess
        ' OK wrote the client INI's Server section; it is read back with an empty default.
        Assert.Equal("127.0.0.1", ini.ReadINI(MelvaLor.mdlMain.BioPluginINIClientPath, "Server", "IP", ""))
        Assert.Equal("1200", ini.ReadINI(MelvaLor.mdlMain.BioPluginINIClientPath, "Server", "Port", ""))
        ' The provider index is stored as the string "1".
        Assert.Equal("1", MelvaLor.My.MySettings.Default.BioProvider)
        ' Both INI files are removed so that later runs do not find them.
        File.Delete(MelvaLor.mdlMain.BioPluginINIClientPath)
        File.Delete(MelvaLor.mdlMain.BioPluginINIServerPath)
    End Sub

    <Fact>
    Public Sub TheProgramStartsAfterTheDigitalPersonaReaderIsChosenInSetup()
        Using setup = OpenSetup()
            setup.cboBioProvider.SelectedIndex = 2
            setup.btnOK.PerformClick()
        End Using
        ' The setting's own style starts; a fixed style is switched at one start, and the next start runs.
        For Each style As String In {"freestyle", "fixed", ""}
            ' An empty style leaves the setting as the previous pass left it, so the third start
            ' runs with "fixed" still set.
            If style <> "" Then MelvaLor.My.MySettings.Default.FormStyle = style
            Assert.True(MelvaLor.mdlMain.StartUp())
            ' My.Forms gives a new frmFastCash after the previous one closed, so each pass
            ' registers the current instance.
            Dim main As MelvaLor.frmFastCash = MelvaLor.My.MyProject.Forms.frmFastCash
            MelvaLor.mdlMain.frmMelvaLor = main
            main.Show()
            Application.DoEvents()
            ' Expected visibility: freestyle True, fixed False, and True again on the third pass,
            ' after the switch.
            Assert.Equal(style <> "fixed", main.Visible)
            ' Set before Close, so closing the main form raises no shutdown prompts.
            MelvaLor.mdlMain.DisableShutdownPrompts = True
            main.Close()
        Next
        Assert.Empty(Program.Errors)
    End Sub

    ''' <summary>
    ''' libc calls for a pseudo-terminal; they need a Unix libc.
    ''' </summary>
    <DllImport("libc")> Private Shared Function posix_openpt(ByVal flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function grantpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function unlockpt(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function ptsname(ByVal fd As Integer) As IntPtr
    End Function
    <DllImport("libc")> Private Shared Function symlink(ByVal target As String, ByVal link As String) As Integer
    End Function
    <DllImport("libc")> Private Shared Function read(ByVal fd As Integer, ByVal buffer() As Byte, ByVal count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Shared Function close(ByVal fd As Integer) As Integer
    End Function

    <Fact>
    Public Sub ThePoleDisplayTestedInSetupShowsTheTotalDue()
        ' The pole display: a pseudo-terminal that the port COM5 links to (stubs/serial lets Mono open it).
        Dim terminal As Integer = posix_openpt(&H102)   ' O_RDWR | O_NOCTTY
        ' AndAlso stops at the first failing call, so the assert shows whether the terminal was
        ' opened, granted and unlocked.
        Assert.True(terminal >= 0 AndAlso grantpt(terminal) = 0 AndAlso unlockpt(terminal) = 0)
        ' A link left by an earlier run would make symlink fail, since it returns nonzero when the
        ' name exists.
        File.Delete("COM5")
        ' ptsname gives the terminal's device path as an ANSI C string; COM5 in the working
        ' directory links to it.
        Assert.Equal(0, symlink(Marshal.PtrToStringAnsi(ptsname(terminal)), "COM5"))
        Try
            Using setup = OpenSetup()
                setup.TabControl1.SelectedTab = setup.tbPrinters
                ' As the failure test shows, "COM: 7 []" is reported as COM7, so this entry stands
                ' for COM5.
                setup.cboPOSDisplayPort.Items.Add("COM: 5 []")
                setup.cboPOSDisplayPort.SelectedItem = "COM: 5 []"
                Assert.Equal({"Success"}, Press(setup.btnTestPOSDisplay, New Dictionary(Of String, DialogResult)))
                setup.btnOK.PerformClick()
                Assert.Equal(DialogResult.OK, setup.DialogResult)
            End Using
            ' 5.0 is formatted as currency in the current culture and right-aligned on the
            ' display.
            MelvaLor.mdlMain.SendDataToPOSDisplay("Total Due:", HorizontalAlignment.Left, 5.0.ToString("C2"), HorizontalAlignment.Right)
            Dim shown(4095) As Byte
            ' One read returns what the display has written so far, at most 4096 bytes; count is
            ' how many were read.
            Dim count As Integer = read(terminal, shown, New IntPtr(shown.Length)).ToInt32
            ' Contains only checks for the label, not the other bytes sent.
            Assert.Contains("Total Due:", System.Text.Encoding.ASCII.GetString(shown, 0, count))
            Assert.Empty(Program.Errors)
        Finally
            ' The Finally block releases the port, link and terminal even when an assert fails;
            ' the port closes before its link is removed.
            MelvaLor.mdlMain.POSDisplayRS232.Close()
            File.Delete("COM5")
            close(terminal)
        End Try
    End Sub

    <Fact>
    Public Sub ASerialDeviceThatCannotBeOpenedReportsItsPort()
        Using setup = OpenSetup()
            setup.TabControl1.SelectedTab = setup.tbPrinters
            ' No device is on COM7.
            setup.cboPOSDisplayPort.Items.Add("COM: 7 []")
            setup.cboPOSDisplayPort.SelectedItem = "COM: 7 []"
            ' The captions are not checked; the failure is reported through Program.Errors.
            Press(setup.btnTestPOSDisplay, New Dictionary(Of String, DialogResult))
            setup.Close()
        End Using
        ' The port entry "COM: 7 []" shows up as COM7 in the message.
        Assert.Equal({"There was an error connecting to your POS display on port: COM7"}, Program.Errors)
        Assert.False(MelvaLor.mdlMain.POSDisplayRS232.IsOpen)
        ' Clears the expected error from the shared fixture.
        Program.Errors.Clear()
    End Sub
End Class
