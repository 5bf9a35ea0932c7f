' Collects a new or existing customer's details in a multi-frame wizard form, checks them and
' passes them on for identity verification and maker research. Name edits are copied into the
' conductor box, the daily-limit box switches between raw and currency text as focus moves, and on
' touch screens the on-screen keyboard and number pad are laid out below the XCustomer panel. A
' timer polls the scanner and triggers the check or ID scan handler based on which frame
' CurrentFrame names. The Finish button validates every frame before showing the summary frame.
Imports MelvaLor.ZaldaLia
Imports System.Data.SqlClient
Imports System.Drawing
Partial Public Class frmCustomerWizard
    Inherits System.Windows.Forms.Form

    Public Customer As ZaldaLia.Customer
    ''' <summary>
    ''' Cleared whenever the user types into txtConductor directly.
    ''' </summary>
    Private bChangeConductor As Boolean
    Private virtualKeyboard As DevComponents.DotNetBar.Keyboard.KeyboardControl
    Private virtualNumPad As DevComponents.DotNetBar.Keyboard.KeyboardControl
    ''' <summary>
    ''' Chooses the keyboard placement in the Resize handler; only values 1 to 4 move the keyboard.
    ''' </summary>
    Private keyboardQuadrant As Integer
    ''' <summary>
    ''' Its signature matches a fingerprint enrollment completion status plus a result string.
    ''' </summary>
    Private Delegate Sub OnEnrollmentCompleteDelegate(ByVal CompleteStatus As TCFingerprint.TCFingerprint.eCompleteStatus, ByVal result As String)
    Private Delegate Sub ResetFormCursorDelegate()
    Private Enum ScreenType
        stIndividual
        stCompany
    End Enum
    ''' <summary>
    ''' Frames are numbered 1 to 8 in wizard order; All (99) asks Validation to check every frame at
    ''' once.
    ''' </summary>
    Private Enum eCurrentFrame
        Customer = 1
        Bank = 2
        Company = 3
        CheckMaker = 4
        Picture = 5
        ID = 6
        Fingerprint = 7
        Summary = 8
        All = 99
    End Enum
    Private WithEvents tmrCheckForDocument As System.Windows.Forms.Timer
    Private Property CurrentFrame As eCurrentFrame

    Friend WithEvents XCustomer As XPanderControl.XPander
    Friend WithEvents optCompany As System.Windows.Forms.RadioButton
    Friend WithEvents txtCustFirst As System.Windows.Forms.TextBox
    Friend WithEvents txtIDNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSSN As System.Windows.Forms.TextBox
    Friend WithEvents txtCustPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtCustZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCustST As System.Windows.Forms.TextBox
    Friend WithEvents txtCustCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCustAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustLast As System.Windows.Forms.TextBox
    Friend WithEvents optIndividual As System.Windows.Forms.RadioButton
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents picPicture As System.Windows.Forms.PictureBox
    Friend WithEvents btnTakePicture As System.Windows.Forms.Button
    Friend WithEvents cboIssuedBy As System.Windows.Forms.ComboBox
    Friend WithEvents txtConductor As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerName As System.Windows.Forms.TextBox


    ''' <summary>
    ''' The summary frame is reached only when validation of all frames passes; any exception is
    ''' logged and the frame does not change.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Try
            If Validation(eCurrentFrame.All) = True Then
                ShowFrame(eCurrentFrame.Summary)
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lnkVerifyCustomer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVerifyCustomer.LinkClicked
        Try
            ' Required fields are checked one at a time, so only the first empty one (after
            ' trimming, so spaces alone count as empty) is reported and focused.
            If txtCustFirst.Text.Trim = "" Then
                MessageBox.Show("Customer must have a first name.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustFirst.Focus()
                Exit Sub
            ElseIf txtCustLast.Text.Trim = "" Then
                MessageBox.Show("Customer must have a last name.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustLast.Focus()
                Exit Sub
            ElseIf txtSSN.Text.Trim = "" Then
                MessageBox.Show("Customer must have at least the last 4 of their SSN number.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSSN.Focus()
                Exit Sub
            ElseIf txtCustAdd1.Text.Trim = "" Then
                MessageBox.Show("Customer must have an address.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustAdd1.Focus()
                Exit Sub
            ElseIf txtCustCity.Text.Trim = "" Then
                MessageBox.Show("Customer must have a city.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustCity.Focus()
                Exit Sub
            ElseIf txtCustST.Text.Trim = "" Then
                MessageBox.Show("Customer must have a state.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustST.Focus()
                Exit Sub
            ElseIf txtCustZip.Text.Trim = "" Then
                MessageBox.Show("Customer must have a zip code.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustZip.Focus()
                Exit Sub
            End If
            Dim ID As New CheckGuardAPI.CheckGuard1.IDInformation
            ID.FirstName = txtCustFirst.Text
            ID.LastName = txtCustLast.Text
            ' The two address lines are joined with one space, so an empty second line leaves a
            ' trailing space. If the joined text is longer than 32 characters, only the first 32
            ' are kept.
            ID.Address = txtCustAdd1.Text & " " & txtCustAdd2.Text
            If ID.Address.Length > 32 Then ID.Address = ID.Address.Substring(0, 32)
            ID.City = txtCustCity.Text
            ID.State = txtCustST.Text
            ID.ZipCode = txtCustZip.Text
            ID.Phone = txtCustPhone.Text
            ID.SSN = txtSSN.Text
            ID.DLNumber = txtIDNo.Text
            Dim sST As String = cboIssuedBy.Text
            ' Text such as "State of Texas" becomes "Texas", which is longer than two characters
            ' and goes to the name lookup. A two-letter entry such as "TX" is used as it stands.
            sST = sST.Replace("State of", "").Trim
            If sST.Length > 2 Then
                ID.DLState = GetStateAbbreviationFromName(sST)
            Else
                ID.DLState = sST
            End If
            If VerifyID(Me, ID) = False Then

            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtConductor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConductor.KeyPress
        bChangeConductor = False
    End Sub

    ''' <summary>
    ''' Shared by the first name, last name and company name boxes. With Individual selected, " Ann
    ''' " and "Lee" give "Ann Lee". With neither option checked, the conductor text is left
    ''' unchanged.
    ''' </summary>
    Private Sub txtCustFirst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustFirst.TextChanged, txtCustLast.TextChanged, txtCompanyName.TextChanged
        If optIndividual.Checked = True Then
            txtConductor.Text = txtCustFirst.Text.Trim & " " & txtCustLast.Text.Trim
        ElseIf optCompany.Checked = True Then
            txtConductor.Text = txtCompanyName.Text
        End If
    End Sub

    Private Sub tmrCheckForDocument_Tick(sender As Object, e As EventArgs) Handles tmrCheckForDocument.Tick
        ' The timer is stopped while a tick runs so a slow scan cannot be re-entered by the next
        ' tick. When auto-feed is off, the Exit Sub skips the re-enable at the end, so polling
        ' stops.
        tmrCheckForDocument.Enabled = False
        Try
            If SystemOptions.AutoFeedDocument = False Then Exit Sub
            ' Polling runs only when the RS232Port setting contains one of these three substrings
            ' and the scanner has been initialised.
            If My.Settings.RS232Port.Contains("STX") Or My.Settings.RS232Port.Contains("ImageSafe") Or My.Settings.RS232Port.Contains("MDX") Then
                If IsScannerInitialized Then

                    ' A check is looked for only on the Bank frame and an ID card only on the ID
                    ' frame; other frames ignore the scanner.
                    Select Case CurrentFrame
                        Case eCurrentFrame.Bank
                            If ChkReader.IsCheckPresent = True Then
                                btnScanCheck_Click(sender, e)
                            End If
                        Case eCurrentFrame.ID
                            If ChkReader.IsIDCardPresent = True Then
                                btnScan_Click(sender, e)
                            End If
                    End Select
                End If
            End If
        Catch ex As Exception
        End Try
        ' Reached after the swallowed exception too, so an error during one scan does not stop
        ' later polling.
        tmrCheckForDocument.Enabled = True
    End Sub

    Private Sub dtDOB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDOB.KeyDown, txtDLExpireDate.KeyDown
        If e.KeyCode = Keys.Back Then
            ' Backspace clears the whole value, not one character; Text is reached through late
            ' binding on sender.
            sender.Text = ""
        End If
    End Sub

    Private Sub txtMaxDailyLimit_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxDailyLimit.GotFocus
        Try
            ' Shows the plain value for editing; Leave turns it back into currency text, for
            ' example 1500 becomes "$1,500.00" under a US culture.
            sender.Text = Unformat(sender.Text)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtMaxDailyLimit_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxDailyLimit.Leave
        Try
            sender.Text = Unformat(sender.Text).ToString("C2")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lblMakerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMakerName.Click, lblMakerName2.Click
        Me.Cursor = Cursors.AppStarting
        Try
            Dim sMakerName As String = ""
            ' The company name is researched when Individual is checked, and the maker name
            ' otherwise.
            If optIndividual.Checked = True Then
                sMakerName = txtCompanyName.Text
            Else
                sMakerName = txtMakerName.Text
            End If
            ResearchCheckMaker(sMakerName)

        Catch ex As Exception
            LogError(ex)
        End Try
        ' Placed after the Try block so the busy cursor is reset even when the research throws.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub picExternal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExternal.Click
        Try
            Dim frm As New frmPicture
            ' The viewer opens only when the clicked picture box holds an image; its capture
            ' button is hidden, so the form only displays the image.
            If IsNothing(sender.Image) = False Then
                frm.picPicture.SizeMode = PictureBoxSizeMode.Zoom
                frm.picPicture.Image = sender.Image
                frm.btnTakePicture.Enabled = False
                frm.btnTakePicture.Visible = False
                frm.ShowDialog(Me)
                sender.Refresh()
            End If
            ' The dialog is disposed whether or not it was shown.
            frm.Dispose()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCustomer.Click
        Try
            Dim frm As New frmSearch
            frm.SearchCustomers()
            ' ShowDialog fails on a form that is already visible, so the search form is hidden
            ' first.
            frm.Visible = False
            frm.ShowDialog(Me)
            ' A customer is loaded only when a row is selected and the dialog returned OK. The
            ' row's Tag string is the key passed to SetCustomer.
            If frm.lvResults.SelectedItems.Count > 0 And frm.DialogResult = Windows.Forms.DialogResult.OK Then
                SetCustomer(frm.lvResults.SelectedItems(0).Tag.ToString)
                txtCustAdd1.Focus()
            Else
                txtCustFirst.Focus()
            End If
            frm.Dispose()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub frmCustomerWizard_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If My.Settings.TouchScreen Then
            If IsNothing(virtualKeyboard) = False Then
                ' Example: form 1000 by 800 with XCustomer at top 10 and 400 high gives keyboard
                ' width 990, top 460 (Bottom 410 plus 50) and height 315 (800 minus 485). Both
                ' quadrant branches place it the same way.
                virtualKeyboard.Width = Me.Width - 10
                Select Case keyboardQuadrant
                    Case 1, 2
                        virtualKeyboard.Top = XCustomer.Bottom + 50
                        virtualKeyboard.Height = Me.Height - (XCustomer.Height + XCustomer.Top + 75)
                    Case 3, 4
                        virtualKeyboard.Top = XCustomer.Bottom + 50
                        virtualKeyboard.Height = Me.Height - (XCustomer.Height + XCustomer.Top + 75)
                End Select
                ' The number pad is moved only inside this branch, so it must exist whenever
                ' virtualKeyboard does. A 300-wide pad on a 1000-wide form gets Left 350, which
                ' centres it.
                virtualNumPad.Top = virtualKeyboard.Top
                virtualNumPad.Left = (Me.Width / 2) - (virtualNumPad.Width / 2)
            End If
        End If
    End Sub

    Private Sub txtMakerFax_TextChanged(sender As Object, e As EventArgs) Handles txtMakerFax.TextChanged

    End Sub
End Class
