Imports ZaldaLia
Imports TCReader

''' <summary>
''' The loan customers screen's events: a loan customer with the co-applicant, both employers, the
''' references and documents, found, cleared, verified, swiped and saved as in frmCustomers and
''' frmLoanWizard.
''' </summary>
Partial Public Class frmLoanCustomers
    Inherits DevComponents.DotNetBar.OfficeForm

#Region " Form "
    Private Sub frmLoanCustomers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The main form's card reader is suspended while this form is open, and FormClosed
            ' resumes it, so the two calls must stay paired.
            frmMelvaLor.SuspendReader()
            SetTheme(Me, CharacterCasing.Upper, False)
            ' A Customer set by the caller before the form is shown is loaded into the fields once
            ' the controls exist.
            If Not IsNothing(Customer) Then SetCustomer(Customer)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub frmLoanCustomers_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SaveTheme(Me)
        frmMelvaLor.ResumeReader()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnApply.Click, mnuSave.Click
        Try
            ' A failed validation returns False and keeps the form open. After a successful save,
            ' Apply and the Save menu leave it open, and only OK closes it.
            If Not SaveChanges() Then Exit Sub
            If sender Is btnOK Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, mnuExit.Click
        ' Anything already saved through Apply stays saved. Cancel only sets the dialog result.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        ' Each section's clear handler runs, and the reference and document lists are emptied, so
        ' nothing from the previous customer remains. SetCustomer relies on this before it loads.
        btnClearCustomer_Click(sender, e)
        btnClearCustomerEmployment_Click(sender, e)
        btnClearCoApplicant_Click(sender, e)
        btnClearCoApplicantEmployment_Click(sender, e)
        btnClearReference_Click(sender, e)
        lvReferences.Items.Clear()
        ' The array is reset to empty rather than Nothing, because AddReference grows it with
        ' ReDim Preserve and reads its Length.
        References = New LoanReference() {}
        lvDocuments.Items.Clear()
        TabControl1.SelectedTab = tbCustomer
    End Sub
#End Region

#Region " Save "
    ''' <summary>
    ''' Checks the customer as the wizard's customer and co-buyer pages do (names, do not cash
    ''' list, watch list), then saves the customer and what goes with it.
    ''' </summary>
    Public Function SaveChanges() As Boolean
        ' Or evaluates both tests. A missing first name is reported and focused before a missing
        ' last name.
        If txtCustFirstName.Text.Trim = "" Or txtCustLastName.Text.Trim = "" Then
            MessageBox.Show(TranslateText(If(txtCustFirstName.Text.Trim = "", "Customer must have a first name", "Customer must have a last name")), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TabControl1.SelectedTab = tbCustomer
            If txtCustFirstName.Text.Trim = "" Then txtCustFirstName.Focus() Else txtCustLastName.Focus()
            Return False
        End If
        ' The two tests are compared with <>, so the co-applicant needs both names or neither. For
        ' example, first "Ann" with an empty last name gives False <> True, and the last-name
        ' message is shown.
        If (txtCoFirstName.Text.Trim = "") <> (txtCoLastName.Text.Trim = "") Then
            MessageBox.Show(TranslateText(If(txtCoFirstName.Text.Trim = "", "Co-Applicant must have a first name", "Co-Applicant must have a last name")), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TabControl1.SelectedTab = tbCoApplicant
            Return False
        End If
        ' A True from CheckDNCList or a failed OFAC result stops the save before anything is
        ' written.
        If CheckDNCList(txtCustFirstName.Text.Trim & " " & txtCustLastName.Text.Trim, ZaldaLia.DNCList.Types.Customers) Then Return False
        If ValidateOFAC(Me, txtCustFirstName.Text, txtCustLastName.Text) = OFACResults.Failed Then Return False
        ' The co-applicant is checked only when a first name is present, which after the test
        ' above means both names are present.
        If txtCoFirstName.Text.Trim <> "" Then
            If CheckDNCList(txtCoFirstName.Text.Trim & " " & txtCoLastName.Text.Trim, ZaldaLia.DNCList.Types.Customers) Then Return False
            If ValidateOFAC(Me, txtCoFirstName.Text, txtCoLastName.Text) = OFACResults.Failed Then Return False
        End If

        ' A new Customer object is made only when none is loaded, so a customer that was found is
        ' edited in place.
        If IsNothing(Customer) Then Customer = New Customer(DataObject)
        Customer.FirstName = txtCustFirstName.Text
        Customer.LastName = txtCustLastName.Text
        Customer.Address1 = txtCustAddress1.Text
        Customer.Address2 = txtCustAddress2.Text
        Customer.City = txtCustCity.Text
        Customer.State = txtCustState.Text
        Customer.ZipCode = txtCustZipCode.Text
        Customer.HomePhone = txtCustPhone.Text
        Customer.WorkPhone = txtCustWork.Text
        Customer.CellPhone = txtCustCell.Text
        Customer.Email = txtCustEmail.Text
        Customer.IDNumber = txtCustIDNumber.Text
        Customer.DOB = txtCustDOB.Text
        Customer.SSN = txtCustSSN.Text
        ' SelectedIndex is -1 when nothing is chosen, and Math.Max turns that into 0 before the
        ' enum cast.
        Customer.Sex = CType(Math.Max(txtCustSex.SelectedIndex, 0), Customer.Sexes)
        ' The expiry is kept as month and year text, for example 15 March 2027 gives "03/2027"
        ' under en-US. An invalid date leaves the earlier value.
        If IsValidDate(txtCustIDExpirationDate.Value) Then Customer.DLExpireDate = txtCustIDExpirationDate.Value.ToString("MM/yyyy")
        Customer.IssuedBy = txtCustIDIssuedBy.Text
        Customer.IDType = txtCustIDType.Text
        Customer.HomeOwnership = If(optCustOwn.Checked, Customer.HomeOwnerships.Own, Customer.HomeOwnerships.Rent)
        Customer.HomePayment = txtCustPaymentAmount.Text
        Customer.HomeLength = txtCustLengthAtResidence.Text
        Customer.Notes = txtCustNotes.Text
        ' An empty UID means the customer is not yet stored. Customer.UID is read next by the
        ' employer, co-applicant, references and documents, so this save must come first.
        If Customer.UID = "" Then Customer.AddNew() Else Customer.Update()

        ' The employer is saved only when it has a name. With an empty name box, an employer
        ' already on file is left as it is.
        If txtCustEmpName.Text <> "" Then
            If IsNothing(CustomerEmployer) Then CustomerEmployer = New Employer(DataObject)
            CustomerEmployer.ReferenceUID = Customer.UID
            ' The controls must be passed in the order whose indexes SaveEmployer reads.
            SaveEmployer(CustomerEmployer, txtCustEmpName, txtCustEmpAddress1, txtCustEmpAddress2, txtCustEmpCity, txtCustEmpState, txtCustEmpZipCode, txtCustEmpPhone, txtCustEmpFax, txtCustEmpExt, _
                         txtCustEmpEmail, txtCustEmpWebsite, txtCustEmpStartDate, txtCustEmpIncome, txtCustEmpNotes, txtCustEmpPayFrequency, txtCustEmpPosition, txtCustEmpSupervisor)
        End If

        ' The co-applicant is saved only when it has a first name.
        If txtCoFirstName.Text <> "" Then
            If IsNothing(CoApplicant) Then CoApplicant = New CoApplicant(DataObject)
            CoApplicant.ReferenceUID = Customer.UID
            CoApplicant.FirstName = txtCoFirstName.Text
            CoApplicant.LastName = txtCoLastName.Text
            CoApplicant.Address1 = txtCoAddress1.Text
            CoApplicant.Address2 = txtCoAddress2.Text
            CoApplicant.City = txtCoCity.Text
            CoApplicant.State = txtCoState.Text
            CoApplicant.ZipCode = txtCoZipCode.Text
            CoApplicant.HomePhone = txtCoPhone.Text
            CoApplicant.WorkPhone = txtCoWork.Text
            CoApplicant.CellPhone = txtCoCell.Text
            CoApplicant.Email = txtCoEmail.Text
            CoApplicant.IDNumber = txtCoIDNumber.Text
            CoApplicant.DOB = txtCoDOB.Text
            CoApplicant.SSN = txtCoSSN.Text
            CoApplicant.Sex = CType(Math.Max(txtCoSex.SelectedIndex, 0), CoApplicant.Sexes)
            If IsValidDate(txtCoIDExpirationDate.Value) Then CoApplicant.IDExpireDate = txtCoIDExpirationDate.Value
            CoApplicant.IDIssuedBy = txtCoIDIssuedBy.Text
            CoApplicant.IDType = txtCoIDType.Text
            CoApplicant.HomeOwnership = If(optCoOwn.Checked, CoApplicant.HomeOwnerships.Own, CoApplicant.HomeOwnerships.Rent)
            CoApplicant.HomePayment = txtCoPaymentAmount.Text
            CoApplicant.HomeLength = txtCoLengthAtResidence.Text
            ' The co-applicant is saved before its employer, because the employer's ReferenceUID
            ' is the co-applicant's UID.
            If CoApplicant.UID = "" Then CoApplicant.AddNew() Else CoApplicant.Update()

            If txtCoEmpName.Text <> "" Then
                If IsNothing(CoApplicantEmployer) Then CoApplicantEmployer = New Employer(DataObject)
                CoApplicantEmployer.ReferenceUID = CoApplicant.UID
                SaveEmployer(CoApplicantEmployer, txtCoEmpName, txtCoEmpAddress1, txtCoEmpAddress2, txtCoEmpCity, txtCoEmpState, txtCoEmpZipCode, txtCoEmpPhone, txtCoEmpFax, txtCoEmpExt, _
                             txtCoEmpEmail, txtCoEmpWebsite, txtCoEmpStartDate, txtCoEmpIncome, txtCoEmpNotes, txtCoEmpPayFrequency, txtCoEmpPosition, txtCoEmpSupervisor)
            End If
        End If

        ' Every listed reference is saved on each call: new ones are added, stored ones updated,
        ' and all are pointed at this customer. After the loop, Reference holds the last one.
        For Each item As ListViewItem In lvReferences.Items
            Reference = DirectCast(item.Tag, LoanReference)
            Reference.ReferenceUID = Customer.UID
            If Reference.UID = "" Then Reference.AddNew() Else Reference.Update()
        Next
        For Each item As ListViewItem In lvDocuments.Items
            Dim oDocument As CustomerDocuments = DirectCast(item.Tag, CustomerDocuments)
            ' Documents are only added, never updated. Those loaded by SetCustomer already have a
            ' UID and are skipped.
            If oDocument.UID = "" Then
                oDocument.CustomerUID = Customer.UID
                oDocument.AddNew()
            End If
        Next
        strCurCustomerID = Customer.UID
        Return True
    End Function

    ''' <summary>
    ''' The Boxes indexes are fixed: 0 to 10 are text fields, 11 must be a DateTimeInput (any other
    ''' control throws on the cast), 12 is income, and 13 to 16 are notes, pay frequency, position
    ''' and supervisor.
    ''' </summary>
    Private Shared Sub SaveEmployer(ByVal oEmployer As Employer, ByVal ParamArray Boxes() As Control)
        oEmployer.CompanyName = Boxes(0).Text
        oEmployer.Address1 = Boxes(1).Text
        oEmployer.Address2 = Boxes(2).Text
        oEmployer.City = Boxes(3).Text
        oEmployer.State = Boxes(4).Text
        oEmployer.ZipCode = Boxes(5).Text
        oEmployer.OfficePhone = Boxes(6).Text
        oEmployer.OfficeFax = Boxes(7).Text
        oEmployer.Extension = Boxes(8).Text
        oEmployer.Email = Boxes(9).Text
        oEmployer.Website = Boxes(10).Text
        ' An invalid start date leaves the stored StartDate as it was.
        If IsValidDate(CType(Boxes(11), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value) Then oEmployer.StartDate = CType(Boxes(11), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value
        ' The income box holds the currency text that ShowEmployer writes, and it goes through
        ' Unformat before it is stored.
        oEmployer.Income = Unformat(Boxes(12).Text)
        oEmployer.Notes = Boxes(13).Text
        oEmployer.PayFrequency = Boxes(14).Text
        oEmployer.Position = Boxes(15).Text
        oEmployer.Supervisor = Boxes(16).Text
        If oEmployer.UID = "" Then oEmployer.AddNew() Else oEmployer.Update()
    End Sub

    Private Shared Sub ShowEmployer(ByVal oEmployer As Employer, ByVal ParamArray Boxes() As Control)
        ' These eleven values fill Boxes 0 to 10 in order, matching the indexes SaveEmployer
        ' reads.
        Dim values() As String = {oEmployer.CompanyName, oEmployer.Address1, oEmployer.Address2, oEmployer.City, oEmployer.State, oEmployer.ZipCode, oEmployer.OfficePhone, _
                                  oEmployer.OfficeFax, oEmployer.Extension, oEmployer.Email, oEmployer.Website}
        For i As Integer = 0 To values.Length - 1
            Boxes(i).Text = values(i)
        Next
        ' Unlike SaveEmployer, the start date is written with no validity check.
        CType(Boxes(11), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = oEmployer.StartDate
        Boxes(12).Text = oEmployer.Income.ToString("C2")
        Boxes(13).Text = oEmployer.Notes
        Boxes(14).Text = oEmployer.PayFrequency
        Boxes(15).Text = oEmployer.Position
        Boxes(16).Text = oEmployer.Supervisor
    End Sub
#End Region

#Region " Find "
    ''' <summary>Shows a loan customer with the co-applicant, employers, references and documents on file.</summary>
    Public Sub SetCustomer(ByVal UID As String)
        SetCustomer(New Customer(DataObject).GetCustomer(UID))
    End Sub

    Public Sub SetCustomer(ByVal oCustomer As Customer)
        Try
            ' Everything is cleared first, which also sets Customer to Nothing. With a Nothing
            ' argument, the first property read throws, the error is logged, and the form stays
            ' cleared.
            mnuNew_Click(Nothing, Nothing)
            Customer = oCustomer
            txtCustFirstName.Text = oCustomer.FirstName
            txtCustLastName.Text = oCustomer.LastName
            txtCustAddress1.Text = oCustomer.Address1
            txtCustAddress2.Text = oCustomer.Address2
            txtCustCity.Text = oCustomer.City
            txtCustState.Text = oCustomer.State
            txtCustZipCode.Text = oCustomer.ZipCode
            txtCustPhone.Text = oCustomer.HomePhone
            txtCustWork.Text = oCustomer.WorkPhone
            txtCustCell.Text = oCustomer.CellPhone
            txtCustEmail.Text = oCustomer.Email
            txtCustSSN.Text = oCustomer.SSN
            If IsDate(oCustomer.DOB) Then txtCustDOB.Value = CDate(oCustomer.DOB)
            ' The Sex enum value is used directly as the combo index, the reverse of the cast in
            ' SaveChanges.
            txtCustSex.SelectedIndex = CInt(oCustomer.Sex)
            If oCustomer.HomeOwnership = Customer.HomeOwnerships.Own Then optCustOwn.Checked = True Else optCustRent.Checked = True
            txtCustPaymentAmount.Text = oCustomer.HomePayment
            txtCustLengthAtResidence.Text = oCustomer.HomeLength
            txtCustIDNumber.Text = oCustomer.IDNumber
            txtCustIDType.Text = oCustomer.IDType
            txtCustIDIssuedBy.Text = oCustomer.IssuedBy
            If IsDate(oCustomer.DLExpireDate) Then txtCustIDExpirationDate.Value = CDate(oCustomer.DLExpireDate)
            txtCustNotes.Text = oCustomer.Notes
            strCurCustomerID = oCustomer.UID

            ' Each employer found is shown in turn, so with several, the last one ends up in the
            ' fields and in CustomerEmployer.
            For Each oEmployer As Employer In New Employer(DataObject).GetEmployers(oCustomer.UID)
                SetCustomerEmployer(oEmployer)
            Next
            ' Co-applicants are handled the same way: the last one wins, and each one also loads
            ' its own employers.
            For Each oCoApplicant As CoApplicant In New CoApplicant(DataObject).GetCoApplicants(oCustomer.UID)
                SetCoApplicant(oCoApplicant)
            Next
            For Each oReference As LoanReference In New LoanReference(DataObject).GetReferences(oCustomer.UID)
                AddReference(oReference)
            Next
            For Each oDocument As CustomerDocuments In New CustomerDocuments(DataObject).GetDocuments(oCustomer.UID)
                ' The Tag holds the document object, which SaveChanges reads back. These already
                ' have a UID, so they are not added again.
                Dim item As ListViewItem = lvDocuments.Items.Add(oDocument.DocumentName)
                item.SubItems.Add(oDocument.DateAdded.ToShortDateString)
                item.SubItems.Add(oDocument.DocumentDescription)
                item.Tag = oDocument
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub SetCustomerEmployer(ByVal oEmployer As Employer)
        ' The employer shown becomes the object that SaveChanges updates.
        CustomerEmployer = oEmployer
        ShowEmployer(oEmployer, txtCustEmpName, txtCustEmpAddress1, txtCustEmpAddress2, txtCustEmpCity, txtCustEmpState, txtCustEmpZipCode, txtCustEmpPhone, txtCustEmpFax, txtCustEmpExt, _
                     txtCustEmpEmail, txtCustEmpWebsite, txtCustEmpStartDate, txtCustEmpIncome, txtCustEmpNotes, txtCustEmpPayFrequency, txtCustEmpPosition, txtCustEmpSupervisor)
    End Sub

    Public Sub SetCoApplicantEmployer(ByVal oEmployer As Employer)
        CoApplicantEmployer = oEmployer
        ShowEmployer(oEmployer, txtCoEmpName, txtCoEmpAddress1, txtCoEmpAddress2, txtCoEmpCity, txtCoEmpState, txtCoEmpZipCode, txtCoEmpPhone, txtCoEmpFax, txtCoEmpExt, _
                     txtCoEmpEmail, txtCoEmpWebsite, txtCoEmpStartDate, txtCoEmpIncome, txtCoEmpNotes, txtCoEmpPayFrequency, txtCoEmpPosition, txtCoEmpSupervisor)
    End Sub

    Public Sub SetCoApplicant(ByVal oCoApplicant As CoApplicant)
        CoApplicant = oCoApplicant
        txtCoFirstName.Text = oCoApplicant.FirstName
        txtCoLastName.Text = oCoApplicant.LastName
        txtCoAddress1.Text = oCoApplicant.Address1
        txtCoAddress2.Text = oCoApplicant.Address2
        txtCoCity.Text = oCoApplicant.City
        txtCoState.Text = oCoApplicant.State
        txtCoZipCode.Text = oCoApplicant.ZipCode
        txtCoPhone.Text = oCoApplicant.HomePhone
        txtCoWork.Text = oCoApplicant.WorkPhone
        txtCoCell.Text = oCoApplicant.CellPhone
        txtCoEmail.Text = oCoApplicant.Email
        txtCoSSN.Text = oCoApplicant.SSN
        If IsDate(oCoApplicant.DOB) Then txtCoDOB.Value = CDate(oCoApplicant.DOB)
        txtCoSex.SelectedIndex = CInt(oCoApplicant.Sex)
        txtCoIDNumber.Text = oCoApplicant.IDNumber
        txtCoIDType.Text = oCoApplicant.IDType
        txtCoIDIssuedBy.Text = oCoApplicant.IDIssuedBy
        ' Unlike the DOB, the expiry date is assigned with no date check.
        txtCoIDExpirationDate.Value = oCoApplicant.IDExpireDate
        If oCoApplicant.HomeOwnership = CoApplicant.HomeOwnerships.Own Then optCoOwn.Checked = True Else optCoRent.Checked = True
        txtCoPaymentAmount.Text = oCoApplicant.HomePayment
        txtCoLengthAtResidence.Text = oCoApplicant.HomeLength
        For Each oEmployer As Employer In New Employer(DataObject).GetEmployers(oCoApplicant.UID)
            SetCoApplicantEmployer(oEmployer)
        Next
    End Sub

    ''' <summary>Opens the search on one kind of record and returns the UID chosen, or "".</summary>
    Private Function FindRecord(ByVal Kind As String) As String
        Dim frmTemp As New frmSearch
        ' The search mode is picked by method name, for example Kind "Employers" calls
        ' SearchEmployers late bound. A Kind with no matching method throws at run time.
        CallByName(frmTemp, "Search" & Kind, CallType.Method)
        ' ShowDialog cannot be called on a form that is already visible, so it is hidden first.
        frmTemp.Visible = False
        frmTemp.ShowDialog(Me)
        ' A result needs both a selected row and an OK result. Any other outcome returns "".
        If frmTemp.lvResults.SelectedItems.Count > 0 And frmTemp.DialogResult = Windows.Forms.DialogResult.OK Then Return frmTemp.lvResults.SelectedItems(0).Tag.ToString
        Return ""
    End Function

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCustomer.Click, mnuFind.Click, btnFindCustEmployer.Click, btnFindCoApplicant.Click, btnFindCoEmployer.Click, btnFindReference.Click
        Try
            If sender Is btnFindCustEmployer Or sender Is btnFindCoEmployer Then
                Dim UID As String = FindRecord("Employers")
                If UID = "" Then Exit Sub
                ' One search serves both employer buttons, and the sender decides which person's
                ' employer is filled.
                If sender Is btnFindCustEmployer Then SetCustomerEmployer(New Employer(DataObject).GetEmployer(UID)) Else SetCoApplicantEmployer(New Employer(DataObject).GetEmployer(UID))
            ElseIf sender Is btnFindCoApplicant Then
                Dim UID As String = FindRecord("CoApplicants")
                If UID <> "" Then SetCoApplicant(New CoApplicant(DataObject).GetCoApplicant(UID))
            ElseIf sender Is btnFindReference Then
                Dim UID As String = FindRecord("References")
                If UID <> "" Then AddReference(New LoanReference(DataObject).GetReference(UID))
            Else
                ' The remaining senders, btnFindCustomer and mnuFind, search customers.
                Dim UID As String = FindRecord("Customers")
                If UID <> "" Then SetCustomer(UID)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>The search tab: customers by name ("First Last", or one name), phone and city.</summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Dim cust As New Customer(DataObject)
            ' The name is split on spaces into at most two parts, with empty parts removed. "Mary
            ' Ann Smith" gives first "Mary" and last "Ann Smith", "Smith" sets only the last name,
            ' and blank sets neither.
            Dim names() As String = TextBoxX1.Text.Trim.Split(New Char() {" "c}, 2, StringSplitOptions.RemoveEmptyEntries)
            If names.Length = 1 Then cust.LastName = names(0)
            If names.Length = 2 Then cust.FirstName = names(0) : cust.LastName = names(1)
            cust.HomePhone = TextBoxX3.Text.Trim
            cust.City = TextBoxX2.Text.Trim
            ListView1.Items.Clear()
            For Each c As Customer In cust.FindNoImages
                Dim item As ListViewItem = ListView1.Items.Add(c.FirstName & " " & c.LastName)
                item.SubItems.Add(c.Address1)
                item.SubItems.Add(c.City)
                item.SubItems.Add(c.State)
                item.SubItems.Add(c.HomePhone)
                ' The UID in the Tag is what the double-click handler loads.
                item.Tag = c.UID
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        SetCustomer(ListView1.SelectedItems(0).Tag.ToString)
        TabControl1.SelectedTab = tbCustomer
    End Sub
#End Region

#Region " References, clears "
    Public Sub AddReference(ByVal oReference As LoanReference)
        Dim item As ListViewItem = lvReferences.Items.Add(oReference.FirstName & " " & oReference.LastName)
        item.SubItems.Add(oReference.HomePhone)
        item.SubItems.Add(oReference.WorkPhone)
        item.SubItems.Add(oReference.CellPhone)
        item.SubItems.Add(oReference.Relationship)
        item.Tag = oReference
        ' ReDim Preserve grows the array by one and keeps its contents, so a length of 2 becomes 3
        ' and the new reference goes in index 2. This keeps References in step with the list.
        ReDim Preserve References(References.Length)
        References(References.Length - 1) = oReference
    End Sub

    Private Sub btnAddReference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddReference.Click
        If txtRefFirstName.Text.Trim = "" Or txtRefLastName.Text.Trim = "" Then
            MessageBox.Show(TranslateText("A reference must have a first and last name"), TranslateText("Failed Validation"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtRefFirstName.Focus()
            Exit Sub
        End If
        ' The reference only exists in memory here. It gets a ReferenceUID and is stored when
        ' SaveChanges runs.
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
        ' Clearing the input boxes also sets Reference back to Nothing.
        btnClearReference_Click(sender, e)
    End Sub

    Private Shared Sub ClearInputs(ByVal ParamArray Boxes() As Control)
        For Each box As Control In Boxes
            ' Each kind of control is reset to its own empty state: Date.MinValue for dates, 0 for
            ' integers, no selection and empty text for combos, and empty text otherwise.
            If TypeOf box Is DevComponents.Editors.DateTimeAdv.DateTimeInput Then
                CType(box, DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = Date.MinValue
            ElseIf TypeOf box Is DevComponents.Editors.IntegerInput Then
                CType(box, DevComponents.Editors.IntegerInput).Value = 0
            ElseIf TypeOf box Is ComboBox Then
                CType(box, ComboBox).SelectedIndex = -1
                box.Text = ""
            Else
                box.Text = ""
            End If
        Next
    End Sub

    Private Sub btnClearCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCustomer.Click
        ' With Customer set to Nothing, the next save creates a new customer instead of updating
        ' the one that was shown.
        Customer = Nothing
        strCurCustomerID = ""
        bMAGRead = False
        ClearInputs(txtCustFirstName, txtCustMI, txtCustLastName, txtCustAddress1, txtCustAddress2, txtCustCity, txtCustState, txtCustZipCode, txtCustPhone, txtCustWork, txtCustCell, txtCustEmail, _
                    txtCustSSN, txtCustDOB, txtCustSex, txtCustRace, txtCustEyes, txtCustHeightFT, txtCustHeightIN, txtCustIDNumber, txtCustIDType, txtCustIDIssuedBy, txtCustIDExpirationDate, _
                    txtCustPaymentAmount, txtCustLengthAtResidence, txtCustNotes)
    End Sub

    Private Sub btnClearCustomerEmployment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCustomerEmployment.Click
        CustomerEmployer = Nothing
        ClearInputs(txtCustEmpName, txtCustEmpAddress1, txtCustEmpAddress2, txtCustEmpCity, txtCustEmpState, txtCustEmpZipCode, txtCustEmpPhone, txtCustEmpFax, txtCustEmpExt, txtCustEmpEmail, _
                    txtCustEmpWebsite, txtCustEmpStartDate, txtCustEmpIncome, txtCustEmpNotes, txtCustEmpPayFrequency, txtCustEmpPosition, txtCustEmpSupervisor)
    End Sub

    Private Sub btnClearCoApplicant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCoApplicant.Click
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
        Reference = Nothing
        ClearInputs(txtRefFirstName, txtRefLastName, txtRefRelationship, txtRefAddress1, txtRefAddress2, txtRefCity, txtRefState, txtRefZipCode, txtRefHome, txtRefWork, txtRefCell, txtRefEmail)
    End Sub
#End Region

#Region " Verify, swipe, documents "
    Private Sub lnkVerify_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVerifyCustomer.LinkClicked, lnkVerifyCoApplicant.LinkClicked
        Try
            If sender Is lnkVerifyCoApplicant Then
                frmLoanWizard.VerifyPerson(Me, txtCoFirstName, txtCoLastName, txtCoSSN, txtCoAddress1, txtCoAddress2, txtCoCity, txtCoState, txtCoZipCode, txtCoPhone, txtCoIDNumber, txtCoIDIssuedBy)
            Else
                frmLoanWizard.VerifyPerson(Me, txtCustFirstName, txtCustLastName, txtCustSSN, txtCustAddress1, txtCustAddress2, txtCustCity, txtCustState, txtCustZipCode, txtCustPhone, txtCustIDNumber, txtCustIDIssuedBy)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnScanMAG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanMAG.Click, mnuScanMAG.Click
        Try
            ' A device read is used when the settings name STX, ImageSafe or an MDX port.
            ' Otherwise the read arrives as text in txtCustMI and is handled by its TextChanged
            ' handler.
            If My.Settings.MSRReader.Contains("STX") Or My.Settings.MSRReader.Contains("ImageSafe") Or My.Settings.RS232Port.Contains("MDX") Then
                Dim Check As New ZaldaLia.CheckReader()
                Check.ReadType = CheckReader.ReadTypes.MaGRead
                Check.DeviceName = My.Settings.MSRReader
                Check.ProcessDocument()
                If Check.Result = ZaldaLia.CheckReader.Results.Accepted Then
                    Dim MagInfo As MagInfo = ParseMAGString(Check.MICRData.RawMICRData)
                    ' Only an accepted read that also parses successfully fills the fields. Every
                    ' other outcome reaches the message below.
                    If MagInfo.ReadStatus = ReadStatus.Success Then
                        SetMagInfo(MagInfo)
                        Exit Sub
                    End If
                End If
                MessageBox.Show(TranslateText("Unable to read input") & ControlChars.NewLine & TranslateText("Please re-scan the document"), TranslateText("Input Read Failure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                txtCustMI.Focus()
                ' bInternal is raised around ResetText so the TextChanged handler ignores the
                ' clearing.
                bInternal = True
                txtCustMI.ResetText()
                bInternal = False
                ' The prompt asks for a barcode when MSRReader contains "BARCODE" in any letter
                ' case.
                lblSwipeCard.Text = TranslateText(If(InStr(My.Settings.MSRReader.ToUpper, "BARCODE") <> 0, "Scan the barcode now...", "Swipe your card now..."))
                ' The timer keeps the prompt visible and blinking until the read is cancelled or
                ' succeeds.
                Timer1.Enabled = True
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblSwipeCard.Visible = True
        lnkCancel.Visible = True
        lblSwipeCard.ForeColor = RandomRGBColor()
    End Sub

    Private Sub lnkCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCancel.LinkClicked
        ' Stopping capture also clears the capture box without triggering parsing, and it restores
        ' the OK button as AcceptButton, which GotFocus had removed.
        Timer1.Enabled = False
        bInternal = True
        txtCustMI.ResetText()
        bInternal = False
        lblSwipeCard.Visible = False
        lnkCancel.Visible = False
        lblSwipeCard.Text = TranslateText("Swipe your card now...")
        Me.AcceptButton = btnOK
    End Sub

    Private Sub txtCustMI_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustMI.GotFocus
        ' Enter typed into the capture box must not press OK.
        Me.AcceptButton = Nothing
    End Sub

    Private Sub txtCustMI_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustMI.LostFocus
        ' Leaving the capture box cancels the read in progress.
        lnkCancel_LinkClicked(sender, Nothing)
    End Sub

    ''' <summary>As frmCustomers: the read is parsed once its end markers have arrived.</summary>
    Private Sub txtCustMI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustMI.TextChanged
        If bInternal Then Exit Sub
        Try
            lblSwipeCard.Text = TranslateText("Reading... Please wait...")
            Dim text As String = txtCustMI.Text
            Dim info As Object = Nothing
            If My.Settings.MSRReader.ToUpper.Contains("BARCODE") Then
                ' Barcode text is parsed only once a blank line (two CRLFs) has arrived and
                ' another pair follows it. Before that, info stays Nothing and the handler waits
                ' for more text.
                If text.Contains(vbCrLf & vbCrLf) AndAlso text.Substring(text.IndexOf(vbCrLf & vbCrLf) + 1).Contains(vbCrLf & vbCrLf) Then info = ParseBarCodeString(text)
            ElseIf text.Contains(vbCrLf) Then
                ' Card text is parsed as soon as any CRLF arrives.
                info = ParseMAGString(text)
            End If
            If IsNothing(info) Then Exit Sub
            ' info is late bound, so ReadStatus is resolved at run time on either a MagInfo or a
            ' BarCodeInfo.
            If info.ReadStatus = ReadStatus.Success Then
                SetMagInfo(info)
                ' A successful read ends capture through the cancel handler.
                lnkCancel_LinkClicked(sender, Nothing)
            Else
                lblSwipeCard.Text = TranslateText("Bad Read... Try Again...")
                bInternal = True
                ' A failed parse clears the box for another try, and bInternal keeps the clearing
                ' from being parsed again.
                txtCustMI.ResetText()
                bInternal = False
            End If
        Catch ex As Exception
            lblSwipeCard.Text = TranslateText("An Error Occured... Try Again...")
            LogError(ex)
        End Try
    End Sub

    ''' <summary>A card or barcode read (MagInfo or BarCodeInfo, late bound) fills the customer tab.</summary>
    Private Sub SetMagInfo(ByVal MagInfo As Object)
        bMAGRead = True
        txtCustFirstName.Text = MagInfo.FirstName
        txtCustLastName.Text = MagInfo.LastName
        txtCustAddress1.Text = MagInfo.Address
        txtCustCity.Text = MagInfo.City
        txtCustState.Text = MagInfo.State
        txtCustZipCode.Text = MagInfo.ZipCode
        If IsDate(MagInfo.BirthDay) Then txtCustDOB.Value = CDate(MagInfo.BirthDay)
        ' The expiry is copied only when it is a date whose year is not 9999.
        If IsDate(MagInfo.ExpirationDate) AndAlso Year(MagInfo.ExpirationDate) <> 9999 Then txtCustIDExpirationDate.Value = CDate(MagInfo.ExpirationDate)
        txtCustIDNumber.Text = MagInfo.IDNumber
        ' The ID type is always set to "Drivers License" for a card or barcode read.
        txtCustIDType.Text = "Drivers License"
        ' Combo index 1 is male and 2 is female. Any other value leaves the combo as it was.
        Select Case MagInfo.Sex
            Case TCReader.Sexes.Male : txtCustSex.SelectedIndex = 1
            Case TCReader.Sexes.Female : txtCustSex.SelectedIndex = 2
        End Select
    End Sub

    Private Sub btnScanDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanDocument.Click, btnScanDocumentViaPictureCamera.Click, btnScanDocumentViaCheckImageScanner.Click, btnScanDocumentViaIDScanner.Click, btnScanDocumentViaDocumentScanner.Click, btnScanDocumentImportFile.Click
        ' All scan and import buttons share AddDocument, which receives the sender. Documents
        ' added this way have no UID yet, so the next SaveChanges stores them.
        frmLoanWizard.AddDocument(Me, lvDocuments, sender)
    End Sub
#End Region

End Class
