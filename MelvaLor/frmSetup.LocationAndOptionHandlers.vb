' Handles the setup form's control events for the check-scanner device, locations, amount limits,
' database access and image storage options. Most handlers keep the Enabled state of dependent
' controls in step with a checkbox, radio button or combo selection, so that controls for an
' option that is switched off cannot be edited. Location editing is a small state machine held in
' the button captions: btnAddLocation reads "Add" or "Save" and btnUpdateLocation reads "Update"
' or "Cancel". SaveLocation, SetLocation, ClearLocation and LoadLocations do the data work, and
' LocationSwitcher picks an entry of Locations by index. Most handlers that can fail wrap their
' work in Try and pass the exception to LogError.
#Region "Imports"

Imports ZaldaLia.CheckReader
Imports System.IO
Imports ZaldaLia.Validations
Imports ZaldaLia

#End Region

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

#Region "Private Variables"

    ''' <summary>
    ''' Created on the first preview-link click and reused on every later one. Each click therefore
    ''' replaces a single balloon rather than creating a new ToolTip each time.
    ''' </summary>
    Private mPreviewToolTip As ToolTip


#End Region

#Region "Properties"


#End Region

#Region "Functions"

#Region "Public Functions"


#End Region

#Region "Private Functions"


#End Region

#End Region

#Region "Sub Procedures"

#Region "Public Procedures"


#End Region

#Region "Private Procedures"


#End Region

#End Region

