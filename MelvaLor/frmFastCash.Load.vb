' Runs the main form's one-time startup when it loads. Custom extensions run before and after the
' main work. In between, the code sets up the check scanner and starts periodic timers, calling
' most of their tick handlers once right away. It then loads fees, the date, user security, the
' licence reminder, themes, favorites, biometrics, banks, transactions and export options. Finally
' it docks the sub-forms and adds the optional touch keyboards. Each stage is timed with
' DebugPrint, whose return value becomes the start tick for the next stage, so the debug log shows
' per-stage durations.
Imports DevComponents.DotNetBar
Imports System.IO
Imports TCUpdate
Imports TCFileGrabber
Imports ZaldaLia
Imports TCProcessor.Processor
Imports PeldaLin
Imports TCDebug.Debugging
Imports TCExtensionClasses
Imports TCExtensionClasses.Classes


Partial Public Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Runs once before the form is first shown. Order matters where later steps read earlier
    ''' state: BioUse is set before the biometric block reads it, and the startup-screen choice
    ''' comes after the default transaction screen has been shown.
    ''' </summary>
    Private Sub frmMelvaLor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Now.Ticks counts 100-nanosecond units; dtStart marks where the current timed stage
            ' began.
            Dim dtStart As Long = Now.Ticks
            DebugPrint("frmMelvaLor.debug", Now & " -- START frmMelvaLor_Load", dtStart, Now.Ticks)

            'Execute Custom Extensions
            Dim arrParams() As Object = New Object() {My.Settings, DataObject, MyTheme, StoreLocation, RS232, UserSecurity, Customer, Company, Bank, Check}
            ' Pre-position Load extensions get the settings and shared objects in arrParams. A
            ' False result ends Load at once, so no timer, scanner or screen setup below runs.
            If ExecuteCustomExtension(sender, e, EventHandler.Load, Me, arrParams, ConnectorPositions.Pre, "") = False Then Exit Sub

            'Add Custom Actions
            Dim arrExtensions() As Extension = GetExtensionsToLoad(mnuCustomAction, EventHandler.Click, ConnectorPositions.Post, "")
            ' Only the first Click extension supplies the menu caption and tooltip header and
            ' body. Both a Nothing result and an empty array hide the menu, so each case is
            ' checked separately.
            If Not IsNothing(arrExtensions) Then
                If arrExtensions.Length > 0 Then
                    mnuCustomAction.Visible = True
                    Dim attribs As ExtensionAttributes = GetExtensionAttributes(arrExtensions(0).Path)
                    mnuCustomAction.Text = attribs.Name
                    Dim stt As New SuperTooltipInfo
                    stt.HeaderText = attribs.Name
                    stt.BodyText = attribs.Description
                    SuperTooltip1.SetSuperTooltip(mnuCustomAction, stt)
                Else
                    mnuCustomAction.Visible = False
                End If
            Else
                mnuCustomAction.Visible = False
            End If
            dtStart = DebugPrint("frmMelvaLor.debug", "ExecuteCustomExtension", dtStart, Now.Ticks)

            ' Stores this instance in the shared frmMelvaLor variable before any tick handler is
            ' called directly below.
            frmMelvaLor = Me

            ' With preloading on, the timer repeats every 20 minutes, and the handler is also
            ' called directly so the first preload happens now rather than 20 minutes later.
            If SystemOptions.PreloadData = True Then
                tmrDataPreLoader.Interval = CInt(GetMillisecondsFromMinutes(20))
                tmrDataPreLoader.Enabled = True
                tmrDataPreLoader_Tick(sender, e)
            End If

            ' Scanner setup runs when UseRS232 is on and the port name contains STX or ImageSafe.
            ' An MDX port name triggers it whether or not UseRS232 is on.
            If (My.Settings.UseRS232 And (My.Settings.RS232Port.Contains("STX") Or My.Settings.RS232Port.Contains("ImageSafe"))) Or My.Settings.RS232Port.Contains("MDX") Then
                ' MBRes starts at Retry so the loop runs at least once; intRetry counts how often
                ' the user chose Retry.
                Dim MBRes As MsgBoxResult = MsgBoxResult.Retry
                Dim intRetry As Integer = 0
                While MBRes = MsgBoxResult.Retry
                    ' A new CheckReader is created on every attempt, replacing the one left by a
                    ' failed try.
                    ChkReader = New CheckReader
                    ChkReader.ReadType = CheckReader.ReadTypes.OCRRead
                    ChkReader.DeviceName = My.Settings.RS232Port
                    ' InitializeScanner runs synchronously on the UI thread, so the wait form is
                    ' refreshed by hand to paint its label before the call blocks.
                    Dim frmWait As New frmWait
                    frmWait.Show()
                    frmWait.Label1.Text = "Initializing Check Scanner... Please Wait..."
                    frmWait.Text = "Initializing Check Scanner"
                    frmWait.Refresh()
                    frmWait.Cursor = Cursors.AppStarting
                    IsScannerInitialized = ChkReader.InitializeScanner
                    frmWait.Cursor = Cursors.Default
                    frmWait.Close()
                    ' Four attempts are possible. Trace: fail with 0 → Retry makes 1; fail → 2;
                    ' fail → 3; the fourth failure has intRetry = 3, which is not < 3, so it drops
                    ' to the Else branch, shows a final message and leaves.
                    If IsScannerInitialized = False And intRetry < 3 Then
                        ' Error code 60 bypasses the retry prompt: one OK message is shown and the
                        ' loop ends after that single attempt.
                        If Not ChkReader.LastErrorCode = 60 Then
                            MBRes = CType(MessageBox.Show("Unable to initialize scanner!" & vbNewLine & vbNewLine & "Please check your scanner connection and/or your scanner settings if you wish to use your " & My.Settings.RS232Port & " scanner." & vbNewLine & vbNewLine & "(Note: Sometimes simply cycling the power to the scanner will reset the device)" & vbNewLine & vbNewLine & "If you wish to retry the connection with you scanner, click on Retry." & vbNewLine & vbNewLine & "Scanner Response: " & ChkReader.LastErrorCode & " - " & ChkReader.LastErrorString, "Scanner Initialization Failed", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error), MsgBoxResult)
                            ' Cancel leaves MBRes at Cancel, so the While test fails next time
                            ' round and IsScannerInitialized stays False.
                            If MBRes = MsgBoxResult.Cancel Then
                                MessageBox.Show("You may be able to get the scanner working by restarting MelvaLor or restarting your computer.", "Scanner Tip", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                intRetry = intRetry + 1
                            End If
                        Else
                            MessageBox.Show("Could not initialize scanner!" & vbNewLine & vbNewLine & "Unable to initialize scanner!" & vbNewLine & vbNewLine & "Please check your scanner connection and/or your scanner settings if you wish to use your " & My.Settings.RS232Port & " scanner." & vbNewLine & vbNewLine & "(Note: Sometimes simply cycling the power to the scanner will reset the device)" & vbNewLine & vbNewLine & "Scanner Response: " & ChkReader.LastErrorCode & " - " & ChkReader.LastErrorString, "Scanner Initialization Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit While
                        End If
                    Else
                        ' Reached either on success, with no message, or on a failure after three
                        ' retries; the loop ends in both cases.
                        If IsScannerInitialized = False Then
                            MessageBox.Show("Could not initialize scanner!" & vbNewLine & vbNewLine & "You may be able to get the scanner working by restarting MelvaLor or restarting your computer.", "Scanner Tip", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        Exit While
                    End If
                End While
            End If

            ' Offline check repeats every 5 minutes and runs once immediately.
            tmrOffline.Interval = CInt(GetMillisecondsFromMinutes(5))
            tmrOffline.Enabled = True
            tmrOffline_Tick(sender, e)
            dtStart = DebugPrint("frmMelvaLor.debug", "tmrOffline_Tick", dtStart, Now.Ticks)

            ' 30000 ms is a 30-second status interval.
            tmrUpdateStatus.Interval = 30000
            tmrUpdateStatus.Enabled = True
            tmrOffline_Tick(sender, e)
            dtStart = DebugPrint("frmMelvaLor.debug", "tmrOffline_Tick", dtStart, Now.Ticks)

            ' 10000 ms: the STX check repeats every 10 seconds, with a first run now.
            tmrCheckSTX.Interval = 10000
            tmrCheckSTX.Enabled = True
            tmrCheckSTX_Tick(sender, e)
            dtStart = DebugPrint("frmMelvaLor.debug", "tmrCheckSTX_Tick", dtStart, Now.Ticks)

            InvokeWB()
            dtStart = DebugPrint("frmMelvaLor.debug", "InvokeWB", dtStart, Now.Ticks)

            GetFeeTables()
            cboCheckType.Text = "Payroll"
            dtStart = DebugPrint("frmMelvaLor.debug", "GetFeeTables", dtStart, Now.Ticks)

            ' When the local date differs from GetToday, a warning is shown. The field below is
            ' still filled from GetToday, so the form works with that date either way.
            If Not Today = GetToday() Then
                MessageBox.Show(TranslateText("WARNING") & ": " & TranslateText("Your computer date of") & " " & Today & " " & TranslateText("is NOT the same as the server date of") & " " & GetToday & TranslateText(".") & vbNewLine & vbNewLine & TranslateText("MelvaLor will now use the server's date. If this is incorrect, please contact your administrator to correct the date."), TranslateText("System Date Mismatch"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            txtDate.Text = GetToday.ToShortDateString


            SetUserStats(UserSecurity.UserName)
            dtStart = DebugPrint("frmMelvaLor.debug", "SetUserStats", dtStart, Now.Ticks)

            SetScreenSecurity()
            dtStart = DebugPrint("frmMelvaLor.debug", "SetScreenSecurity", dtStart, Now.Ticks)

            'Expire Check
            If ExpireDate = "" Then
            ElseIf IsDEMO = True Then
            ElseIf IsRENTAL = True Then
                ' The reminder applies only when ExpireDate is non-empty, the build is not DEMO
                ' and IsRENTAL is set. It fires when 5 or fewer days remain, including past dates,
                ' which give a negative count. Example: expiry three days ahead gives days = 3. An
                ' unparsable ExpireDate makes CDate throw, and the outer Catch ends Load.
                If DateDiff(DateInterval.Day, Today, CDate(ExpireDate)) <= 5 Then
                    Dim strRenewalReminderDate As String = GetUserConfig("RenewalReminer", "")
                    Dim days As Integer = CType(DateDiff(DateInterval.Day, Today, CDate(ExpireDate)), Integer)
                    ' A stored reminder date postpones the reminder. A valid date still in the
                    ' future suppresses it. An empty or non-date value shows it at once.
                    If Not strRenewalReminderDate = "" Then
                        If IsDate(strRenewalReminderDate) Then
                            If Today >= CDate(strRenewalReminderDate) Then
                                ExecutePaymentReminder(days)
                            End If
                        Else
                            ExecutePaymentReminder(days)
                        End If
                    Else
                        ExecutePaymentReminder(days)
                    End If
                End If
            Else
            End If
            dtStart = DebugPrint("frmMelvaLor.debug", "ExpirationCheck", dtStart, Now.Ticks)

            SetScreenSecurity()
            dtStart = DebugPrint("frmMelvaLor.debug", "SetScreenSecurity", dtStart, Now.Ticks)

            ' Fixed style hides the reset-window-positions menu and every other style shows it;
            ' ToLower makes the comparison case-insensitive.
            If My.Settings.FormStyle.ToLower = "fixed" Then
                mnuResetWindowPositions.Visible = False
            Else
                mnuResetWindowPositions.Visible = True
            End If

            ' One menu item is built per eThemeStyle name, each wired to OnThemeChanged; only the
            ' item matching the current theme starts checked.
            Dim styles() As String = System.Enum.GetNames(GetType(eThemeStyle))
            Dim myStyle As String = ""
            For Each myStyle In styles
                Dim xbi As New ButtonItem()
                xbi.Name = myStyle
                xbi.Text = myStyle
                xbi.ForeColor = MyTheme.FontColor
                If myStyle = MyTheme.ThemeStyle.ToString Then xbi.Checked = True
                AddHandler xbi.Click, AddressOf OnThemeChanged
                configButtonTheme.SubItems.Add(xbi)
            Next
            ' The favorites folder falls back in order: the configured path, a MelvaLor subfolder
            ' of the user's Favorites, then the Favorites folder itself.
            Dim tmpFavoritesPath As String = My.Settings.FavoritesPath
            If Directory.Exists(tmpFavoritesPath) Then
                fav1.FavoritesPath = tmpFavoritesPath
            ElseIf Directory.Exists(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Favorites), "MelvaLor")) = True Then
                fav1.FavoritesPath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Favorites), "MelvaLor")
            Else
                fav1.FavoritesPath = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
            End If
            If My.Settings.ShowFavorites = False Then fav1.Visible = False

            'Biometric Stuff
            If mdlMain.BioProvider = BioProvider.DigitalPersona Then
                Dim strUseBioFor As String = My.Settings.UseBioFor
                If strUseBioFor = "Verification" Then
                    BioUse = UseBioAs.Verification
                    btnScanFinger.Visible = True
                ElseIf strUseBioFor = "Identification" Then
                    BioUse = UseBioAs.Identification
                    btnScanFinger.Visible = True
                End If
            End If
            dtStart = DebugPrint("frmMelvaLor.debug", "SetVariables", dtStart, Now.Ticks)

            Try

                ' M2SYS needs nothing here. DigitalPersona requires Freestyle style: TCFingerprint
                ' is created, and identification starts only when BioUse is Identification. Any
                ' other provider is reset to None and the scan button is hidden.
                If mdlMain.BioProvider = BioProvider.M2SYS Then
                ElseIf mdlMain.BioProvider = BioProvider.DigitalPersona Then
                    ' Any style but Freestyle is switched to it, and the program closes to be started again.
                    If My.Settings.FormStyle.ToLower = "freestyle" Then
                        Me.TCFingerprint = New Global.TCFingerprint.TCFingerprint(DataObject, Me)
                        If Not My.Settings.FormStyle.ToLower = "fixed" Then
                            If BioUse = UseBioAs.Identification Then
                                StartIdentify()
                            End If
                        End If
                    Else
                        ' Outside Freestyle, the setting is saved as Freestyle and the application
                        ' exits so the user restarts. Exit Sub stops the rest of Load while the
                        ' exit is processed.
                        MessageBox.Show(TranslateText("Fingerprinting is not supported with MelvaLor in Fixed mode.") & vbNewLine & TranslateText("MelvaLor will now auto-switch to Freestyle mode and then must be restarted."), TranslateText("Invalid Configuration"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        My.Settings.FormStyle = "Freestyle"
                        My.Settings.Save()
                        Application.Exit()
                        Exit Sub
                    End If
                Else
                    mdlMain.BioProvider = BioProvider.None
                    btnScanFinger.Visible = False
                End If

            Catch ex As Exception
                ' A failure anywhere in biometric setup only hides the scan button; Load carries
                ' on.
                btnScanFinger.Visible = False
            End Try
            dtStart = DebugPrint("frmMelvaLor.debug", "SetBioProvider", dtStart, Now.Ticks)

            ' With no banks and the IsFirstUse default at "True", the user may be offered a full
            ' ABA import. The import runs on a separate thread so Load does not wait for it.
            ' IsFirstUse is saved as False whatever the answer, so this path does not repeat on
            ' later starts.
            Dim ThisBank As New ZaldaLia.Bank(DataObject)
            Dim arrBanks() As ZaldaLia.Bank = ThisBank.Find
            If arrBanks.Length = 0 Then
                If GetDefaults("IsFirstUse") = "True" Then
                    'Our Initial Startup Procedures
                    Dim zres As MsgBoxResult
                    ImportABAMenu(ViewState.Enabled)
                    If mnuImportABABanks.Enabled = True Then
                        zres = CType(MessageBox.Show(TranslateText("Would you like MelvaLor to populate your database with all known banks now while you are testing the software?"), TranslateText("MelvaLor"), MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
                        If zres = MsgBoxResult.Yes Then
                            thdABA = New Threading.Thread(AddressOf ImportABAData)
                            thdABA.Start()
                        Else
                            MessageBox.Show(TranslateText("You may populate the banks yourself at any time by choosing Import >> ABA Banks from the MelvaLor Start Menu"), TranslateText("MelvaLor"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    SaveDefaults("IsFirstUse", "False")
                End If
            End If

            ' Administrators get an extra "Created By" column, added before LoadTransactions fills
            ' the list.
            If UserSecurity.UserType = UserSecurity.UserTypes.Administrator Then
                Dim colUsername As New ColumnHeader
                colUsername.Text = TranslateText("Created By")
                colUsername.Width = 120
                lvTransactions.Columns.Add(colUsername)
            End If
            dtStart = DebugPrint("frmMelvaLor.debug", "ABACheck", dtStart, Now.Ticks)

            LoadTransactions()
            dtStart = DebugPrint("frmMelvaLor.debug", "LoadTransactions", dtStart, Now.Ticks)

            ShowXObject(xlTransaction) 'Always return to this screen on load

            ' Drawer balance controls are shown only when a DrawerID is set.
            If DrawerID <> "" Then
                lblDrawerBalance.Visible = True
                txtDrawerBalance.Visible = True
            End If

            ' 43200000 ms is 12 hours; the status handler also runs once now.
            tmrStatus.Interval = 43200000
            tmrStatus.Enabled = True
            tmrStatus_Tick(sender, e)
            dtStart = DebugPrint("frmMelvaLor.debug", "tmrStatus_Tick", dtStart, Now.Ticks)
            ' Updates are checked hourly, only when CheckForUpdates is the string "True". There is
            ' no direct call here, so the first check waits a full hour.
            tmrUpdateCheck.Interval = CInt(GetMillisecondsFromMinutes(60))
            tmrUpdateCheck.Enabled = My.Settings.CheckForUpdates = "True"

            txtFirstName.Focus()
            P1.StartColor = Color.Blue
            P1.EndColor = Color.Red
            P1.Value = P1.MaxValue
            P1.Update()

            'Execute Custom Extensions
            If ExecuteCustomExtension(sender, e, EventHandler.Load, Me, arrParams, ConnectorPositions.Post, "") = False Then Exit Sub
            dtStart = DebugPrint("frmMelvaLor.debug", "ExecuteCustomExtension", dtStart, Now.Ticks)

            ' bForceShutDown is acted on only after the Post extensions have run.
            If bForceShutDown Then ForceShutDown(Me)

            ' Startup tips appear only when ShowTips is on and the style is not Fixed.
            If My.Settings.ShowTips = True And Not My.Settings.FormStyle.ToLower = "fixed" Then mnuShowToolTips_Click(sender, e)
            dtStart = DebugPrint("frmMelvaLor.debug", "mnuShowToolTips_Click", dtStart, Now.Ticks)

            ' Last timing entry; the steps below are not timed.
            DebugPrint("frmMelvaLor.debug", Now & " -- END frmMelvaLor_Load" & vbNewLine, dtStart, Now.Ticks)

            ' The interval is always set to 250 ms, but polling for a document starts only when
            ' AutoFeedDocument is on.
            tmrCheckForDocument.Interval = 250
            If mdlMain.SystemOptions.AutoFeedDocument = True Then tmrCheckForDocument.Enabled = True

            ' Each of the MicroPOS, MiniPOS, Gold and Loan forms is given the same treatment:
            ' docked to fill, themed with upper-case text, hidden, and added to this form's
            ' controls.
            frmMicroPOS.Location = xlTransaction.Location
            frmMicroPOS.Dock = DockStyle.Fill
            SetTheme(frmMicroPOS, CharacterCasing.Upper, mdlMain.MyTheme, False)
            frmMicroPOS.Visible = False
            Me.Controls.Add(frmMicroPOS)

            frmMiniPOS.Location = xlTransaction.Location
            frmMiniPOS.Dock = DockStyle.Fill
            SetTheme(frmMiniPOS, CharacterCasing.Upper, mdlMain.MyTheme, False)
            frmMiniPOS.Visible = False
            Me.Controls.Add(frmMiniPOS)

            frmGold.Location = xlTransaction.Location
            frmGold.Dock = DockStyle.Fill
            SetTheme(frmGold, CharacterCasing.Upper, mdlMain.MyTheme, False)
            frmGold.Visible = False
            Me.Controls.Add(frmGold)

            frmLoan.Location = xlTransaction.Location
            frmLoan.Dock = DockStyle.Fill
            SetTheme(frmLoan, CharacterCasing.Upper, mdlMain.MyTheme, False)
            frmLoan.Visible = False
            Me.Controls.Add(frmLoan)

            ' RaiseClick runs these handlers now, as if the user had clicked each one, selecting
            ' the default tab and panels.
            btnCheckStats.RaiseClick()
            btnResults.RaiseClick()
            rbHome.RaiseClick()
            btnPanelHome.RaiseClick()
            navExport.NavigationBarHeight = 0
            ' An empty ExportPath falls back to an Export folder under CommonDataPath.
            If My.Settings.ExportPath = "" Then
                txtExportPath.Text = IO.Path.Combine(CommonDataPath, "Export")
            Else
                txtExportPath.Text = My.Settings.ExportPath
            End If
            chkUseDateAsFileName.Checked = My.Settings.UseDateForExportFile
            ' GetSetting reads the Visual Basic per-user application settings store, returning the
            ' given default when the value is missing.
            txtQBBankAccount.Text = GetSetting(Application.ProductName, "QuickBooks", "BankAccount", "MelvaLor Account")
            txtQBIncomeAccount.Text = GetSetting(Application.ProductName, "QuickBooks", "IncomeAccount", "")
            txtQNPIncomeAccount.Text = GetSetting(Application.ProductName, "QuickenPre2005", "IncomeAccount", "")
            ' Each user table is added to the XML, CSV and Excel export lists and checked. The
            ' index from the last Add is used for all three SetItemChecked calls, which relies on
            ' the lists holding the same items in the same order. An empty table array gives an
            ' upper bound of -1, so the loop does not run.
            Dim arrTableNames() As String = DataObject.GetUserTables
            Dim intCount As Integer = 0
            Dim intCol As Integer = 0
            For intCount = 0 To arrTableNames.GetUpperBound(0)
                intCol = xmlTableList.Items.Add(arrTableNames(intCount))
                intCol = csvTableList.Items.Add(arrTableNames(intCount))
                intCol = xlsTableList.Items.Add(arrTableNames(intCount))
                xmlTableList.SetItemChecked(intCol, True)
                csvTableList.SetItemChecked(intCol, True)
                xlsTableList.SetItemChecked(intCol, True)
            Next
            cboDelimiter.SelectedIndex = 0
            cboTextQualifier.SelectedIndex = 0

            ' The reports form is hosted inside ItemPanel11, filling it.
            ItemPanel11.Controls.Add(frmReports)
            frmReports.Dock = DockStyle.Fill
            frmReports.Show()
            ' The form is hidden while SetTheme restyles it with upper-case casing, then shown
            ' again.
            Me.Visible = False
            SetTheme(Me, CharacterCasing.Upper, mdlMain.MyTheme, False)
            Me.Visible = True

            ' Clock display refreshes every minute, first run now.
            tmrDateTimeUpdate.Interval = CInt(GetMillisecondsFromMinutes(1))
            tmrDateTimeUpdate.Enabled = True
            tmrDateTimeUpdate_Tick(sender, e)

            ' StartupScreen picks the first screen. Any other value, including empty, leaves the
            ' transaction screen shown earlier.
            Dim ssStart As String = My.Settings.StartupScreen
            If ssStart = "Cash Check" Then
                tbNewTransaction.RaiseClick()
                txtFirstName.Focus()
            ElseIf ssStart = "New Sale" Then
                mnuNewSale.RaiseClick()
            ElseIf ssStart = "Buy Gold" Then
                mnuGold.RaiseClick()
                frmGold.txtFirstName.Focus()
            ElseIf ssStart = "New Loan" Then
                mnuLoan.RaiseClick()
                frmLoan.txtFirstName.Focus()
            End If
            Me.Show()

            ' Touch screens get two on-screen keyboards. The numeric pad's left edge converts
            ' txtCheckNo's position into form coordinates plus a 20-pixel gap. Example:
            ' xlTransaction.Left 10, txtCheckNo.Left 100 and width 150 give 10 + 100 + 150 + 20 =
            ' 280. The pad is bound to the number, date and amount boxes.
            If My.Settings.TouchScreen Then
                virtualNumPad = New DevComponents.DotNetBar.Keyboard.KeyboardControl()
                virtualNumPad.Left = xlTransaction.Left + txtCheckNo.Left + txtCheckNo.Width + 20
                virtualNumPad.Top = xlTransaction.Top + txtCheckNo.Top
                virtualNumPad.Size = New System.Drawing.Size(237, 296)
                virtualNumPad.Visible = False
                virtualNumPad.Text = "Touch Keyboard"
                virtualNumPad.Keyboard = CreateNumericKeyboard()
                Me.Controls.Add(virtualNumPad)
                virtualNumPad.BringToFront()
                virtualNumPad.AttachTo(txtCheckNo)
                virtualNumPad.AttachTo(txtDate)
                virtualNumPad.AttachTo(txtCheckAmount)
                virtualNumPad.AttachTo(txtOtherCharge)

                ' The full keyboard sits over the transaction list, sized like xlTransaction, and
                ' is bound to the name, conductor and combo fields and the two add buttons.
                virtualKeyboard = New DevComponents.DotNetBar.Keyboard.KeyboardControl()
                virtualKeyboard.Location = lvTransactions.Location
                virtualKeyboard.Size = xlTransaction.Size
                virtualKeyboard.Visible = False
                virtualKeyboard.Text = "Touch Keyboard"
                virtualKeyboard.Keyboard = CreateStandardKeyboard()
                Me.Controls.Add(virtualKeyboard)
                virtualKeyboard.BringToFront()
                virtualKeyboard.AttachTo(txtFirstName)
                virtualKeyboard.AttachTo(txtLastName)
                virtualKeyboard.AttachTo(txtConductor)
                virtualKeyboard.AttachTo(cboCheckType)
                virtualKeyboard.AttachTo(cboTable)
                virtualKeyboard.AttachTo(btnAddCheck)
                virtualKeyboard.AttachTo(btnAddOther)
            End If

            Me.Focus()
            ' The resize handler is called directly to lay out controls for the current size once
            ' everything has been added.
            frmMelvaLor_Resize(sender, e)

        Catch ex As Exception
            ' Exceptions are only logged; steps after the failing one do not run, leaving the form
            ' set up as far as it got.
            LogError(ex)
        End Try
    End Sub
End Class
