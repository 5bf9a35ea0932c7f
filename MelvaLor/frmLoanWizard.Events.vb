Imports ZaldaLia
Imports TCReader
Imports CheckGuardAPI.CheckGuard1

''' <summary>
''' The wizard's events: the form's own, the page buttons (ValidatePage on Next, SaveChanges on
''' Finish), the finds and clears of each page, the scans, and the loan figures.
''' </summary>
Partial Public Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-entry guard for RecalculateLoan. That handler sets txtLoanEndDate.Value, which raises
    ''' ValueChanged on a control it also handles, so without this flag the change would call it
    ''' again from inside itself.
    ''' </summary>
    Private bCalculating As Boolean = False

#Region " Form "
    ''' <summary>
    ''' Runs once when the form loads. It suspends the main form's reader, applies the theme with
    ''' upper-case casing, and gives the loan page its defaults before any record is filled in.
    ''' </summary>
    Private Sub frmLoanWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            frmMelvaLor.SuspendReader()
            SetTheme(Me, CharacterCasing.Upper, False)
            ' Defaults apply only when nothing is set yet, so a loan type or start date already
            ' present is kept. A valid start date lets RecalculateLoan work out an end date as
            ' soon as a term and frequency are chosen.
            If txtLoanType.SelectedIndex < 0 Then txtLoanType.SelectedIndex = 0
            If Not IsValidDate(txtLoanStartDate.Value) Then txtLoanStartDate.Value = Today
            ' Customer and Loan can be assigned before the form is shown. When they are, their
            ' setters fill the pages; otherwise the wizard starts empty.
            If Not IsNothing(Customer) Then SetCustomer(Customer)
            If Not IsNothing(Loan) Then SetLoan(Loan)
        Catch ex As Exception
            ' A failure here is logged and the form still opens with whatever was filled in.
            LogError(ex)
        End Try
    End Sub

    Private Sub frmLoanWizard_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Every activation marks this form in the shared frmActive and ActiveCtrl and suspends the
        ' reader again, not only at load.
        frmActive = Me.Name : ActiveCtrl = Me : frmMelvaLor.SuspendReader()
    End Sub

    Private Sub frmLoanWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing after a successful Finish (DialogResult OK), or after the user already agreed to
        ' discard, goes ahead without asking. Any other close prompts first.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Or bCustomerCancel Then Exit Sub
        ' Button2 (No) is the default, so pressing Enter does not discard the entry.
        If MessageBox.Show(TranslateText("Are you sure you want to cancel without saving changes?"), TranslateText("Discard Changes?"), _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ' The flag lets this close, and any later one, pass the check above without a second
            ' prompt.
            bCustomerCancel = True
        Else
            ' Cancelling the event keeps the form open with its entries intact.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Cleanup after any close, saved or discarded. The theme is stored, the active-form marker is
    ''' cleared, and a fingerprint capture still open is stopped and released. The reader is
    ''' resumed, matching the SuspendReader calls made on load and activation.
    ''' </summary>
    Private Sub frmLoanWizard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveTheme(Me)
        frmActive = ""
        If Not IsNothing(TCFingerprint) Then
            TCFingerprint.StopCapture()
            TCFingerprint.Close()
            TCFingerprint = Nothing
        End If
        frmMelvaLor.ResumeReader()
    End Sub
#End Region

#Region " Wizard pages "
    ''' <summary>
    ''' Next checks the page; the bank page is only for payday loans and the vehicle page only for
    ''' title loans, as SaveChanges keeps them, so the other one is stepped over.
    ''' </summary>
    Private Sub Wizard1_NextButtonClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Wizard1.NextButtonClick
        ' A page that fails validation cancels the move, so the user stays on it.
        If Not ValidatePage(Wizard1.SelectedPage, True) Then
            e.Cancel = True
            Exit Sub
        End If
        ' Starts at the page after the current one and walks forward past pages PageInUse rejects.
        ' The bound Count - 1 stops the walk at the last page, which is therefore never skipped
        ' and keeps index in range.
        Dim index As Integer = Wizard1.WizardPages.IndexOf(Wizard1.SelectedPage) + 1
        Do While index < Wizard1.WizardPages.Count - 1 AndAlso Not PageInUse(Wizard1.WizardPages(index))
            index += 1
        Loop
        ' The summary text is built here, before that page shows, whether the wizard reaches it by
        ' its own step or by the jump below.
        If Wizard1.WizardPages(index) Is wpSummary Then ShowSummary()
        ' When no page was skipped, the wizard's own step is left to happen. Otherwise its step is
        ' cancelled and the target page is selected directly. For example, with a Title Loan and
        ' wpBank as the next page, index ends one further on and the bank page is never shown.
        If index <> Wizard1.WizardPages.IndexOf(Wizard1.SelectedPage) + 1 Then
            e.Cancel = True
            Wizard1.SelectedPage = Wizard1.WizardPages(index)
        End If
    End Sub

    Private Sub Wizard1_BackButtonClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Wizard1.BackButtonClick
        ' Mirror of Next. It walks backward past unused pages, stopping at index 0 so the first
        ' page is always reachable, and jumps only when something was skipped.
        Dim index As Integer = Wizard1.WizardPages.IndexOf(Wizard1.SelectedPage) - 1
        Do While index > 0 AndAlso Not PageInUse(Wizard1.WizardPages(index))
            index -= 1
        Loop
        If index <> Wizard1.WizardPages.IndexOf(Wizard1.SelectedPage) - 1 Then
            e.Cancel = True
            Wizard1.SelectedPage = Wizard1.WizardPages(index)
        End If
    End Sub

    ''' <summary>Finish checks every page and saves the loan with its people; a refusal saves nothing.</summary>
    Private Sub Wizard1_FinishButtonClick(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Wizard1.FinishButtonClick
        Try
            ' A failed check cancels the Finish, so the wizard stays open and nothing is saved.
            If Not ValidatePage(wpSummary, True) Then
                e.Cancel = True
                Exit Sub
            End If
            ' When SaveChanges returns False, an error is shown and the Finish is cancelled,
            ' leaving the entries on screen for another try.
            If Not SaveChanges() Then
                MessageBox.Show(TranslateText("The loan could not be saved."), TranslateText("Save Failed"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub
            End If
            ' Scanned documents are written only after the loan is saved, because they take
            ' Customer.UID as it stands at this point. An entry with an empty UID is new and is
            ' added. One that already holds a UID is left as it is.
            For Each item As ListViewItem In lvDocuments.Items
                Dim oDocument As CustomerDocuments = DirectCast(item.Tag, CustomerDocuments)
                If oDocument.UID = "" Then
                    oDocument.CustomerUID = Customer.UID
                    oDocument.AddNew()
                End If
            Next
        Catch ex As Exception
            ' Any exception keeps the form open and is logged.
            e.Cancel = True
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the bank and vehicle pages depend on the loan type, compared as exact text with "Title
    ''' Loan". Any other type, blank included, uses the bank page and skips the vehicle page. Every
    ''' other page is always used.
    ''' </summary>
    Private Function PageInUse(ByVal page As DevComponents.DotNetBar.WizardPage) As Boolean
        If page Is wpBank Then Return txtLoanType.Text <> "Title Loan"
        If page Is wpVehicleDetails Then Return txtLoanType.Text = "Title Loan"
        Return True
    End Function

    ''' <summary>
    ''' Builds the read-only recap from the boxes as they stand, not from saved records. The
    ''' co-applicant line appears only when a co-applicant first name is typed. Total Repayment is
    ''' the amount plus the rate charge plus the fee charge from LoanCharge. An amount of 500 with
    ''' rate "15%" and fee "10" gives 500 + 75 + 10 = 585, provided Unformat reads "15%" as 15. APR
    ''' and DPR are copied from the labels RecalculateLoan keeps.
    ''' </summary>
    Private Sub ShowSummary()
        txtSummary.Text = TranslateText("Customer") & ": " & txtCustFirstName.Text & " " & txtCustLastName.Text & vbCrLf & _
            If(txtCoFirstName.Text <> "", TranslateText("Co-Applicant") & ": " & txtCoFirstName.Text & " " & txtCoLastName.Text & vbCrLf, "") & _
            TranslateText("References") & ": " & lvReferences.Items.Count & vbCrLf & _
            TranslateText("Loan Number") & ": " & txtLoanNumber.Text & " (" & txtLoanType.Text & ")" & vbCrLf & _
            TranslateText("Loan Amount") & ": " & Unformat(txtLoanAmount.Text).ToString("C2") & vbCrLf & _
            TranslateText("Rate") & ": " & txtLoanRate.Text & "   " & TranslateText("Fee") & ": " & txtLoanFee.Text & vbCrLf & _
            TranslateText("Term") & ": " & txtLoanTerm.Value & " " & txtLoanFrequency.Text & ", " & txtLoanStartDate.Value.ToShortDateString & " - " & txtLoanEndDate.Value.ToShortDateString & vbCrLf & _
            TranslateText("Total Repayment") & ": " & (Unformat(txtLoanAmount.Text) + LoanCharge(Unformat(txtLoanAmount.Text), txtLoanRate.Text) + LoanCharge(Unformat(txtLoanAmount.Text), txtLoanFee.Text)).ToString("C2") & vbCrLf & _
            "APR: " & lblAPR.Text & "   DPR: " & lblDPR.Text
    End Sub
#End Region

#Region " Loan figures "
    ''' <summary>
    ''' A rate or fee as typed: a percentage of the amount when it holds "%", else an amount (the
    ''' rule of SaveChanges).
    ''' </summary>
    Public Shared Function LoanCharge(ByVal Amount As Double, ByVal Rate As String) As Double
        ' With a "%", the number is a percentage of Amount: "20%" on 300 gives 300 * 20 / 100 =
        ' 60, if Unformat returns 20 for it. Without one it is a flat amount and Amount is
        ' ignored, so "25" gives 25 for any amount.
        If Rate.Contains("%") Then Return Amount * (Unformat(Rate) / 100)
        Return Unformat(Rate)
    End Function

    ''' <summary>The end of a loan: its start plus the term in the frequency's unit.</summary>
    Public Shared Function LoanEndDate(ByVal StartDate As Date, ByVal Term As Integer, ByVal Frequency As String) As Date
        ' Frequency is matched as exact text. "Weeks" with a term of 3 adds 21 days. Months and
        ' years follow the calendar, so a start on the 31st plus one month falls on the last day
        ' of a shorter month. Any other text, blank included, counts the term in days.
        Select Case Frequency
            Case "Weeks" : Return StartDate.AddDays(7 * Term)
            Case "Months" : Return StartDate.AddMonths(Term)
            Case "Years" : Return StartDate.AddYears(Term)
            Case Else : Return StartDate.AddDays(Term)
        End Select
    End Function

    ''' <summary>
    ''' A change of start, term or frequency moves the end date; then the daily and annual
    ''' percentage rates of the interest and fee over the loan's days are shown.
    ''' </summary>
    Private Sub RecalculateLoan(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLoanAmount.TextChanged, txtLoanRate.TextChanged, txtLoanTerm.ValueChanged, txtLoanStartDate.ValueChanged, txtLoanEndDate.ValueChanged, txtLoanFrequency.SelectedIndexChanged
        ' Returns at once while a calculation is running, which is how the end-date update below
        ' avoids starting a second pass.
        If bCalculating Then Exit Sub
        Try
            bCalculating = True
            ' The end date is recomputed only when the start, term or frequency changed and a
            ' frequency is chosen. An edit of the end date itself is kept, and only the rates are
            ' worked out again from it.
            If (sender Is txtLoanTerm Or sender Is txtLoanStartDate Or sender Is txtLoanFrequency) AndAlso IsValidDate(txtLoanStartDate.Value) AndAlso txtLoanFrequency.SelectedIndex >= 0 Then
                txtLoanEndDate.Value = LoanEndDate(txtLoanStartDate.Value.Date, txtLoanTerm.Value, txtLoanFrequency.Text)
            End If
            Dim amount As Double = Unformat(txtLoanAmount.Text)
            ' Days counts whole calendar days, since .Date drops the time of day on both ends.
            Dim days As Integer = (txtLoanEndDate.Value.Date - txtLoanStartDate.Value.Date).Days
            Dim dpr As Double = 0
            ' DPR is the combined rate and fee charge as a percentage of the amount per day. For
            ' 500 borrowed with 85 in charges over 14 days, 85 / 500 / 14 * 100 shows as 1.2143%.
            ' APR is that times 365, shown as 443.21%. A zero amount, or an end on or before the
            ' start, leaves both at zero instead of dividing by zero.
            If amount > 0 And days > 0 Then dpr = (LoanCharge(amount, txtLoanRate.Text) + LoanCharge(amount, txtLoanFee.Text)) / amount / days * 100
            lblDPR.Text = dpr.ToString("N4") & "%"
            lblAPR.Text = (dpr * 365).ToString("N2") & "%"
        Catch ex As Exception
            LogError(ex)
        Finally
            ' Finally clears the guard even after an error; otherwise every later change would be
            ' ignored.
            bCalculating = False
        End Try
    End Sub

    ''' <summary>
    ''' On entry a money box shows its bare number for editing, so "$1,250.00" becomes "1250" when
    ''' Unformat returns 1250. A value of zero is left as typed, so an empty box stays empty. All
    ''' the text is selected for overtyping.
    ''' </summary>
    Private Sub txtMoney_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankNSFCharge.Enter, txtLoanAmount.Enter
        Dim box As TextBox = CType(sender, TextBox)
        If Unformat(box.Text) <> 0 Then box.Text = Unformat(box.Text).ToString
        box.SelectAll()
    End Sub

    Private Sub txtMoney_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankNSFCharge.Leave, txtLoanAmount.Leave
        Dim box As TextBox = CType(sender, TextBox)
        ' On leaving, any non-blank text is shown as currency with two decimals in the current
        ' culture. Blank stays blank, so an unset amount is not turned into a zero.
        If box.Text.Trim <> "" Then box.Text = Unformat(box.Text).ToString("C2")
    End Sub
#End Region

#Region " Finds "
    ''' <summary>Opens the search on one kind of record and returns the UID chosen, or "".</summary>
    Private Function FindRecord(ByVal Kind As String) As String
        ' Kind picks a method of frmSearch by name through late binding, so "Customers" calls
        ' SearchCustomers. A Kind with no such method throws, and the calling handlers log it.
        Dim frmTemp As New frmSearch
        CallByName(frmTemp, "Search" & Kind, CallType.Method)
        ' The form is hidden before ShowDialog, because ShowDialog refuses a form that is already
        ' visible.
        frmTemp.Visible = False
        frmTemp.ShowDialog(Me)
        ' Both a selected row and an OK close are needed. The UID is the Tag of the first selected
        ' row; every other outcome gives "", which the callers treat as no choice.
        If frmTemp.lvResults.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then Return frmTemp.lvResults.SelectedItems(0).Tag.ToString
        Return ""
    End Function

    ''' <summary>
    ''' The customer, customer employer and bank finds hand the bare UID to their setters. The
    ''' co-applicant employer, reference and vehicle finds load the record by UID first and pass the
    ''' object.
    ''' </summary>
    Private Sub btnFindCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCustomer.Click
        Try
            Dim UID As String = FindRecord("Customers")
            If UID <> "" Then SetCustomer(UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindCustEmployer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCustEmployer.Click
        Try
            Dim UID As String = FindRecord("Employers")
            If UID <> "" Then SetCustomerEmployer(UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindCoApplicant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCoApplicant.Click
        Try
            ' The chosen co-applicant UID goes to SetCoApplicant, which fills the co-applicant
            ' page.
            Dim UID As String = FindRecord("CoApplicants")
            If UID <> "" Then SetCoApplicant(UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindCoEmployer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCoEmployer.Click
        Try
            Dim UID As String = FindRecord("Employers")
            ' The employer record is loaded by UID through a new Employer on DataObject.
            ' SetCoApplicantEmployer ignores a Nothing result.
            If UID <> "" Then SetCoApplicantEmployer(New Employer(DataObject).GetEmployer(UID))
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindReference.Click
        Try
            Dim UID As String = FindRecord("References")
            ' Each found reference is appended to the list. Finding the same one twice lists it
            ' twice, since AddReference does not check for duplicates.
            If UID <> "" Then AddReference(New LoanReference(DataObject).GetReference(UID))
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindVehicle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindVehicle.Click
        Try
            Dim UID As String = FindRecord("Vehicles")
            ' The vehicle found replaces whatever vehicle the page showed, title images included.
            If UID <> "" Then SetVehicle(New Vehicle(DataObject).GetVehicle(UID))
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnFindBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindBank.Click
        Try
            Dim UID As String = FindRecord("Banks")
            If UID <> "" Then SetBank(UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtBankName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankName.Leave
        Try
            ' As frmCustomers: a name search only while no bank is loaded and no routing number typed.
            If Bank Is Nothing And txtBankRoutingNo.Text.Trim = "" And Not txtBankName.Text.Trim = "" Then
                ' The dialog lists banks matching the typed name. Only an OK with a selection
                ' loads one, and focus moves on to the first address box either way.
                Dim frmTemp As New frmSelect
                frmTemp.ListBanksByName(txtBankName.Text)
                frmTemp.ShowDialog(Me)
                If frmTemp.lvSelect.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then SetBank(frmTemp.lvSelect.SelectedItems(0).Tag.ToString)
                txtBankAddress1.Focus()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Leaving a name box of a new customer offers the customers of that name.</summary>
    Private Sub txtCustName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustFirstName.Leave, txtCustLastName.Leave
        Try
            ' Skipped when a swipe filled the names (bMAGRead) or a customer is already loaded, so
            ' the lookup only runs for a new, hand-typed customer. It also waits until both names
            ' are present, so leaving the first name box alone does nothing.
            If bMAGRead Or Not IsNothing(Customer) Then Exit Sub
            If txtCustFirstName.Text.Trim = "" Or txtCustLastName.Text.Trim = "" Then Exit Sub
            Dim frmTemp As New frmSelect
            frmTemp.ListCustomers(txtCustFirstName.Text, txtCustLastName.Text)
            ' With no matches the dialog is never shown, so typing a new name does not interrupt
            ' the user.
            If frmTemp.lvSelect.Items.Count = 0 Then Exit Sub
            frmTemp.ShowDialog(Me)
            ' Choosing a match loads that customer in place of the typed entry.
            If frmTemp.lvSelect.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then SetCustomer(frmTemp.lvSelect.SelectedItems(0).Tag.ToString)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtVehicleVIN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehicleVIN.Leave
        Try
            ' A VIN already on file brings its vehicle back.
            If Not IsNothing(Vehicle) Or txtVehicleVIN.Text.Trim = "" Then Exit Sub
            ' A search template is built from the typed VIN. The loop still compares each result,
            ' so only a VIN equal ignoring case is taken and the first such one wins. With no
            ' match, the typed entry stays as a new vehicle.
            Dim oVehicle As New Vehicle(DataObject)
            oVehicle.VIN = txtVehicleVIN.Text.Trim
            For Each found As Vehicle In oVehicle.Find(0)
                If found.VIN.ToUpper = oVehicle.VIN.ToUpper Then SetVehicle(found) : Exit For
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtState_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustState.TextChanged, txtCoState.TextChanged
        Try
            ' As frmCustomers: the issuers offered follow the state typed.
            Dim cboIssuedBy As ComboBox = If(sender Is txtCoState, CType(txtCoIDIssuedBy, ComboBox), txtCustIDIssuedBy)
            ' The list is rebuilt only while no issuer is chosen, meaning index below 1 with empty
            ' text. Once a recognised state is typed, "State of" plus its name is selected; the
            ' text is then no longer empty and later edits leave the list alone. An unknown
            ' abbreviation puts a blank first entry, which keeps the text empty, so the next
            ' keystroke tries again.
            If cboIssuedBy.SelectedIndex < 1 And cboIssuedBy.Text = "" Then
                cboIssuedBy.Items.Clear()
                Dim sState As String = GetStateNameFromAbbreviation(CType(sender, TextBox).Text)
                If sState <> "" Then cboIssuedBy.Items.Add("State of " & sState) Else cboIssuedBy.Items.Add("")
                cboIssuedBy.Items.Add("DMV")
                cboIssuedBy.Items.Add("SSA")
                cboIssuedBy.Items.Add("US Armed Forces")
                cboIssuedBy.SelectedIndex = 0
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Setters "
    ''' <summary>
    ''' Copies the employer into the co-applicant employment boxes and keeps the object in
    ''' CoApplicantEmployer. Nothing is ignored and leaves the page unchanged. Income is shown as
    ''' currency, as the money boxes are after Leave.
    ''' </summary>
    Public Sub SetCoApplicantEmployer(ByVal oEmployer As Employer)
        Try
            If IsNothing(oEmployer) Then Exit Sub
            CoApplicantEmployer = oEmployer
            txtCoEmpName.Text = oEmployer.CompanyName
            txtCoEmpAddress1.Text = oEmployer.Address1
            txtCoEmpAddress2.Text = oEmployer.Address2
            txtCoEmpCity.Text = oEmployer.City
            txtCoEmpState.Text = oEmployer.State
            txtCoEmpZipCode.Text = oEmployer.ZipCode
            txtCoEmpPhone.Text = oEmployer.OfficePhone
            txtCoEmpFax.Text = oEmployer.OfficeFax
            txtCoEmpExt.Text = oEmployer.Extension
            txtCoEmpEmail.Text = oEmployer.Email
            txtCoEmpWebsite.Text = oEmployer.Website
            txtCoEmpStartDate.Value = oEmployer.StartDate
            txtCoEmpIncome.Text = oEmployer.Income.ToString("C2")
            txtCoEmpNotes.Text = oEmployer.Notes
            txtCoEmpPayFrequency.Text = oEmployer.PayFrequency
            txtCoEmpPosition.Text = oEmployer.Position
            txtCoEmpSupervisor.Text = oEmployer.Supervisor
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the vehicle in Vehicle and fills its page; Nothing is ignored. Once Vehicle is set,
    ''' txtVehicleVIN_Leave no longer looks the VIN up. The title images come from the record, so a
    ''' found vehicle brings its scanned title with it.
    ''' </summary>
    Public Sub SetVehicle(ByVal oVehicle As Vehicle)
        Try
            If IsNothing(oVehicle) Then Exit Sub
            Vehicle = oVehicle
            txtVehicleVIN.Text = oVehicle.VIN
            txtVehicleYear.Text = oVehicle.Year
            txtVehicleMake.Text = oVehicle.Make
            txtVehicleModel.Text = oVehicle.Model
            txtVehicleBody.Text = oVehicle.Body
            txtVehicleIntColor.Text = oVehicle.InteriorColor
            txtVehicleExtColor.Text = oVehicle.ExteriorColor
            txtVehicleMileage.Text = oVehicle.Mileage
            txtVehicleFeatures.Text = oVehicle.Features
            txtVehicleTagNumber.Text = oVehicle.TagNumber
            txtVehicleNotes.Text = oVehicle.Notes
            picTitleS1 = oVehicle.TitleImageS1
            picTitleS2 = oVehicle.TitleImageS2
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Lists a reference; SaveChanges saves the references of the list.</summary>
    Public Sub AddReference(ByVal oReference As LoanReference)
        ' The ListView and the References array are kept in step, one entry each per call, and the
        ' row's Tag holds the same object. References must already be an array, possibly empty,
        ' because its Length is read.
        Dim item As ListViewItem = lvReferences.Items.Add(oReference.FirstName & " " & oReference.LastName)
        item.SubItems.Add(oReference.HomePhone)
        item.SubItems.Add(oReference.WorkPhone)
        item.SubItems.Add(oReference.CellPhone)
        item.SubItems.Add(oReference.Relationship)
        item.Tag = oReference
        ' ReDim Preserve grows the array by one slot. With 2 references it becomes length 3, and
        ' the new one goes at index 2.
        ReDim Preserve References(References.Length)
        References(References.Length - 1) = oReference
    End Sub

    Private Sub btnAddReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddReference.Click
        Try
            ' Only first and last name are required. If either is blank, a message is shown and
            ' focus goes to the first name box.
            If txtRefFirstName.Text.Trim = "" Or txtRefLastName.Text.Trim = "" Then
                MessageBox.Show(TranslateText("A reference must have a first and last name"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtRefFirstName.Focus()
                Exit Sub
            End If
            ' A new, unsaved reference is built from the boxes. It is saved later with the list,
            ' not here.
            Reference = New LoanReference(DataObject)
            Reference.FirstName = txtRefFirstName.Text
            Reference.LastName = txtRefLastName.Text
            Reference.Relationship = txtRefRelationship.Text
            Reference.Address1 = txtRefAddress1.Text
            Reference.City = txtRefCity.Text
            Reference.State = txtRefState.Text
            Reference.ZipCode = txtRefZipCode.Text
            Reference.HomePhone = txtRefHome.Text
            Reference.WorkPhone = txtRefWork.Text
            Reference.CellPhone = txtRefCell.Text
            AddReference(Reference)
            ' Clearing afterwards empties the boxes and sets Reference back to Nothing, ready for
            ' the next entry.
            btnClearReference_Click(sender, e)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Clears "
    ''' <summary>
    ''' Resets each control by its type: date inputs to Date.MinValue, integer inputs to 0, combo
    ''' boxes to no selection with empty text, and anything else to empty text. Each reset raises
    ''' the control's change event, so handlers such as RecalculateLoan and txtState_TextChanged run
    ''' during a clear.
    ''' </summary>
    Private Shared Sub ClearInputs(ByVal ParamArray Boxes() As Control)
        For Each box As Control In Boxes
            If TypeOf box Is DevComponents.Editors.DateTimeAdv.DateTimeInput Then
                CType(box, DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = Date.MinValue
            ElseIf TypeOf box Is DevComponents.Editors.IntegerInput Then
                CType(box, DevComponents.Editors.IntegerInput).Value = 0
            ElseIf TypeOf box Is ComboBox Then
                ' The text is blanked as well, because clearing the selection alone can leave
                ' typed text in an editable combo box.
                CType(box, ComboBox).SelectedIndex = -1
                box.Text = ""
            Else
                box.Text = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Besides the boxes, it drops the loaded Customer and resets the swipe and verification flags.
    ''' The next entry is then treated as new, and txtCustName_Leave can offer matches again. The
    ''' photo, ID image and fingerprint are cleared by their own buttons.
    ''' </summary>
    Private Sub btnClearCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCustomer.Click
        Customer = Nothing
        bMAGRead = False
        OFACVerified = False
        ClearInputs(txtCustFirstName, txtCustMI, txtCustLastName, txtCustAddress1, txtCustAddress2, txtCustCity, txtCustState, txtCustZipCode, txtCustPhone, txtCustWork, txtCustCell, txtCustEmail, _
                    txtCustSSN, txtCustDOB, txtCustSex, txtCustRace, txtCustEyes, txtCustHeightFT, txtCustHeightIN, txtCustIDNumber, txtCustIDType, txtCustIDIssuedBy, txtCustIDExpirationDate, _
                    txtCustPaymentAmount, txtCustLengthAtResidence, txtCustNotes)
    End Sub

    Private Sub btnClearCustomerEmployment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCustomerEmployment.Click
        ' Dropping CustomerEmployer along with its boxes means a later entry is not tied to the
        ' previous employer record.
        CustomerEmployer = Nothing
        ClearInputs(txtCustEmpName, txtCustEmpAddress1, txtCustEmpAddress2, txtCustEmpCity, txtCustEmpState, txtCustEmpZipCode, txtCustEmpPhone, txtCustEmpFax, txtCustEmpExt, txtCustEmpEmail, _
                    txtCustEmpWebsite, txtCustEmpStartDate, txtCustEmpIncome, txtCustEmpNotes, txtCustEmpPayFrequency, txtCustEmpPosition, txtCustEmpSupervisor)
    End Sub

    Private Sub btnClearCoApplicant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCoApplicant.Click
        ' Only the co-applicant record and boxes are reset; the customer's swipe and verification
        ' flags are untouched.
        CoApplicant = Nothing
        ClearInputs(txtCoFirstName, txtCoLastName, txtCoAddress1, txtCoAddress2, txtCoCity, txtCoState, txtCoZipCode, txtCoPhone, txtCoWork, txtCoCell, txtCoEmail, txtCoSSN, txtCoDOB, txtCoSex, _
                    txtCoRace, txtCoEyes, txtCoHeightFT, txtCoHeightIN, txtCoIDNumber, txtCoIDType, txtCoIDIssuedBy, txtCoIDExpirationDate, txtCoPaymentAmount, txtCoLengthAtResidence, txtCoNotes)
    End Sub

    Private Sub btnClearCoApplicantEmployment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCoApplicantEmployment.Click
        CoApplicantEmployer = Nothing
        ClearInputs(txtCoEmpName, txtCoEmpAddress1, txtCoEmpAddress2, txtCoEmpCity, txtCoEmpState, txtCoEmpZipCode, txtCoEmpPhone, txtCoEmpFax, txtCoEmpExt, txtCoEmpEmail, _
                    txtCoEmpWebsite, txtCoEmpStartDate, txtCoEmpIncome, txtCoEmpNotes, txtCoEmpPayFrequency, txtCoEmpPosition, txtCoEmpSupervisor)
    End Sub

    Private Sub btnClearReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearReference.Click
        ' Reference is dropped, but references already in lvReferences and References stay listed.
        Reference = Nothing
        ClearInputs(txtRefFirstName, txtRefLastName, txtRefRelationship, txtRefAddress1, txtRefAddress2, txtRefCity, txtRefState, txtRefZipCode, txtRefHome, txtRefWork, txtRefCell, txtRefEmail)
    End Sub

    Private Sub btnClearCustomerPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCustomerPicture.Click
        ' Each picture clear also resets the flag that records the picture was taken, the ID
        ' scanned or the fingerprint captured.
        picCustomerPicture.Image = Nothing
        bTookPicture = False
    End Sub

    Private Sub btnClearCustomerID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCustomerID.Click
        picCustomerID.Image = Nothing
        bScannedID = False
    End Sub

    Private Sub btnClearFingerprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFingerprint.Click
        picFingerprint.Image = Nothing
        bFingerPrint = False
    End Sub

    Private Sub btnClearLoan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLoan.Click
        ' The start date is set to Today rather than cleared, matching Load, so the next term or
        ' frequency entry can compute an end date.
        Loan = Nothing
        ClearInputs(txtLoanNumber, txtLoanAmount, txtLoanRate, txtLoanFee, txtLoanTerm, txtLoanFrequency, txtLoanEndDate, txtLoanNotes)
        txtLoanStartDate.Value = Today
    End Sub

    Private Sub btnClearBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearBank.Click
        ' The check images go with the bank record, so a new bank does not keep scans of the
        ' previous one.
        Bank = Nothing
        picCheckImageS1 = Nothing
        picCheckImageS2 = Nothing
        ClearInputs(txtBankRoutingNo, txtBankAccountNo, txtBankCheckNo, txtBankName, txtBankAddress1, txtBankAddress2, txtBankCity, txtBankState, txtBankZipCode, txtBankPhone, txtBankFax, _
                    txtBankNSFCharge, txtBankMemo, txtBankNotes)
    End Sub

    Private Sub btnClearVehicle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearVehicle.Click
        ' The title scans and vehicle picture are dropped with the vehicle, and
        ' txtVehicleVIN_Leave can look up the next VIN typed.
        Vehicle = Nothing
        picTitleS1 = Nothing
        picTitleS2 = Nothing
        picVehiclePicture = Nothing
        ClearInputs(txtVehicleVIN, txtVehicleYear, txtVehicleMake, txtVehicleModel, txtVehicleBody, txtVehicleIntColor, txtVehicleExtColor, txtVehicleMileage, txtVehicleFeatures, _
                    txtVehicleTagNumber, txtVehicleNotes)
    End Sub
#End Region

#Region " Verify "
    Private Sub lnkVerify_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVerifyCustomer.LinkClicked, lnkVerifyCoApplicant.LinkClicked
        Try
            ' One handler serves both links. The sender decides whether the customer or the
            ' co-applicant boxes are checked, and the result of VerifyPerson is not used here.
            If sender Is lnkVerifyCoApplicant Then
                VerifyPerson(Me, txtCoFirstName, txtCoLastName, txtCoSSN, txtCoAddress1, txtCoAddress2, txtCoCity, txtCoState, txtCoZipCode, txtCoPhone, txtCoIDNumber, txtCoIDIssuedBy)
            Else
                VerifyPerson(Me, txtCustFirstName, txtCustLastName, txtCustSSN, txtCustAddress1, txtCustAddress2, txtCustCity, txtCustState, txtCustZipCode, txtCustPhone, txtCustIDNumber, txtCustIDIssuedBy)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' frmCustomers' verify: every field the check needs must be filled, then mdlMain.VerifyID.
    ''' </summary>
    Friend Shared Function VerifyPerson(ByVal owner As Form, ByVal First As Control, ByVal Last As Control, ByVal SSN As Control, ByVal Address1 As Control, ByVal Address2 As Control, _
                                        ByVal City As Control, ByVal State As Control, ByVal Zip As Control, ByVal Phone As Control, ByVal IDNumber As Control, ByVal IssuedBy As Control) As Boolean
        ' The two arrays are parallel, so required(i) pairs with messages(i). The first empty
        ' field reports its own message and takes focus. Address2, phone, ID number and issuer may
        ' be blank.
        Dim required() As Control = {First, Last, SSN, Address1, City, State, Zip}
        Dim messages() As String = {"Customer must have a first name.", "Customer must have a last name.", "Customer must have at least the last 4 of their SSN number.", _
                                    "Customer must have an address.", "Customer must have a city.", "Customer must have a state.", "Customer must have a zip code."}
        For i As Integer = 0 To required.Length - 1
            If required(i).Text.Trim = "" Then
                MessageBox.Show(messages(i), "Validation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                required(i).Focus()
                Return False
            End If
        Next
        Dim id As New IDInformation
        id.FirstName = First.Text
        id.LastName = Last.Text
        id.Address = Address1.Text & " " & Address2.Text
        ' The two address lines, joined by a space, are cut to 32 characters. Lines of 30 and 5
        ' characters give 36 and keep the first 32.
        If id.Address.Length > 32 Then id.Address = id.Address.Substring(0, 32)
        id.City = City.Text
        id.State = State.Text
        id.ZipCode = Zip.Text
        id.Phone = Phone.Text
        id.SSN = SSN.Text
        id.DLNumber = IDNumber.Text
        ' The issuer text loses any "State of" prefix. A remainder longer than two letters is
        ' turned into a state abbreviation by name; a two-letter value is used as it is.
        Dim sState As String = IssuedBy.Text.Replace("State of", "").Trim
        If sState.Length > 2 Then id.DLState = GetStateAbbreviationFromName(sState) Else id.DLState = sState
        Return VerifyID(owner, id)
    End Function
#End Region

#Region " Card swipe "
    Private Sub btnScanMAG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanMAG.Click
        Try
            ' With a reader configured by those names, the card is read through a CheckReader. Any
            ' other reader types its data into txtCustMI, where txtCustMI_TextChanged parses it.
            If My.Settings.MSRReader.Contains("STX") Or My.Settings.MSRReader.Contains("ImageSafe") Or My.Settings.RS232Port.Contains("MDX") Then
                Dim Check As New ZaldaLia.CheckReader()
                Check.ReadType = CheckReader.ReadTypes.MaGRead
                Check.DeviceName = My.Settings.MSRReader
                Check.ProcessDocument()
                ' Only an Accepted read that also parses with Success reaches CatchMAGRead. Every
                ' other outcome falls through to the re-scan message.
                If Check.Result = ZaldaLia.CheckReader.Results.Accepted Then
                    Dim MagInfo As MagInfo = ParseMAGString(Check.MICRData.RawMICRData)
                    If MagInfo.ReadStatus = ReadStatus.Success Then
                        CatchMAGRead(MagInfo)
                        Exit Sub
                    End If
                End If
                MessageBox.Show(TranslateText("Unable to read input") & ControlChars.NewLine & TranslateText("Please re-scan the document"), TranslateText("Input Read Failure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' A barcode reader or a swipe types into the capture box.
                txtCustMI.Focus()
                ' bInternal wraps programmatic resets so txtCustMI_TextChanged ignores them and
                ' does not try to parse an empty box.
                bInternal = True
                txtCustMI.ResetText()
                bInternal = False
                ' The prompt text depends on whether the reader setting mentions a barcode. The
                ' timer then shows the prompt together with the cancel link.
                lblSwipeCard.Text = TranslateText(If(InStr(My.Settings.MSRReader.ToUpper, "BARCODE") <> 0, "Scan the barcode now...", "Swipe your card now..."))
                Timer1.Enabled = True
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick keeps the prompt and cancel link visible and gives the prompt a new colour
        ' while the wizard waits for input.
        lblSwipeCard.Visible = True
        lnkCancel.Visible = True
        lblSwipeCard.ForeColor = RandomRGBColor()
    End Sub

    Private Sub lnkCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCancel.LinkClicked
        ' Ends the wait for a swipe: it stops the timer, empties the capture box without parsing,
        ' and hides the prompt. It is also called after a successful read and when the box loses
        ' focus, so moving away cancels the wait.
        Timer1.Enabled = False
        bInternal = True
        txtCustMI.ResetText()
        bInternal = False
        lblSwipeCard.Visible = False
        lnkCancel.Visible = False
        ' The prompt goes back to the card text even for a barcode reader; btnScanMAG_Click sets
        ' the right text on the next scan.
        lblSwipeCard.Text = TranslateText("Swipe your card now...")
    End Sub

    Private Sub txtCustMI_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustMI.LostFocus
        lnkCancel_LinkClicked(sender, Nothing)
    End Sub

    ''' <summary>As frmCustomers: the read is parsed once its end markers have arrived.</summary>
    Private Sub txtCustMI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustMI.TextChanged
        ' Runs on every keystroke the reader sends. A barcode read is parsed only after a blank
        ' line with another blank line after it, and a card read once its first line break
        ' arrives. Until then info stays Nothing and the method returns to wait for more.
        If bInternal Then Exit Sub
        Try
            lblSwipeCard.Text = TranslateText("Reading... Please wait...")
            Dim text As String = txtCustMI.Text
            Dim info As Object = Nothing
            If My.Settings.MSRReader.ToUpper.Contains("BARCODE") Then
                If text.Contains(vbCrLf & vbCrLf) AndAlso text.Substring(text.IndexOf(vbCrLf & vbCrLf) + 1).Contains(vbCrLf & vbCrLf) Then info = ParseBarCodeString(text)
            ElseIf text.Contains(vbCrLf) Then
                info = ParseMAGString(text)
            End If
            If IsNothing(info) Then Exit Sub
            ' info is typed Object, so ReadStatus is found by late binding on whichever parse
            ' result came back.
            If info.ReadStatus = ReadStatus.Success Then
                ' bMAGRead is set before the boxes are filled, so txtCustName_Leave does not offer
                ' name matches for swiped data.
                bMAGRead = True
                SetMagInfo(info)
                lnkCancel_LinkClicked(sender, Nothing)
            Else
                ' A bad read empties the box for another attempt while the prompt stays up.
                lblSwipeCard.Text = TranslateText("Bad Read... Try Again...")
                bInternal = True
                txtCustMI.ResetText()
                bInternal = False
            End If
        Catch ex As Exception
            lblSwipeCard.Text = TranslateText("An Error Occured... Try Again...")
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Scans and pictures "
    Private Sub btnScanCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanCheck.Click
        Try
            ' Requires a scanner named by the port setting or an Excella STX, and an initialized
            ' scanner. Other set-ups get an information message only.
            If My.Settings.RS232Port.Contains("STX") Or My.Settings.RS232Port.Contains("ImageSafe") Or My.Settings.RS232Port.Contains("MDX") Or ExcellaSTXPresent Then
                If Not IsScannerInitialized Then
                    MessageBox.Show("Your scanner has not been properly initialized." & vbNewLine & vbNewLine & "Please verify that you have selected the correct scanner in Tools | Setup" & vbNewLine & _
                                    "and that the scanner is properly configured and plugged in.", "Scanner Initialization Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim ChkResult As ZaldaLia.CheckReader = ChkReader.ProcessDocument
                ' Only a Successful result whose MICR line parses as Completed keeps the images
                ' and passes the data to CatchCheckRead. Any other result asks for a re-scan.
                If ChkResult.Result = ZaldaLia.CheckReader.Results.Successful Then
                    Dim MICRInfo As CheckInfo = ParseMICRString(Me, ChkResult.MICRData.RawMICRData)
                    If MICRInfo.ReadStatus = ReadStatus.Completed Then
                        ' The two sides are kept in picCheckImageS1 and picCheckImageS2, which
                        ' btnClearBank_Click drops with the bank.
                        picCheckImageS1 = ChkResult.MICRData.ImageS1
                        picCheckImageS2 = ChkResult.MICRData.ImageS2
                        CatchCheckRead(MICRInfo)
                        Exit Sub
                    End If
                End If
                MessageBox.Show("Unable to read input" & vbNewLine & "Please re-scan the document", "Input Read Failure", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("This feature is only necessary when using an Excella scanner", "Feature Disabled", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnTakeCustomerPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakeCustomerPicture.Click
        Try
            Dim dPictureForm As New frmPicture
            ' With no camera set, a picture is chosen through ShowPictureDialog first, and a
            ' refusal there ends the click; otherwise the live preview starts. Only an OK close
            ' copies the image, and bTookPicture follows whether an image actually came back.
            If My.Settings.Camera.ToString = "None" Then
                If dPictureForm.ShowPictureDialog = False Then Exit Sub
            Else
                dPictureForm.ShowPreview()
            End If
            dPictureForm.ShowDialog(Me)
            If dPictureForm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                picCustomerPicture.Image = dPictureForm.picPicture.Image
                bTookPicture = Not IsNothing(picCustomerPicture.Image)
            End If
            ' The dialog is disposed once its image has been taken over.
            dPictureForm.Dispose()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnScanCustomerID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanCustomerID.Click
        Try
            Dim image As Image = Nothing
            ' There are three sources. A scanner or port setting naming those devices reads
            ' through a CheckReader, "None" picks a file through frmPicture, and any other scanner
            ' goes through ScanExternalImage. A Nothing result from any path, such as a rejected
            ' scan or a cancelled picture dialog, shows the scan error; only an image sets
            ' bScannedID.
            If My.Settings.Scanner.Contains("STX") Or My.Settings.Scanner.Contains("ImageSafe") Or My.Settings.RS232Port.Contains("MDX") Then
                Dim check As New ZaldaLia.CheckReader
                check.ReadType = CheckReader.ReadTypes.Scan
                check.DeviceName = My.Settings.Scanner
                check.ColorOption = My.Settings.ImageColorOptions
                ' Colour is used only when the device supports it; a device answering "NONE" for
                ' Color falls back to black and white.
                If check.ColorOption = CheckReader.ColorOptions.clrColor And check.GetDeviceCapabilities("Color") = "NONE" Then check.ColorOption = CheckReader.ColorOptions.clrBW
                check = check.ProcessDocument
                If check.Result = CheckReader.Results.Accepted Then image = check.MICRData.ImageS1
            ElseIf My.Settings.Scanner = "None" Then
                Dim picSelect As New frmPicture()
                ' A refused file choice returns quietly, without the error message below.
                If Not picSelect.ShowPictureDialog() Then Exit Sub
                picSelect.ShowDialog(Me)
                If picSelect.DialogResult = Windows.Forms.DialogResult.OK Then image = picSelect.picPicture.Image
            Else
                image = ScanExternalImage(Me, My.Settings.Scanner, My.Settings.ShowOtherScannerUI, 100, TelvoMex.TelvoMexHelper.PixelTypes.Color)
            End If
            If Not IsNothing(image) Then
                picCustomerID.Image = image
                bScannedID = True
            Else
                MessageBox.Show("Picture did not properly scan." & ControlChars.NewLine & "Please try again", "Scan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnScanTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanTitle.Click
        Try
            picTitleS1 = ScanExternalImage(Me, My.Settings.DocumentScanner, CBool(My.Settings.ShowOtherScannerUI))
        Catch ex As Exception
            ' A failed title scan leaves no title image and is only logged, with no message to the
            ' user.
            picTitleS1 = Nothing
            LogError(ex)
        End Try
    End Sub

    ''' <summary>A document from the chosen device joins the list; Finish saves it to the customer.</summary>
    Private Sub btnScanDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanDocument.Click, btnScanDocumentViaPictureCamera.Click, btnScanDocumentViaCheckImageScanner.Click, btnScanDocumentViaIDScanner.Click, btnScanDocumentViaDocumentScanner.Click, btnScanDocumentImportFile.Click
        ' All six buttons share AddDocument, and the button's name picks the source.
        AddDocument(Me, lvDocuments, sender)
    End Sub

    Friend Shared Sub AddDocument(ByVal owner As Form, ByVal List As ListView, ByVal sender As Object)
        Try
            ' Shared so any form can add to its own list. The scan type comes from the sender's
            ' Name, read by late binding; the plain button and the document scanner button both
            ' fall to DocumentScanner. A cancelled dialog, or one without an image, adds nothing.
            ' The document is only listed here, and Finish adds each listed one whose UID is
            ' empty.
            Dim dlg As New frmAddDocument
            Select Case CStr(CallByName(sender, "Name", CallType.Get))
                Case "btnScanDocumentViaPictureCamera" : dlg.ScanType = frmAddDocument.ScanTypes.PictureScanner
                Case "btnScanDocumentViaCheckImageScanner" : dlg.ScanType = frmAddDocument.ScanTypes.CheckScanner
                Case "btnScanDocumentViaIDScanner" : dlg.ScanType = frmAddDocument.ScanTypes.IDScanner
                Case "btnScanDocumentImportFile" : dlg.ScanType = frmAddDocument.ScanTypes.Import
                Case Else : dlg.ScanType = frmAddDocument.ScanTypes.DocumentScanner
            End Select
            If dlg.ShowDialog(owner) <> Windows.Forms.DialogResult.OK OrElse IsNothing(dlg.picImage.Image) Then Exit Sub
            Dim oDocument As New CustomerDocuments(DataObject)
            oDocument.DocumentName = dlg.txtDocumentName.Text
            oDocument.DocumentDescription = dlg.txtDescription.Text
            oDocument.DateAdded = dlg.txtDate.Value
            oDocument.Image = dlg.picImage.Image
            Dim item As ListViewItem = List.Items.Add(oDocument.DocumentName)
            item.SubItems.Add(oDocument.DateAdded.ToShortDateString)
            item.SubItems.Add(oDocument.DocumentDescription)
            item.Tag = oDocument
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Fingerprint "
    Private Sub btnCaptureFingerprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaptureFingerprint.Click
        Try
            ' Enrolment is kept under the customer's UID, so the customer must be on file.
            If IsNothing(Customer) OrElse Customer.UID = "" Then
                MessageBox.Show(TranslateText("This customer must be saved before adding a fingerprint"), TranslateText("Save Customer"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' DigitalPersona enrols through a TCFingerprint kept in the form's WithEvents field,
            ' so its completion event reaches the handler below and FormClosed can stop it. M2SYS
            ' gets no action and no message here, and any other provider is told to choose one.
            If My.Settings.BioProvider = BioProvider.DigitalPersona Then
                ' The AppStarting cursor shows that work is under way while enrolment starts; the
                ' default cursor returns once Enroll has returned.
                Me.Cursor = Cursors.AppStarting
                TCFingerprint = New TCFingerprint.TCFingerprint(DataObject, Me)
                TCFingerprint.Enroll(Customer.UID)
                Me.Cursor = Cursors.Default
            ElseIf My.Settings.BioProvider <> BioProvider.M2SYS Then
                MessageBox.Show("You have not selected a fingerprint provider." & ControlChars.NewLine & "Please select your fingerprint provider under setup.", "No Provider Selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub TCFingerprint_OnEnrollmentComplete(ByVal CompleteStatus As Global.TCFingerprint.TCFingerprint.eCompleteStatus, ByVal result As String) Handles TCFingerprint.OnEnrollmentComplete
        Try
            ' The enrolment event is marshalled onto the form's thread with Invoke before any
            ' control is touched. Invoke waits until OnEnrollmentComplete has finished.
            Me.Invoke(New OnEnrollmentCompleteDelegate(AddressOf OnEnrollmentComplete), New Object() {CompleteStatus, result})
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>"0" keeps the print (SaveChanges stores it); "-3" stops; "-1" asks for a retry; "-2" and any other result tell of a print already on record.</summary>
    Private Sub OnEnrollmentComplete(ByVal CompleteStatus As Global.TCFingerprint.TCFingerprint.eCompleteStatus, ByVal result As String)
        Try
            ' Every result except "-3" ends by stopping and releasing the capture. "-3" returns
            ' first, leaving TCFingerprint open for FormClosed to close.
            Select Case result
                Case "0"
                    ' The enrolled image is shown, and bFingerPrint records that a print was
                    ' captured.
                    picFingerprint.Image = TCFingerprint.Picture
                    bFingerPrint = True
                Case "-3"
                    Return
                Case "-2"
                    MessageBox.Show(TranslateText("This customer already has a fingerprint on record."), TranslateText("Existing Fingerprint"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case "-1"
                    MessageBox.Show(TranslateText("Please re-try the fingerprint registration process"), TranslateText("Retry"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show(TranslateText("A DIFFERENT customer already exists that matches this fingerprint"), TranslateText("Existing Fingerprint"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
            TCFingerprint.StopCapture()
            TCFingerprint.Close()
            TCFingerprint = Nothing
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

End Class