#Region "Subs"

    ''' <summary>
    ''' 	Changes the text of the textbox to a money format
    ''' </summary>
    Private Sub ChangeTextToMoney(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles txtMaxAmount.Leave, _
        txtCTRMin.Leave, txtIRSMin.Leave, txtMinimumFingerprintAmountToPrintOnCheck.Leave
        ' Shared Leave handler for the four amount boxes. The text goes through Unformat and is
        ' rendered again by FormatCurrency in the current culture, so a value of 1500 shows as
        ' $1,500.00 under en-US. Text that fails to convert throws, is only logged, and stays as
        ' the user typed it.
        Try
            DirectCast(sender, TextBox).Text = FormatCurrency(Unformat(DirectCast(sender, TextBox).Text))
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Private Sub cboCOMPort_SelectedIndexChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cboCOMPort.SelectedIndexChanged

        ' Clearing this first means that moving away from STX_ETHER never leaves network mode on
        ' behind a disabled checkbox. Its CheckedChanged handler also disables txtCheckHost.
        chkNetworkMode.Checked = False

        ' The selection is upper-cased before comparing, so a name in any case matches these
        ' literals. Each recognised device is copied into the image scanner, scanner and MSR
        ' combos, so all three name the same device.
        If cboCOMPort.Text.ToUpper = "STX_USB" Then
            SetComboBox(cboCheckImageScanner, "STX_USB")
            SetComboBox(cboScanner, "STX_USB")
            SetComboBox(cboMSR, "STX_USB")
            chkNetworkMode.Enabled = False
            btnTestScanner.Enabled = True
            chkAutoFeed.Enabled = True
        ElseIf cboCOMPort.Text.ToUpper = "STX.STX001" Then
            SetComboBox(cboCheckImageScanner, "STX.STX001")
            SetComboBox(cboScanner, "STX.STX001")
            SetComboBox(cboMSR, "STX.STX001")
            chkNetworkMode.Enabled = False
            btnTestScanner.Enabled = True
            chkAutoFeed.Enabled = True
        ElseIf cboCOMPort.Text.ToUpper = "IMAGESAFE.IMAGESAFE001" Then
            SetComboBox(cboCheckImageScanner, "IMAGESAFE.IMAGESAFE001")
            SetComboBox(cboScanner, "IMAGESAFE.IMAGESAFE001")
            SetComboBox(cboMSR, "IMAGESAFE.IMAGESAFE001")
            chkNetworkMode.Enabled = False
            btnTestScanner.Enabled = True
            chkAutoFeed.Enabled = True
        ElseIf cboCOMPort.Text.ToUpper = "EXCELLA MDX.MDX001" Then
            SetComboBox(cboCheckImageScanner, "EXCELLA MDX.MDX001")
            SetComboBox(cboScanner, "EXCELLA MDX.MDX001")
            SetComboBox(cboMSR, "EXCELLA MDX.MDX001")
            chkNetworkMode.Enabled = False
            btnTestScanner.Enabled = True
            chkAutoFeed.Enabled = True
        ElseIf cboCOMPort.Text.ToUpper = "STX_ETHER" Then
            SetComboBox(cboCheckImageScanner, "STX_ETHER")
            SetComboBox(cboScanner, "STX_ETHER")
            SetComboBox(cboMSR, "STX_ETHER")
            chkNetworkMode.Enabled = True
            btnTestScanner.Enabled = True
            chkAutoFeed.Enabled = True
        Else
            chkNetworkMode.Enabled = False
            btnTestScanner.Enabled = False
            chkAutoFeed.Enabled = False
        End If
    End Sub

    Private Sub chkMaxAmount_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chkMaxAmount.CheckedChanged
        If chkMaxAmount.Checked = True Then
            txtMaxAmount.Enabled = True
        Else
            ' Unchecking also resets the limit to a formatted zero ($0.00 under en-US), so the
            ' disabled box does not keep an old limit.
            txtMaxAmount.Enabled = False
            txtMaxAmount.Text = FormatCurrency(0)
        End If
    End Sub


    Private Sub btnAddLocation_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnAddLocation.Click
        Try
            ' The first click blanks the fields and switches both buttons to Save/Cancel. The
            ' second click saves the fields as a new record through SaveLocation(False).
            If btnAddLocation.Text = "Add" Then
                ClearLocation()
                btnAddLocation.Text = "Save"
                btnUpdateLocation.Text = "Cancel"
            ElseIf btnAddLocation.Text = "Save" Then
                ' Only a successful save restores Add/Update and reloads the list. On failure the
                ' captions stay Save/Cancel, so the user can correct the fields and click again.
                If SaveLocation(False) = True Then
                    btnAddLocation.Text = "Add"
                    btnUpdateLocation.Text = "Update"
                    LoadLocations()
                    ' Moving the switcher to its Maximum fires LocationSwitcher_ValueChanged when
                    ' the value changes, which loads the entry at that index.
                    LocationSwitcher.Value = LocationSwitcher.Maximum
                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Private Sub btnUpdateLocation_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnUpdateLocation.Click
        Try
            ' In Update mode the button saves the shown record in place through
            ' SaveLocation(True). In Cancel mode it abandons an add started by btnAddLocation.
            If btnUpdateLocation.Text = "Update" Then
                SaveLocation(True)
            ElseIf btnUpdateLocation.Text = "Cancel" Then
                ' Reloading strCurrentLocation through SetLocation discards the blank form that
                ' Add cleared. The captions are then put back, so the next Add click starts a
                ' fresh entry.
                SetLocation(strCurrentLocation)
                btnAddLocation.Text = "Add"
                btnUpdateLocation.Text = "Update"
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Private Sub btnRemoveLocation_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnRemoveLocation.Click
        Try
            ' The record held in CurrentLocation is deleted. The fields are then blanked and the
            ' list rebuilt, so the switcher no longer offers the removed entry.
            CurrentLocation.Delete()
            ClearLocation()
            LoadLocations()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Private Sub LocationSwitcher_ValueChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles LocationSwitcher.ValueChanged
        Try
            ' The switcher value is used directly as an index into Locations. An index out of
            ' range throws and is only logged.
            SetLocation(Locations(CInt(LocationSwitcher.Value)).UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Private Sub chkNetworkMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNetworkMode.CheckedChanged
        ' The host box follows network mode. cboCOMPort_SelectedIndexChanged clears that checkbox,
        ' which also disables this box.
        txtCheckHost.Enabled = chkNetworkMode.Checked
    End Sub


    Private Sub btnLocateBackupDir_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnLocateBackupDir.Click
        ' The folder picker opens at the typed path when it exists. Otherwise, including when the
        ' box is empty, it opens at the backup folder under CommonDataPath.
        Dim defaultPath As String = txtBackupPath.Text
        If Not Directory.Exists(defaultPath) Then
            defaultPath = Path.Combine(CommonDataPath, "backup")
        End If

        Dim selectedFolder As String = OpenFolderPath(defaultPath)
        ' OpenFolderPath returning an empty string is treated as a cancel, and the existing text
        ' is kept.
        If Not selectedFolder = "" Then
            txtBackupPath.Text = selectedFolder
        End If
    End Sub


    Private Sub chkLogonPassword_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chkLogonPassword.CheckedChanged
        txtLogonPassword.Enabled = chkLogonPassword.Checked
        ' Disabling the password box also empties it, so an unticked option never keeps a leftover
        ' password.
        If txtLogonPassword.Enabled = False Then txtLogonPassword.Text = ""
    End Sub


    Private Sub btnTestScanner_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnTestScanner.Click
        Me.Cursor = Cursors.AppStarting
        Try
            ' The test uses a separate CheckReader instance, so a failed test leaves the shared
            ' ChkReader untouched.
            Dim tmpChkReader As New CheckReader
            Dim result As MsgBoxResult = MsgBoxResult.No
            If tmpChkReader.TestScanner(cboCOMPort.Text) Then
                result = MessageBox.Show("Scanner test succeeded!" & ControlChars.NewLine & "Would you like to use this scanner now?", "Success", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' MessageBox.Show returns a DialogResult, which is stored here as a MsgBoxResult.
                ' The Yes members of both enumerations have the value 6, so this test matches a
                ' Yes answer.
                If result = MsgBoxResult.Yes Then
                    ' The shared reader is replaced with a new instance in manual read mode for
                    ' the tested device. IsScannerInitialized records whether InitializeScanner
                    ' succeeded, and a failure reports the new instance's LastErrorCode and
                    ' LastErrorString.
                    ChkReader = New CheckReader
                    ChkReader.ReadType = CheckReader.ReadTypes.Manual
                    ChkReader.DeviceName = cboCOMPort.Text
                    IsScannerInitialized = ChkReader.InitializeScanner
                    If IsScannerInitialized = True Then
                        MessageBox.Show("MelvaLor is now configured to use the " & cboCOMPort.Text & " scanner", "Configuration Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("An error occured while trying to re-connect to the " & cboCOMPort.Text & " scanner" & ControlChars.NewLine & "Please restart MelvaLor" & ControlChars.NewLine & ControlChars.NewLine & "Scanner Response: " & ChkReader.LastErrorCode & " - " & ChkReader.LastErrorString, "Fatal Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                End If
            Else
                MessageBox.Show("Scanner test failed!" & ControlChars.NewLine & ControlChars.NewLine & "Please verify that you have selected the correct scanner" & ControlChars.NewLine & "and that the scanner is properly configured and plugged in." & ControlChars.NewLine & ControlChars.NewLine & "Scanner Response: " & tmpChkReader.LastErrorCode & " - " & tmpChkReader.LastErrorString, "Scanner Test Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
        ' The cursor is reset after the Try block, so it returns to normal even when an exception
        ' was logged.
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub chkUseTrusted_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chkUseTrusted.CheckedChanged
        ' When chkUseTrusted is ticked, the user name and password boxes are disabled and Exit Sub
        ' skips the re-enabling lines below.
        If chkUseTrusted.Checked = True Then
            txtDBUserName.Enabled = False
            txtDBPassword.Enabled = False
            Exit Sub
        End If

        txtDBUserName.Enabled = True
        txtDBPassword.Enabled = True
    End Sub


    Private Sub btnClearDatabase_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnClearDatabase.Click

        ' Clearing is blocked while bCheckConnection is True, and focus moves to the connection
        ' test button instead.
        If bCheckConnection Then
            MessageBox.Show("You must first test the connection before creating the database", "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnTestConnection.Focus()
        Else
            Try
                ' Two Yes/No prompts follow, and both default to No through Button2, so pressing
                ' Enter cancels. Any No answer shows "Action Cancelled" and changes nothing.
                If MessageBox.Show("WARNING!" & ControlChars.NewLine & ControlChars.NewLine & "The following action will PERMANANTELY DELETE your data and will be UNRECOVERABLE!!!!!" & ControlChars.NewLine & ControlChars.NewLine & "ARE YOU SURE YOU WISH TO DO THIS?", "Confirm Data Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    MessageBox.Show("Action Cancelled", "Delete Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If MessageBox.Show("WARNING!" & ControlChars.NewLine & ControlChars.NewLine & "ARE YOU ABSOLUTELY SURE YOU WANT TO DELETE ALL YOUR DATA?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        MessageBox.Show("Action Cancelled", "Delete Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' Only a Cancelled result stops here. Any other ServiceCodeResult goes on
                        ' to ClearDatabase.
                        If ServiceCodeVerified(Me) = ServiceCodeResult.Cancelled Then
                            MessageBox.Show("Action Cancelled", "Delete Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            Me.Cursor = Cursors.WaitCursor
                            ' Restart runs only when ClearDatabase returns True. On False, no
                            ' message is shown here.
                            If ClearDatabase() Then
                                MessageBox.Show("Database cleared sucessfully", "Database Cleared", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Restart()
                            End If
                            Me.Cursor = Cursors.Default
                        End If
                    End If
                End If
            Catch ex As Exception
                LogError(ex)
                Me.Cursor = Cursors.Default
            Finally
                ' Finally resets the cursor on every path, including an exception thrown by
                ' ClearDatabase or Restart.
                Me.Cursor = Cursors.Default
            End Try
        End If

    End Sub


    Private Sub btnLocateFavoritesPath_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnLocateFavoritesPath.Click
        ' This follows the same pattern as btnLocateBackupDir_Click, but falls back to the current
        ' user's Favorites folder.
        Dim defaultPath As String = txtFavoritesPath.Text
        If Not Directory.Exists(defaultPath) Then
            defaultPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
        End If

        Dim selectedFolder As String = OpenFolderPath(defaultPath)
        If Not selectedFolder = "" Then
            txtFavoritesPath.Text = selectedFolder
        End If
    End Sub

    Private Sub chkDisplayFavorites_CheckedChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles chkDisplayFavorites.CheckedChanged
    End Sub

    Private Sub optDatabase_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles optDatabase.CheckedChanged
        ' optDatabase and optFileStructure are handled as a pair. Choosing database storage
        ' disables the image root and advanced file-structure controls, and optFileStructure
        ' enables them again from its own state.
        grpImageAdvanced.Enabled = Not optDatabase.Checked
        lblImageRootPath.Enabled = Not optDatabase.Checked
        txtImageRootPath.Enabled = Not optDatabase.Checked
        btnLocateImageRoot.Enabled = Not optDatabase.Checked
    End Sub

    Private Sub optFileStructure_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles optFileStructure.CheckedChanged
        grpImageAdvanced.Enabled = optFileStructure.Checked
        lblImageRootPath.Enabled = optFileStructure.Checked
        txtImageRootPath.Enabled = optFileStructure.Checked
        btnLocateImageRoot.Enabled = optFileStructure.Checked
    End Sub

    Private Sub btnLocateImageRoot_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnLocateImageRoot.Click
        ' This follows the same pattern as the other folder pickers, but falls back to the
        ' imagedata folder under CommonDataPath.
        Dim defaultPath As String = txtImageRootPath.Text
        If Not Directory.Exists(defaultPath) Then
            defaultPath = Path.Combine(CommonDataPath, "imagedata")
        End If

        Dim selectedFolder As String = OpenFolderPath(defaultPath)
        If Not selectedFolder = "" Then
            txtImageRootPath.Text = selectedFolder
        End If
    End Sub


    Private Sub lnkViewCR_LinkClicked(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles _
        lnkViewCR.LinkClicked, lnkViewCI.LinkClicked, lnkViewCP.LinkClicked, lnkViewCF.LinkClicked
        Try
            Dim strDir As String = ""
            Dim strFile As String = ""
            ' One handler serves all four preview links. sender.name is resolved late-bound, so
            ' this relies on Option Strict Off. The name chooses which directory and file naming
            ' boxes to read, and a name that matches no case leaves both strings empty.
            Select Case sender.name
                Case "lnkViewCR"
                    strDir = txtDirNamingStructureCR.Text
                    strFile = txtFileNamingStructureCR.Text
                Case "lnkViewCP"
                    strDir = txtDirNamingStructureCP.Text
                    strFile = txtFileNamingStructureCP.Text
                Case "lnkViewCI"
                    strDir = txtDirNamingStructureCI.Text
                    strFile = txtFileNamingStructureCI.Text
                Case "lnkViewCF"
                    strDir = txtDirNamingStructureCF.Text
                    strFile = txtFileNamingStructureCF.Text
            End Select

            ' A single ToolTip, released with the form's components, is reused on each click and
            ' shown as a balloon next to the clicked link.
            If mPreviewToolTip Is Nothing Then mPreviewToolTip = New ToolTip(components)
            Dim tooltip As ToolTip = mPreviewToolTip
            ' RemoveAll clears any balloon left from an earlier click before the settings are
            ' applied again and the new sample is shown.
            tooltip.RemoveAll()
            tooltip.ToolTipTitle = "Parsed Sample"
            tooltip.IsBalloon = True
            tooltip.ToolTipIcon = ToolTipIcon.Info
            tooltip.InitialDelay = 0
            tooltip.UseFading = True
            ' GetFileStructure builds a sample path from the image root and the chosen naming
            ' patterns, with an empty fourth argument. The result becomes the balloon text,
            ' anchored to the clicked link.
            tooltip.Show(GetFileStructure(txtImageRootPath.Text, strDir, strFile, ""), _
                CType(sender, IWin32Window))

            'Preview the file structure
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub chkFSIncludeCheckRecords_CheckedChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) _
            Handles chkFSIncludeCheckRecords.CheckedChanged, chkFSIncludeCustomerPictures.CheckedChanged, _
            chkFSIncludeIncludeCustomerIDs.CheckedChanged, chkFSIncludeIncludeCustomerFingerprints.CheckedChanged
        Try
            ' Each include checkbox enables or disables its own directory and file naming boxes,
            ' their labels, and its preview link, matched by control name. sender.checked is
            ' late-bound in the same way as sender.name.
            Select Case sender.name
                Case "chkFSIncludeCheckRecords"
                    txtDirNamingStructureCR.Enabled = sender.checked
                    txtFileNamingStructureCR.Enabled = sender.checked
                    lblDirNamingStructureCR.Enabled = sender.checked
                    lblFileNamingStructureCR.Enabled = sender.checked
                    lnkViewCR.Enabled = sender.checked
                Case "chkFSIncludeCustomerPictures"
                    txtDirNamingStructureCP.Enabled = sender.checked
                    txtFileNamingStructureCP.Enabled = sender.checked
                    lblDirNamingStructureCP.Enabled = sender.checked
                    lblFileNamingStructureCP.Enabled = sender.checked
                    lnkViewCP.Enabled = sender.checked
                Case "chkFSIncludeIncludeCustomerIDs"
                    txtDirNamingStructureCI.Enabled = sender.checked
                    txtFileNamingStructureCI.Enabled = sender.checked
                    lblDirNamingStructureCI.Enabled = sender.checked
                    lblFileNamingStructureCI.Enabled = sender.checked
                    lnkViewCI.Enabled = sender.checked
                Case "chkFSIncludeIncludeCustomerFingerprints"
                    txtDirNamingStructureCF.Enabled = sender.checked
                    txtFileNamingStructureCF.Enabled = sender.checked
                    lblDirNamingStructureCF.Enabled = sender.checked
                    lblFileNamingStructureCF.Enabled = sender.checked
                    lnkViewCF.Enabled = sender.checked
            End Select

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub chkSuperimposeFingerprint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSuperimposeFingerprint.CheckedChanged
        ' The side selector only applies while superimposing is ticked.
        cboSuperimposeSide.Enabled = chkSuperimposeFingerprint.Checked
    End Sub

    Private Sub chkGetFingerprintForEachCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGetFingerprintForEachCheck.CheckedChanged
        If chkGetFingerprintForEachCheck.Checked = True Then
            chkSuperimposeFingerprint.Enabled = True
            txtMinimumFingerprintAmountToPrintOnCheck.Enabled = True
        Else
            ' Superimpose is unchecked before it is disabled. Its CheckedChanged handler then also
            ' disables cboSuperimposeSide, so no dependent fingerprint option stays active.
            chkSuperimposeFingerprint.Checked = False
            chkSuperimposeFingerprint.Enabled = False
            txtMinimumFingerprintAmountToPrintOnCheck.Enabled = False
        End If

    End Sub

    Private Sub btnTestNetwork_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTestNetwork.Click
        Me.Cursor = Cursors.AppStarting
        Dim frmNetworkTester As frmNetworkTester = Nothing
        Try
            frmNetworkTester = New frmNetworkTester
            ' The database name is checked for forward slashes before the tester is filled in.
            ' Only the server and port values below are passed to frmNetworkTester.
            If txtDBName.Text.Contains("/") Then
                txtDBName.Text.Replace("/", "\")
            End If

            ' A server given as host\instance keeps only the host part, so HOST\INST becomes HOST,
            ' because the tester works with a machine name or address and a port.
            If txtDBServer.Text.Contains("\") Then
                frmNetworkTester.txtServerName.Text = txtDBServer.Text.Substring(0, txtDBServer.Text.IndexOf("\"))
            Else
                frmNetworkTester.txtServerName.Text = txtDBServer.Text
            End If

            ' "(local)" or this machine's name is replaced by an IPv4 address from a DNS lookup of
            ' this host. The loop overwrites on each match, so the last InterNetwork address in
            ' AddressList wins. A lookup failure is swallowed and the name stays as typed.
            If frmNetworkTester.txtServerName.Text.ToLower = "(local)" Or frmNetworkTester.txtServerName.Text.ToLower = Environment.MachineName.ToLower Then
                Try
                    Dim hostinfo As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
                    For i As Integer = 0 To hostinfo.AddressList.Length - 1
                        If hostinfo.AddressList(i).AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                            frmNetworkTester.txtServerName.Text = hostinfo.AddressList(i).ToString
                        End If
                    Next
                Catch
                End Try

            End If

            ' Converting the port text to Decimal throws when the text is not numeric. That
            ' exception is logged and the tester dialog is not shown.
            frmNetworkTester.txtServerPort.Value = CType(txtDBPort.Text, System.Decimal)
            frmNetworkTester.ShowDialog(Me)
        Catch ex As Exception
            LogError(ex)
        Finally
            ' The tester is disposed in Finally because ShowDialog does not dispose a modal form
            ' when it closes. The disposal also runs when filling in the fields threw.
            If frmNetworkTester IsNot Nothing Then frmNetworkTester.Dispose()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Events"


#End Region

End Class
