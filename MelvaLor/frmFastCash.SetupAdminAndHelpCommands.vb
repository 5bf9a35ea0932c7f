Imports System.IO

''' <summary>
''' The main window's setup, administration, help and update commands.
''' </summary>
Partial Public Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' The meeting address ends with its query key and no value, so btnJoinMeeting_Click appends
    ''' the meeting ID to it directly.
    ''' </summary>
    Private Const OnlineSupportURL As String = "http://www.support.example/Support/OnlineSupport.aspx"
    Private Const ContactURL As String = "http://www.support.example/Support/Contact.aspx"
    Private Const MeetingURL As String = "http://www.support.example/Support/JoinMeeting.aspx?MeetingID="

#Region " Setup and security "
    ''' <summary>Opens the setup; what it saved (options, store, modules) shows at once.</summary>
    Private Sub tbSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbSetup.Click, btnSetup.Click, mnuSetup.Click
        ' Nothing leaves the setup dialog on whatever tab it opens with by default.
        ShowSetup(Nothing)
    End Sub

    ''' <summary>The network settings are the setup's database page.</summary>
    Private Sub mnuModifyNetworkProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuModifyNetworkProperties.Click
        ' The string is the key of a tab page in the setup's TabControl1, which ShowSetup selects
        ' before showing the dialog.
        ShowSetup("tbDatabase")
    End Sub

    ''' <summary>
    ''' Page is a tab key, or Nothing for the default tab.
    ''' </summary>
    Private Sub ShowSetup(ByVal Page As String)
        Try
            Dim frm As New frmSetup
            ' The tab is chosen before ShowDialog, so the dialog opens already on that page.
            If Not IsNothing(Page) Then frm.TabControl1.SelectedTab = frm.TabControl1.TabPages(Page)
            ' The document-feed timer is stopped while the modal setup is open, so it does not
            ' poll during setup.
            tmrCheckForDocument.Enabled = False
            ' Only OK refreshes the cached values, because the setup may have changed the
            ' currency, the fees and who sees what.
            If frm.ShowDialog(Me) = DialogResult.OK Then
                CurrencySymbol = SystemOptions.CurrencySymbol
                GetFeeTables()
                SetScreenSecurity()
            End If
            ' The timer is switched back on from the saved option after OK or Cancel alike, so a
            ' change to AutoFeedDocument made in setup takes effect here.
            tmrCheckForDocument.Enabled = SystemOptions.AutoFeedDocument
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>The users and what they may see; for administrators.</summary>
    Private Sub tbManageSecurity_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbManageSecurity.Click
        Try
            ' Every other user type gets the stop message, and the security dialog is never
            ' created.
            If UserSecurity.UserType <> ZaldaLia.UserSecurity.UserTypes.Administrator Then
                MessageBox.Show(TranslateText("Only an administrator can manage the users."), TranslateText("Security"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            Call New frmSecurity().ShowDialog(Me)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Registers the product; a new registration takes effect when the program starts again.</summary>
    Private Sub mnuRegister_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRegister.Click, btnRegister.Click
        Try
            Dim frm As New frmRegister
            ' Cancelling the registration dialog leaves the program running as it was.
            If frm.ShowDialog(Me) = DialogResult.OK Then Restart()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Administration "
    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        ' Close goes through the form's normal closing path rather than ending the process
        ' outright.
        Me.Close()
    End Sub

    Private Sub mnuImportABABanks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuImportABABanks.Click
        ' A click while ImportingABA is set is ignored, so the menu cannot start a second import
        ' alongside the first.
        If ImportingABA Then Exit Sub
        thdABA = New Threading.Thread(AddressOf ImportABAData)
        thdABA.Start()
    End Sub

    Private Sub mnuWorkOffline_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWorkOffline.Click
        WorkingOffline = Not WorkingOffline
        ' The offline timer's handler is called directly so the toggled state is applied now, not
        ' at the next tick.
        tmrOffline_Tick(sender, e)
    End Sub

    Private Sub mnuOpenAppFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenAppFolder.Click
        OpenFolder(ApplicationPath)
    End Sub

    Private Sub mnuOpenDataFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenDataFolder.Click
        OpenFolder(CommonDataPath)
    End Sub

    Private Sub mnuOpenBackupFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenBackupFolder.Click
        ' The backup path from the settings goes through ReplaceGenericVars before it is used as a
        ' folder.
        OpenFolder(ReplaceGenericVars(My.Settings.BackupPath))
    End Sub

    ''' <summary>The image root of the file store (SaveImageToFileStore's folder).</summary>
    Private Sub mnuOpenImageRootFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenImageRootFolder.Click
        Dim root As String = ReplaceGenericVars(My.Settings.BackupFSImageRootPath)
        ' An empty setting falls back to an Images folder under CommonDataPath.
        If root = "" Then root = Path.Combine(CommonDataPath, "Images")
        OpenFolder(root)
    End Sub

    Private Sub OpenFolder(ByVal Folder As String)
        Try
            ' A missing folder only gets a warning naming the path; Process.Start is not reached.
            If Not Directory.Exists(Folder) Then
                MessageBox.Show(TranslateText("The folder does not exist:") & vbNewLine & Folder, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Starting a folder path hands it to the shell, which opens it in the file browser.
            Process.Start(Folder)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>The file the user's settings are kept in (under Mono its settings provider's, which OpenExeConfiguration doesn't name).</summary>
    Private Function ConfigFile() As String
        ' The name is looked up in the assembly that holds LocalFileSettingsProvider; where that
        ' type is absent, GetType returns Nothing and the standard path below is used.
        Dim mono As Type = GetType(Configuration.LocalFileSettingsProvider).Assembly.GetType("System.Configuration.CustomizableFileSettingsProvider")
        ' UserLocalFullPath is a static non-public property, so it is read by reflection with no
        ' instance.
        If mono IsNot Nothing Then Return CStr(mono.GetProperty("UserLocalFullPath", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing, Nothing))
        ' PerUserRoamingAndLocal names the per-user local settings file, the level My.Settings
        ' writes user settings to.
        Return Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
    End Function

    Private Sub mnuOpenConfigFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenConfigFile.Click
        Try
            ' The file opens in whatever program the system associates with its extension.
            Process.Start(ConfigFile)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Deletes the user's settings (the database login among them) and starts again.</summary>
    Private Sub mnuDeleteConfigFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteConfigFile.Click
        Try
            ' The default button is No, so pressing Enter keeps the file.
            If MessageBox.Show(TranslateText("Delete the configuration file? All settings, including the database connection, will be lost and MelvaLor will restart."), TranslateText("Delete Configuration File"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            If File.Exists(ConfigFile) Then File.Delete(ConfigFile)
            ' Without this the settings in memory would be written back at the close.
            My.Settings.Reload()
            ' The settings file is gone, so the restarted program starts without the stored
            ' database connection.
            Restart(True)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Forgets this computer's store; the next start takes the first store.</summary>
    Private Sub mnuResetLocationInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuResetLocationInfo.Click
        Try
            If MessageBox.Show(TranslateText("Reset this computer's store location? MelvaLor will restart."), TranslateText("Reset Location Info"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            ' An empty CurrentLocation is what makes the next start choose the first store.
            SaveConfig("CurrentLocation", "")
            Restart(True)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Forgets the window sizes that SaveTheme kept.</summary>
    Private Sub mnuResetWindowPositions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuResetWindowPositions.Click
        Try
            ' GetAllSettings returns a two-column array of key and value pairs, or Nothing when
            ' the section holds no keys.
            Dim saved(,) As String = GetAllSettings(My.Application.Info.ProductName, "Defaults")
            If Not IsNothing(saved) Then
                For i As Integer = 0 To saved.GetUpperBound(0)
                    ' Only keys ending in ".Size" are removed; for example "frmLoan.Size" goes,
                    ' while other keys under Defaults stay.
                    If saved(i, 0).EndsWith(".Size") Then DeleteSetting(My.Application.Info.ProductName, "Defaults", saved(i, 0))
                Next
            End If
            ' The message is shown even when there was nothing to delete.
            MessageBox.Show(TranslateText("The window positions have been reset."), TranslateText("Reset Window Positions"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Turns the timing log (DebugPrint) on or off.</summary>
    Private Sub mnuDebug_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDebug.Click
        TCDebug.Debugging.DebugMode = Not TCDebug.Debugging.DebugMode
        ' The flag is saved as its text, "True" or "False", so it survives a restart.
        SaveConfig("DebugMode", TCDebug.Debugging.DebugMode.ToString)
        ' The menu tick mirrors the flag after each toggle.
        mnuDebug.Checked = TCDebug.Debugging.DebugMode
    End Sub

    ''' <summary>Raises a test error, so the error screen and the error report can be tried.</summary>
    Private Sub mnuGenerateError_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGenerateError.Click
        Try
            ' Throwing inside the Try sends the test error down the same LogError path a real
            ' error takes.
            Throw New ApplicationException(TranslateText("This is a test error."))
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Checks the store database for errors (SQL Server).</summary>
    Private Sub mnuDatabaseRepairTool_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDatabaseRepairTool.Click
        Me.Cursor = Cursors.AppStarting
        Try
            ' The command timeout is raised first so a long check on a large database is not cut
            ' off.
            DataObject.CommandTimeOut = 900
            ' ExecuteNonQuery reports failure as False; turning LastDataError into an exception
            ' skips the success message and reaches LogError.
            If Not DataObject.ExecuteNonQuery(DataObject.GetConnectionString, "DBCC CHECKDB WITH NO_INFOMSGS") Then Throw DataObject.LastDataError.GetException
            MessageBox.Show(TranslateText("The database check has completed successfully."), TranslateText("Database Repair Tool"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            LogError(ex)
        End Try
        ' The cursor is reset after the Try, so it returns to normal on success and on error.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>Sets SQL Server's memory limit in MB.</summary>
    Private Sub mnuSetMaxMemory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSetMaxMemory.Click
        Try
            ' The box is prefilled with 1024, and a cancelled box returns an empty string, which
            ' fails IsNumeric below.
            Dim mb As String = InputBox(TranslateText("The most memory SQL Server may use, in MB:"), TranslateText("Set Max Memory"), "1024")
            ' Text such as "abc", "0" or "-5" ends here. "1.5" passes and CInt rounds it to 2,
            ' while a number too large for an Integer throws in CInt and goes to LogError.
            If Not IsNumeric(mb) OrElse CInt(mb) <= 0 Then Exit Sub
            Me.Cursor = Cursors.AppStarting
            ' max server memory is an advanced option, so advanced options are shown first; each
            ' RECONFIGURE applies the step before it, and the value goes in as the parameter @p0.
            If Not DataObject.ExecuteNonQuery(DataObject.GetConnectionString, "EXEC sp_configure 'show advanced options', 1; RECONFIGURE; EXEC sp_configure 'max server memory (MB)', @p0; RECONFIGURE", New Object() {CInt(mb)}) Then Throw DataObject.LastDataError.GetException
            MessageBox.Show(TranslateText("The maximum memory has been set."), TranslateText("Set Max Memory"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            LogError(ex)
        End Try
        ' This reset also covers an error raised after the cursor was changed.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>Opens a favourite link with a click.</summary>
    Private Sub fav1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles fav1.Click
        ' Click carries no node, so the node is found from the cursor position converted into the
        ' tree's own coordinates; a click on empty space gives Nothing.
        Dim node As TreeNode = fav1.GetNodeAt(fav1.PointToClient(Cursor.Position))
        ' Only nodes whose Tag holds a string are opened, and the tag is used as the address.
        If Not IsNothing(node) AndAlso TypeOf node.Tag Is String Then LaunchBrowser(CStr(node.Tag))
    End Sub

    ''' <summary>Blinks the warning while one is shown.</summary>
    Private Sub tmrWarning_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWarning.Tick
        ' An empty warning text stops the timer and hides the label, which ends the blinking.
        If lblWarningText.Text = "" Then
            tmrWarning.Enabled = False
            lblWarning.Visible = False
        Else
            ' Each tick flips visibility, so the warning blinks at the timer's interval.
            lblWarning.Visible = Not lblWarning.Visible
        End If
    End Sub
#End Region

#Region " Help, support and updates "
    Private Sub btnAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAbout.Click, mnuAbout.Click, configButtonAbout.Click
        Call New frmAbout().ShowDialog(Me)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click, tbHelp.Click, mnuContents.Click
        Try
            ' With no internet connection, help falls back to the local MelvaLor.chm file.
            If InetConnected Then
                LaunchBrowser(HelpURL)
            Else
                Help.ShowHelp(Me, "MelvaLor.chm")
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuELearning_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuELearning.Click
        ' Without a connection the click does nothing and shows no message.
        If InetConnected Then LaunchBrowser(ELearningURL)
    End Sub

    Private Sub btnOnlineSupport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOnlineSupport.Click, mnuOnlineSupport.Click
        LaunchBrowser(OnlineSupportURL)
    End Sub

    Private Sub mnuContact_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuContact.Click
        LaunchBrowser(ContactURL)
    End Sub

    ''' <summary>Joins the remote meeting that the login service opens for this account.</summary>
    Private Sub btnJoinMeeting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnJoinMeeting.Click, mnuJoinMeeting.Click
        Try
            Me.Cursor = Cursors.AppStarting
            ' The service is asked for the meeting ID of this store's account number.
            Dim MeetingID As String = New MelvaLor.TCLogins.Service().GetMeetingID(StoreLocation.AccountNumber)
            ' The cursor is restored before the message box, so the message is not shown with the
            ' busy cursor.
            Me.Cursor = Cursors.Default
            MessageBox.Show(TranslateText("Your meeting ID is") & " " & MeetingID, TranslateText("Join Meeting"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The ID is appended to the meeting address, for example ID 123 gives the address
            ' ending in "MeetingID=123".
            LaunchBrowser(MeetingURL & MeetingID)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LogError(ex)
        End Try
    End Sub

    ''' <summary>The product code of the edition that runs, as frmRegister sends it.</summary>
    Private Function ProductID() As Integer
        ' The Lite edition gets one code and every other edition the other; the update check, the
        ' update page and the file offers all send this value.
        If MelvaLorVersion = MelvaLorVersions.Lite Then Return 26533
        Return 16533
    End Function

    Private Sub btnCheckUpdates_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCheckUpdates.Click, mnuCheckUpdates.Click
        ' CheckForUpdates catches its own errors, so the cursor reset below still runs.
        Me.Cursor = Cursors.AppStarting
        CheckForUpdates(Me)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>Asks the login service in the background; only a newer version is shown.</summary>
    Private Sub tmrUpdateCheck_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrUpdateCheck.Tick
        ' While a previous check is still running the tick is skipped, so at most one background
        ' check runs at a time.
        If Not IsNothing(UpdateThrd) AndAlso UpdateThrd.IsAlive Then Exit Sub
        ' The account and product are read on the UI thread, and the lambda captures these copies.
        Dim Account As String = StoreLocation.AccountNumber, Product As Integer = ProductID()
        UpdateThrd = New Threading.Thread(Sub()
                                              Try
                                                  Dim Latest As String = New MelvaLor.TCLogins.Service().CheckLatestVersion3(Product, CurrentVersion.ToString, Account)
                                                  ' BeginInvoke moves the work to the UI thread, where
                                                  ' CheckForUpdates asks the service again and shows
                                                  ' its dialogs; an up-to-date version shows nothing
                                                  ' from the timer.
                                                  If IsNewerVersion(Latest) Then Me.BeginInvoke(New CheckUpdatesDelegate(AddressOf CheckForUpdates), Me)
                                              Catch ex As Exception
                                                  ' Offline or no answer: the next tick asks again.
                                              End Try
                                          End Sub)
        ' As a background thread it does not keep the process alive when the program closes.
        UpdateThrd.IsBackground = True
        UpdateThrd.Start()
    End Sub

    Private Function IsNewerVersion(ByVal Latest As String) As Boolean
        Dim v As Version = Nothing
        Return Version.TryParse(Latest, v) AndAlso v > CurrentVersion
    End Function

    ''' <summary>
    ''' Compares this version with the latest one the login service names, offers the update page
    ''' of a newer one, then downloads the files the service offers this account into the Updates
    ''' folder of the data folder (running those marked to run) and confirms each.
    ''' </summary>
    Private Sub CheckForUpdates(ByVal MyForm As Form)
        Try
            Dim s As New MelvaLor.TCLogins.Service
            ' The service is asked again here, so a timer-raised call works from a fresh answer.
            Dim Latest As String = s.CheckLatestVersion3(ProductID, CurrentVersion.ToString, StoreLocation.AccountNumber)
            If IsNewerVersion(Latest) Then
                If MessageBox.Show(MyForm, TranslateText("A new version of MelvaLor is available") & ": " & Latest & vbNewLine & TranslateText("Your version") & ": " & CurrentVersion.ToString & vbNewLine & vbNewLine & TranslateText("Would you like to download it now?"), TranslateText("Check for Updates"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    LaunchBrowser(s.GetUpdatePath2(ProductID.ToString))
                End If
            Else
                MessageBox.Show(MyForm, TranslateText("You have the latest version of MelvaLor") & " (" & CurrentVersion.ToString & ").", TranslateText("Check for Updates"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' The file offers are fetched whether or not a newer version was found or accepted.
            Dim Files() As MelvaLor.TCLogins.DownloadFileInfo = s.GetAvailableFiles(ProductID.ToString, StoreLocation.AccountNumber)
            ' No files, or a Nothing answer, ends the check with no further message.
            If IsNothing(Files) OrElse Files.Length = 0 Then Exit Sub
            Dim list As String = String.Join(vbNewLine, Files.Select(Function(f) f.FileName & " - " & f.FileDescription))
            If MessageBox.Show(MyForm, TranslateText("These files are available") & ":" & vbNewLine & vbNewLine & list & vbNewLine & vbNewLine & TranslateText("Would you like to download them now?"), TranslateText("Check for Updates"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            Dim folder As String = Path.Combine(CommonDataPath, "Updates")
            ' CreateDirectory does nothing when the folder already exists.
            Directory.CreateDirectory(folder)
            Using web As New Net.WebClient
                For Each f As MelvaLor.TCLogins.DownloadFileInfo In Files
                    ' GetFileName keeps only the name, so every file lands directly in the Updates
                    ' folder; for example a Destination of "sub\patch.exe" becomes "patch.exe",
                    ' and an empty Destination uses FileName.
                    Dim target As String = Path.Combine(folder, Path.GetFileName(If(f.Destination = "", f.FileName, f.Destination)))
                    web.DownloadFile(f.SourceLocation, target)
                    ' Each file is confirmed to the service by its UID only after its download
                    ' returns, and before it is run.
                    s.ConfirmFileComplete(f.UID)
                    ' An error in any download, confirmation or start stops the loop; files before
                    ' it stay downloaded and confirmed.
                    If f.RunAfterDownload Then Process.Start(target)
                Next
            End Using
            ' The folder message is reached only when every file has been handled.
            MessageBox.Show(MyForm, TranslateText("The files have been downloaded to") & " " & folder, TranslateText("Check for Updates"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuViewNotices_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewNotices.Click
        ' Using disposes the dialog after it closes, since a form shown with ShowDialog is not
        ' disposed on closing.
        Using f As New frmNotices
            f.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuTestMICR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTestMICR.Click
        Call New frmTestMICR().ShowDialog(Me)
    End Sub
#End Region

End Class
