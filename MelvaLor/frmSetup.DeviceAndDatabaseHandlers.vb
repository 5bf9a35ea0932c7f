' Event handlers for the setup form: database connection and firewall setup, local database
' toggling, serial device tests, camera and theme selection, check-service status and receipt logo
' and notes. Each handler reads the form's controls and acts on shared state in mdlMain, such as
' the three serial port objects, MyTheme and the config and data paths. Selection-change handlers
' enable or disable the test buttons whose click handlers then do the work. The RFID, barcode and
' POS display tests parse the port name the same way. Most handlers pass exceptions to
' mdlMain.LogError instead of letting them escape.
Imports MelvaLor.mdlMain
Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports MelvaLor.CheckGuard1
Imports System.Threading
Imports HighlightedRichTextBox
Imports OpenNETCF.Security.Cryptography
Imports System.IO.Ports
Imports MelvaLor.MelvaLorKeyboard
Imports MelvaLor.POSPrinters

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    Private Sub btnOpenFirewallPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFirewallPort.Click
        Me.Cursor = Cursors.AppStarting

        Try
            ' Forward slashes in the database name become backslashes, so "data/pos" is kept as
            ' "data\pos".
            If txtDBName.Text.Contains("/") Then
                txtDBName.Text = txtDBName.Text.Replace("/", "\")
            End If

            Dim strIPaddress As String
            If txtDBServer.Text.Contains("\") Then
                ' A "SERVER\INSTANCE" entry is cut back to the host part, so "(local)\CyviNia"
                ' gives "(local)".
                strIPaddress = txtDBServer.Text.Substring(0, txtDBServer.Text.IndexOf("\"))
            Else
                strIPaddress = txtDBServer.Text
            End If

            ' The host check ignores case, so "(LOCAL)" and the machine name in any casing both
            ' match.
            If strIPaddress.ToLower = "(local)" Or strIPaddress.ToLower = Environment.MachineName.ToLower Then

                'GET IP ADDRESS:
                Dim ipEntry As IPHostEntry

                Try
                    ipEntry = Dns.GetHostEntry(Dns.GetHostName())
                    Dim cnt As Integer
                    For cnt = 0 To ipEntry.AddressList.Length - 1
                        If ipEntry.AddressList(cnt).AddressFamily = AddressFamily.InterNetwork Then
                            strIPaddress = ipEntry.AddressList(cnt).ToString()
                        End If
                    Next cnt
                Catch ex As Exception

                End Try
            End If

            ' The UDP listener port is opened first; if it fails, the throw skips the instance
            ' port and the success message, and the catch only logs.
            If mdlMain.OpenFireWallPort("Microsoft SQL Server Network Listener", 1434, PortTypes.UDP) Then

            Else
                Throw New Exception("Unable to automatically open firewall port.")
            End If

            ' CInt on non-numeric port text throws, which is also caught and logged, so no success
            ' message appears.
            If mdlMain.OpenFireWallPort("Microsoft SQL Server (CYVINIA)", CInt(txtDBPort.Text)) Then
                MessageBox.Show("Firewall successfully opened on port: " & txtDBPort.Text, "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Throw New Exception("Unable to automatically open firewall port.")
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

        ' The cursor is reset after the Try, so it is restored on both success and failure.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cboCashDrawer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCashDrawer.SelectedIndexChanged
        Try

            ' The match ignores case, so any drawer whose name contains "direct" shows the pop
            ' code fields, and every other choice hides them.
            If cboCashDrawer.Text.ToLower.Contains("direct") Then
                lblPopCodes.Visible = True
                txtPopCodes.Visible = True
            Else
                lblPopCodes.Visible = False
                txtPopCodes.Visible = False
            End If

        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub btnDBLocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBLocate.Click

        Try
            ' An empty result leaves the server box as it was.
            Dim strPath As String = OpenFilePath()
            If strPath <> "" Then
                txtDBServer.Text = strPath
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

    End Sub

    Private Sub cboDataSources_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDataSources.SelectedIndexChanged
        Try
            ' An empty selection does not clear what is already typed in the server box.
            If cboDataSources.Text <> "" Then
                txtDBServer.Text = cboDataSources.Text
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub txtDBServer_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDBServer.DropDown
        Try
            ' Enumeration runs only while the list holds exactly two items. If EnumerateServers
            ' finds no servers, the count returns to two after the rebuild, so the next drop-down
            ' scans again; after any server is found, later drop-downs reuse the list.
            If txtDBServer.Items.Count = 2 Then

                Me.Cursor = Cursors.WaitCursor
                Dim v As Integer
                Dim du As PeldaLin.SqlServer.ServerInstance() = PeldaLin.SqlServer.EnumerateServers

                ' The list is cleared and the two local instance entries are re-added first, so
                ' they always lead the discovered server names.
                txtDBServer.Items.Clear()

                txtDBServer.Items.Add("(local)\CyviNia")
                txtDBServer.Items.Add("(local)\MelvaLor")

                For v = 0 To du.Length - 1
                    txtDBServer.Items.Add(du(v).Name)
                Next
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnChangeLocalDBState_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeLocalDBState.Click
        Me.Cursor = Cursors.AppStarting
        Try
            Dim dsNewState As DBStatus = DBStatus.Unknown
            Dim strNewState As String = ""

            ' The button caption decides the direction: a caption containing "Enable" asks to
            ' enable, and any other caption asks to disable.
            If btnChangeLocalDBState.Text.Contains("Enable") Then
                dsNewState = DBStatus.Enabled
                strNewState = "ENABLED"
            Else
                dsNewState = DBStatus.Disabled
                strNewState = "DISABLED"
            End If

            If mdlMain.ChangeLocalDatabaseStatus(dsNewState) Then
                MessageBox.Show("Your local database is now " & strNewState & ".", "Database Status", MessageBoxButtons.OK, MessageBoxIcon.Information)


                If dsNewState = DBStatus.Enabled Then
                    ' Only after a successful enable, every *.sql file in the application folder
                    ' is copied to the common data folder. Files already there are skipped, since
                    ' File.Copy without overwrite would throw on them and stop the loop.
                    Dim strSQLScripts As String() = IO.Directory.GetFiles(mdlMain.ApplicationPath, "*.sql")

                    Dim z As Integer
                    For z = 0 To strSQLScripts.GetUpperBound(0)
                        If Not IO.File.Exists(IO.Path.Combine(mdlMain.CommonDataPath, IO.Path.GetFileName(strSQLScripts(z)))) Then
                            IO.File.Copy(strSQLScripts(z), IO.Path.Combine(mdlMain.CommonDataPath, IO.Path.GetFileName(strSQLScripts(z))))
                        End If
                    Next
                End If

            Else
                MessageBox.Show("Failed to set your local database to " & strNewState & ".", "Database Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' The caption is rebuilt from the status read back, not from the requested state, so
            ' after a failed change it still matches the database's real state.
            If mdlMain.GetLocalDatabaseStatus = DBStatus.Enabled Then
                btnChangeLocalDBState.Text = "Disable Local Database"
            Else
                btnChangeLocalDBState.Text = "Enable Local Database"
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnTestRFID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestRFID.Click
        Me.Cursor = Cursors.AppStarting

        Try
            ' The port is closed first because a SerialPort's PortName cannot be changed while it
            ' is open.
            If mdlMain.RFIDRS232.IsOpen Then
                mdlMain.RFIDRS232.Close()
            End If

            If cboRFID.Text <> "" Then
                Dim strPortNumber As String

                ' Three text forms are accepted. "Port 3 [USB Serial]" is cut before the character
                ' ahead of "[" to "Port 3", then after its space to "3", giving "COM3". "COM: 5"
                ' is cut after its first space, giving "COM5". Plain "7" gives "COM7". Any other
                ' form, or a "[" at the start of the text, ends in a conversion or substring
                ' exception that is caught below.
                If cboRFID.Text.Contains("[") = True Then
                    strPortNumber = cboRFID.Text.Substring(0, cboRFID.Text.IndexOf("[") - 1).Trim
                    mdlMain.RFIDRS232.PortName = "COM" & Convert.ToInt32(strPortNumber.Substring(strPortNumber.IndexOf(" ")).Trim)
                Else
                    If cboRFID.Text.Contains("COM:") = True Then
                        mdlMain.RFIDRS232.PortName = "COM" & Convert.ToInt32(cboRFID.Text.Substring(cboRFID.Text.IndexOf(" ")).Trim)
                    Else
                        If IsNumeric(cboRFID.Text) Then
                            mdlMain.RFIDRS232.PortName = "COM" & Convert.ToInt32(cboRFID.Text)
                        Else
                            mdlMain.RFIDRS232.PortName = 0
                        End If
                    End If
                End If

                If mdlMain.RFIDRS232.PortName <> "0" Then
                    mdlMain.RFIDRS232.Open()
                End If

                MessageBox.Show("Scanner test succeeded!" & ControlChars.NewLine & "Your RFID reader is now set up to use: " & mdlMain.RFIDRS232.PortName, "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' The port name in the message is whatever was assigned before the failure, which may
            ' still be the previous port.
            mdlMain.LogError(Me, ex, "There was an error connecting to your RFID reader on port: " & mdlMain.RFIDRS232.PortName, "RFID Reader Connect Failure", True, False, False)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnTestBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestBarCode.Click
        Me.Cursor = Cursors.AppStarting

        Try
            ' Same close-then-rename order as the RFID test, since PortName cannot change on an
            ' open port.
            If mdlMain.BarCodeRS232.IsOpen Then
                mdlMain.BarCodeRS232.Close()
            End If

            If cboBarcodeReaderPort.Text <> "" Then
                Dim strPortNumber As String

                ' Port text is parsed exactly as in the RFID test: the bracketed description form,
                ' the "COM:" form, or a bare number.
                If cboBarcodeReaderPort.Text.Contains("[") = True Then
                    strPortNumber = cboBarcodeReaderPort.Text.Substring(0, cboBarcodeReaderPort.Text.IndexOf("[") - 1).Trim
                    mdlMain.BarCodeRS232.PortName = "COM" & Convert.ToInt32(strPortNumber.Substring(strPortNumber.IndexOf(" ")).Trim)
                Else
                    If cboBarcodeReaderPort.Text.Contains("COM:") = True Then
                        mdlMain.BarCodeRS232.PortName = "COM" & Convert.ToInt32(cboBarcodeReaderPort.Text.Substring(cboBarcodeReaderPort.Text.IndexOf(" ")).Trim)
                    Else
                        If IsNumeric(cboBarcodeReaderPort.Text) Then
                            mdlMain.BarCodeRS232.PortName = "COM" & Convert.ToInt32(cboBarcodeReaderPort.Text)
                        Else
                            mdlMain.BarCodeRS232.PortName = 0
                        End If
                    End If
                End If

                If mdlMain.BarCodeRS232.PortName <> "0" Then
                    mdlMain.BarCodeRS232.Open()
                End If

                MessageBox.Show("Scanner test succeeded!" & ControlChars.NewLine & "Your barcode scanner is now set up to use: " & mdlMain.BarCodeRS232.PortName, "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' The reported port is the name set before the exception, which may be the old one if
            ' parsing failed.
            mdlMain.LogError(Me, ex, "There was an error connecting to your barcode scanner on port: " & mdlMain.BarCodeRS232.PortName, "BarCode Scanner Connect Failure", True, False, False)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnTestPOSDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestPOSDisplay.Click
        Me.Cursor = Cursors.AppStarting

        Try
            ' Same close, parse and open sequence as the RFID and barcode tests, applied to the
            ' POS display port.
            If mdlMain.POSDisplayRS232.IsOpen Then
                mdlMain.POSDisplayRS232.Close()
            End If

            If cboPOSDisplayPort.Text <> "" Then
                Dim strPortNumber As String

                ' Parsing follows the RFID rules, so "Port 2 [Display]" becomes "COM2".
                If cboPOSDisplayPort.Text.Contains("[") = True Then
                    strPortNumber = cboPOSDisplayPort.Text.Substring(0, cboPOSDisplayPort.Text.IndexOf("[") - 1).Trim
                    mdlMain.POSDisplayRS232.PortName = "COM" & Convert.ToInt32(strPortNumber.Substring(strPortNumber.IndexOf(" ")).Trim)
                Else
                    If cboPOSDisplayPort.Text.Contains("COM:") = True Then
                        mdlMain.POSDisplayRS232.PortName = "COM" & Convert.ToInt32(cboPOSDisplayPort.Text.Substring(cboPOSDisplayPort.Text.IndexOf(" ")).Trim)
                    Else
                        If IsNumeric(cboPOSDisplayPort.Text) Then
                            mdlMain.POSDisplayRS232.PortName = "COM" & Convert.ToInt32(cboPOSDisplayPort.Text)
                        Else
                            mdlMain.POSDisplayRS232.PortName = 0
                        End If
                    End If
                End If

                If mdlMain.POSDisplayRS232.PortName <> "0" Then
                    mdlMain.POSDisplayRS232.Open()
                End If

                MessageBox.Show("POS Display test succeeded!" & ControlChars.NewLine & "Your POS display is now set up to use: " & mdlMain.POSDisplayRS232.PortName, "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            mdlMain.LogError(Me, ex, "There was an error connecting to your POS display on port: " & mdlMain.POSDisplayRS232.PortName, "POS Display Connect Failure", True, False, False)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cboRFID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRFID.SelectedIndexChanged

        Try
            ' sender is typed Object, so Text is resolved at run time. "And" evaluates both sides,
            ' and "none" is matched in any case. An empty or "None" choice disables the test
            ' button.
            If sender.Text <> "" And sender.Text.ToLower <> "none" Then
                btnTestRFID.Enabled = True
            Else
                btnTestRFID.Enabled = False
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

    End Sub

    Private Sub cboBarcodeReaderPort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBarcodeReaderPort.SelectedIndexChanged
        Try
            ' Same rule as the RFID selection: empty or "none" in any case disables the barcode
            ' test.
            If sender.Text <> "" And sender.Text.ToLower <> "none" Then
                btnTestBarCode.Enabled = True
            Else
                btnTestBarCode.Enabled = False
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub cboCameras_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCameras.SelectedIndexChanged

        Try
            ' SelectedItem must be a TCVideo.Device. With no selection the DeviceName access
            ' throws and is logged, and the button keeps its state.
            If CType(cboCameras.SelectedItem, TCVideo.Device).DeviceName.ToLower <> "none" Then
                btnTestWebcam.Enabled = True
            Else
                btnTestWebcam.Enabled = False
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

    End Sub

    Private Sub cboPOSDisplayPort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPOSDisplayPort.SelectedIndexChanged
        Try
            ' Same rule as the other port selections, applied to the POS display test button.
            If sender.Text <> "" And sender.Text.ToLower <> "none" Then
                btnTestPOSDisplay.Enabled = True
            Else
                btnTestPOSDisplay.Enabled = False
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim tc As TCPOS.TCPOS = New TCPOS.TCPOS
            ' GetUpperBound on an empty device array is -1, so the loop adds nothing. Descriptions
            ' are appended to whatever ListBox1 already holds.
            Dim lstDevices As Microsoft.PointOfService.DeviceInfo() = tc.GetDeviceList
            Dim i As Integer
            For i = 0 To lstDevices.GetUpperBound(0)
                Me.ListBox1.Items.Add(lstDevices(i).Description)
            Next

        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub cboStates_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStates.SelectedIndexChanged
        Try
            Dim objINI As New TCINIAccess.TCINIAccess

            If cboStates.Text <> "" Then
                ' The selected state's text is the section name in makerlookupsites.ini in the
                ' application folder. The URL, DataField, SearchButton and Params keys fill the
                ' four research fields.
                txtCheckMakerResearchURL.Text = objINI.ReadINI(IO.Path.Combine(mdlMain.ApplicationPath, "makerlookupsites.ini"), cboStates.Text, "URL")
                txtCheckMakerResearchField.Text = objINI.ReadINI(IO.Path.Combine(mdlMain.ApplicationPath, "makerlookupsites.ini"), cboStates.Text, "DataField")
                txtCheckMakerResearchSubmit.Text = objINI.ReadINI(IO.Path.Combine(mdlMain.ApplicationPath, "makerlookupsites.ini"), cboStates.Text, "SearchButton")
                txtCheckMakerResearchParams.Text = objINI.ReadINI(IO.Path.Combine(mdlMain.ApplicationPath, "makerlookupsites.ini"), cboStates.Text, "Params")
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub txtTotalInquiries_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalInquiries.KeyPress, txtFailedInquiries.KeyPress, txtCGBalance.KeyPress
        ' All keystrokes in the three status boxes are swallowed, so users cannot type there,
        ' while code can still set their Text.
        e.Handled = True
    End Sub

    Private Sub cboTheme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTheme.SelectedIndexChanged
        Me.Cursor = Cursors.AppStarting

        Try
            ' When Internal is True the handler returns before any theme change or save.
            If Internal = True Then Exit Sub

            ' index counts from -1 over the enum names, which GetNames orders by value, so the
            ' third name yields 2. If no name matches the text, ThemeStyle is left unchanged.
            Dim index As Integer = -1
            For Each st As String In [Enum].GetNames(GetType(eThemeStyle))
                index += 1
                If st = cboTheme.Text Then
                    mdlMain.MyTheme.ThemeStyle = index
                End If
            Next

            Dim btn As DevComponents.DotNetBar.ButtonItem = frmMelvaLor.configButtonTheme

            Dim k As DevComponents.DotNetBar.ButtonItem
            ' Each theme item under the main form's theme button is checked only when its text
            ' equals this combo's text, keeping the menu in step with the form.
            For Each k In btn.SubItems

                If k.Text = sender.text Then
                    k.Checked = True
                Else
                    k.Checked = False
                End If
            Next

            ' The theme is applied to this form and then to the main, mini and micro POS forms,
            ' with upper-case casing on the three POS forms.
            mdlMain.SetTheme(Me, CharacterCasing.Normal, True)
            mdlMain.SetTheme(frmMelvaLor, CharacterCasing.Upper, mdlMain.MyTheme, True)
            mdlMain.SetTheme(frmMelvaLor.frmMiniPOS, CharacterCasing.Upper, mdlMain.MyTheme, True)
            mdlMain.SetTheme(frmMelvaLor.frmMicroPOS, CharacterCasing.Upper, mdlMain.MyTheme, True)

            Dim strConfigFilePath As String = IO.Path.Combine(ApplicationPath, "Theme.config")

            ' The enum name from ThemeStyle.ToString is what gets saved as CurrentTheme.
            mdlMain.SaveUserConfig("CurrentTheme", mdlMain.MyTheme.ThemeStyle.ToString)
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnPreviewReceiptNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreviewReceiptNote.Click
        Try
            Dim frm As New frmWeb()
            ' The receipt notes text is passed to SetHTML, so it is previewed as HTML markup. The
            ' form is disposed after the modal dialog closes, because ShowDialog does not dispose
            ' it.
            frm.SetHTML(txtReceiptNotes.Text)
            frm.ShowDialog(Me)
            frm.Dispose()
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub btnBrowseLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseLogo.Click
        Try
            Dim f1 As New frmPicture

            ' A False result from the picture dialog ends the handler before the form is shown.
            If f1.ShowPictureDialog() = False Then
                Exit Sub
            End If

            f1.ShowDialog(Me)

            ' Only an OK result replaces the logo; cancelling keeps the current image.
            If f1.DialogResult = System.Windows.Forms.DialogResult.OK Then
                picLogo.Image = f1.picPicture.Image
            End If
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub btnClearLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearLogo.Click
        Try
            ' Clearing sets the picture box to Nothing, so no logo image remains on the form.
            picLogo.Image = Nothing
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

    End Sub

    Private Sub btnTestWebcam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestWebcam.Click
        Try
            ' The camera choice is stored in My.Settings before the preview starts. The capture
            ' button and toolbar are hidden so the form acts only as a preview.
            My.Settings.Camera = cboCameras.Text

            Dim f1 As New frmPicture
            f1.ShowPreview()
            f1.btnTakePicture.Visible = False
            f1.ToolStrip1.Visible = False
            f1.ShowDialog(Me)
        Catch ex As Exception
            mdlMain.LogError(ex)
        End Try

    End Sub

    Private Sub lnkRefreshCheckGuard_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRefreshCheckGuard.LinkClicked

        Me.Cursor = Cursors.AppStarting

        Try
            Dim objCheckGuard As New CheckGuard1.CheckGuard
            objCheckGuard.Timeout = 5000
            Dim storeInfo As Location = mdlMain.GetStoreInfo

            'Add the user/pass
            storeInfo.ServiceUserName = txtServiceUserID.Text
            ' The typed service user and password replace what GetStoreInfo returned, so
            ' credentials can be tested before they are saved.
            storeInfo.ServicePassword = txtServicePassword.Text

            Dim sa As sAccountStatus = objCheckGuard.GetCurrentStatus(storeInfo)

            txtTotalInquiries.Text = sa.TotalInquiries
            txtFailedInquiries.Text = sa.FailedInquiries
            txtCGBalance.Text = sa.RetentionAmountLeft.ToString("C2")

            ' A balance of 5 or less shows in red, so 5.00 is red and 5.01 is blue.
            If sa.RetentionAmountLeft <= 5 Then
                txtCGBalance.ForeColor = Color.Red
            Else
                txtCGBalance.ForeColor = Color.Blue
            End If
        Catch ex As Exception
            ' Any failure, including a timeout or bad credentials, shows N/A and a zero currency
            ' balance without logging.
            txtTotalInquiries.Text = "N/A"
            txtFailedInquiries.Text = "N/A"
            txtCGBalance.Text = CDbl(0).ToString("C2")
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkTouchScreen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTouchScreen.CheckedChanged
        ' The numbers-on-keyboard option can be changed only while the touch screen box is
        ' checked; unchecking it disables the option but keeps its checked value.
        If chkTouchScreen.Checked Then
            chkIncludeNumbersOnKeyboard.Enabled = True
        Else
            chkIncludeNumbersOnKeyboard.Enabled = False
        End If
    End Sub

End Class
