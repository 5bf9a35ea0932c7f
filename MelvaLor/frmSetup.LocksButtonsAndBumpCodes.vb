Imports MelvaLor.MelvaLorFunctions
Imports TCLocationBase.TCLocationBaseHelper
Imports System.IO
Imports System.Windows.Forms
Imports PeldaLin.PeldaLinHelper
Imports System.Threading
Imports System.Drawing.Rectangle
Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the Check Guard account boxes. When the option is checked, it asks the CheckGuard
    ''' object for the current status of this store, with a timeout of 10000. When the option is
    ''' off, or when anything in the query throws, the boxes show "N/A" and a zero currency amount,
    ''' so the user cannot tell a disabled service from a failed one.
    ''' </summary>
    Private Sub SetCheckGuardAccountInfo()
        Try
            ' Each box gets a new, empty context menu in place of its default edit menu, so
            ' right-clicking these figures offers no commands.
            txtTotalInquiries.ContextMenu = New ContextMenu
            txtFailedInquiries.ContextMenu = New ContextMenu
            txtCGBalance.ContextMenu = New ContextMenu

            If chkUseCheckGuard.Checked Then
                Dim objCheckGuard As New CheckGuard1.CheckGuard
                objCheckGuard.Timeout = 10000
                Dim objStatus As CheckGuardAPI.CheckGuard1.sAccountStatus
                objStatus = objCheckGuard.GetCurrentStatus(GetStoreInfo)

                ' The inquiry counts are assigned straight to Text, and the remaining retention
                ' amount is formatted as currency with two decimals.
                txtTotalInquiries.Text = objStatus.TotalInquiries
                txtFailedInquiries.Text = objStatus.FailedInquiries
                txtCGBalance.Text = objStatus.RetentionAmountLeft.ToString("C2")
                ' A remaining amount of 5 or less is flagged red: 4.50 shows red, 5.00 shows red,
                ' and 5.01 shows blue.
                If objStatus.RetentionAmountLeft <= 5 Then
                    txtCGBalance.ForeColor = Color.Red
                Else
                    txtCGBalance.ForeColor = Color.Blue
                End If
            Else
                txtTotalInquiries.Text = "N/A"
                txtFailedInquiries.Text = "N/A"
                txtCGBalance.Text = 0.0.ToString("C2")
            End If

        Catch ex As Exception
            txtTotalInquiries.Text = "N/A"
            txtFailedInquiries.Text = "N/A"
            txtCGBalance.Text = 0.0.ToString("C2")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the setup form into a restricted mode. It fixes the language and removes the STX and
    ''' EXCELLA entries from the four device lists. It then disables a long run of options and
    ''' forces each to a set value, so a later save stores these values rather than whatever was
    ''' loaded.
    ''' </summary>
    Private Sub LockSystemFeatures()
        Label18.Enabled = False
        cboLanguage.Enabled = False

        ' The language is selected before its combo is locked, so the disabled combo still shows a
        ' definite choice.
        SetComboBox(cboLanguage, "English (United States)")

        'check printer
        RemoveFromComboBox(cboCOMPort, "STX_USB")
        RemoveFromComboBox(cboCOMPort, "STX.STX001")
        RemoveFromComboBox(cboCOMPort, "STX_ETHER")
        RemoveFromComboBox(cboCOMPort, "EXCELLA_ETHER")
        RemoveFromComboBox(cboCOMPort, "EXCELLA_USB")

        'check image scanner
        RemoveFromComboBox(cboCheckImageScanner, "STX_USB")
        RemoveFromComboBox(cboCheckImageScanner, "STX.STX001")
        RemoveFromComboBox(cboCheckImageScanner, "STX_ETHER")
        RemoveFromComboBox(cboCheckImageScanner, "EXCELLA_ETHER")
        RemoveFromComboBox(cboCheckImageScanner, "EXCELLA_USB")

        'check check scanner
        RemoveFromComboBox(cboScanner, "STX_USB")
        RemoveFromComboBox(cboScanner, "STX.STX001")
        RemoveFromComboBox(cboScanner, "STX_ETHER")
        RemoveFromComboBox(cboScanner, "EXCELLA_ETHER")
        RemoveFromComboBox(cboScanner, "EXCELLA_USB")

        'check drivers license scanner
        RemoveFromComboBox(cboMSR, "STX_USB")
        RemoveFromComboBox(cboMSR, "STX.STX001")
        RemoveFromComboBox(cboMSR, "STX_ETHER")
        RemoveFromComboBox(cboMSR, "EXCELLA_ETHER")
        RemoveFromComboBox(cboMSR, "EXCELLA_USB")
        ' With the STX and EXCELLA entries gone from the card-reader list, it is forced to "None"
        ' and then disabled further down.
        SetComboBox(cboMSR, "None")

        chkNetworkMode.Enabled = False

        'Check windows
        txtCheckHost.Enabled = False

        'ATM
        lblDrawerCount.Enabled = False
        txtDrawerCount.Enabled = False
        ' The drawer count is reset to zero, which also raises txtDrawerCount_ValueChanged and
        ' recomputes the note label.
        txtDrawerCount.Value = 0

        lblBioServer.Enabled = False
        txtBioServer.Enabled = False
        lblBioPort.Enabled = False
        txtBioPort.Enabled = False
        lblBioProvider.Enabled = False
        cboBioProvider.Enabled = False
        ' SelectedIndex -1 clears the selection, so no biometric provider or mode stays chosen
        ' while these controls are locked.
        cboBioProvider.SelectedIndex = -1
        cboUseBio.Enabled = False
        cboUseBio.SelectedIndex = -1

        Label55.Enabled = False
        cboMSR.Enabled = False

        ' The sequential-check warning is switched off, and its count is held at 1.
        chkWarnSequential.Checked = False
        chkWarnSequential.Enabled = False

        Label43.Enabled = False
        txtSEQCount.Enabled = False
        txtSEQCount.Value = 1

        Label44.Enabled = False
        chkMaxAmount.Enabled = False
        ' The maximum amount is zeroed and its checkbox is locked, along with the auto-clear value
        ' of zero.
        txtMaxAmount.Text = 0
        txtMaxAmount.Enabled = False

        Label57.Enabled = False
        Label56.Enabled = False
        txtAutoClear.Value = 0
        txtAutoClear.Enabled = False

        Label58.Enabled = False
        chkResetTransactions.Enabled = False

        chkAutoDetectMultiChecks.Enabled = False

        txtAutoDetectMultiCheckDays.Enabled = False
        ' The multi-check detection windows are reset to 7 days and 1 day, while the checkboxes
        ' that would enable them are locked.
        txtAutoDetectMultiCheckDays.Value = 7

        Label62.Enabled = False

        chkAutoDetectMultiChecksFromCompany.Enabled = False

        txtAutoDetectMultiCompanyCheckDays.Enabled = False
        txtAutoDetectMultiCompanyCheckDays.Value = 1

        Label71.Enabled = False

        Label48.Enabled = False
        txtReceiptNotes.Enabled = False

        ' Unlike the settings above, the logon password controls are made visible, so they stay
        ' usable in this mode.
        chkLogonPassword.Visible = True
        txtLogonPassword.Visible = True

        lvExtensions.Enabled = False
    End Sub

    ''' <summary>
    ''' Save path: Validation must pass before SaveChanges runs, and only a successful save sets OK.
    ''' A failed validation or a failed save leaves the form open with its result unchanged. Any
    ''' exception is logged, and the cursor is restored on both paths.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If Validation() Then
                If SaveChanges() Then
                    ' The favorites settings are pushed to the main form only when the tab control
                    ' has more than one page.
                    If TabControl1.TabPages.Count > 1 Then
                        frmMelvaLor.fav1.Visible = My.Settings.ShowFavorites
                        frmMelvaLor.fav1.FavoritesPath = My.Settings.FavoritesPath
                    End If
                    DialogResult = Windows.Forms.DialogResult.OK
                    ' Only the "fixed" form style closes the form explicitly. The style is
                    ' lower-cased first, so "Fixed" also matches.
                    If My.Settings.FormStyle.ToLower = "fixed" Then Me.Close()
                End If
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel saves nothing and follows the same fixed-style close rule as OK.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        If My.Settings.FormStyle.ToLower = "fixed" Then Me.Close()
    End Sub

    Private Sub btnTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestConnection.Click
        Me.Cursor = Cursors.AppStarting

        Try
            ' Forward slashes become backslashes, so "HOST/INSTANCE" is tested as "HOST\INSTANCE".
            ' The corrected text is left in the box and is what gets saved later.
            txtDBServer.Text = txtDBServer.Text.Replace("/", "\")
            ' The two tests run in order, server first and then database, so the message names the
            ' stage that failed.
            If Not TestDBConnection() Then
                MessageBox.Show("Server Does Not Exist or Access Is Denied", "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf Not TestConnection() Then
                MessageBox.Show("Database Does Not Exist or Access Is Denied" & vbCrLf & "Please create a new database or check your security settings", "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show("Connection Succeeded to " & txtDBServer.Text & " database", "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkScanner_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkScanner.CheckedChanged
        ' Turning the scanner off disables its port and also clears network mode, so that option
        ' is not left on with the port unusable.
        If chkScanner.Checked Then
            cboCOMPort.Enabled = True
        Else
            cboCOMPort.Enabled = False
            chkNetworkMode.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Creates the database named in txtDBName, or drops and recreates it. It runs MelvaLor.sql
    ''' from the application folder batch by batch, saves the settings, copies the bundled SQL
    ''' scripts and restarts.
    ''' </summary>
    Private Sub btnCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateDatabase.Click
        ' Any edit to the server, name, user or password fields raises bCheckConnection (see
        ' txtDBServer_TextChanged), so creation is refused here with edited connection details.
        If bCheckConnection Then
            MessageBox.Show("You must first test the connection before creating the database", "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnTestConnection.Focus()
        Else
            Dim strScript As String
            Try

                Dim objDB As New PeldaLin.PeldaLinHelper
                Dim objDS As DataSet
                Dim objLoginInfo As eLoginInfo

                objLoginInfo.Server = txtDBServer.Text
                ' The first login targets "master" because the named database may not exist yet.
                objLoginInfo.Database = "master"
                objLoginInfo.UserName = txtDBUserName.Text
                objLoginInfo.Password = txtDBPassword.Text
                objLoginInfo.DatabaseType = DatabaseVersion
                objLoginInfo.ServerPort = DatabasePort
                objLoginInfo.UseTrustedConnection = chkUseTrusted.Checked
                objDB.LoginInfo = objLoginInfo

                ' Single quotes in the name are doubled, so the name stays one string literal:
                ' O'Neil becomes 'O''Neil'. A returned row means the database already exists and
                ' is about to be dropped.
                objDS = objDB.ExecuteDataset(objDB.GetConnectionString, "SELECT * FROM master..sysdatabases WHERE Name = '" & txtDBName.Text.Replace("'", "''") & "'")

                Dim intResult As Integer

                If objDS.Tables(0).Rows.Count > 0 Then
                    ' An existing database needs two Yes/No confirmations, each with No as the
                    ' default button, and then a service code. Only a Cancelled service-code
                    ' result stops the drop at that step.
                    intResult = MessageBox.Show("WARNING!" & vbCrLf & vbCrLf & "The following action will PERMANANTELY DELETE your database and will be UNRECOVERABLE!!!!!" & vbCrLf & vbCrLf & "ARE YOU SURE YOU WISH TO DO THIS?", "Confirm Database Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    If intResult = DialogResult.No Then
                        MessageBox.Show("Action Cancelled", "Delete Database", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    intResult = MessageBox.Show("WARNING!" & vbCrLf & vbCrLf & "ARE YOU ABSOLUTELY SURE YOU WANT TO DELETE THE " & txtDBName.Text.ToUpper & " DATABASE?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    If intResult = DialogResult.No Then
                        MessageBox.Show("Action Cancelled", "Delete Database", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    If ServiceCodeVerified(Me) = ServiceCodeResult.Cancelled Then
                        MessageBox.Show("Action Cancelled", "Delete Database", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Else
                    ' A new database needs only this single confirmation.
                    intResult = MessageBox.Show("Are you sure you wish to create a database named " & txtDBName.Text & _
                                                " on the " & txtDBServer.Text & " server?", "Confirm Create", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If intResult = DialogResult.No Then Exit Sub
                End If
                Me.Cursor = Cursors.WaitCursor

                Dim ThisStream As New StreamReader(Path.Combine(ApplicationPath, "MelvaLor.sql"))
                strScript = ThisStream.ReadToEnd
                ThisStream.Close()

                ' "[MelvaLor]" in the script is replaced by the chosen name in brackets, with any
                ' "]" doubled: a]b becomes [a]]b].
                strScript = strScript.Replace("[MelvaLor]", "[" & txtDBName.Text.Replace("]", "]]") & "]")
                ' Every "GO" is turned into a null character and the script is split on it. Each
                ' piece then runs as a separate batch, because GO separates batches and is not
                ' itself a statement.
                strScript = strScript.Replace("GO", vbNullChar)
                Dim Queries() As String = strScript.Split(vbNullChar)
                objLoginInfo.Database = "master"
                objDB.LoginInfo = objLoginInfo

                Dim DatabaseScript As String
                ' Drop and create run as one batch against master, before any script batch.
                DatabaseScript = "IF EXISTS(SELECT * FROM master..sysdatabases WHERE Name = '" & txtDBName.Text.Replace("'", "''") & "') DROP DATABASE [" & txtDBName.Text.Replace("]", "]]") & "] CREATE DATABASE [" & txtDBName.Text.Replace("]", "]]") & "]"
                objDB.ExecuteNonQuery(objDB.GetConnectionString, DatabaseScript)

                ' The login is switched to the new database before the batches run, so the
                ' script's objects are created inside it.
                objLoginInfo.Database = txtDBName.Text
                objDB.LoginInfo = objLoginInfo
                Dim intRowCnt As Integer
                Dim blnResult As Boolean
                For intRowCnt = 0 To Queries.GetUpperBound(0)
                    ' Blank batches and any batch containing CREATE DATABASE are skipped, because
                    ' the database was already made above. A failed batch throws the helper's last
                    ' error. Earlier batches stay applied, and the catch only logs the error.
                    If Queries(intRowCnt).Trim <> "" And Not Queries(intRowCnt).Trim.Contains("CREATE DATABASE") Then
                        blnResult = objDB.ExecuteNonQuery(objDB.GetConnectionString, Queries(intRowCnt).Trim)
                        If Not blnResult Then
                            Throw objDB.LastDataError.GetException
                        End If
                    ElseIf Queries(intRowCnt).Trim.Contains("CREATE DATABASE") Then
                    End If
                Next
                ' Settings are saved only after every batch has succeeded.
                SaveConfigSettings()

                'copy SQL scripts
                Dim Scripts() As String = Directory.GetFiles(Path.Combine(ApplicationPath, "SQL"), _
                                                             "*.sql")
                ' Each .sql file in the SQL subfolder is copied to the common data folder unless a
                ' file of that name is already there, so existing copies are never overwritten.
                For intRowCnt = 0 To Scripts.GetUpperBound(0)
                    If Not File.Exists(Path.Combine(CommonDataPath, Path.GetFileName(Scripts(intRowCnt)))) Then
                        File.Copy(Scripts(intRowCnt), _
                                  Path.Combine(CommonDataPath, Path.GetFileName(Scripts(intRowCnt))))
                    End If
                Next

                Me.Cursor = Cursors.Default
                MessageBox.Show("Database created sucessfully", "Database Creation", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Restart is reached only when every step above has succeeded.
                Restart()
            Catch ex As Exception
                LogError(ex)
            Finally
                Me.Cursor = Cursors.Default
            End Try

        End If

    End Sub

    Private Sub txtDBServer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDBServer.TextChanged, txtDBName.TextChanged, txtDBUserName.TextChanged, txtDBPassword.TextChanged
        ' One handler serves all four connection fields, so a change to any of them raises the
        ' flag that btnCreateDatabase_Click checks.
        bCheckConnection = True
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            ' The tab is matched by its lower-cased caption. A tab not listed here keeps its
            ' default focus. A SelectedIndex of -1 would throw, and the error would be logged.
            Select Case TabControl1.TabPages(TabControl1.SelectedIndex).Text.ToLower
                Case "general"
                    chkScanner.Focus()
                Case "company"
                    txtStoreNo.Focus()
                Case "database"
                    txtDBServer.Focus()
                Case "check service"
                    txtServiceID.Focus()
            End Select
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub txtDrawerCount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrawerCount.ValueChanged
        Try
            lblNote.Visible = False
            ' The note shows only when the drawer count is above zero and there is no user, or the
            ' user's UID is empty. A count of zero always hides it.
            If txtDrawerCount.Value > 0 Then
                If UserSecurity Is Nothing Then
                    lblNote.Visible = True
                ElseIf UserSecurity.UID = "" Then
                    lblNote.Visible = True
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub cboLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLanguage.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Imports an upgrade file. Only its first line is read; it is decrypted with Decrypt3DES and
    ''' split on "/" into account number, product ID and bump code.
    ''' </summary>
    Private Sub btnLocateBump_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocateBump.Click
        Try
            Dim dlg As New OpenFileDialog
            Dim objSecurity As New NORTAVIA.NortaViaHelper
            Dim path As String
            dlg.Filter = "All Upgrade Files (*.tcu, *.key)|*.tcu;*.key|MelvaLor Upgrade Packs (*.tcu)|*.tcu|BumpCode Key File (*.key)|*.key"
            dlg.ShowDialog()
            path = ""
            ' Cancelling the dialog leaves FileName empty, so nothing happens.
            If dlg.FileName <> "" Then
                path = dlg.FileName
                If IO.File.Exists(path) Then
                    ' Create an instance of StreamReader to read from a file.
                    Dim sr As IO.StreamReader = IO.File.OpenText(path)
                    Dim strLine As String
                    strLine = sr.ReadLine

                    ' Close the stream.
                    sr.Close()
                    Dim aryItems() As String = objSecurity.Decrypt3DES(strLine).Split(CChar("/"))
                    ' A decrypted line with fewer than three parts throws on indexing; the catch
                    ' logs it and nothing is stored.
                    Dim AccountNo As String = aryItems(0)
                    Dim ProductID As String = aryItems(1)
                    Dim BumpCode As String = aryItems(2)
                    ' The account number must match exactly, while the product ID is compared with
                    ' the UID ignoring case, so "ab12" matches "AB12". On a mismatch the code
                    ' throws before anything is stored.
                    If StoreLocation.AccountNumber = AccountNo And _
                       StoreLocation.UID.ToUpper = ProductID.ToUpper Then
                        StoreLocation.BumpCode = BumpCode
                        StoreLocation.Update()
                    Else
                        Throw New ApplicationException("Upgrade Pack not valid for this product")
                    End If
                    ' The stored code is saved first, then applied to the session's access and
                    ' shown again through ResetBumpCodes.
                    FCSecurity.SYSTEM_Access = Convert.ToInt64(BumpCode)
                    ResetBumpCodes()
                    MessageBox.Show("Upgrade Pack Sucessfully Imported")
                Else
                    Throw New IO.FileNotFoundException()
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies a typed bump code. A service code must be verified first, and either a Failed or a
    ''' Cancelled result exits without any change.
    ''' </summary>
    Private Sub btnAddBumpCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBumpCode.Click
        Try
            Dim Modules As String = ""
            Dim intResult As ServiceCodeResult
            intResult = ServiceCodeVerified(Me)
            If intResult = ServiceCodeResult.Failed Or intResult = ServiceCodeResult.Cancelled Then
                Exit Sub
            End If

            ' "NULL", in any case, clears the stored code to 0, sets the session access to the
            ' fixed value &H3FBF and rebuilds the module list.
            If txtBumpCode.Text.ToUpper = "NULL" Then
                StoreLocation.BumpCode = 0
                StoreLocation.Update()
                FCSecurity.SYSTEM_Access = &H3FBF
                ResetBumpCodes()
                txtBumpCode.Text = ""
            Else

                ' A non-numeric entry is taken as a full code: the text after the last dash is
                ' used whole and replaces the stored code rather than adding to it. For example,
                ' "UC-X-10-37" yields 37.
                If Not IsNumeric(txtBumpCode.Text) Then
                    Dim objSecure As New NORTAVIA.NortaViaHelper
                    Dim strBumpCode As String = DecryptBumpCode(txtBumpCode.Text)
                    strBumpCode = strBumpCode.Substring(strBumpCode.LastIndexOf("-") + 1)
                    If IsNumeric(strBumpCode) Then
                        Dim arrBumpCodes() As String = FCSecurity.GetBumpCodes(Convert.ToInt64(strBumpCode))
                        Dim i As Integer
                        ' Entries returned as Nothing by GetBumpCodes are skipped, so the
                        ' confirmation lists only named modules.
                        For i = 0 To arrBumpCodes.Length - 1
                            If Not IsNothing(arrBumpCodes(i)) Then
                                Modules = Modules & arrBumpCodes(i) & vbCrLf
                            End If
                        Next
                        Dim intResult2 As Integer = MessageBox.Show("You have purchased the following module(s): " & vbCrLf & vbCrLf & Modules & vbCrLf & "Would you like to install the module(s) now?", "Install Modules", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If intResult2 = DialogResult.No Then Exit Sub
                        StoreLocation.BumpCode = Convert.ToInt64(strBumpCode)
                        StoreLocation.Update()
                        FCSecurity.SYSTEM_Access = Convert.ToInt64(strBumpCode)
                        ResetBumpCodes()
                        txtBumpCode.Text = ""

                        MessageBox.Show("You must restart MelvaLor before changes will take effect.", "Restart Required", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("You have entered an invalid upgrade pack" & vbCrLf & "Please contact CyviNia for a valid upgrade pack to continue", "Invalid Upgrade", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    ' A numeric entry is an increment. The current key is the text after the last
                    ' dash of the displayed code divided by 256, which undoes the scaling in
                    ' ResetBumpCodes. A label ending "-1280" gives 5, and entering 2 makes 7.
                    Dim CurrentCode As Double = Convert.ToDouble(lblCurrentCode.Text.Substring(lblCurrentCode.Text.LastIndexOf("-") + 1))
                    CurrentCode = CurrentCode / 256 'Reduce to the key
                    Dim NewCode As Double = Convert.ToDouble(txtBumpCode.Text)
                    Dim SumCode As Double
                    SumCode = CurrentCode + NewCode
                    Dim arrBumpCodes() As String
                    If SumCode > CurrentCode Then
                        arrBumpCodes = FCSecurity.GetBumpCodes(Convert.ToInt64(SumCode))
                    Else
                        arrBumpCodes = FCSecurity.GetBumpCodes(Convert.ToInt64(SumCode))
                    End If
                    Dim i As Integer
                    For i = 0 To arrBumpCodes.Length - 1
                        If Not IsNothing(arrBumpCodes(i)) Then
                            Modules = Modules & arrBumpCodes(i) & vbCrLf
                        End If
                    Next
                    Dim intResult3 As Integer = MessageBox.Show("You have purchased the following module(s): " & vbCrLf & vbCrLf & Modules & vbCrLf & "Would you like to install the module(s) now?", "Install Modules", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If intResult3 = DialogResult.No Then Exit Sub
                    ' The sum is stored and applied only after the user answers Yes; the change
                    ' needs a restart to take effect.
                    StoreLocation.BumpCode = Convert.ToInt64(SumCode)
                    StoreLocation.Update()
                    FCSecurity.SYSTEM_Access = Convert.ToInt64(SumCode)
                    ResetBumpCodes()
                    txtBumpCode.Text = ""
                    MessageBox.Show("You must restart MelvaLor before changes will take effect.", "Restart Required", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Function EncryptBumpCode(ByVal BumpCode As String) As String
        Try
            Return BumpCode
        Catch ex As Exception
            LogError(ex)
            Return Nothing
        End Try

    End Function

    Private Function DecryptBumpCode(ByVal BumpCode As String) As String
        Try
            Return BumpCode
        Catch ex As Exception
            LogError(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the module list and the current-code label. It walks the flag values 1, 2, 4, 8 and
    ''' so on, doubling each pass. It stops at the first flag with an empty description, or at 2^62,
    ''' and adds one row per flag.
    ''' </summary>
    Private Sub ResetBumpCodes()
        Try
            lvBumps.Items.Clear()
            Dim BumpCode As Double
            Dim intCounter As Double = 1
            Dim intMaxValue As Double = 2 ^ 62
            While intCounter < intMaxValue
                Dim NewItem As New ListViewItem
                If FCSecurity.GetBumpCodeDescription(intCounter) = "" Then Exit While
                If FCSecurity.CheckSystemAccess(intCounter) Then
                    ' Installed flags are summed into the code: flags 1 and 4 installed give 5.
                    BumpCode += intCounter
                    NewItem.Text = "Installed"
                    NewItem.ForeColor = Color.Blue
                Else
                    NewItem.Text = "Not Installed"
                    NewItem.ForeColor = Color.Red
                End If
                NewItem.SubItems.Add(FCSecurity.GetBumpCodeDescription(intCounter))

                lvBumps.Items.Add(NewItem)
                intCounter *= 2
            End While

            ' The sum is multiplied by 256 before display, so 5 shows as 1280.
            ' btnAddBumpCode_Click divides by 256 to get it back.
            BumpCode *= 256
            ' The label holds "UC-", the product ID, the day count since the fixed date, and the
            ' scaled code, joined by dashes. Readers of the label take the part after the last
            ' dash.
            lblCurrentCode.Text = EncryptBumpCode("UC-" & GetProductIDValue() & "-" & _
                                                  DateDiff(DateInterval.Day, #1/1/1995#, _
                                                  Today) & "-" & BumpCode.ToString)

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

End Class
