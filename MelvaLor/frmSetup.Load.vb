' Fills the settings form's controls from saved application settings, detected hardware and
' database-held system options. Work runs in a fixed order: printer, scanner, camera, port and
' data source lists are built first. Saved values are then selected into those lists through
' SetComboBox and direct assignments. Only after that are controls disabled or hidden by
' FCSecurity access checks and the edition locks. Most device probes sit in their own nested Try,
' so a failing driver leaves a list holding just "None" instead of ending the load. When the first
' tab is tagged "DB", the system options and location list are skipped.
#Region "Imports"
Imports MelvaLor.Globalization

Imports System.Threading
Imports System.Globalization
Imports System.Drawing.Printing

Imports TCINIAccess.TCINIAccess
Imports TelvoMex.TelvoMexHelper

Imports OdbcDotNet.OdbcDataSourceManager
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports TCDebug

Imports NortaVia.NortaViaHelper
#End Region

Partial Public Class frmSetup
    Inherits Form

    ''' <summary>
    ''' Fills every list on the settings screen, then loads the saved values into them, then applies
    ''' the access locks. Loading, the access locks and the final locks each sit in their own Try, so
    ''' an exception skips only the rest of its own part, the locks still run, and the error is logged.
    ''' </summary>
    Private Sub frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The wait cursor set here stays until the last line of the sub, which sits after all
            ' three Try blocks.
            Cursor = Cursors.WaitCursor
            '==========================================================
            'Set the theme for screens _except_ the main Options screen
            '----------------------------------------------------------
            If (TabControl1.TabPages.Count > 1) Then SetTheme(Me, CharacterCasing.Normal, True)

            ' Unless the FormStyle setting is "fixed" (in any letter case, through ToLower), the
            ' form is shown and DoEvents lets it paint before the slower printer, scanner, camera
            ' and port enumeration below.
            If My.Settings.FormStyle.ToLower() <> "fixed" Then
                Show()
                Application.DoEvents()
            End If
            '----------------------------------------------------------

            If Not IsNothing(StoreLocation) Then mTempSystemAccess = StoreLocation.BumpCode
            '-----------------------------------------

            '=========================================
            'set the language combobox
            '-----------------------------------------
            Dim sCultures() As CultureInfo = System.Globalization.CultureInfo.GetCultures(CultureTypes.SpecificCultures)
            ' Only the five listed cultures are offered, each matched on the exact text of its
            ' DisplayName.
            For i As Integer = 0 To sCultures.Length - 1
                Select Case sCultures(i).DisplayName
                    Case "Spanish (Mexico)", _
                         "English (United States)", _
                         "Arabic (Saudi Arabia)", _
                         "French (Canada)", _
                         "Hindi (India)"
                        cboLanguage.Items.Add(sCultures(i).DisplayName)
                    Case "ar", "en", "es", "fr", "hi"
                        cboLanguage.Items.Add(sCultures(i).DisplayName)
                End Select
                Console.WriteLine(sCultures(i).DisplayName + " >> " + sCultures(i).Name)
            Next
            ' Selecting the current culture's display name makes the combo show the active
            ' language when it is one of the listed entries.
            cboLanguage.SelectedItem = System.Windows.Forms.Application.CurrentCulture.DisplayName
            '-----------------------------------------

            '===========================================
            'set the theme picker for the new functions
            '-------------------------------------------
            Dim sTheme As String = ""
            ' Every eThemeStyle name is added in declaration order, and the one equal to the
            ' current theme's name is selected.
            For Each sTheme In System.Enum.GetNames(GetType(eThemeStyle))
                cboTheme.Items.Add(sTheme)
                If sTheme = MyTheme.ThemeStyle.ToString() Then
                    ' Internal is raised only for the duration of this selection and lowered right
                    ' after, so it is True exactly while the load itself changes cboTheme.
                    Internal = True
                    cboTheme.SelectedItem = sTheme
                    Internal = False
                End If
            Next
            '-------------------------------------------
            If FCSecurity.CheckSystemAccess(32768L) Then cboStartupScreen.Items.Add("Buy Gold")
            If FCSecurity.CheckSystemAccess(65536L) Then cboStartupScreen.Items.Add("New Loan")
            SetComboBox(cboStartupScreen, My.Settings.StartupScreen)

            '===========================================
            'set the printer comboboxes
            '-------------------------------------------
            Dim currentPrinter As Integer = -1
            ' All three printer lists receive the same names in the same order, so currentPrinter
            ' (starting at -1 and bumped before use) is the index of the just-added name in each
            ' list. With two printers where the second equals the saved ReportPrinter,
            ' cboReportPrinter.SelectedIndex becomes 1. A saved name that is no longer installed
            ' leaves that list unselected.
            For Each printername As String In PrinterSettings.InstalledPrinters
                currentPrinter += 1
                cboReceiptPrinter.Items.Add(printername)
                cboDepositSlipPrinter.Items.Add(printername)
                cboReportPrinter.Items.Add(printername)
                If My.Settings.ReceiptPrinter = printername Then cboReceiptPrinter.SelectedIndex = currentPrinter
                If My.Settings.DepositSlipPrinter = printername Then cboDepositSlipPrinter.SelectedIndex = currentPrinter
                If My.Settings.ReportPrinter = printername Then cboReportPrinter.SelectedIndex = currentPrinter
            Next
            '-------------------------------------------
            txtReceiptCount.Value = My.Settings.ReceiptCount
            ' DepositSlipPrinterSize "2" selects the 8-inch option. Any other value, including an
            ' empty one, selects 3-inch.
            If My.Settings.DepositSlipPrinterSize = "2" Then opt8inch.Checked = True Else opt3inch.Checked = True

            '===========================================
            'set the scanner comboboxes
            '-------------------------------------------
            cboScanner.Items.Add("None")
            cboCheckImageScanner.Items.Add("None")
            cboDocScanner.Items.Add("None")
            ' TWAIN devices are probed in a nested Try. If the helper throws, the error is logged
            ' and scannerDevices stays the empty array, leaving the three scanner lists with only
            ' their leading "None".
            Dim objScanHelper As New TelvoMex.TelvoMexHelper
            Dim scannerDevices() As String = {}
            'get the available TWAIN scanner devices and add them to the list
            Try
                scannerDevices = objScanHelper.GetAvailableDevices
            Catch ex As Exception
                LogError(ex)
            End Try
            If scannerDevices.Length > 0 Then
                For i As Integer = 0 To scannerDevices.Length - 1
                    cboScanner.Items.Add(scannerDevices(i))
                    cboCheckImageScanner.Items.Add(scannerDevices(i))
                    cboDocScanner.Items.Add(scannerDevices(i))
                Next
            End If

            '===========================================
            'set the camera combobox
            '-------------------------------------------
            Try
                ' The main camera path binds an array of TCVideo.Device objects, with a synthetic
                ' "None" device first. Any exception in this block drops to the fallback, which
                ' builds a plain string list from FCVideo.LoadDeviceList.
                Dim capCam As New TCVideo.Capture
                '----------------------------------------------------
                'get the Windows friendly device names for the cameras
                Dim cams() As TCVideo.Device = {}
                Try
                    cams = capCam.GetAvailableDevices()
                Catch ex As Exception
                    LogError(ex)
                End Try
                Dim noneCam As New TCVideo.Device
                noneCam.DeviceName = "None"
                noneCam.DevicePath = ""
                noneCam.DeviceClass = ""
                ' The array is sized one slot past the camera count. With no cameras, cams is
                ' empty, GetUpperBound returns -1, and dvList has one slot holding only "None".
                ' With three cameras, dvList has four slots and cams(k) lands at index k+1.
                Dim dvList(cams.GetUpperBound(0) + 1) As TCVideo.Device
                dvList(0) = noneCam
                For i As Integer = 1 To dvList.GetUpperBound(0)
                    dvList(i) = cams(i - 1)
                Next
                cboCameras.DataSource = dvList
                ' Through DataSource the combo items are the Device objects themselves, with
                ' DeviceName as the shown text, which is why the loop below casts each item back.
                cboCameras.DisplayMember = "DeviceName"

                ' The saved Camera setting is compared to each DeviceName with a case-sensitive
                ' String.Compare, and the first equal entry is selected.
                For ndx As Integer = 0 To cboCameras.Items.Count - 1
                    Dim cam As TCVideo.Device = CType(cboCameras.Items(ndx), TCVideo.Device)
                    If String.Compare(cam.DeviceName, My.Settings.Camera) = 0 Then
                        cboCameras.SelectedIndex = ndx
                        Exit For
                    End If
                Next
            Catch ex As Exception
                LogError(ex)
                Try
                    Dim camList() As String = {}
                    ' In the fallback, "None" is added and selected first, so each camera name
                    ' sits one index higher than in camList. A saved camera equal to camList(2)
                    ' selects index 3.
                    cboCameras.Items.Add("None")
                    cboCameras.SelectedIndex = 0
                    camList = FCVideo.LoadDeviceList()
                    If Not IsNothing(camList) Then
                        For i As Integer = 0 To camList.Length - 1
                            cboCameras.Items.Add(camList(i))
                            If My.Settings.Camera = camList(i) Then cboCameras.SelectedIndex = i + 1
                        Next
                    End If
                Catch exInner As Exception
                    LogError(Me, exInner, exInner.ToString(), "MelvaLor Error", True, True, False)
                End Try
            End Try

            '===========================================
            'set the MSR combobox
            '-------------------------------------------
            cboMSR.Items.Add("None")
            ' Ports reported by the check reader go in as raw strings to the COM port, check image
            ' scanner, scanner and MSR lists, ahead of the formatted serial port entries added
            ' further down.
            Dim chkReader As New ZaldaLia.CheckReader
            Dim ports() As String = chkReader.GetAvailableDevices()
            For i As Integer = 0 To ports.GetUpperBound(0)

                cboCOMPort.Items.Add(ports(i).ToString())
                cboCheckImageScanner.Items.Add(ports(i).ToString())
                cboScanner.Items.Add(ports(i).ToString())
                cboMSR.Items.Add(ports(i).ToString())
            Next
            ' The two fixed MSR choices follow the reader's ports, so their indexes shift with the
            ' number of ports found.
            cboMSR.Items.Add("Barcode Reader")
            cboMSR.Items.Add("Keyboard Wedge")

            '===========================================
            'set the Cash Draw combobox
            '-------------------------------------------
            cboCashDrawer.Items.Add("None")
            ' The saved CashDrawer text is written here and applied again through SetComboBox once
            ' every list is built.
            cboCashDrawer.Items.Add("Direct (through receipt printer)")
            cboCashDrawer.Text = My.Settings.CashDrawer

            txtPopCodes.Text = My.Settings.PopCodes


            chkCheckScannerUI.Checked = My.Settings.ShowCheckScannerUI
            chkOtherScannerUI.Checked = My.Settings.ShowOtherScannerUI
            chkDocScannerUI.Checked = My.Settings.ShowDocScannerUI

            '===========================================
            'set the RFID/Barcode Reader combo boxes
            '-------------------------------------------
            Dim COMPorts() As String = System.IO.Ports.SerialPort.GetPortNames()
            ' The RFID, barcode and POS display lists receive only the formatted serial port
            ' entries from this loop, each after a leading "None".
            cboRFID.Items.Add("None")
            cboBarcodeReaderPort.Items.Add("None")
            cboPOSDisplayPort.Items.Add("None")
            For i As Integer = 0 To COMPorts.Length - 1
                ' Each port is handled in its own Try. A failure on one port is logged with the
                ' port name placed in HelpLink, and the loop moves on to the next port.
                Try
                    Dim oPort As New System.IO.Ports.SerialPort
                    Dim sReaderTag As String = ""
                    Dim sPortString As String = ""
                    ' Substring(3) drops the three-letter prefix of a name from GetPortNames, so
                    ' "COM7" yields "7". That number drives both the description lookup and the
                    ' shown text "COM: 7 [description]", or "COM: 7 []" when the description is
                    ' empty.
                    Dim sPortDescription As String = GetPortDescriptionByNumber(COMPorts(i).ToString().Substring(3))

                    If sPortDescription <> "" Then
                        sPortString = "COM: " + COMPorts(i).ToString().Substring(3) + " [" + sPortDescription + "]"
                    Else
                        sPortString = "COM: " + COMPorts(i).ToString().Substring(3) + " []"
                    End If
                    cboCOMPort.Items.Add(sPortString)
                    cboRFID.Items.Add(sPortString)
                    cboBarcodeReaderPort.Items.Add(sPortString)
                    cboPOSDisplayPort.Items.Add(sPortString)
                    cboCheckImageScanner.Items.Add(sPortString)
                    cboMSR.Items.Add(sPortString)
                Catch ex As Exception
                    ex.HelpLink = COMPorts(i).ToString()
                    LogError(Me, ex, ex.Message, "", True, True, False)
                End Try
            Next
            '-------------------------------------------

            chkCheckUpdates.Checked = My.Settings.CheckForUpdates
            ' Convert.ToBoolean parses these settings, so each must hold a value it accepts. The
            ' tooltip option falls back to True when the user config has no ShowTips entry.
            chkLastLogin.Checked = Convert.ToBoolean(My.Settings.RememberLogin)
            chkTouchScreen.Checked = Convert.ToBoolean(My.Settings.TouchScreen)
            chkIncludeNumbersOnKeyboard.Checked = Convert.ToBoolean(My.Settings.IncludeNumbersOnKeyboard)
            chkShowToolTips.Checked = Convert.ToBoolean(GetUserConfig("ShowTips", CStr(True)))
            '-------------------------------------------

            '===========================================
            'set the ODBC datasource list
            '-------------------------------------------
            Try
                ' Data source names are the keys of the SortedList, so they appear in sorted key
                ' order. If enumeration fails partway, the list is cleared so the combo never
                ' holds an incomplete set.
                Dim odbcMgr As New OdbcDotNet.OdbcDataSourceManager
                Dim sources As SortedList = Nothing
                sources = odbcMgr.GetAllDataSourceNames

                For i As Integer = 0 To sources.Count - 1
                    Dim DataSourceName As String = CStr(sources.GetKey(i))
                    cboDataSources.Items.Add(DataSourceName)
                Next
            Catch ex As Exception
                cboDataSources.Items.Clear()
                LogError(ex)
            End Try

            '===========================================
            'set the database connection info
            '-------------------------------------------
            If Server <> "" Then txtDBServer.Text = Server
            ' Each connection field is overwritten only when its stored value is non-empty. An
            ' empty value leaves whatever text the control already holds.
            If Database <> "" Then txtDBName.Text = Database
            If UserName <> "" Then txtDBUserName.Text = UserName
            If Password <> "" Then txtDBPassword.Text = Password
            chkUseTrusted.Checked = UseTrusted

            ' Only the five listed DataBaseType values check an option. Any other value leaves the
            ' version options untouched.
            Select Case DatabaseVersion
                Case DataBaseType.SQL2K
                    optDBv2000.Checked = True
                Case DataBaseType.SQL2008
                    optDBv2008.Checked = True
                Case DataBaseType.ORACLE
                    optDBOracle.Checked = True
                Case DataBaseType.MYSQL
                    optDBMySQL.Checked = True
                Case DataBaseType.SQLITE
                    optDBSQLite.Checked = True
            End Select

            txtConnectionString.Text = ConnectionString
            ' SetDBOptions runs after the version option and connection string are filled in, so
            ' it sees the loaded values.
            SetDBOptions()

            '===========================================
            'set the current network IP info
            '-------------------------------------------
            Dim MyIPHost As System.Net.IPHostEntry
            ' Every IPv4 address of the host is written in turn, so the last one in AddressList is
            ' what stays displayed. Any failure in the lookup shows "<Not Available>" instead.
            Try
                MyIPHost = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName)
                For i As Integer = 0 To MyIPHost.AddressList.Length - 1
                    If MyIPHost.AddressList(i).AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                        txtLocalIP.Text = MyIPHost.AddressList(i).ToString()
                    End If
                Next
            Catch
                txtLocalIP.Text = "<Not Available>"
            End Try
            ' The public IP box shows whatever text this HTTP request returns.
            txtPublicIP.Text = GetHTTPRequest("http://www.vendor.example/getmyip.asp")
            '-------------------------------------------

            '===========================================
            'set the INI Related Items
            '-------------------------------------------
            Dim ini As New TCINIAccess.TCINIAccess()
            Dim oInstance As Object

            ' The saved BioProvider number is used directly as the combo index, and the next line
            ' compares that index against a BioProvider value. The item order in cboBioProvider
            ' therefore has to follow those values.
            cboBioProvider.SelectedIndex = CInt(My.Settings.BioProvider)
            '====================================================
            'set the M2SYS information if defined
            If cboBioProvider.SelectedIndex = BioProvider.M2SYS Then
                ' For this provider, server and port are read from the plugin INI file, with the
                ' given defaults when a key is missing. For any other provider they come from the
                ' stored BioServer and BioPort.
                txtBioServer.Text = ini.ReadINI(BioPluginINIClientPath, "Server", "IP", "127.0.0.1")
                txtBioPort.Text = ini.ReadINI(BioPluginINIClientPath, "Server", "Port", "1200")
            Else
                '====================================================
                'set the SecuGen information if defined
                If BioServer <> "" Then txtBioServer.Text = BioServer
                txtBioPort.Text = BioPort.ToString()
                '----------------------------------------------------
            End If

            cboUseBio.SelectedItem = My.Settings.UseBioFor


            'look thru the list of check devices and see
            'if we can find a Network entry to grab the
            'default IP address
            '---------------------------------------------
            For i As Integer = 0 To 10
                ' Sections DEVICE0 through DEVICE10, eleven in all, of the MICR device INI are
                ' scanned. The first one whose Name is "STX_ETHER" supplies txtCheckHost from its
                ' ConnectionString, with a default when that key is missing, and ends the search.
                ' If none matches, txtCheckHost is left as it was.
                oInstance = ini.ReadINI(MICRDevPath, "DEVICE" + CStr(i), "Name", "")
                If oInstance = "STX_ETHER" Then
                    txtCheckHost.Text = ini.ReadINI(MICRDevPath, "DEVICE" + CStr(i), "ConnectionString", "192.168.1.254")
                    Exit For
                End If
            Next

            '----------------------------------------------------
            chkScanner.Checked = Convert.ToBoolean(My.Settings.UseRS232)
            ' The COM port list is enabled only while the RS232 option is checked, and the access
            ' checks further down may disable both again.
            cboCOMPort.Enabled = chkScanner.Checked
            ' A numeric RS232Port is matched against the formatted entries by the prefix "COM: n
            ' [", where Convert.ToInt32 normalises n. A saved "03" becomes "COM: 3 [", which
            ' matches "COM: 3 [...]" but not "COM: 30 [...]", because the bracket must follow the
            ' number directly.
            If IsNumeric(My.Settings.RS232Port) Then
                Dim sNumPrefix As String = "COM: " & Convert.ToInt32(My.Settings.RS232Port) & " ["
                For i As Integer = 0 To cboCOMPort.Items.Count - 1
                    If cboCOMPort.Items(i).ToString().StartsWith(sNumPrefix, StringComparison.Ordinal) Then
                        cboCOMPort.SelectedIndex = i
                        Exit For
                    End If
                Next
            Else
                ' A non-numeric value is matched against the whole item text, which also covers
                ' the raw port strings added from the check reader.
                Dim sPort As String = My.Settings.RS232Port.ToString()
                Dim sSearch As String = ""

                cboCOMPort.SelectedItem = sPort
                For i As Integer = 0 To cboCOMPort.Items.Count - 1
                    sSearch = cboCOMPort.Items(i).ToString()
                    If String.Compare(sSearch, sPort) = 0 Then
                        cboCOMPort.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If

            'set the saved scanner, MSR and Cash Drawer
            '-------------------------------------------
            SetComboBox(cboScanner, My.Settings.Scanner)
            SetComboBox(cboCheckImageScanner, My.Settings.CheckImageScanner)
            SetComboBox(cboMSR, My.Settings.MSRReader)
            SetComboBox(cboCashDrawer, My.Settings.CashDrawer)
            SetComboBox(cboRFID, My.Settings.RFIDReader)
            SetComboBox(cboBarcodeReaderPort, My.Settings.BarcodeReaderPort)
            SetComboBox(cboPOSDisplayPort, My.Settings.POSDisplayPort)
            SetComboBox(cboDocScanner, My.Settings.DocumentScanner)

            chkNetworkMode.Checked = My.Settings.NetworkedCheckScanner()
            '-------------------------------------------

            '===========================================
            'set the backup path and types of backups
            '-------------------------------------------
            If My.Settings.BackupPath = "" Then
                ' An empty BackupPath shows a default Backup folder under CommonDataPath. The
                ' default is only displayed here, not saved.
                txtBackupPath.Text = System.IO.Path.Combine(CommonDataPath, "Backup")
            Else
                txtBackupPath.Text = My.Settings.BackupPath
            End If
            ' BackupType "1" selects file backup; any other value selects XML.
            If My.Settings.BackupType = "1" Then optFileBackup.Checked = True Else optXMLBackup.Checked = True 'XML is default
            '-------------------------------------------
            chkDisplayFavorites.Checked = Convert.ToBoolean(My.Settings.ShowFavorites)
            If My.Settings.FavoritesPath = "" Then
                ' With no saved favorites path, the default is a MelvaLor folder under the user's
                ' Favorites.
                txtFavoritesPath.Text = System.IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Favorites), "MelvaLor")
            Else
                txtFavoritesPath.Text = My.Settings.FavoritesPath
            End If


            ' ImageStoringType 0 selects storage in the database; any other value selects the file
            ' structure.
            If My.Settings.ImageStoringType = 0 Then
                optDatabase.Checked = True
            Else
                optFileStructure.Checked = True
            End If

            txtImageRootPath.Text = My.Settings.BackupFSImageRootPath
            chkFSIncludeCheckRecords.Checked = My.Settings.BackupFSIncludeCheckRecords
            txtDirNamingStructureCR.Text = My.Settings.BackupFSCheckRecordsDirNamingStructure()
            txtFileNamingStructureCR.Text = My.Settings.BackupFSCheckRecordsFileNamingStructure()
            chkFSIncludeCustomerPictures.Checked = My.Settings.BackupFSIncludeCustomerPictures()
            txtDirNamingStructureCP.Text = My.Settings.BackupFSCustomerPicturesDirNamingStructure()
            txtFileNamingStructureCP.Text = My.Settings.BackupFSCustomerPicturesFileNamingStructure()
            chkFSIncludeIncludeCustomerIDs.Checked = My.Settings.BackupFSIncludeCustomerIDs()
            txtDirNamingStructureCI.Text = My.Settings.BackupFSCustomerIDsDirNamingStructure()
            txtFileNamingStructureCI.Text = My.Settings.BackupFSCustomerIDsFileNamingStructure()
            chkFSIncludeIncludeCustomerFingerprints.Checked = My.Settings.BackupFSIncludeCustomerFingerprints()
            txtDirNamingStructureCF.Text = My.Settings.BackupFSCustomerFingerprintsDirNamingStructure()
            txtFileNamingStructureCF.Text = My.Settings.BackupFSCustomerFingerprintsFileNamingStructure()
            '-------------------------------------------

            '===========================================
            'get the system options
            '-------------------------------------------
            If TabControl1.TabPages(0).Tag.ToString() <> "DB" Then
                ' When the first tab's Tag is "DB", this whole section is skipped and none of
                ' these controls are loaded from SystemOptions. Otherwise the current location is
                ' set first, and an existing SystemOptions instance is reused instead of being
                ' created again.
                SetLocation(strCurrentLocation)

                If IsNothing(SystemOptions) Then SystemOptions = New ZaldaLia.SystemOptions(DataObject)

                txtBackupReminderDays.Value = CDec(SystemOptions.BackupReminderDays)

                ' Amounts are shown through FormatCurrency with two decimals, in the current
                ' culture's currency format.
                txtCTRMin.Text = FormatCurrency(SystemOptions.CTRMinimumAmount, 2)
                chkCTRReminder.Checked = SystemOptions.CTRReminder

                txtIRSMin.Text = FormatCurrency(SystemOptions.IRSMinimumAmount, 2)

                ' The checkbox is derived from the amount: it is checked exactly when MaxAmount is
                ' above zero, while the amount itself is displayed either way.
                If SystemOptions.MaxAmount > 0 Then
                    chkMaxAmount.Checked = True
                Else
                    chkMaxAmount.Checked = False
                End If
                txtMaxAmount.Text = FormatCurrency(SystemOptions.MaxAmount, 2)

                chkWarnSequential.Checked = SystemOptions.WarnOnSequentialCheck
                chkWarnDuplicate.Checked = SystemOptions.WarnOnDuplicateCheck

                chkWarnOnExpiredID.Checked = SystemOptions.WarnOnExpiredID()

                txtSEQCount.Value = CDec(SystemOptions.SequentialCheckCount)
                txtReceiptNotes.Text = SystemOptions.ReceiptNotes
                txtAutoClear.Value = SystemOptions.AutoClearDays
                chkResetTransactions.Checked = SystemOptions.ResetTransactionsAfterDeposit

                'these came about to help combat identity theft
                'by preventing people from cashing fraudulent checks
                'multiple times before the first one can clear
                chkAutoDetectMultiChecks.Checked = SystemOptions.AutoDetectMultipleChecksFromSameCustomer
                ' A stored window of zero or fewer days is shown as 7 for the same customer and as
                ' 1 for the same company below, so neither box starts at a non-positive value.
                If SystemOptions.AutoDetectMultiCheckDays > 0 Then
                    txtAutoDetectMultiCheckDays.Value = SystemOptions.AutoDetectMultiCheckDays
                Else
                    txtAutoDetectMultiCheckDays.Value = 7
                End If
                chkAutoDetectMultiChecksFromCompany.Checked = SystemOptions.AutoDetectMultipleChecksFromSameCompany
                If SystemOptions.AutoDetectMultiCompanyCheckDays > 0 Then
                    txtAutoDetectMultiCompanyCheckDays.Value = SystemOptions.AutoDetectMultiCompanyCheckDays
                Else
                    txtAutoDetectMultiCompanyCheckDays.Value = 1
                End If

                ' The password checkbox is only ever set here, never cleared. A non-empty password
                ' checks it, and an empty one leaves it as it was.
                If SystemOptions.LogonPassword <> "" Then chkLogonPassword.Checked = True
                txtLogonPassword.Text = SystemOptions.LogonPassword

                txtMaxSearch.Value = CDec(SystemOptions.MaxSearch)
                txtMaxRecordsPerPage.Value = CDec(SystemOptions.MaxRecordsPerPage)

                Dim objSecure As New NortaVia.NortaViaHelper

                chkUsePrePaid.Checked = SystemOptions.UsePrePaid
                txtMCURL.Text = SystemOptions.MCURL
                txtMCTerminalID.Text = SystemOptions.MCTerminalID
                txtMCUserName.Text = SystemOptions.MCUserName
                txtMCPassword.Text = SystemOptions.MCPassword

                chkGetFingerprintForEachCheck.Checked = SystemOptions.GetFingerprintForEachCheck
                txtMinimumFingerprintAmountToPrintOnCheck.Text = FormatCurrency(SystemOptions.MinimumFingerprintAmountToPrintOnCheck, 2)
                chkSuperimposeFingerprint.Checked = SystemOptions.SuperimposeFingerPrintOnCheck

                ' Only Front and Back set the side text; any other value leaves the combo
                ' untouched.
                Select Case SystemOptions.SuperimposeSide
                    Case ZaldaLia.SystemOptions.SuperimposeSides.Front
                        cboSuperimposeSide.Text = "Front"
                    Case ZaldaLia.SystemOptions.SuperimposeSides.Back
                        cboSuperimposeSide.Text = "Back"
                End Select

                ' The multiplier and timeout are applied only inside [Minimum, Maximum) of their
                ' NumericUpDown controls. An out-of-range stored value keeps the control's current
                ' value rather than raising ArgumentOutOfRangeException, which would skip the rest
                ' of this Try. Because the upper bound is strict, a value exactly equal to Maximum
                ' is also skipped.
                If SystemOptions.VerificationMultiplier >= CDbl(txtVerificationMultiplier.Minimum) And SystemOptions.VerificationMultiplier < CDbl(txtVerificationMultiplier.Maximum) Then
                    txtVerificationMultiplier.Value = CDec(SystemOptions.VerificationMultiplier)
                End If

                If SystemOptions.ServiceTimeout >= txtServiceTimeout.Minimum And SystemOptions.ServiceTimeout < txtServiceTimeout.Maximum Then
                    txtServiceTimeout.Value = CDec(SystemOptions.ServiceTimeout)
                End If

                chkCGNationalOnly.Checked = SystemOptions.OnlyCheckNationalDatabases
                chkAutoFeed.Checked = SystemOptions.AutoFeedDocument
                chkPreloadData.Checked = SystemOptions.PreloadData
                chkAutoAddAfterBarcodeScan.Checked = SystemOptions.AutoAddOnBarCodeScan
                txtDefaultSalesTaxRate.Value = CDec(SystemOptions.DefaultSalesTaxRate)
                chkDisableLogon.Checked = SystemOptions.DisableLoginScreen
                chkAllowZeroDollarFees.Checked = SystemOptions.AllowZeroDollarFees

                txtCheckMakerResearchURL.Text = SystemOptions.CheckMakerResearchURL
                txtCheckMakerResearchField.Text = SystemOptions.CheckMakerResearchField
                txtCheckMakerResearchSubmit.Text = SystemOptions.CheckMakerResearchSubmit
                txtCheckMakerResearchParams.Text = SystemOptions.CheckMakerResearchParams

                chkUseUPCLookup.Checked = SystemOptions.UseUPCLookup
                txtUPCUrl.Text = SystemOptions.UPCURL

                chkAlwaysSelectCompany.Checked = SystemOptions.AlwaysSelectCompany
                chkAlwaysSelectOfficer.Checked = SystemOptions.AlwaysSelectOfficer
                chkDoNotDisplayCheckImage.Checked = SystemOptions.DoNotDisplayCheckImage()
                chkDisableOFAC.Checked = SystemOptions.DisableOFAC()

                txtCurrencySymbol.Text = SystemOptions.CurrencySymbol
            End If
            '===========================================

            'set the color settings
            '-------------------------------------------
            If My.Settings.ImageColorOptions = "1" Then optColor.Checked = True Else optBW.Checked = True

            'make sure bump codes get reset
            '-------------------------------------------
            ResetBumpCodes()
        Catch ex As Exception
            LogError(ex)
        End Try

        Try

            'lock the Checks & CRM related items if the
            'user doesn't have access to one or both of them
            '-------------------------------------------
            If Not FCSecurity.CheckSystemAccess(128L) Then
                ' Each failed access check clears or resets and then disables its controls.
                ' Because these checks run after loading, they override any value loaded above.
                cboCameras.Text = ""
                cboCameras.Enabled = False
            End If
            If Not FCSecurity.CheckSystemAccess(2L) Then
                ' Both Value and Text are reset to zero before the drawer count is disabled.
                txtDrawerCount.Value = 0
                txtDrawerCount.Text = "0"
                txtDrawerCount.Enabled = False
            End If

            If Not FCSecurity.CheckSystemAccess(32L) Then
                cboCOMPort.Text = ""
                cboCOMPort.Enabled = False
                ' Unchecking and disabling chkScanner keeps it consistent with the COM port list
                ' cleared and disabled above.
                chkScanner.Checked = False
                chkScanner.Enabled = False
            End If
            If Not FCSecurity.CheckSystemAccess(8L) Then
                chkLastLogin.Checked = False
                chkLastLogin.Enabled = False
            End If
            'if the user doesn't have access to CheckGuard
            'disable it
            If Not FCSecurity.CheckSystemAccess(16L) Then
                lblCheckProtect.Visible = True
                txtServiceURL.Enabled = False
                txtServiceUserID.Enabled = False
                txtServicePassword.Enabled = False
            End If

            'lock the locations tab if the user doesn't have access to it
            '----------------------------------------------------------
            If Not FCSecurity.CheckSystemAccess(64L) Then
                btnAddLocation.Visible = False
                btnUpdateLocation.Visible = False
                btnRemoveLocation.Visible = False
                LocationSwitcher.Visible = False
                chkMyLocation.Enabled = False
            End If

            If TabControl1.TabPages(0).Tag.ToString() <> "DB" Then
                ' Locations are loaded only outside "DB" mode and only when at least one exists.
                ' More than one location turns Label16 red before the list is loaded.
                If StoreLocation.GetLocations().Count > 0 Then
                    'If the store has multiple locations (besides the original),
                    'change the store location label to red.
                    If StoreLocation.GetLocations.Length > 1 Then
                        Label16.ForeColor = Color.Red
                    End If

                    'It should always at least default to the original location.
                    LoadLocations()
                End If
            End If

            'set the real-time Funds Balance checkbox
            '-------------------------------------------
            optRealTime.Checked = True

            'load any uploaded extensions
            '-------------------------------------------
            LoadExtensions()
        Catch ex As Exception
            LogError(ex)
        End Try

        Try

            ' The Lite edition locks run before LockScreen, and SetCheckGuardAccountInfo comes
            ' last. An exception in either lock step skips SetCheckGuardAccountInfo.
            If MelvaLorVersion = MelvaLorVersions.Lite Then
                'lock certain features out of MelvaLor Lite
                LockSystemFeatures()
            End If

            'finally lock any other part of the system based on security
            'so we don't have to do it over and over.
            'right now, this is only the native interface screens
            'but it can be used to hold other misc. locks as well
            LockScreen()

            SetCheckGuardAccountInfo()


        Catch ex As Exception
            LogError(ex)
        End Try

        ' The cursor reset sits after all three Try blocks, each of which catches Exception, so
        ' the wait cursor set at the start is cleared once loading ends.
        Cursor = Cursors.Default
    End Sub

End Class
