' Event handlers for the customer form's menus, links and a few input fields. Most handlers are
' wrapped in Try/Catch and pass any exception to LogError instead of letting it reach the user.
' They share the form's state: Customer, which is Nothing until a customer is loaded or saved,
' DataObject for data access, and the flags bChangeConductor and bInternal. Handlers that need a
' stored customer first offer to run Validation and then SaveChanges. Removal handlers confirm
' with the user, clear the stored value, and then disable their own menu items so the action
' cannot be repeated on an empty value.
Imports System.Data.Odbc
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.SqlClient
Imports CheckGuardAPI.CheckGuard1
Imports ZaldaLia

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Callback signature that carries the fingerprint component's completion status and a result
    ''' string, shaped for marshalling onto the form's thread with Invoke.
    ''' </summary>
    Private Delegate Sub OnEnrollmentCompleteDelegate(ByVal CompleteStatus As TCFingerprint.TCFingerprint.eCompleteStatus, ByVal result As String)
    Private Delegate Sub ResetFormCursorDelegate()
    ''' <summary>
    ''' Header kinds: none, customer, company, bank and check.
    ''' </summary>
    Private Enum HeaderStyle
        hdrNone
        hdrCustomer
        hdrCompany
        hdrBank
        hdrCheck
    End Enum
    ''' <summary>
    ''' Distinguishes an individual customer screen from a company screen.
    ''' </summary>
    Private Enum ScreenType
        stIndividual
        stCompany
    End Enum

