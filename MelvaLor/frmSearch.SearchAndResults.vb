' Runs the search form's query for whichever record kind xObj names, shows the hits in lvResults,
' and lets the user sort, pick or delete them. btnSearch_Click clears the list, then picks a
' column layout with SetupHeaderStyle. It copies the matching panel's text boxes into a blank
' entity built on DataObject, calls that entity's search and adds one row per hit, with the
' record's UID in the row's Tag. Clicking a column header installs a SortClass, and Enter or a
' double-click closes the form with OK. The form's AcceptButton moves between btnSearch and
' nothing as the list gains and loses focus, so Enter either runs a search or picks a row.
Imports ZaldaLia
Imports MelvaLor.mdlMain

Partial Public Class frmSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column layouts passed to SetupHeaderStyle; each search case picks one before adding rows, so
    ''' the rows' sub-item count should match the chosen layout's columns.
    ''' </summary>
    Private Enum HeaderStyle
        hdrNone = 0
        hdrCustomer = 1
        hdrCompany = 2
        hdrBank = 3
        hdrCheck = 4
        hdrOfficer = 5
        hdrMaker = 6
        hdrCoApplicant = 7
        hdrEmployer = 8
        hdrReference = 9
        hdrVehicle = 10
        hdrLoans = 11
    End Enum

    ''' <summary>
    ''' Record kinds a search can target, held in xObj. Values 1 to 11 line up with HeaderStyle, but
    ''' btnSearch_Click has no case for xObjMain, so a search in that mode just leaves the cleared
    ''' list empty.
    ''' </summary>
    Public Enum XObjects
        xObjMain = 0
        xObjCustomer = 1
        xObjCompany = 2
        xObjBank = 3
        xObjCheck = 4
        xObjOfficer = 5
        xObjMaker = 6
        xObjCoApplicant = 7
        xObjEmployer = 8
        xObjReference = 9
        xObjVehicle = 10
        xObjLoans = 11
    End Enum

    ''' <summary>
    ''' Every case follows the same pattern: a new entity object acts as a query-by-example
    ''' template, its Find-style method returns an array capped at SystemOptions.MaxSearch, and each
    ''' element becomes a ListViewItem whose first column is its display name.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The busy cursor is reset after the Try block; because the Catch swallows every
        ' exception, the reset line runs even when a search fails.
        Me.Cursor = Cursors.AppStarting
        Try
            ' Old rows are cleared before the new header layout goes in, so stale rows never sit
            ' under mismatched columns.
            ClearListItems()

            Dim objItem As ListViewItem

            Select Case (xObj)
                Case xObjects.xObjCustomer
                    Dim objCustomer As New Customer(DataObject)

                    SetupHeaderStyle(HeaderStyle.hdrCustomer)
                    objCustomer.FirstName = txtCustomerFirst.Text
                    objCustomer.LastName = txtCustomerLast.Text
                    objCustomer.Address1 = txtCustomerAddress1.Text
                    objCustomer.City = txtCustomerCity.Text
                    objCustomer.State = txtCustomerState.Text
                    objCustomer.ZipCode = txtCustomerZip.Text
                    objCustomer.HomePhone = txtCustomerHomePhone.Text
                    objCustomer.WorkPhone = txtCustomerWorkPhone.Text

                    Dim lngCtr As Integer
                    ' An empty sort field with DirDown, plus the Include Deleted box, are passed
                    ' straight through; MaxSearch caps how many customers come back.
                    Dim lstCustomers() As Customer = objCustomer.Find("", Customer.Direction.DirDown, chkIncludeDeleted.Checked, SystemOptions.MaxSearch)
                    For lngCtr = 0 To lstCustomers.Length - 1
                        ' The first column joins the names with one space, so "Ann" and "Lee" show
                        ' as "Ann Lee".
                        objItem = lvResults.Items.Add(lstCustomers(lngCtr).FirstName & " " & lstCustomers(lngCtr).LastName)
                        ' The Tag carries the UID, which later code uses to fetch the chosen
                        ' record.
                        objItem.Tag = lstCustomers(lngCtr).UID
                        objItem.SubItems.Add(lstCustomers(lngCtr).Address1)
                        objItem.SubItems.Add(lstCustomers(lngCtr).City)
                        objItem.SubItems.Add(lstCustomers(lngCtr).State)
                        objItem.SubItems.Add(lstCustomers(lngCtr).ZipCode)
                        objItem.SubItems.Add(lstCustomers(lngCtr).HomePhone)
                        ' Credit is formatted as currency with two decimals in the current
                        ' culture, for example 1234.5 shows as $1,234.50 under US settings.
                        objItem.SubItems.Add(lstCustomers(lngCtr).Credit.ToString("C2"))
                        ' Only whether a picture exists is shown, as Yes or No, not the image
                        ' itself.
                        If IsNothing(lstCustomers(lngCtr).Picture) Then
                            objItem.SubItems.Add("No")
                        Else
                            objItem.SubItems.Add("Yes")
                        End If
                    Next lngCtr
                Case xObjects.xObjCompany
                    Dim objCompany As New Company(DataObject)
                    Dim lstCompanies() As Company
                    Dim lngCtr As Integer

                    SetupHeaderStyle(HeaderStyle.hdrCompany)
                    objCompany.CompanyName = txtCompanyName.Text
                    objCompany.Address1 = txtCompanyAddress1.Text
                    objCompany.City = txtCompanyCity.Text
                    objCompany.State = txtCompanyState.Text
                    objCompany.ZipCode = txtCompanyZip.Text
                    objCompany.Phone = txtCompanyPhone.Text
                    objCompany.Fax = txtCompanyFax.Text
                    ' CompanyType narrows the template to plain companies; the officer case below
                    ' sets Officer instead.
                    objCompany.CompanyType = Company.CompanyTypes.Company
                    ' Orphaned mode calls GetOrphanedCompanies, which takes no MaxSearch limit,
                    ' and turns on multi-select with the delete menu, so several orphans can be
                    ' removed at once through DeleteCompanyToolStripMenuItem_Click.
                    If chkOrphaned.Checked = True Then
                        lstCompanies = objCompany.GetOrphanedCompanies
                        lvResults.MultiSelect = True
                        lvResults.ContextMenuStrip = ctxMnuDeleteCompany
                    Else
                        ' FindNoImages is used here and no picture column is added for company
                        ' rows.
                        lstCompanies = objCompany.FindNoImages(SystemOptions.MaxSearch)
                    End If
                    For lngCtr = 0 To lstCompanies.Length - 1
                        objItem = lvResults.Items.Add(lstCompanies(lngCtr).CompanyName)
                        objItem.Tag = lstCompanies(lngCtr).UID
                        objItem.SubItems.Add(lstCompanies(lngCtr).Address1)
                        objItem.SubItems.Add(lstCompanies(lngCtr).City)
                        objItem.SubItems.Add(lstCompanies(lngCtr).State)
                        objItem.SubItems.Add(lstCompanies(lngCtr).ZipCode)
                        objItem.SubItems.Add(lstCompanies(lngCtr).Phone)
                    Next lngCtr
                Case xObjects.xObjOfficer
                    Dim objCompany As New Company(DataObject)
                    Dim lstCompanies() As Company
                    Dim lngCtr As Integer

                    SetupHeaderStyle(HeaderStyle.hdrOfficer)
                    objCompany.CompanyName = txtCompanyName.Text
                    objCompany.Address1 = txtCompanyAddress1.Text
                    objCompany.City = txtCompanyCity.Text
                    objCompany.State = txtCompanyState.Text
                    objCompany.ZipCode = txtCompanyZip.Text
                    objCompany.Phone = txtCompanyPhone.Text
                    objCompany.Fax = txtCompanyFax.Text
                    objCompany.CompanyType = Company.CompanyTypes.Officer
                    If chkOrphaned.Checked = True Then
                        lstCompanies = objCompany.GetOrphanedCompanies
                        lvResults.MultiSelect = True
                        lvResults.ContextMenuStrip = ctxMnuDeleteCompany
                    Else
                        ' Officer searches use Find rather than FindNoImages, and each row gets an
                        ' extra Yes/No picture column.
                        lstCompanies = objCompany.Find(SystemOptions.MaxSearch)
                    End If
                    For lngCtr = 0 To lstCompanies.Length - 1
                        objItem = lvResults.Items.Add(lstCompanies(lngCtr).CompanyName)
                        objItem.Tag = lstCompanies(lngCtr).UID
                        objItem.SubItems.Add(lstCompanies(lngCtr).Address1)
                        objItem.SubItems.Add(lstCompanies(lngCtr).City)
                        objItem.SubItems.Add(lstCompanies(lngCtr).State)
                        objItem.SubItems.Add(lstCompanies(lngCtr).ZipCode)
                        objItem.SubItems.Add(lstCompanies(lngCtr).Phone)
                        If IsNothing(lstCompanies(lngCtr).Picture) Then
                            objItem.SubItems.Add("No")
                        Else
                            objItem.SubItems.Add("Yes")
                        End If
                    Next lngCtr
                ' Uses the same criteria, company type and flow as the company case, differing
                ' only in the header layout it requests.
                Case xObjects.xObjMaker
                    Dim objCompany As New Company(DataObject)
                    Dim lstCompanies() As Company
                    Dim lngCtr As Integer

                    SetupHeaderStyle(HeaderStyle.hdrMaker)
                    objCompany.CompanyName = txtCompanyName.Text
                    objCompany.Address1 = txtCompanyAddress1.Text
                    objCompany.City = txtCompanyCity.Text
                    objCompany.State = txtCompanyState.Text
                    objCompany.ZipCode = txtCompanyZip.Text
                    objCompany.Phone = txtCompanyPhone.Text
                    objCompany.Fax = txtCompanyFax.Text
                    objCompany.CompanyType = Company.CompanyTypes.Company
                    If chkOrphaned.Checked = True Then
                        lstCompanies = objCompany.GetOrphanedCompanies
                        lvResults.MultiSelect = True
                        lvResults.ContextMenuStrip = ctxMnuDeleteCompany
                    Else
                        lstCompanies = objCompany.FindNoImages(SystemOptions.MaxSearch)
                    End If
                    For lngCtr = 0 To lstCompanies.Length - 1
                        objItem = lvResults.Items.Add(lstCompanies(lngCtr).CompanyName)
                        objItem.Tag = lstCompanies(lngCtr).UID
                        objItem.SubItems.Add(lstCompanies(lngCtr).Address1)
                        objItem.SubItems.Add(lstCompanies(lngCtr).City)
                        objItem.SubItems.Add(lstCompanies(lngCtr).State)
                        objItem.SubItems.Add(lstCompanies(lngCtr).ZipCode)
                        objItem.SubItems.Add(lstCompanies(lngCtr).Phone)
                    Next lngCtr
                Case xObjects.xObjBank
                    Dim objBank As New Bank(DataObject)
                    Dim lngCtr As Integer
                    Dim lstBanks() As Bank

                    SetupHeaderStyle(HeaderStyle.hdrBank)
                    objBank.BankName = txtBankName.Text
                    objBank.Address1 = txtBankAddress1.Text
                    objBank.City = txtBankCity.Text
                    objBank.State = txtBankState.Text
                    objBank.ZipCode = txtBankZip.Text
                    objBank.Phone = txtBankPhone.Text
                    objBank.Fax = txtBankFax.Text
                    objBank.Memo = txtBankMemo.Text

                    ' The routing number is only set when the box is not blank, so an empty box
                    ' adds no routing criterion.
                    If txtBankRoutingNo.Text <> "" Then
                        objBank.RoutingNo = txtBankRoutingNo.Text
                    End If

                    lstBanks = objBank.Find(SystemOptions.MaxSearch)
                    For lngCtr = 0 To lstBanks.Length - 1
                        objItem = lvResults.Items.Add(lstBanks(lngCtr).BankName)
                        objItem.Tag = lstBanks(lngCtr).UID
                        objItem.SubItems.Add(lstBanks(lngCtr).Address1)
                        objItem.SubItems.Add(lstBanks(lngCtr).City)
                        objItem.SubItems.Add(lstBanks(lngCtr).State)
                        objItem.SubItems.Add(lstBanks(lngCtr).ZipCode)
                        objItem.SubItems.Add(lstBanks(lngCtr).Phone)
                        ' RoutingNo and Memo go through ToString before being added as sub-item
                        ' text.
                        objItem.SubItems.Add(lstBanks(lngCtr).RoutingNo.ToString)
                        objItem.SubItems.Add(lstBanks(lngCtr).Memo.ToString)
                    Next lngCtr
                Case xObjects.xObjCheck
                    Dim objCheck As New Check(DataObject)
                    Dim lstChecks() As Check
                    Dim objTransaction As Transaction
                    Dim lngCtr As Integer

                    SetupHeaderStyle(HeaderStyle.hdrCheck)
                    ' Each check criterion is set only when its box is not blank. Date and amount
                    ' boxes are assigned text into typed properties, so unparsable input throws
                    ' and ends up in the Catch below.
                    If txtCheckNo.Text <> "" Then
                        objCheck.CheckNo = txtCheckNo.Text
                    End If
                    If txtCheckDate.Text <> "" Then
                        objCheck.TransDate = txtCheckDate.Text
                    End If
                    If txtCheckAmount.Text <> "" Then
                        objCheck.TransAmount = txtCheckAmount.Text
                    End If
                    If txtCheckFee.Text <> "" Then
                        objCheck.TransFee = txtCheckFee.Text
                    End If
                    If txtCheckTotal.Text <> "" Then
                        objCheck.TotalAmount = txtCheckTotal.Text
                    End If
                    If txtCheckMemo.Text <> "" Then
                        ' The memo box feeds the TransactionNo criterion.
                        objCheck.TransactionNo = txtCheckMemo.Text
                    End If
                    ' Checks come back ordered on the Checks.TransDate column in the DirUp
                    ' direction, capped at MaxSearch.
                    lstChecks = objCheck.Find("Checks.TransDate", Check.Direction.DirUp, SystemOptions.MaxSearch)
                    For lngCtr = 0 To lstChecks.Length - 1
                        ' Each check does its own transaction lookup through GetTransaction, which
                        ' may yield Nothing; the loop handles that case separately.
                        objTransaction = New Transaction(DataObject)
                        objTransaction = objTransaction.GetTransaction(lstChecks(lngCtr).TransID)
                        objItem = lvResults.Items.Add(lstChecks(lngCtr).CheckNo.ToString)
                        If Not IsNothing(objTransaction) Then
                            ' When the transaction is found, the Tag holds the customer's UID
                            ' rather than the check's, so a selected check row leads to its
                            ' customer.
                            objItem.Tag = objTransaction.Customer.UID
                            objItem.SubItems.Add(objTransaction.TransactionNumber)
                            objItem.SubItems.Add(objTransaction.Customer.FirstName & " " & objTransaction.Customer.LastName)
                        Else
                            ' Without a transaction the Tag falls back to the check's own UID and
                            ' the row turns red, so Tag values in this list can refer to either
                            ' kind of record. Such rows get one sub-item fewer before the date
                            ' columns.
                            objItem.Tag = lstChecks(lngCtr).UID
                            objItem.SubItems.Add("Unable to locate transaction")
                            objItem.ForeColor = Color.Red
                        End If
                        objItem.SubItems.Add(lstChecks(lngCtr).TransDate.ToShortDateString)
                        objItem.SubItems.Add(lstChecks(lngCtr).TransAmount.ToString("C2"))
                        objItem.SubItems.Add(lstChecks(lngCtr).TransFee.ToString("C2"))
                        objItem.SubItems.Add(lstChecks(lngCtr).TotalAmount.ToString("C2"))
                        ' Yes or No reports whether the first check image is present.
                        If IsNothing(lstChecks(lngCtr).CheckImageS1) Then
                            objItem.SubItems.Add("No")
                        Else
                            objItem.SubItems.Add("Yes")
                        End If
                    Next lngCtr


                ' Co-applicant searches reuse the customer panel's text boxes.
                Case xObjects.xObjCoApplicant
                    Dim objCoApplicant As New CoApplicant(DataObject)

                    SetupHeaderStyle(HeaderStyle.hdrCoApplicant)
                    objCoApplicant.FirstName = txtCustomerFirst.Text
                    objCoApplicant.LastName = txtCustomerLast.Text
                    objCoApplicant.Address1 = txtCustomerAddress1.Text
                    objCoApplicant.City = txtCustomerCity.Text
                    objCoApplicant.State = txtCustomerState.Text
                    objCoApplicant.ZipCode = txtCustomerZip.Text
                    objCoApplicant.HomePhone = txtCustomerHomePhone.Text
                    objCoApplicant.WorkPhone = txtCustomerWorkPhone.Text

                    Dim lngCtr As Integer
                    ' Same Find arguments as the customer search, including the Include Deleted
                    ' box.
                    Dim lstCoApplicants() As CoApplicant = objCoApplicant.Find("", CoApplicant.Direction.DirDown, chkIncludeDeleted.Checked, SystemOptions.MaxSearch)
                    For lngCtr = 0 To lstCoApplicants.Length - 1
                        objItem = lvResults.Items.Add(lstCoApplicants(lngCtr).FirstName & " " & lstCoApplicants(lngCtr).LastName)
                        objItem.Tag = lstCoApplicants(lngCtr).UID
                        objItem.SubItems.Add(lstCoApplicants(lngCtr).Address1)
                        objItem.SubItems.Add(lstCoApplicants(lngCtr).City)
                        objItem.SubItems.Add(lstCoApplicants(lngCtr).State)
                        objItem.SubItems.Add(lstCoApplicants(lngCtr).ZipCode)
                        objItem.SubItems.Add(lstCoApplicants(lngCtr).HomePhone)
                    Next lngCtr
                Case xObjects.xObjEmployer
                    ' Employers reuse the company panel, with its phone and fax boxes mapped to
                    ' OfficePhone and OfficeFax.
                    Dim objCompany As New Employer(DataObject)
                    Dim lstCompanies() As Employer
                    Dim lngCtr As Integer

                    SetupHeaderStyle(HeaderStyle.hdrEmployer)
                    objCompany.CompanyName = txtCompanyName.Text
                    objCompany.Address1 = txtCompanyAddress1.Text
                    objCompany.City = txtCompanyCity.Text
                    objCompany.State = txtCompanyState.Text
                    objCompany.ZipCode = txtCompanyZip.Text
                    objCompany.OfficePhone = txtCompanyPhone.Text
                    objCompany.OfficeFax = txtCompanyFax.Text

                    lstCompanies = objCompany.Find(SystemOptions.MaxSearch)
                    For lngCtr = 0 To lstCompanies.Length - 1
                        objItem = lvResults.Items.Add(lstCompanies(lngCtr).CompanyName)
                        objItem.Tag = lstCompanies(lngCtr).UID
                        objItem.SubItems.Add(lstCompanies(lngCtr).Address1)
                        objItem.SubItems.Add(lstCompanies(lngCtr).City)
                        objItem.SubItems.Add(lstCompanies(lngCtr).State)
                        objItem.SubItems.Add(lstCompanies(lngCtr).ZipCode)
                        objItem.SubItems.Add(lstCompanies(lngCtr).OfficePhone)
                    Next lngCtr
                Case xObjects.xObjReference
                    Dim objReference As New LoanReference(DataObject)

                    SetupHeaderStyle(HeaderStyle.hdrCoApplicant)
                    objReference.FirstName = txtCustomerFirst.Text
                    objReference.LastName = txtCustomerLast.Text
                    objReference.Address1 = txtCustomerAddress1.Text
                    objReference.City = txtCustomerCity.Text
                    objReference.State = txtCustomerState.Text
                    objReference.ZipCode = txtCustomerZip.Text
                    objReference.HomePhone = txtCustomerHomePhone.Text
                    objReference.WorkPhone = txtCustomerWorkPhone.Text

                    Dim lngCtr As Integer
                    Dim lstReferences() As LoanReference = objReference.Find("", LoanReference.Direction.DirDown, chkIncludeDeleted.Checked, SystemOptions.MaxSearch)
                    For lngCtr = 0 To lstReferences.Length - 1
                        objItem = lvResults.Items.Add(lstReferences(lngCtr).FirstName & " " & lstReferences(lngCtr).LastName)
                        objItem.Tag = lstReferences(lngCtr).UID
                        objItem.SubItems.Add(lstReferences(lngCtr).Address1)
                        objItem.SubItems.Add(lstReferences(lngCtr).City)
                        objItem.SubItems.Add(lstReferences(lngCtr).State)
                        objItem.SubItems.Add(lstReferences(lngCtr).ZipCode)
                        objItem.SubItems.Add(lstReferences(lngCtr).HomePhone)
                    Next lngCtr
                Case xObjects.xObjVehicle
                    Dim objVehicle As New Vehicle(DataObject)
                    Dim objVehicles() As Vehicle
                    Dim lngCtr As Integer

                    SetupHeaderStyle(HeaderStyle.hdrVehicle)

                    ' Vehicle searches read the vehicle panel's boxes.
                    objVehicle.VIN = txtVIN.Text
                    objVehicle.Year = txtYear.Text
                    objVehicle.Make = txtMake.Text
                    objVehicle.Model = txtModel.Text
                    objVehicle.Body = txtBody.Text
                    objVehicle.ExteriorColor = txtColor.Text

                    ' Every vehicle box is copied into the template as typed, blanks included, and
                    ' Find is capped at MaxSearch.
                    objVehicles = objVehicle.Find(SystemOptions.MaxSearch)
                    For lngCtr = 0 To objVehicles.Length - 1
                        objItem = lvResults.Items.Add(objVehicles(lngCtr).VIN)
                        objItem.Tag = objVehicles(lngCtr).UID
                        objItem.SubItems.Add(objVehicles(lngCtr).Year)
                        objItem.SubItems.Add(objVehicles(lngCtr).Make)
                        objItem.SubItems.Add(objVehicles(lngCtr).Model)
                        objItem.SubItems.Add(objVehicles(lngCtr).Body)
                        objItem.SubItems.Add(objVehicles(lngCtr).ExteriorColor)
                    Next lngCtr
                Case xObjects.xObjLoans
                    Dim objLoan As New Loan(DataObject)
                    Dim objLoans() As Loan
                    Dim lngCtr As Integer

                    SetupHeaderStyle(HeaderStyle.hdrLoans)

                    ' Loan searches read the loan panel's boxes; a blank one leaves its criterion
                    ' unset. CDate and CInt throw on unparsable text, which the Catch below logs.
                    objLoan.LoanNumber = txtLoanNumber.Text
                    If txtLoanDate.Text <> "" Then objLoan.LoanDate = CDate(txtLoanDate.Text)
                    If txtEndDate.Text <> "" Then objLoan.EndDate = CDate(txtEndDate.Text)
                    If txtStatus.Text <> "" Then objLoan.Status = CInt(txtStatus.Text)

                    ' Loan results show dates, currency amount, type and status; the Date and
                    ' numeric values are turned into text as they are added.
                    objLoans = objLoan.Find(SystemOptions.MaxSearch)
                    For lngCtr = 0 To objLoans.Length - 1
                        objItem = lvResults.Items.Add(objLoans(lngCtr).LoanNumber)
                        objItem.Tag = objLoans(lngCtr).UID
                        objItem.SubItems.Add(objLoans(lngCtr).LoanDate)
                        objItem.SubItems.Add(objLoans(lngCtr).EndDate)
                        objItem.SubItems.Add(objLoans(lngCtr).LoanAmount.ToString("C2"))
                        objItem.SubItems.Add(objLoans(lngCtr).LoanType)
                        objItem.SubItems.Add(objLoans(lngCtr).Status)
                    Next lngCtr
            End Select
            ' Sort applies whichever sorter and order the list currently has to the new rows.
            lvResults.Sort()
            ' Focusing the list and selecting the first row lets Enter pick that row straight
            ' away, since focus also clears AcceptButton.
            If lvResults.Items.Count > 0 Then
                lvResults.Focus()
                lvResults.Items(0).Selected = True
            End If
        Catch ex As Exception
            ' Errors are logged rather than shown, so a failed search just leaves the list empty
            ' or partly filled.
            LogError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Builds a new SortClass on each header click. Whether the column sorts as a number, a date or
    ''' text is decided from the first row's text only.
    ''' </summary>
    Private Sub lvResults_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvResults.ColumnClick
        Dim bNumeric As Boolean = False
        Dim objSort As New SortClass

        objSort.column = e.Column
        Try
            ' The number test runs before the date test, so text such as 2024 sorts as a number.
            ' With no rows, Items(0) throws and the Catch logs it, leaving the current sorter in
            ' place.
            If IsNumeric(lvResults.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                objSort.Numeric = True
            Else
                If IsDate(lvResults.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                    objSort.IsDate = True
                Else
                    objSort.Numeric = False
                End If
            End If
            ' Clicking the same column twice sets AltSort and resets mIntSelectedCol to -1. A
            ' third click then acts like a first click again, so repeated clicks alternate between
            ' the two modes.
            If mIntSelectedCol = e.Column Then
                objSort.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If
            ' Assigning ListViewItemSorter makes the ListView sort immediately with the new
            ' comparer.
            lvResults.ListViewItemSorter = objSort
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form with OK; the selected row, and the UID in its Tag, are left on lvResults for
    ''' whatever reads the form afterwards.
    ''' </summary>
    Private Sub lvResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResults.DoubleClick
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lvResults_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lvResults.KeyPress
        ' Enter on the list picks the row the same way a double-click does; this works because
        ' GotFocus has removed the AcceptButton.
        If e.KeyChar = ControlChars.Cr Then
            lvResults_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub lvResults_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResults.GotFocus
        ' With no AcceptButton, Enter reaches the list's KeyPress instead of triggering a new
        ' search.
        Me.AcceptButton = Nothing
    End Sub

    Private Sub lvResults_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResults.LostFocus
        ' Leaving the list gives Enter back to btnSearch.
        Me.AcceptButton = btnSearch
    End Sub

    Private Sub xScroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles xCompany.Scroll, xBanks.Scroll, xCustomers.Scroll, xChecks.Scroll
        ' Scrolling any of the four XPander panels forces a repaint of that panel.
        CType(sender, XPanderControl.XPander).Refresh()
    End Sub
    Private Sub DeleteCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCompanyToolStripMenuItem.Click
        ' Nothing happens when no row is selected, so the confirmation only appears when there is
        ' something to delete.
        If lvResults.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        Dim objCompany As Company = Nothing
        Dim objMyCompany As New Company(DataObject)
        ' MessageBox.Show returns a DialogResult that is stored as a MsgBoxResult; both enums give
        ' Yes the same value, so the comparison below holds.
        Dim result As MsgBoxResult = MessageBox.Show("Are you sure you wish to delete the selected companies?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = MsgBoxResult.Yes Then
            ' Each selected row's Tag UID loads a company through GetCompany, which is then passed
            ' to Delete one at a time.
            For lngCtr As Integer = 0 To lvResults.SelectedIndices.Count - 1 Step 1
                objCompany = objMyCompany.GetCompany(lvResults.Items(lvResults.SelectedIndices(lngCtr)).Tag)
                objMyCompany.Delete(objCompany)
            Next lngCtr
        End If
    End Sub
End Class
