' Saves the setup screen's values and runs its supporting controls. SaveConfigSettings writes the
' form's fields through SaveUserConfig and SaveConfig and mirrors the database values under the
' product name with SaveSetting. It also updates biometric and check-device INI files, then
' refreshes the form's shared connection fields and calls GetConfigSettings and
' SetDatabaseTypeVariables. btnAttachDB attaches a picked .mdf through the master database using
' those shared fields, and btnApply saves only after Validation passes. The remaining handlers
' sort the bumps list by column, build and act on an extension details menu, and enable the
' biometric inputs for the chosen provider.
Imports DevComponents.DotNetBar2
Imports System.IO
Imports System.ServiceProcess
Imports TCINIAccess
Imports TCExtensionClasses.Classes
Imports DevComponents.Editors

Partial Public Class frmSetup
    Inherits Form

#Region "Saving"

    ''' <summary>
    ''' The whole save is one Try block. An exception at any step is logged, and every later write,
    ''' the shared-field refresh and the reload are skipped, while values already written stay as
    ''' they are.
    ''' </summary>
    Private Sub SaveConfigSettings()
        Try

            '4/29/2014 - This will get the culture information from the system and will hold it in the variable.
            Dim cultureList As System.Globalization.CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.SpecificCultures)
            Dim I As Integer
            Dim selItem As String = ""


            ' Compares the combo's text with each specific culture's DisplayName and keeps the
            ' matching culture's name, such as "fr-FR". If nothing matches, selItem stays empty.
            For I = 0 To cultureList.Length - 1

                If cboLanguage.Text = cultureList(I).DisplayName Then

                    selItem = cultureList(I).ToString()
                    Exit For

                End If

            Next

            'Save all the display settings.
            If selItem = "en-US" Then
                ' en-US is stored as an empty value, so it is saved the same way as a language
                ' that matched no culture.
                SaveUserConfig("Language", "")
            Else
                SaveUserConfig("Language", selItem)
            End If

            ' Display options go through SaveUserConfig and everything after goes through
            ' SaveConfig. Checkbox states are passed as their Boolean values or text.
            SaveUserConfig("StartupScreen", cboStartupScreen.Text)
            SaveUserConfig("RememberLogin", chkLastLogin.Checked.ToString)
            SaveUserConfig("TouchScreen", chkTouchScreen.Checked.ToString)
            SaveUserConfig("IncludeNumbersOnKeyboard", chkIncludeNumbersOnKeyboard.Checked.ToString)
            SaveUserConfig("ShowTips", chkShowToolTips.Checked.ToString)

            SaveConfig("CheckForUpdates", chkCheckUpdates.Checked.ToString)

            SaveConfig("UseRS232", chkScanner.Checked.ToString)
            SaveConfig("RS232Port", cboCOMPort.Text)

            SaveConfig("BioServer", txtBioServer.Text)
            SaveConfig("BioPort", txtBioPort.Text)
            ' The provider is stored as its index rather than its text. Those index values are
            ' what the M2SYS test below and cboBioProvider_SelectedIndexChanged compare against.
            SaveConfig("BioProvider", cboBioProvider.SelectedIndex)
            SaveConfig("UseBioFor", cboUseBio.Text)

            SaveConfig("BackupPath", txtBackupPath.Text)
            ' If neither backup option is checked, no BackupType value is written by this call.
            If optXMLBackup.Checked = True Then
                SaveConfig("BackupType", "0")
            ElseIf optFileBackup.Checked = True Then
                SaveConfig("BackupType", "1")
            End If

            SaveConfig("ShowFavorites", chkDisplayFavorites.Checked)
            SaveConfig("FavoritesPath", txtFavoritesPath.Text)

            SaveConfig("NetworkedCheckScanner", chkNetworkMode.Checked)

            Dim objReader As New TCINIAccess.TCINIAccess

            ' Only M2SYS gets the plugin INI files. Its server connection string reuses
            ' this screen's database server and credentials, with the catalog fixed to MelvaLor.
            If cboBioProvider.SelectedIndex = BioProvider.M2SYS Then
                objReader.WriteINI(BioPluginINIClientPath, "Server", "Port", txtBioPort.Text)
                objReader.WriteINI(BioPluginINIClientPath, "Server", "IP", txtBioServer.Text)

                ' The connection string uses the server, user name and password exactly as typed,
                ' not the encrypted forms saved further down.
                objReader.WriteINI(BioPluginINIServerPath, "eVigilance", "ConnectStr", "Provider=SQLOLEDB.1;Password=" & _
                        txtDBPassword.Text & ";Persist Security Info=True;User ID=" & txtDBUserName.Text & ";Initial Catalog=MelvaLor;Data Source=" & _
                        txtDBServer.Text)

            End If

            If chkNetworkMode.Checked = True Then

                'Here we will write back to the INI file about where the check server is now.
                Dim intDevice As Integer = 0

                ' Reads sections DEVICE0 through DEVICE10, eleven in all, and updates only the
                ' first whose Name is STX_ETHER. If none matches, the device INI is left untouched
                ' and no error is raised.
                For intDevice = 0 To 10

                    Dim strName As Object = objReader.ReadINI(MICRDevPath, "DEVICE" & intDevice, "Name", "")
                    If strName = "STX_ETHER" Then

                        objReader.WriteINI(MICRDevPath, "DEVICE" & intDevice, "ConnectionString", txtCheckHost.Text)
                        Exit For

                    End If

                Next

            End If

            SaveConfig("ReceiptPrinter", cboReceiptPrinter.Text)
            SaveConfig("ReceiptCount", txtReceiptCount.Value)

            SaveConfig("DepositSlipPrinter", cboDepositSlipPrinter.Text)
            ' The deposit slip size is written both through SaveConfig and to My.Settings: 1 for
            ' the 3-inch option and 2 for anything else.
            If opt3inch.Checked Then
                SaveConfig("DepositSlipPrinterSize", "1")
                My.Settings.DepositSlipPrinterSize = "1"
            Else
                SaveConfig("DepositSlipPrinterSize", "2")
                My.Settings.DepositSlipPrinterSize = "2"
            End If
            SaveConfig("ReportPrinter", cboReportPrinter.Text)

            SaveConfig("Camera", cboCameras.Text)
            SaveConfig("Scanner", cboScanner.Text)
            SaveConfig("MSRReader", cboMSR.Text)
            SaveConfig("CheckImageScanner", cboCheckImageScanner.Text)
            SaveConfig("DocumentScanner", cboDocScanner.Text)
            SaveConfig("ShowDocScannerUI", chkDocScannerUI.Checked)
            SaveConfig("ShowCheckScannerUI", chkCheckScannerUI.Checked)
            SaveConfig("ShowOtherScannerUI", chkOtherScannerUI.Checked)

            ' Only the text after the first colon is kept, so "X:Y" saves "Y" and "X:Y:Z" saves
            ' "Y:Z". Text without a colon is saved whole.
            If cboCashDrawer.Text.IndexOf(":") <> -1 Then
                SaveConfig("CashDrawer", cboCashDrawer.Text.Substring(cboCashDrawer.Text.IndexOf(":") + 1))
            Else
                SaveConfig("CashDrawer", cboCashDrawer.Text)
            End If

            SaveConfig("PopCodes", txtPopCodes.Text)
            SaveConfig("RFIDReader", cboRFID.Text)
            SaveConfig("BarcodeReaderPort", cboBarcodeReaderPort.Text)
            SaveConfig("POSDisplayPort", cboPOSDisplayPort.Text)

            Dim objSecurity As New NortaVia.NortaViaHelper

            SaveConfig("Server", txtDBServer.Text)
            SaveConfig("Database", txtDBName.Text)

            If IsNothing(objSecurity) Then
                objSecurity = New NortaVia.NortaViaHelper
            End If

            ' Only the user name and password pass through Encrypt3DES. Val reads the port's
            ' leading digits, so "1433" gives 1433, "14x" gives 14 and an empty box gives 0.
            SaveConfig("UserName", objSecurity.Encrypt3DES(txtDBUserName.Text))
            SaveConfig("Password", objSecurity.Encrypt3DES(txtDBPassword.Text))
            SaveConfig("UseTrusted", chkUseTrusted.Checked)
            SaveConfig("DatabasePort", Val(txtDBPort.Text))
            SaveConfig("ConnectionString", txtConnectionString.Text)

            ' Copies the server, database, encrypted credentials, trusted flag and port into the
            ' Database section under the product name. The connection string is saved only through
            ' SaveConfig.
            SaveSetting(My.Application.Info.ProductName, "Database", "Server", txtDBServer.Text)
            SaveSetting(My.Application.Info.ProductName, "Database", "Database", txtDBName.Text)
            SaveSetting(My.Application.Info.ProductName, "Database", "UserName", objSecurity.Encrypt3DES(txtDBUserName.Text))
            SaveSetting(My.Application.Info.ProductName, "Database", "Password", objSecurity.Encrypt3DES(txtDBPassword.Text))
            SaveSetting(My.Application.Info.ProductName, "Database", "UseTrusted", chkUseTrusted.Checked)
            SaveSetting(My.Application.Info.ProductName, "Database", "DatabasePort", Val(txtDBPort.Text))

            ' Each database option writes its own version number and UseDSN value to both stores.
            ' The two SQL Server options set UseDSN False and the other three set it True; if no
            ' option is checked, neither key is written.
            If optDBv2000.Checked = True Then
                SaveSetting(My.Application.Info.ProductName, "Database", "DatabaseVersion", 1)
                SaveConfig("DatabaseVersion", 1)
                SaveSetting(My.Application.Info.ProductName, "Database", "UseDSN", False)
                SaveConfig("UseDSN", False)
            ElseIf optDBv2008.Checked = True Then
                SaveSetting(My.Application.Info.ProductName, "Database", "DatabaseVersion", 7)
                SaveConfig("DatabaseVersion", 7)
                SaveSetting(My.Application.Info.ProductName, "Database", "UseDSN", False)
                SaveConfig("UseDSN", False)
            ElseIf optDBOracle.Checked = True Then
                SaveSetting(My.Application.Info.ProductName, "Database", "DatabaseVersion", 4)
                SaveConfig("DatabaseVersion", 4)
                SaveSetting(My.Application.Info.ProductName, "Database", "UseDSN", True)
                SaveConfig("UseDSN", True)
            ElseIf optDBMySQL.Checked = True Then
                SaveSetting(My.Application.Info.ProductName, "Database", "DatabaseVersion", 5)
                SaveConfig("DatabaseVersion", 5)
                SaveSetting(My.Application.Info.ProductName, "Database", "UseDSN", True)
                SaveConfig("UseDSN", True)
            ElseIf optDBSQLite.Checked = True Then
                SaveSetting(My.Application.Info.ProductName, "Database", "DatabaseVersion", 8)
                SaveConfig("DatabaseVersion", 8)
                SaveSetting(My.Application.Info.ProductName, "Database", "UseDSN", True)
                SaveConfig("UseDSN", True)
            End If

            SaveConfig("UseCheck21", chkUseCheck21.Checked)
            SaveConfig("Check21URL", txtCheck21URL.Text)
            SaveConfig("Check21UserName", txtCheck21UserID.Text)
            ' Of the Check21 values, only the password is encrypted; the URL and user ID are saved
            ' as typed.
            SaveConfig("Check21Password", objSecurity.Encrypt3DES(txtCheck21Password.Text))

            ' ImageColorOptions is 1 only when optColor is checked; any other choice saves 0.
            If optColor.Checked = True Then
                SaveConfig("ImageColorOptions", 1)
            Else
                SaveConfig("ImageColorOptions", 0)
            End If

            SaveConfig("AllowZeroDollarFees", chkAllowZeroDollarFees.Checked)

            ' ImageStoringType is 0 when optDatabase is checked and 1 otherwise.
            If optDatabase.Checked = True Then
                SaveConfig("ImageStoringType", 0)
            Else
                SaveConfig("ImageStoringType", 1)
            End If

            SaveConfig("BackupFSImageRootPath", txtImageRootPath.Text)
            SaveConfig("BackupFSIncludeCheckRecords", chkFSIncludeCheckRecords.Checked)
            SaveConfig("BackupFSCheckRecordsDirNamingStructure", txtDirNamingStructureCR.Text)
            SaveConfig("BackupFSCheckRecordsFileNamingStructure", txtFileNamingStructureCR.Text)
            SaveConfig("BackupFSIncludeCustomerPictures", chkFSIncludeCustomerPictures.Checked)
            SaveConfig("BackupFSCustomerPicturesDirNamingStructure", txtDirNamingStructureCP.Text)
            SaveConfig("BackupFSCustomerPicturesFileNamingStructure", txtFileNamingStructureCP.Text)
            SaveConfig("BackupFSIncludeCustomerIDs", chkFSIncludeIncludeCustomerIDs.Checked)
            SaveConfig("BackupFSCustomerIDsDirNamingStructure", txtDirNamingStructureCI.Text)
            SaveConfig("BackupFSCustomerIDsFileNamingStructure", txtFileNamingStructureCI.Text)
            SaveConfig("BackupFSIncludeCustomerFingerprints", chkFSIncludeIncludeCustomerFingerprints.Checked)
            SaveConfig("BackupFSCustomerFingerprintsDirNamingStructure", txtDirNamingStructureCF.Text)
            SaveConfig("BackupFSCustomerFingerprintsFileNamingStructure", txtFileNamingStructureCF.Text)

            ' StoreLocation is updated only when it already exists, and it receives the Check21
            ' password unencrypted. DummyMode is applied here but is not written through
            ' SaveConfig in this method.
            If Not IsNothing(StoreLocation) Then
                StoreLocation.Check21URL = txtCheck21URL.Text
                StoreLocation.Check21UserName = txtCheck21UserID.Text
                StoreLocation.Check21Password = txtCheck21Password.Text
                StoreLocation.DummyMode = chkDummyMode.Checked

            End If

            ' Refreshes the shared connection fields with plain-text credentials.
            ' btnAttachDB_Click reads DatabaseVersion and DatabasePort from these fields, so this
            ' If chain must pick the same option as the numeric chain above.
            Server = txtDBServer.Text
            Database = txtDBName.Text
            UserName = txtDBUserName.Text
            Password = txtDBPassword.Text
            UseTrusted = chkUseTrusted.Checked
            DatabasePort = Val(txtDBPort.Text)
            ConnectionString = txtConnectionString.Text

            If optDBv2000.Checked = True Then
                DatabaseVersion = DataBaseType.SQL2K
                UseDSN = False
            ElseIf optDBv2008.Checked = True Then
                DatabaseVersion = DataBaseType.SQL2008
                UseDSN = False
            ElseIf optDBOracle.Checked = True Then
                DatabaseVersion = DataBaseType.ORACLE
                UseDSN = True
            ElseIf optDBMySQL.Checked = True Then
                DatabaseVersion = DataBaseType.MYSQL
                UseDSN = True
            ElseIf optDBSQLite.Checked = True Then
                DatabaseVersion = DataBaseType.SQLITE
                UseDSN = True
            End If
            ' The biometric server and port are copied to shared fields as well, after the
            ' database fields and before ServiceURL is saved.
            BioServer = txtBioServer.Text
            ' Val reads an empty or non-numeric port as 0, so ServiceURL, the reload and
            ' GetConfigSettings still run after it.
            BioPort = Val(txtBioPort.Text)

            SaveConfig("ServiceURL", txtServiceURL.Text)

            ' Reload rereads My.Settings from storage before GetConfigSettings and
            ' SetDatabaseTypeVariables run on the values just written.
            My.Settings.Reload()

            GetConfigSettings()
            SetDatabaseTypeVariables()

        Catch ex As Exception

            ' The exception is not rethrown, so the caller carries on as though the save finished.
            LogError(ex)

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Attaches a user-picked .mdf as a database named after the file, by running sp_attach_db over
    ''' a connection to master built from the screen's values.
    ''' </summary>
    Private Sub btnAttachDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttachDB.Click

        Try

            ' While bCheckConnection is True, the user is told to test the connection first and
            ' focus moves to the test button.
            If bCheckConnection = True Then
                MessageBox.Show("You must first test the connection before creating the database", "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnTestConnection.Focus()
                Exit Sub
            End If

            Dim dialog As New OpenFileDialog()

            dialog.Filter = "MelvaLor Databases (*.mdf)|*.mdf"

            ' The start folder follows DatabaseVersion. For SQLite or any other value no folder is
            ' set, and the dialog opens wherever it defaults to.
            If DatabaseVersion = DataBaseType.SQL2K Then
                dialog.InitialDirectory = "C:\Program Files\Microsoft SQL Server\MSSQL$MELVALOR\Data"
            ElseIf DatabaseVersion = DataBaseType.SQL2008 Then
                dialog.InitialDirectory = "C:\Program Files\Microsoft SQL Server\MSSQL10_50.CYVINIA\MSSQL\Data"
            ElseIf DatabaseVersion = DataBaseType.ORACLE Then
                dialog.InitialDirectory = "C:\"
            ElseIf DatabaseVersion = DataBaseType.MYSQL Then
                dialog.InitialDirectory = "C:\ProgramData\MySQL\MySQL Server 5.1\data"
            End If

            ' The dialog result is not checked. A cancelled dialog leaves FileName empty, so the
            ' attach block is skipped.
            dialog.ShowDialog()

            If dialog.FileName <> "" Then

                Dim objData As New PeldaLin.PeldaLinHelper

                Dim eLoginInfo As New PeldaLin.PeldaLinHelper.eLoginInfo

                ' Server, credentials and the trusted flag come from the text boxes. Type and port
                ' come from the shared fields that SaveConfigSettings sets, so a database type or
                ' port change that has not been saved is not used here.
                eLoginInfo.Server = txtDBServer.Text
                eLoginInfo.Database = "master"
                eLoginInfo.UserName = txtDBUserName.Text
                eLoginInfo.Password = txtDBPassword.Text

                eLoginInfo.DatabaseType = DatabaseVersion
                eLoginInfo.ServerPort = DatabasePort
                eLoginInfo.UseTrustedConnection = chkUseTrusted.Checked

                ' Single quotes are doubled before the name and path go into the T-SQL literals,
                ' so a file My'Db.mdf is sent as N'My''Db' and attaches as My'Db.
                objData.LoginInfo = eLoginInfo

                'Attach the database.
                Dim blnSuccess As Boolean = objData.ExecuteNonQuery(objData.GetConnectionString(), _
                                                                    "Exec sp_attach_db @dbName = N'" & Path.GetFileNameWithoutExtension(dialog.FileName).Replace("'", "''") & _
                                                                    "', @filename1 = N'" & dialog.FileName.Replace("'", "''") & "'")

                'Make sure we considered it a success.
                If Not blnSuccess Then Throw objData.LastDataError.GetException

                ' A failed ExecuteNonQuery rethrows the LastDataError exception into the Catch, so
                ' this message appears only after a successful attach.
                MessageBox.Show("Database attached sucessfully.", "Attach Database", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception

            LogError(ex)

        End Try
    End Sub

#Region "Buttons"

    ' *************************************************************************
    'This button is the apply button, which just calls the save procedure.
    ' *************************************************************************
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click

        ' The wait cursor covers both Validation and SaveChanges. When Validation returns False
        ' nothing is saved and the cursor is restored.
        Cursor = Cursors.WaitCursor

        If Validation() = True Then

            'Lets save the changes.
            SaveChanges()

        End If

        Cursor = Cursors.Default

    End Sub

#Region "Bump Formatting"

    ' *************************************************************************
    ' Tax Bumps
    ' *************************************************************************

    Private Sub lvBumps_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvBumps.ColumnClick
        ' The sort type is judged from the first row only: numeric if that cell's text is numeric,
        ' else date if it parses as a date, else text.
        Dim bDescending As Boolean = False
        Dim oSorter As New SortClass
        oSorter.column = e.Column
        Try
            ' With no rows there is nothing to inspect, so the click does nothing and
            ' mIntSelectedCol keeps its value.
            If lvBumps.Items.Count = 0 Then Exit Sub
            If IsNumeric(lvBumps.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                oSorter.Numeric = True
            ElseIf (IsDate(lvBumps.Items(0).SubItems(e.Column).Text.ToUpper.Trim)) Then
                oSorter.IsDate = True
            Else
                oSorter.Numeric = False
            End If
            ' A second click on the same column sets AltSort and resets mIntSelectedCol to -1, so
            ' a third click sorts that column the default way again.
            If mIntSelectedCol = e.Column Then
                oSorter.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            ' Assigning a sorter to ListViewItemSorter makes the ListView sort at once.
            Me.lvBumps.ListViewItemSorter = oSorter
        Catch ex As Exception

            LogError(ex)

        End Try
    End Sub

#End Region

    ' *************************************************************************
    'When an extension is selected, this fills the info menu with the details of that extension.
    ' *************************************************************************

    Private Sub lvExtensions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvExtensions.SelectedIndexChanged

        Try

            ' The menu is cleared first, so an empty selection leaves it empty instead of showing
            ' the previous extension.
            mnuExtentionInfo.Items.Clear()
            If lvExtensions.SelectedItems.Count = 0 Then Exit Sub

            ' Each item's Tag must hold an ExtensionAttributes. Anything else makes CType throw,
            ' and the error is logged.
            Dim extension As ExtensionAttributes = CType(lvExtensions.SelectedItems(0).Tag, ExtensionAttributes)

            mnuExtentionInfo.Items.Add("ID: " & extension.ID)
            mnuExtentionInfo.Items.Add("Name: " & extension.Name)
            ' When the extension has no Version object, the text of the item's second column is
            ' shown instead.
            If IsNothing(extension.Version) Then
                mnuExtentionInfo.Items.Add("Version: " & lvExtensions.SelectedItems(0).SubItems(1).Text)
            Else
                mnuExtentionInfo.Items.Add("Version: " & extension.Version.ToString)
            End If

            mnuExtentionInfo.Items.Add("Development Cycle: " & [Enum].GetName(GetType(Cycles), extension.Cycle))
            mnuExtentionInfo.Items.Add("Description: " & extension.Description)
            ' Adding "-" to a ToolStrip's items creates a separator rather than a text item.
            mnuExtentionInfo.Items.Add("-")
            mnuExtentionInfo.Items.Add("Company: " & extension.Company)
            Dim mItem As New ToolStripMenuItem
            mItem.ForeColor = Color.Blue
            ' The Names CompanyURL, ContactEmail and CopyToClipboard are what
            ' mnuExtentionInfo_ItemClicked matches on. Each item's Tag carries the value that
            ' handler uses.
            mItem.Name = "CompanyURL"
            mItem.Tag = extension.ContactURL
            mItem.Text = "Company URL: " & extension.ContactURL
            mnuExtentionInfo.Items.Add(mItem)
            mnuExtentionInfo.Items.Add("Contact Phone: " & extension.ContactPhone)
            mItem = New ToolStripMenuItem
            mItem.ForeColor = Color.Blue
            mItem.Name = "ContactEmail"
            ' The mailto: prefix turns the address into a URI, so it can go through the same
            ' LaunchBrowser call as the company URL.
            mItem.Tag = "mailto:" & extension.ContactEmail
            mItem.Text = "Contact Email: " & extension.ContactEmail
            mnuExtentionInfo.Items.Add(mItem)
            mnuExtentionInfo.Items.Add("-")
            mnuExtentionInfo.Items.Add("Connector : " & extension.Connector)
            mnuExtentionInfo.Items.Add("Connector Position: " & [Enum].GetName(GetType(ConnectorPositions), extension.ConnectorPosition))
            mnuExtentionInfo.Items.Add("-")
            mItem = New ToolStripMenuItem
            mItem.Name = "CopyToClipboard"
            mItem.Tag = extension
            mItem.Text = "Copy to clipboard"
            mnuExtentionInfo.Items.Add(mItem)

        Catch ex As Exception

            LogError(ex)

        End Try
    End Sub

    ' *************************************************************************
    'On this click event, it will copy to the clipboard the information about the extension that was selected.
    ' *************************************************************************

    Private Sub mnuExtentionInfo_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuExtentionInfo.ItemClicked

        Try

            ' Both sides are lower-cased, so the match ignores case. Items added by text alone
            ' have empty names and match no case, so clicking them does nothing.
            Select Case e.ClickedItem.Name.ToLower

                Case "CopyToClipboard".ToLower

                    Dim sb As New System.Text.StringBuilder
                    ' The Tag is the ExtensionAttributes stored when the menu was built, so the
                    ' copied text describes the extension selected at that time.
                    With CType(e.ClickedItem.Tag, ExtensionAttributes)
                        sb.Append("ID: " & .ID & vbCrLf)
                        sb.Append("Name: " & .Name & vbCrLf)
                        ' A missing Version is copied as empty text, unlike the menu, which shows
                        ' the list's second column instead.
                        sb.Append("Version: " & If(IsNothing(.Version), "", .Version.ToString) & vbCrLf)
                        sb.Append("Development Cycle: " & [Enum].GetName(GetType(Cycles), .Cycle) & vbCrLf)
                        sb.Append("Description: " & .Description & vbCrLf)
                        sb.Append("Company: " & .Company & vbCrLf)
                        sb.Append("Company URL: " & .ContactURL & vbCrLf)
                        sb.Append("Contact Phone: " & .ContactPhone & vbCrLf)
                        sb.Append("Contact Email: " & .ContactEmail & vbCrLf)
                        sb.Append("Connector : " & .Connector & vbCrLf)
                        sb.Append("Connector Position: " & [Enum].GetName(GetType(ConnectorPositions), .ConnectorPosition) & vbCrLf)
                    End With
                    ' An extra line break is appended after the last field.
                    Clipboard.SetText(sb.ToString & vbCrLf)

                Case "ContactEmail".ToLower
                    mdlMain.LaunchBrowser(CType(e.ClickedItem.Tag, String))

                Case "CompanyURL".ToLower
                    mdlMain.LaunchBrowser(CType(e.ClickedItem.Tag, String))

            End Select


        Catch ex As Exception

            LogError(ex)

        End Try
    End Sub

#End Region

    ' *************************************************************************
    ' This change event enables or disables the biometric settings for the selected provider.
    ' *************************************************************************

    Private Sub cboBioProvider_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBioProvider.SelectedIndexChanged

        Select Case cboBioProvider.SelectedIndex
            ' Index 0 disables every biometric input, including the minimum fingerprint amount
            ' box, which no other case touches.
            Case 0
                txtBioServer.Enabled = False
                txtBioPort.Enabled = False
                cboUseBio.Enabled = False
                chkGetFingerprintForEachCheck.Enabled = False
                txtMinimumFingerprintAmountToPrintOnCheck.Enabled = False
            Case 1
                ' When switching to index 1, a port of exactly 10001 is replaced with 1200; any
                ' other port text is kept.
                If txtBioPort.Text = "10001" Then
                    txtBioPort.Text = "1200"
                End If
                txtBioServer.Enabled = True
                txtBioPort.Enabled = True
                cboUseBio.Enabled = True
                chkGetFingerprintForEachCheck.Enabled = False
            ' Index 2 disables the server and port but enables the usage choice and the per-check
            ' fingerprint box. Any index other than 0, 1 or 2 changes nothing.
            Case 2
                txtBioServer.Enabled = False
                txtBioPort.Enabled = False
                cboUseBio.Enabled = True
                chkGetFingerprintForEachCheck.Enabled = True
        End Select

    End Sub

End Class