#End Region

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Try
            Dim dlg As frmAbout
            ' The About box is shown modally, with this form as its owner.
            dlg = New frmAbout
            dlg.ShowDialog(Me)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContents.Click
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

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        Try
            Dim ans As Integer
            ' The menu caption also sets the mode: "Delete Customer" deletes, and any other
            ' caption runs the undelete branch below.
            If mnuDelete.Text = "Delete Customer" Then
                ans = MsgBox("Are you sure you wish to delete this customer?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.SystemModal, "Confirm Delete")
                ' VB's non-short-circuit And is harmless here because IsNothing cannot throw.
                ' Answering No does nothing at all.
                If ans = vbYes And Not IsNothing(Customer) Then
                    'delete associated cards
                    Dim cb As New CustomerBanks(DataObject)
                    Dim oCustBanks() As CustomerBanks
                    Dim c As Integer

                    ' CustomerID on the template object acts as the search filter. Find returns
                    ' the matching bank records, and the loop reuses cb for each one.
                    cb.CustomerID = Customer.UID
                    oCustBanks = cb.Find()
                    ' An empty result gives a range of 0 To -1, so the loop body never runs.
                    For c = 0 To oCustBanks.Length - 1
                        cb = oCustBanks(c)
                        cb.Delete()
                    Next

                    ' Stored fingerprint templates are removed only for the DigitalPersona
                    ' provider. A short-lived TCFingerprint is created, used, closed and released
                    ' within this block.
                    If mdlMain.BioProvider = BioProvider.DigitalPersona Then
                        TCFingerprint = New TCFingerprint.TCFingerprint(DataObject, Me)
                        TCFingerprint.Delete(Customer.UID)
                        TCFingerprint.Close()
                        TCFingerprint = Nothing
                    End If

                    ' The customer record is deleted after its bank records and fingerprints, and
                    ' ClearAll then empties the form.
                    Customer.Delete(Customer)
                    ClearAll()
                ElseIf ans = vbYes And IsNothing(Customer) Then
                    MsgBox("Unable to locate customer." & vbNewLine & "Please try again", MsgBoxStyle.SystemModal + MsgBoxStyle.Exclamation, Nothing)
                End If
            Else
                ' The undelete path runs in the reverse order: the customer is restored first, and
                ' then its bank records.
                Customer.UnDelete(Customer)

                'undelete associated cards
                Dim cb As New CustomerBanks(DataObject)
                Dim oCustBanks() As CustomerBanks
                Dim c As Integer

                cb.CustomerID = Customer.UID
                ' Find is called with True here, while the delete branch calls it with no
                ' argument. The flag chooses the lookup that gathers the records to restore.
                oCustBanks = cb.Find(True)
                For c = 0 To oCustBanks.Length - 1
                    cb = oCustBanks(c)
                    cb.UnDelete()
                Next

                'reload the customers
                SetCustomer(Customer.UID)
                ' Resetting the caption and icon puts the menu back into delete mode for the
                ' reloaded customer.
                mnuDelete.Text = "Delete Customer"
                mnuDelete.Image = My.Resources.x3d
                ' The delete path removed the fingerprint templates, and nothing here restores
                ' them, so the user is told to rescan.
                MessageBox.Show("Customer has been sucessfully undeleted." & vbNewLine & "NOTE: Any previously associated fingerprints attached to this customer will have to be re-scanned.", "Undelete Sucessfull", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuRemoveIDCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveIDCard.Click
        Try
            Dim result As MsgBoxResult
            ' DialogResult.No and MsgBoxResult.No share the value 7, so this comparison matches a
            ' No click. Any other answer proceeds.
            result = MessageBox.Show("Are you sure you wish to remove this customer's ID Card from the system?", "Remove ID?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.No Then Exit Sub
            ' The stored ID card is removed first, and then the in-memory image reference and the
            ' menu items that view or remove it.
            Customer.DeleteCustomerID()
            AddImage1 = Nothing
            mnuShowExternalImage.Enabled = False
            mnuRemoveIDCard.Enabled = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuRemoveFingerprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveFingerprint.Click
        Try
            Dim result As MsgBoxResult
            result = MessageBox.Show("Are you sure you wish to remove this customer's fingerprint from the system?", "Remove Fingerprint?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.No Then Exit Sub

            ' Both the customer's fingerprint image and the enrolled template in the TCFingerprint
            ' store are removed. Unlike the delete path, this does not check BioProvider first.
            Customer.DeleteFingerprintImage()
            TCFingerprint = New TCFingerprint.TCFingerprint(DataObject, Me)
            TCFingerprint.Delete(Customer.UID)
            TCFingerprint.Close()
            TCFingerprint = Nothing
            Fingerprint = Nothing
            mnuShowFingerprint.Enabled = False
            mnuRemoveFingerprint.Enabled = False
            MessageBox.Show("Fingerprint sucessfully removed", "Fingerprint Removed", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuRemoveCustomerPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveCustomerPhoto.Click
        Try
            Dim result As MsgBoxResult
            result = MessageBox.Show("Are you sure you wish to remove this customer's picture from the system?", "Remove Picture?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.No Then Exit Sub

            ' The picture is cleared in storage and in memory. The button and both menu items that
            ' depend on it are then disabled.
            Customer.DeleteCustomerPicture()
            CustPicture = Nothing
            btnShowPicture.Enabled = False
            mnuShowPicture.Enabled = False
            mnuRemoveCustomerPhoto.Enabled = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuRemoveRFIDCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveRFIDCard.Click
        Try
            Dim result As MsgBoxResult
            result = MessageBox.Show("Are you sure you wish to remove this customer's RFID card from the system?", "Remove RFID Card?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.No Then Exit Sub

            ' An empty string marks the customer as having no RFID card, and Update persists it.
            Customer.RFID = ""
            Customer.Update()
            mnuRemoveRFIDCard.Enabled = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuRemoveMaxDailyLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveMaxDailyLimit.Click
        Try
            Dim result As MsgBoxResult
            result = MessageBox.Show("Are you sure you wish to reremove this customer's maximum daily limit of " & Customer.MaxDailyLimit.ToString("C2") & "?", "Remove Daily Limit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.No Then Exit Sub

            ' A limit of 0 means no limit, matching the prompt used when the limit is set.
            Customer.MaxDailyLimit = 0
            Customer.Update()
            mnuRemoveMaxDailyLimit.Enabled = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub cboTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTable.SelectedIndexChanged

        Try

            ' "<Add New...>" is a sentinel item in the fee-table list. Choosing it opens the fee
            ' editor instead of selecting a table.
            If cboTable.Text = "<Add New...>" Then
                Dim dlg As New frmFees
                ' A FormStyle of "fixed", compared case-insensitively, opens the editor as a
                ' non-modal MDI child. Any other value opens it as a modal dialog.
                If My.Settings.FormStyle.ToLower = "fixed" Then
                    dlg.MdiParent = mdiMain
                    dlg.Show()
                Else
                    dlg.ShowDialog(Me)
                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub mnuELearning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuELearning.Click
        ' Unlike the Contents handler, there is no offline fallback: with no connection the click
        ' does nothing.
        If InetConnected Then LaunchBrowser(ELearningURL)
    End Sub

    Private Sub lnkVerifyCustomer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVerifyCustomer.LinkClicked
        Try
            Dim id As IDInformation
            Dim state As String

            ' Fields are checked in form order. The first empty one shows a message, takes focus
            ' and stops the handler, so the user fixes one field at a time. Any non-blank SSN text
            ' passes.
            If txtCustFirst.Text.Trim = "" Then
                MessageBox.Show("Customer must have a first name.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustFirst.Focus()
                Exit Sub
            End If
            If txtCustLast.Text.Trim = "" Then
                MessageBox.Show("Customer must have a last name.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustLast.Focus()
                Exit Sub
            End If
            If txtSSN.Text.Trim = "" Then
                MessageBox.Show("Customer must have at least the last 4 of their SSN number.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtSSN.Focus()
                Exit Sub
            End If
            If txtCustAdd1.Text.Trim = "" Then
                MessageBox.Show("Customer must have an address.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustAdd1.Focus()
                Exit Sub
            End If
            If txtCustCity.Text.Trim = "" Then
                MessageBox.Show("Customer must have a city.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustCity.Focus()
                Exit Sub
            End If
            If txtCustST.Text.Trim = "" Then
                MessageBox.Show("Customer must have a state.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustST.Focus()
                Exit Sub
            End If
            If txtCustZip.Text.Trim = "" Then
                MessageBox.Show("Customer must have a zip code.", "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCustZip.Focus()
                Exit Sub
            End If

            id = New IDInformation
            id.FirstName = txtCustFirst.Text
            id.LastName = txtCustLast.Text
            ' The two address lines are joined with a space, so an empty second line leaves a
            ' trailing space. The result is capped at 32 characters; for example, a 40-character
            ' combined address keeps its first 32.
            id.Address = txtCustAdd1.Text & " " & txtCustAdd2.Text
            If id.Address.Length > 32 Then id.Address = id.Address.Substring(0, 32)
            id.City = txtCustCity.Text
            id.State = txtCustST.Text
            id.ZipCode = txtCustZip.Text
            id.Phone = txtCustPhone.Text
            id.SSN = txtSSN.Text
            id.DLNumber = txtIDNo.Text
            state = cboIssuedBy.Text
            ' The "State of" prefix is removed with a case-sensitive match. For example, "State of
            ' Texas" becomes "Texas", which is longer than 2 characters and is converted by name,
            ' while "TX" is used as it stands.
            state = state.Replace("State of", "").Trim
            If state.Length > 2 Then
                id.DLState = GetStateAbbreviationFromName(state)
            Else
                id.DLState = state
            End If

            If Not VerifyID(Me, id) Then
                Exit Sub
            End If


        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtConductor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConductor.KeyPress
        ' Any keystroke in the conductor box switches off the auto-fill below, so a typed
        ' conductor name is not overwritten by later name edits.
        bChangeConductor = False
    End Sub

    Private Sub txtCustFirst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustFirst.TextChanged, txtCustLast.TextChanged
        ' While auto-fill is on and the customer is an individual, the conductor becomes the
        ' trimmed first and last names joined by a space; for example, " Ann " and "Lee" give "Ann
        ' Lee". This handler serves both name boxes.
        If optIndividual.Checked And bChangeConductor Then txtConductor.Text = txtCustFirst.Text.Trim & " " & txtCustLast.Text.Trim
    End Sub

    Private Sub mnuViewCustomerNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewCustomerNotes.Click
        Try

            If Not IsNothing(Customer) Then
                Dim oCustomerNotes As New CustomerNotes(DataObject)
                ' The notes are fetched only to check that some exist. The dialog loads them
                ' itself through ShowNote.
                Dim o() As CustomerNotes = oCustomerNotes.GetCustomerNotes(Customer.UID)
                If o.Count > 0 Then
                    Dim dlg As New frmNote
                    dlg.ShowNote(Customer, MelvaLor.frmNote.WindowTypes.ShowWindow)
                    dlg.ShowDialog(Me)
                Else
                    MessageBox.Show("There are not notes to display.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                MessageBox.Show("You must first select a customer.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuAddNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddNote.Click
        Try
            ' With no current customer, the user is offered a save. The handler goes on only if
            ' the user answers Yes and Validation passes, and SaveChanges receives this handler's
            ' own sender and args.
            If IsNothing(Customer) Then
                Dim ans As Integer
                ans = MsgBox("This customer must be saved before adding a customer note" & vbNewLine & "Would you like to save this customer now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save Customer?")
                If ans = vbNo Then Exit Sub
                If Validation() Then
                    SaveChanges(sender, e)
                Else
                    Exit Sub
                End If
            End If

            Dim dlg As New frmNote
            dlg.ShowNote(Customer, MelvaLor.frmNote.WindowTypes.AddWindow)
            dlg.ShowDialog(Me)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub dtDOB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDOB.KeyDown, txtDLExpireDate.KeyDown
        If e.KeyCode = Keys.Back Then
            ' Backspace clears the whole value of whichever control raised the event, the
            ' date-of-birth picker or the expiry box, through a late-bound Text set.
            sender.Text = ""
        End If
    End Sub

    Private Sub mnuSetMaxDailyLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetMaxDailyLimit.Click
        Try
            If IsNothing(Customer) Then
                Dim ans As Integer
                ans = MsgBox("This customer must be saved before setting a maximum daily limit" & vbNewLine & "Would you like to save this customer now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save Customer?")
                If ans = vbNo Then Exit Sub
                If Validation() Then
                    SaveChanges(sender, e)
                Else
                    Exit Sub
                End If
            End If

            Dim input As String
            ' The default shows the current limit in currency format, such as "$150.00". Cancel
            ' returns an empty string and changes nothing. Text that is not numeric is ignored
            ' without a message.
            input = InputBox("Please enter the maximum daily amount for this customer to cash" & vbNewLine & "(Use 0 for no limit)", "Set Maximum Daily Amount", Customer.MaxDailyLimit.ToString("C2"))
            If input <> "" Then
                If IsNumeric(input) Then
                    ' CDbl accepts the currency-formatted default, so accepting the prompt
                    ' unchanged stores the same amount, for example 150.
                    Customer.MaxDailyLimit = CDbl(input)
                    Customer.Update()
                    ' Setting any number, including 0, re-enables the remove option.
                    mnuRemoveMaxDailyLimit.Enabled = True
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub txtOfficerIDNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOfficerIDNo.TextChanged
        Try
            ' bInternal is set while SetCompany fills the form. Any TextChanged events raised
            ' during that fill return here immediately.
            If bInternal Then Exit Sub
            If txtOfficerIDNo.Text.Trim = "" Then Exit Sub
            ' The lookup starts only once at least 6 characters are typed, which avoids searching
            ' on partial IDs.
            If txtOfficerIDNo.Text.Length < 6 Then Exit Sub

            Dim Companys As Company()
            Dim oCompany As New Company(DataObject)

            Companys = Nothing
            oCompany.IDNumber = txtOfficerIDNo.Text
            Companys = oCompany.Find()
            ' When several companies share the ID number, the first one returned is used.
            If Companys.Length > 0 Then
                bInternal = True
                SetCompany(Companys(0))
                bInternal = False
            End If
        Catch ex As Exception
            ' The flag is cleared on failure as well, so one exception cannot block every later
            ' lookup.
            bInternal = False
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindMaker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindMaker.Click
        Try
            Dim dlg As New frmSearch
            dlg.SearchMakers()
            dlg.Visible = False
            dlg.ShowDialog(Me)
            ' A maker is applied only when the user closes the search with OK and a row is
            ' selected. The row's Tag holds the key passed to SetCheckMaker.
            If dlg.lvResults.SelectedItems.Count > 0 And dlg.DialogResult = Windows.Forms.DialogResult.OK Then
                SetCheckMaker(dlg.lvResults.SelectedItems(0).Tag.ToString)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuCopyIndividualToOfficer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyIndividualToOfficer.Click
        Try
            ' The individual's ID details are copied into the officer fields so they do not have
            ' to be typed twice. Text-based combos take the same display text.
            txtOfficerSSN.Text = txtSSN.Text
            txtOfficerIDNo.Text = txtIDNo.Text
            cboOfficerIDType.Text = cboIDType.Text
            cboOfficerIDIssuedBy.Text = cboIssuedBy.Text
            txtOfficerDLExpireDate.Text = txtDLExpireDate.Text
            dtOfficerDOB.Value = dtDOB.Value
            cboOfficerSex.Text = cboSex.Text
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuCopyOfficerToMaker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyOfficerToMaker.Click
        Try
            ' The company's name, address and contact fields are copied into the check-maker
            ' fields.
            txtMakerName.Text = txtCompanyName.Text
            txtMakerAdd1.Text = txtCompanyAdd1.Text
            txtMakerAdd2.Text = txtCompanyAdd2.Text
            txtMakerCity.Text = txtCompanyCity.Text
            txtMakerST.Text = txtCompanyST.Text
            txtMakerZip.Text = txtCompanyZip.Text
            txtMakerPhone.Text = txtCompanyPhone.Text
            txtMakerFax.Text = txtCompanyFax.Text
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lblMakerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMakerName.Click, lblMakerName2.Click
        Me.Cursor = Cursors.AppStarting
        Try
            Dim MakerName As String = ""
            ' Individual mode researches the name in the company box, and company mode uses the
            ' maker box.
            If optIndividual.Checked Then
                MakerName = txtCompanyName.Text
            Else
                MakerName = txtMakerName.Text
            End If
            ResearchCheckMaker(MakerName)
        Catch ex As Exception
            LogError(ex)
        End Try
        ' This line is outside the Try, and the Catch swallows errors, so the cursor is always
        ' restored.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmCustomers_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' On touch screens the virtual keyboard stays nearly full width. Quadrants 1 and 2 place
        ' it over the company area and quadrants 3 and 4 over the customer area. Any other
        ' quadrant value changes only its width.
        If My.Settings.TouchScreen Then
            If Not IsNothing(virtualKeyboard) Then
                virtualKeyboard.Width = Me.Width - 10
                Select Case keyboardQuadrant
                    Case 1, 2
                        virtualKeyboard.Top = xCompany.Top
                        virtualKeyboard.Height = xCompany.Height - 1
                    Case 3, 4
                        virtualKeyboard.Top = xCustomer.Top
                        virtualKeyboard.Height = xCustomer.Height - 1
                End Select
            End If
        End If
    End Sub

    Private Sub dtDOB_Click(sender As Object, e As EventArgs) Handles dtDOB.Click

    End Sub

    Private Sub lvResults_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvResults.SelectedIndexChanged
    End Sub

    Private Sub mnuManageDocuments_Click(sender As Object, e As EventArgs) Handles mnuManageDocuments.Click
        ' Document management needs a loaded customer because documents are keyed by Customer.UID.
        If IsNothing(Customer) Then
            MessageBox.Show("You must first select a customer.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim docManager As New frmCustomerDocsManager
        docManager.SetDocuments(Customer.UID)
        docManager.ShowDialog(Me)
    End Sub

    Private Sub mnuViewCustomerDocuments_Click(sender As Object, e As EventArgs) Handles mnuViewCustomerDocuments.Click
        ' Viewing documents requires a loaded customer for the same reason.
        If IsNothing(Customer) Then
            MessageBox.Show("You must first select a customer.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim docViewer As New frmDocumentViewer
        docViewer.LoadDocuments(Customer.UID)
        docViewer.ShowDialog(Me)
    End Sub

    Private Sub mnuSetCustomerCredit_Click(sender As Object, e As EventArgs) Handles mnuSetCustomerCredit.Click
        Dim ans As Integer
        Try
            ' This uses the same save-first step as adding a note or setting a limit.
            If IsNothing(Customer) Then
                ans = MsgBox("This customer must be saved before setting a store credit" & vbNewLine & "Would you like to save this customer now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save Customer?")
                If ans = vbNo Then Exit Sub
                If Validation() Then
                    SaveChanges(sender, e)
                Else
                    Exit Sub
                End If
            End If

            Dim input As String
            ' As with the daily limit, an empty or non-numeric entry is ignored, and the
            ' currency-formatted default parses back to the same amount.
            input = InputBox("Please enter the store credit amount for this customer", "Set Customer Credit Amount", Customer.Credit.ToString("C2"))
            If input <> "" Then
                If IsNumeric(input) Then
                    Customer.Credit = CDbl(input)
                    Customer.Update()
                    ' The remove-credit option is enabled only when the current user holds the
                    ' access right checked here.
                    If FCSecurity.CheckUserAccess(4398046511104L) Then mnuRemoveCustomerCredit.Enabled = True
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuRemoveCustomerCredit_Click(sender As Object, e As EventArgs) Handles mnuRemoveCustomerCredit.Click
        Try
            Dim result As MsgBoxResult
            result = MessageBox.Show("Are you sure you wish to reremove this customer's credit account containing " & Customer.Credit.ToString("C2") & "?", "Remove Credit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.No Then Exit Sub

            ' The credit is set to zero and persisted, and the remove option is then disabled
            ' until a credit is set again.
            Customer.Credit = 0
            Customer.Update()
            mnuRemoveCustomerCredit.Enabled = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
