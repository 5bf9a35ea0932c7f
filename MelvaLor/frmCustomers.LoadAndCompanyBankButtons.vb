' Sets up the customer entry form, which has customer, company or check-maker, and bank panels,
' and handles its lookup buttons, touch keyboards and customer photo. Load is wrapped in Pre and
' Post custom extension hooks and fills drop-downs, applies security and theme, restores the last
' customer type and, on touch screens, builds a shared text keyboard and numeric pad. Focus
' handlers move both keyboards over the panel opposite the field being edited and record which
' group of fields is active in keyboardQuadrant. Name Leave handlers and Find buttons pick records
' through frmSelect or frmSearch and pass the chosen row's Tag to SetCustomer, SetCompany, SetBank
' or SetCheckMaker. New buttons clear a panel and set its shared record to Nothing, Next buttons
' cycle through MultiCompanies and MultiBanks, and closing saves the customer type that the next
' Load reads back.
Imports System.Data.Odbc

Imports TCPrint
Imports TCProcessor

Imports System.Drawing.Printing
Imports DevComponents.DotNetBar.Keyboard

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the Pre extension hook, the form setup, and then the Post hook. If any step throws, the
    ''' Catch only logs the error, so the Post hook and every later step are skipped and the form
    ''' opens partly set up.
    ''' </summary>
    Private Sub frmCustomers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same array of shared objects is passed to both the Pre and Post hooks, so each hook
        ' receives the same settings, data, customer, company and bank references.
        Dim params() As Object = {My.Settings, DataObject, MyTheme, StoreLocation, RS232, UserSecurity, Customer, Company, Bank}
        Try
            ' If the Pre hook returns False, the form is shown with none of the setup below: no
            ' drop-down entries, no security, no theme, no keyboards and no popup timer.
            If Not ExecuteCustomExtension(sender, e, EventHandler.Load, Me, params, ConnectorPositions.Pre, "") Then
                Return
            End If


            'Make sure fingerprint scanner is not disturbed during load
            frmMelvaLor.SuspendReader()

            'Move the check maker box to under the customer box
            xMaker.Location = New Point(375, 310)
            ' With Left, Top and Right anchors, the maker box keeps its new top-left point and
            ' stretches sideways when the form is resized.
            xMaker.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right

            'Get info for drop downs
            GetFeeTables()
            ' GetIDTypes appends its entries rather than replacing them, so it must run only once
            ' per form. A second call would duplicate every ID type in both combos.
            GetIDTypes()

            'Apply user security to the screen
            SetScreenSecurity()

            ' The two customer-type radio buttons are taken out of the tab order, so Tab moves
            ' between data fields only.
            optIndividual.TabStop = False
            optCompany.TabStop = False


            'Hide the MICR scan button if a MICR Reader isn't available
            btnScanCheck.Visible = ExcellaSTXPresent

            SetTheme(Me, CharacterCasing.Upper, False)

            'Check if we should default to the last entered Customer Type
            If bSetDefaults Then
                ' The stored value is the one written by frmCustomers_Closed: "0" for individual
                ' and "1" for company. Any other value, such as nothing saved yet, falls back to
                ' individual.
                Select Case GetDefaults("CustomerType")
                    Case "0"
                        optIndividual.Checked = True
                        SetupScreen(ScreenType.stIndividual)

                    Case "1"
                        optCompany.Checked = True
                        SetupScreen(ScreenType.stCompany)
                    Case Else
                        optIndividual.Checked = True
                        SetupScreen(ScreenType.stIndividual)
                End Select
                ' The check type is preset to Payroll only when defaults are in use. Otherwise the
                ' combo keeps its designer value.
                cboCheckType.Text = "Payroll"
            End If

            ' This runs after SetScreenSecurity, so the Lite restrictions win over anything the
            ' security step enabled.
            If MelvaLorVersion = MelvaLorVersions.Lite Then
                LockSystemFeatures()
            End If

            ' When a customer object is already assigned as the form loads, its details are filled
            ' into the screen.
            If Not IsNothing(Customer) Then
                SetCustomer(Customer)
            End If

            ' The keyboards are created only on touch-screen installs. Otherwise virtualKeyboard
            ' stays Nothing, and every PositionKeyboard handler does nothing.
            If My.Settings.TouchScreen Then
                ' set up the virtual keyboard
                virtualNumPad = New KeyboardControl
                ' The numeric pad starts hidden. Only the date fields in the focus handlers for
                ' quadrants 1 and 3 show it.
                With virtualNumPad
                    .Size = New Drawing.Size(237, 296)
                    .Visible = False
                    .Text = "Touch Keyboard"
                    .Keyboard = CreateNumericKeyboard()
                    Controls.Add(virtualNumPad)
                    virtualNumPad.BringToFront()
                End With

                ' attach specific controls to the virtual keyboard
                virtualNumPad.AttachTo(txtBankRoutingNo)
                ' Numeric-style fields such as zip codes, phones, SSNs, dates and the NSF charge
                ' get the numeric pad. Text fields get the standard keyboard below.
                virtualNumPad.AttachTo(txtCompanyAccountNo)
                virtualNumPad.AttachTo(txtBankNSFCharge)
                virtualNumPad.AttachTo(txtCustZip)
                virtualNumPad.AttachTo(txtCustPhone)
                virtualNumPad.AttachTo(txtCustWork)
                virtualNumPad.AttachTo(txtSSN)
                virtualNumPad.AttachTo(dtDOB)
                virtualNumPad.AttachTo(txtDLExpireDate)
                virtualNumPad.AttachTo(txtCompanyZip)
                virtualNumPad.AttachTo(txtCompanyPhone)
                virtualNumPad.AttachTo(txtCompanyFax)
                virtualNumPad.AttachTo(txtOfficerSSN)
                virtualNumPad.AttachTo(dtOfficerDOB)
                virtualNumPad.AttachTo(txtOfficerDLExpireDate)
                virtualNumPad.AttachTo(txtBankZip)
                virtualNumPad.AttachTo(txtBankPhone)
                virtualNumPad.AttachTo(txtBankFax)
                virtualNumPad.AttachTo(txtMakerZip)
                virtualNumPad.AttachTo(txtMakerPhone)
                virtualNumPad.AttachTo(txtMakerFax)

                ' now the standard keyboard
                virtualKeyboard = New KeyboardControl
                ' This height is only a starting value. Each focus handler resets the height to
                ' that of the panel the keyboard covers.
                virtualKeyboard.Height = xCustomer.Height
                virtualKeyboard.Visible = False
                virtualKeyboard.Text = "Touch Keyboard"
                virtualKeyboard.Keyboard = CreateStandardKeyboard()
                Controls.Add(virtualKeyboard)
                virtualKeyboard.BringToFront()

                ' attach specific controls to the virtual keyboard
                virtualKeyboard.AttachTo(txtCustFirst)
                virtualKeyboard.AttachTo(txtCustLast)
                virtualKeyboard.AttachTo(txtCustAdd1)
                virtualKeyboard.AttachTo(txtCustAdd2)
                virtualKeyboard.AttachTo(txtCustCity)
                virtualKeyboard.AttachTo(txtCustST)
                virtualKeyboard.AttachTo(txtIDNo)
                virtualKeyboard.AttachTo(cboIDType)
                virtualKeyboard.AttachTo(cboIssuedBy)
                virtualKeyboard.AttachTo(cboSex)
                virtualKeyboard.AttachTo(txtConductor)
                virtualKeyboard.AttachTo(cboCheckType)
                virtualKeyboard.AttachTo(cboTable)
                virtualKeyboard.AttachTo(txtBankName)
                virtualKeyboard.AttachTo(txtBankAdd1)
                virtualKeyboard.AttachTo(txtBankAdd2)
                virtualKeyboard.AttachTo(txtBankCity)
                virtualKeyboard.AttachTo(txtBankST)
                virtualKeyboard.AttachTo(txtBankMemo)
                virtualKeyboard.AttachTo(txtConductor)
                virtualKeyboard.AttachTo(cboCheckType)
                virtualKeyboard.AttachTo(cboTable)
                virtualKeyboard.AttachTo(txtCompanyName)
                virtualKeyboard.AttachTo(txtCompanyAdd1)
                virtualKeyboard.AttachTo(txtCompanyAdd2)
                virtualKeyboard.AttachTo(txtCompanyCity)
                virtualKeyboard.AttachTo(txtCompanyST)
                virtualKeyboard.AttachTo(txtOfficerIDNo)
                virtualKeyboard.AttachTo(cboOfficerIDType)
                virtualKeyboard.AttachTo(cboOfficerIDIssuedBy)
                virtualKeyboard.AttachTo(cboOfficerSex)
                virtualKeyboard.AttachTo(cboTable)
                virtualKeyboard.AttachTo(txtMakerName)
                virtualKeyboard.AttachTo(txtMakerAdd1)
                virtualKeyboard.AttachTo(txtMakerAdd2)
                virtualKeyboard.AttachTo(txtMakerCity)
                virtualKeyboard.AttachTo(txtMakerST)

                ' Calling the quadrant 1 handler directly, with the first-name box as sender,
                ' places the keyboard and selects that box's text before the keyboard is first
                ' shown.
                PositionKeyboardQ1(txtCustFirst, e)
                virtualKeyboard.Show()
            End If

            ' The popup timer is started with a half-second interval as the last setup step before
            ' the Post hook.
            tmrPopup.Interval = 500
            tmrPopup.Enabled = True

            If Not ExecuteCustomExtension(sender, e, EventHandler.Load, Me, params, ConnectorPositions.Post, "") Then
                Return
            End If

        Catch ex As Exception
            ' Any exception is logged and swallowed, so the form opens partly set up.
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Handles focus on customer-panel fields. The keyboard is laid over the company panel, one
    ''' pixel shorter than it, and the numeric pad is moved to the same spot. The pad is shown on
    ''' top only for the birth date and license expiry fields. Any other field has its text selected
    ''' so that typing replaces it. The sender is used late-bound, and the empty Catch swallows any
    ''' failure.
    ''' </summary>
    Private Sub PositionKeyboardQ1(ByVal sender As System.Object, ByVal e As System.Object) Handles _
        txtCustFirst.GotFocus, txtCustLast.GotFocus, txtCustAdd1.GotFocus, txtCustAdd2.GotFocus, txtCustCity.GotFocus, _
        txtCustST.GotFocus, txtIDNo.GotFocus, cboIDType.GotFocus, cboIssuedBy.GotFocus, cboSex.GotFocus, txtSSN.GotFocus, _
        dtDOB.GotFocus, txtDLExpireDate.GotFocus, txtConductor.GotFocus, cboCheckType.GotFocus, _
        txtCustPhone.GotFocus, txtCustWork.GotFocus, txtCustZip.GotFocus
        Try
            If Not IsNothing(virtualKeyboard) Then
                virtualKeyboard.Top = xCompany.Top
                virtualKeyboard.Left = xCompany.Left
                virtualKeyboard.Height = xCompany.Height - 1
                virtualNumPad.Location = virtualKeyboard.Location
                keyboardQuadrant = 1
                ' Both sender.name and sender.selectAll are resolved at run time. A sender without
                ' these members throws, and the empty Catch hides the error.
                Select Case sender.name
                    Case "dtDOB", "txtDLExpireDate"
                        virtualNumPad.Show()
                    Case Else
                        sender.selectAll()
                End Select
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Handles focus on bank fields. The keyboard is again placed over the company panel and the
    ''' quadrant is set to 2. The numeric pad is moved but never shown here, and the field's text is
    ''' always selected.
    ''' </summary>
    Private Sub PositionKeyboardQ2(ByVal sender As System.Object, ByVal e As System.Object) Handles _
        txtBankName.GotFocus, txtBankAdd1.GotFocus, txtBankAdd2.GotFocus, txtBankCity.GotFocus, txtBankST.GotFocus, txtBankZip.GotFocus, txtBankPhone.GotFocus, _
        txtBankFax.GotFocus, txtBankNSFCharge.GotFocus, txtBankMemo.GotFocus
        Try
            If Not IsNothing(virtualKeyboard) Then
                virtualKeyboard.Top = xCompany.Top
                virtualKeyboard.Left = xCompany.Left
                virtualKeyboard.Height = xCompany.Height - 1
                virtualNumPad.Location = virtualKeyboard.Location
                keyboardQuadrant = 2
                sender.selectAll()
            End If
        Catch
            ' probably a missing control
        End Try
    End Sub

    ''' <summary>
    ''' Handles focus on company and officer fields. Because those fields sit in the company panel,
    ''' the keyboard moves over the customer panel instead. The officer birth date and license
    ''' expiry fields raise the numeric pad.
    ''' </summary>
    Private Sub PositionKeyboardQ3(ByVal sender As System.Object, ByVal e As System.Object) Handles _
        txtCompanyName.GotFocus, txtCompanyAdd1.GotFocus, txtCompanyAdd2.GotFocus, txtCompanyCity.GotFocus, txtCompanyST.GotFocus, txtCompanyZip.GotFocus, _
        txtCompanyPhone.GotFocus, txtCompanyFax.GotFocus, txtOfficerIDNo.GotFocus, cboOfficerIDType.GotFocus, cboOfficerIDIssuedBy.GotFocus, cboOfficerSex.GotFocus, _
        txtOfficerSSN.GotFocus, dtOfficerDOB.GotFocus, txtOfficerDLExpireDate.GotFocus, cboTable.GotFocus
        Try
            If Not IsNothing(virtualKeyboard) Then
                virtualKeyboard.Top = xCustomer.Top
                virtualKeyboard.Left = xCustomer.Left
                virtualKeyboard.Height = xCustomer.Height - 1
                virtualNumPad.Location = virtualKeyboard.Location
                keyboardQuadrant = 3
                Select Case sender.name
                    Case "dtOfficerDOB", "txtOfficerDLExpireDate"
                        virtualNumPad.Show()
                    Case Else
                        sender.selectAll()
                End Select
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Handles focus on check-maker fields. As in quadrant 3, the keyboard covers the customer
    ''' panel, and the field's text is selected.
    ''' </summary>
    Private Sub PositionKeyboardQ4(ByVal sender As System.Object, ByVal e As System.Object) Handles _
        txtMakerName.GotFocus, txtMakerAdd1.GotFocus, txtMakerAdd2.GotFocus, txtMakerCity.GotFocus, txtMakerST.GotFocus, txtMakerZip.GotFocus, txtMakerPhone.GotFocus, txtMakerFax.GotFocus
        Try
            If Not IsNothing(virtualKeyboard) Then
                virtualKeyboard.Top = xCustomer.Top
                virtualKeyboard.Left = xCustomer.Left
                virtualKeyboard.Height = xCustomer.Height - 1
                virtualNumPad.Location = virtualKeyboard.Location
                keyboardQuadrant = 4
                sender.selectAll()
            End If
        Catch
            ' probably a missing control
        End Try
    End Sub

    ''' <summary>
    ''' Disables the scan, fingerprint and new-record buttons and menus for the Lite edition. The
    ''' next-company button is hidden rather than disabled.
    ''' </summary>
    Private Sub LockSystemFeatures()
        btnScanMAG.Enabled = False
        btnFingerprint.Enabled = False
        btnNewCompany.Enabled = False
        btnNextCompany.Visible = False
        btnScanCheck.Enabled = False
        btnNewBank.Enabled = False
        btnNextBank.Enabled = False
        mnuShowFingerprint.Enabled = False
        mnuScanMAG.Enabled = False
        mnuScanFingerprint.Enabled = False
    End Sub

    Private Sub txtMakerName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMakerName.KeyPress
        Try

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs only when the maker name is not blank and no check maker is loaded yet. It lists
    ''' companies whose names match the text and shows the picker only if at least one matches.
    ''' Focus moves to the first maker address line whether or not anything was picked.
    ''' </summary>
    Private Sub txtMakerName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMakerName.Leave
        Dim frmTemp As frmSelect
        Try
            If txtMakerName.Text.Trim = "" Then
                Exit Sub
            End If

            If CheckMaker Is Nothing Then
                'Used in a name search
                frmTemp = New frmSelect

                frmTemp.ListCompaniesByName(txtMakerName.Text)

                If frmTemp.lvSelect.Items.Count > 0 Then
                    frmTemp.ShowDialog(Me)

                    ' Both conditions are required: a row must be selected and the dialog must
                    ' close with OK. The selected row's Tag holds the key passed to SetCheckMaker.
                    If frmTemp.lvSelect.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                        'Found something
                        SetCheckMaker(frmTemp.lvSelect.SelectedItems(0).Tag.ToString)
                    Else
                    End If
                End If
                txtMakerAdd1.Focus()
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The bank caption names whichever party owns the bank for the current mode. For example, in
    ''' individual mode with company name "ABC", the caption becomes "Bank Information (for ABC)".
    ''' In company mode, the maker name is used instead. A blank or all-space name restores the
    ''' plain caption.
    ''' </summary>
    Private Sub txtCompanyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.TextChanged, txtMakerName.TextChanged
        If optIndividual.Checked Then
            If txtCompanyName.Text.Trim <> "" Then
                xBank.CaptionText = "Bank Information (for " & txtCompanyName.Text & ")"
            Else
                xBank.CaptionText = "Bank Information"
            End If
        Else
            If txtMakerName.Text.Trim <> "" Then
                xBank.CaptionText = "Bank Information (for " & txtMakerName.Text & ")"
            Else
                xBank.CaptionText = "Bank Information"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the empty-name branch has any effect. When both first and last names trim to blank, the
    ''' company panel caption is reset to match the customer type.
    ''' </summary>
    Private Sub txtCustLast_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustLast.TextChanged, txtCustFirst.TextChanged
        If (txtCustLast.Text.Trim & txtCustFirst.Text.Trim) <> "" Then
            If optIndividual.Checked Then
            Else
            End If
        Else
            If optIndividual.Checked Then
                xCompany.CaptionText = "Check Maker Information"
            Else
                xCompany.CaptionText = "Corporate Information"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Requires a loaded company; otherwise the user is told to save first. In individual mode the
    ''' company's data also fills the bank area, so the bank panel is cleared and Bank is set to
    ''' Nothing. In company mode, CustBank is set to Nothing instead. In both modes the company
    ''' panel is then cleared and Company is set to Nothing.
    ''' </summary>
    Private Sub btnNewCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCompany.Click
        If Company Is Nothing Then
            MessageBox.Show("You must save first")
            Exit Sub
        End If

        If optIndividual.Checked Then
            'Because the bank selection is specific to the company-side of the transaction and dumped
            'all over the bank-side of the screen, we clear the bank information areas on the screen.
            ClearBankInfo(False)

            'Individual, then the Company is the Bank
            Bank = Nothing
        Else
            'Company, then the Company is the person 
            CustBank = Nothing
        End If
        ClearCompanyInfo()
        Company = Nothing

    End Sub

    ''' <summary>
    ''' Requires a loaded bank. It clears the bank panel, sets Bank to Nothing and raises
    ''' bInNewBankAdd so other code can tell that a new bank is being entered.
    ''' </summary>
    Private Sub btnNewBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewBank.Click
        If Bank Is Nothing Then
            MessageBox.Show("You must save first")
            Exit Sub
        End If

        ClearBankInfo()
        Bank = Nothing
        bInNewBankAdd = True

    End Sub

    ''' <summary>
    ''' The search form is disposed by the Using block. A selected row with OK loads that customer
    ''' by the ID in its Tag. Cancelling, or closing with no selection, leaves the screen unchanged.
    ''' </summary>
    Private Sub mnuFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFind.Click
        Try
            Using frmTemp As New frmSearch
            Dim sCustID As String

            'Search for customers
            frmTemp.SearchCustomers()
            frmTemp.Visible = False

            frmTemp.ShowDialog(Me)

            If frmTemp.lvResults.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                'Found something
                sCustID = frmTemp.lvResults.SelectedItems(0).Tag.ToString
                SetCustomer(sCustID)
            Else
                'Leave the form the way it is
            End If
            End Using
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Advances to the next company and wraps to the first after the last. For example, with a
    ''' Count of 3 and CurrentCompany at 2, the test 3 &gt; 2 is true, so the index resets to 0. An
    ''' empty list makes Item(0) throw, which is only logged.
    ''' </summary>
    Private Sub btnNextCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextCompany.Click
        Try
            If (CurrentCompany + 1 > MultiCompanies.Count - 1) = False Then
                CurrentCompany += 1
                SetCompany(MultiCompanies.Item(CurrentCompany).ToString)
            Else
                'Reset to beginning
                CurrentCompany = 0
                SetCompany(MultiCompanies.Item(CurrentCompany).ToString)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Cycles through MultiBanks with the same wrap-around rule as the company button. For example,
    ''' with a Count of 2 and CurrentBank at 1, the index goes back to 0.
    ''' </summary>
    Private Sub btnNextBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextBank.Click
        Try
            If (CurrentBank + 1 > MultiBanks.Count - 1) = False Then
                CurrentBank += 1
                SetBank(MultiBanks.Item(CurrentBank).ToString)
            Else
                'Reset to beginning
                CurrentBank = 0
                SetBank(MultiBanks.Item(CurrentBank).ToString)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Stores "0" for individual and anything else as "1" for company. This is the value that
    ''' Load's Select Case reads on the next open.
    ''' </summary>
    Private Sub frmCustomers_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If bSetDefaults Then
            If optIndividual.Checked Then
                SaveDefaults("CustomerType", "0")
            Else
                SaveDefaults("CustomerType", "1")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The company panel holds the other party in each mode. In individual mode the search covers
    ''' companies, and in company mode it covers officers. Either way, the chosen ID goes to
    ''' SetCompany.
    ''' </summary>
    Private Sub btnFindCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCompany.Click
        Try
            Dim frmTemp = New frmSearch
            Dim sCompanyID As String

            If optIndividual.Checked Then
                'Search for companies
                frmTemp.SearchCompanies()
            Else
                ' Search for person
                frmTemp.SearchOfficers()
            End If

            frmTemp.Visible = False

            frmTemp.ShowDialog(Me)

            If frmTemp.lvResults.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                'Found something
                sCompanyID = frmTemp.lvResults.SelectedItems(0).Tag.ToString
                SetCompany(sCompanyID)
            Else
                'Leave the form the way it is
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up by name only while no company is loaded and the name is not blank. It lists
    ''' companies in individual mode or officers in company mode, opens the picker only when there
    ''' are matches, and then moves focus to the first address line.
    ''' </summary>
    Private Sub txtCompanyName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.Leave
        Dim frmTemp As frmSelect
        Try
            If txtCompanyName.Text.Trim = "" Then
                Exit Sub
            End If

            If Company Is Nothing Then
                'Used in a name search
                frmTemp = New frmSelect

                If optIndividual.Checked Then
                    frmTemp.ListCompaniesByName(txtCompanyName.Text)
                Else
                    frmTemp.ListOfficersByName(txtCompanyName.Text)
                End If

                If frmTemp.lvSelect.Items.Count > 0 Then
                    frmTemp.ShowDialog(Me)

                    If frmTemp.lvSelect.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                        'Found something
                        SetCompany(frmTemp.lvSelect.SelectedItems(0).Tag.ToString)
                    Else
                    End If
                End If
                txtCompanyAdd1.Focus()
            End If


        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a name lookup only when no bank is loaded, the routing number is blank and the name is
    ''' not blank. Unlike the other name lookups, the picker opens even when the list is empty.
    ''' </summary>
    Private Sub txtBankName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankName.Leave
        Dim frmTemp As frmSelect
        Try
            If Bank Is Nothing And txtBankRoutingNo.Text.Trim = "" And Not txtBankName.Text.Trim = "" Then
                'Used in a name search
                frmTemp = New frmSelect

                frmTemp.ListBanksByName(txtBankName.Text)

                frmTemp.ShowDialog(Me)

                If frmTemp.lvSelect.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                    'Found something
                    SetBank(frmTemp.lvSelect.SelectedItems(0).Tag.ToString)
                Else
                End If
                txtBankAdd1.Focus()
            End If


        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnClearBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearBank.Click
        ClearBankInfo()
    End Sub

    Private Sub btnClearCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCompany.Click
        ClearCompanyInfo()

    End Sub

    ''' <summary>
    ''' Opens the bank search. A selected row with OK loads that bank by the ID in its Tag. Anything
    ''' else leaves the bank panel as it is.
    ''' </summary>
    Private Sub btnFindBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindBank.Click
        Try
            Dim frmTemp = New frmSearch
            Dim sBankID As String

            'Search for Banks
            frmTemp.SearchBanks()
            frmTemp.Visible = False

            frmTemp.ShowDialog(Me)

            If frmTemp.lvResults.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then
                'Found something
                sBankID = frmTemp.lvResults.SelectedItems(0).Tag.ToString
                SetBank(sBankID)
            Else
                'Leave the form the way it is
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When the Camera setting is "None", the picture form's own dialog is used, and a False result
    ''' ends the handler before the form is shown. Otherwise a live preview is started. On OK the
    ''' form's image becomes CustPicture, and the view and remove options are enabled only if an
    ''' image was actually captured.
    ''' </summary>
    Private Sub btnTakePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakePicture.Click, mnuTakePhoto.Click
        Try
            Dim dPictureForm As New frmPicture

            If My.Settings.Camera.ToString = "None" Then
                If dPictureForm.ShowPictureDialog = False Then Exit Sub
            Else
                dPictureForm.ShowPreview()
            End If

            dPictureForm.ShowDialog(Me)

            If dPictureForm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                CustPicture = dPictureForm.picPicture.Image

                If Not IsNothing(CustPicture) Then
                    btnShowPicture.Enabled = True
                    mnuShowPicture.Enabled = True
                    mnuRemoveCustomerPhoto.Enabled = True
                End If
            End If
            dPictureForm.Dispose()
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shows CustPicture in a view-only picture form. The form is sized to the image plus 100
    ''' pixels in height and 5 in width, and its take-picture button is hidden. When there is no
    ''' picture, an error message is shown instead.
    ''' </summary>
    Private Sub btnShowPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPicture.Click, mnuShowPicture.Click
        Try
            Dim pPictureForm As New frmPicture

            If Not IsNothing(CustPicture) Then
                pPictureForm.picPicture.Image = CustPicture
                pPictureForm.Size = CustPicture.Size
                pPictureForm.Height += 100
                pPictureForm.Width += 5
                pPictureForm.picPicture.Size = CustPicture.Size
                pPictureForm.btnTakePicture.Visible = False
                pPictureForm.ShowDialog(Me)
            Else
                MessageBox.Show("There is no image to display.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the ID type list with a blank first entry, so that no type can be chosen, followed by
    ''' translated labels. The list is then copied to the officer combo in the same order. The
    ''' array's upper bound is Count - 1, so 7 entries give indices 0 to 6 and exactly 7 slots.
    ''' </summary>
    Private Sub GetIDTypes()
        Try
            cboIDType.Items.Add("")
            cboIDType.Items.Add(TranslateText("Drivers License"))
            cboIDType.Items.Add(TranslateText("State ID Card"))
            cboIDType.Items.Add(TranslateText("Account Number"))
            cboIDType.Items.Add(TranslateText("Passport"))
            cboIDType.Items.Add(TranslateText("Resident Alien Card"))
            cboIDType.Items.Add(TranslateText("Other"))

            Dim sItems(cboIDType.Items.Count - 1) As Object
            cboIDType.Items.CopyTo(sItems, 0)
            cboOfficerIDType.Items.AddRange(sItems)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
