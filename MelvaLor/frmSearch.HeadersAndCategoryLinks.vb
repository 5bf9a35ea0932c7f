' Switches the search form between the kinds of record it can look up. Each link handler follows
' the same sequence: hide the other panels, show the panel for its record kind, record that kind
' in xObj, rebuild the result list through SetupHeaderStyle, then show the buttons and focus the
' first search box. SetupHeaderStyle first relabels the shared panels from xObj, then fills
' lvResults with the columns for the chosen style; several styles reuse the customer layout by
' calling themselves and swapping one column. Because SetupHeaderStyle reads xObj, every handler
' sets xObj before calling it. The Back button returns to the main panel, clears the results and
' restores the customer layout with the start prompt.
Partial Public Class frmSearch
    Inherits System.Windows.Forms.Form

    'xobj
    'end xobj

#Region "Chooser - Header Style"
    ''' <summary>
    ''' Sets panel captions from the current xObj, then sets the lvResults columns for
    ''' enumHeaderStyle. Any exception is logged and swallowed, so a failure partway through can
    ''' leave only some of the columns in place.
    ''' </summary>
    Private Sub SetupHeaderStyle(ByVal enumHeaderStyle As HeaderStyle)
        Try
            ' Several record kinds share xCompany or xCustomers, so the caption and Label18 are
            ' what tell them apart. Kinds not listed here, such as bank, check and main, leave the
            ' captions as the previous kind set them.
            Select Case xObj
                Case XObjects.xObjCustomer
                    xCustomers.CaptionText = TranslateText("Customers")

                Case XObjects.xObjCompany
                    xCompany.CaptionText = TranslateText("Company")
                    Label18.Text = TranslateText("Company Name") & ":"

                Case XObjects.xObjOfficer
                    xCompany.CaptionText = TranslateText("Officer")
                    Label18.Text = TranslateText("Officer Name") & ":"

                Case XObjects.xObjMaker
                    xCompany.CaptionText = TranslateText("Maker")
                    Label18.Text = TranslateText("Maker Name") & ":"

                Case XObjects.xObjCoApplicant
                    xCustomers.CaptionText = TranslateText("Co-Applicants")

                Case XObjects.xObjEmployer
                    xCompany.CaptionText = TranslateText("Employer")
                    Label18.Text = TranslateText("Employer Name") & ":"

                Case XObjects.xObjReference
                    xCustomers.CaptionText = TranslateText("References")

                Case XObjects.xObjVehicle
                    xCustomers.CaptionText = TranslateText("Vehicles")

                Case XObjects.xObjLoans
                    xCustomers.CaptionText = TranslateText("Loans")
            End Select

            ' The prompt is hidden on every call. The recursive call in hdrNone hides it again, so
            ' hdrNone shows it only after that call returns.
            lblStartSearch.Visible = False


            Select Case enumHeaderStyle
                ' hdrNone gives the customer columns plus the visible start prompt.
                Case HeaderStyle.hdrNone
                    'Setup Header
                    SetupHeaderStyle(HeaderStyle.hdrCustomer)
                    lblStartSearch.Visible = True

                ' The customer layout is the base for officer, maker, co-applicant, bank and
                ' reference. After RemoveHeaders its column indexes run from Name at 0 to Photo?
                ' at 7.
                Case HeaderStyle.hdrCustomer
                    'Setup Header
                    RemoveHeaders()

                    lvResults.Columns.Add(TranslateText("Name"), 116, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Address"), 140, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("City"), 107, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("State"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Zip Code"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Phone Number"), 81, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Credit"), 60, HorizontalAlignment.Right)
                    lvResults.Columns.Add(TranslateText("Photo?"), 60, HorizontalAlignment.Left)

                Case HeaderStyle.hdrOfficer
                    'Setup Header
                    SetupHeaderStyle(HeaderStyle.hdrCustomer)
                    ' Index 6 is Credit. Removing it and appending Account Number gives the order
                    ' Name, Address, City, State, Zip Code, Phone Number, Photo?, Account Number,
                    ' so the new column ends up last rather than where Credit was.
                    lvResults.Columns.RemoveAt(6)
                    lvResults.Columns.Add(TranslateText("Account Number"), 81, HorizontalAlignment.Left)

                ' Makers get exactly the customer layout.
                Case HeaderStyle.hdrMaker
                    'Setup Header
                    SetupHeaderStyle(HeaderStyle.hdrCustomer)

                Case HeaderStyle.hdrCoApplicant
                    'Setup Header
                    SetupHeaderStyle(HeaderStyle.hdrCustomer)
                    ' Same Credit-for-Account-Number swap as officers.
                    lvResults.Columns.RemoveAt(6)
                    lvResults.Columns.Add(TranslateText("Account Number"), 81, HorizontalAlignment.Left)

                Case HeaderStyle.hdrBank
                    'Setup Header
                    SetupHeaderStyle(HeaderStyle.hdrCustomer)
                    lvResults.Columns.RemoveAt(6)
                    ' Same swap as officers, but the last column is Routing Number.
                    lvResults.Columns.Add(TranslateText("Routing Number"), 81, HorizontalAlignment.Left)

                Case HeaderStyle.hdrCheck
                    'Setup Header
                    RemoveHeaders()

                    ' Check columns are all 100 wide except Customer at 116, and the amount and
                    ' Images? columns are right aligned.
                    lvResults.Columns.Add(TranslateText("Check Number"), 100, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Transaction Number"), 100, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Customer"), 116, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Check Date"), 100, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Check Amount"), 100, HorizontalAlignment.Right)
                    lvResults.Columns.Add(TranslateText("Check Fee"), 100, HorizontalAlignment.Right)
                    lvResults.Columns.Add(TranslateText("Total Amount"), 100, HorizontalAlignment.Right)
                    lvResults.Columns.Add(TranslateText("Images?"), 100, HorizontalAlignment.Right)

                Case HeaderStyle.hdrEmployer
                    'Setup Header
                    RemoveHeaders()

                    ' The first six customer columns, without Credit or Photo?. The company layout
                    ' below is identical.
                    lvResults.Columns.Add(TranslateText("Name"), 116, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Address"), 140, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("City"), 107, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("State"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Zip Code"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Phone Number"), 81, HorizontalAlignment.Left)

                Case HeaderStyle.hdrReference
                    'Setup Header
                    RemoveHeaders()
                    ' The recursive call runs RemoveHeaders again, so this produces the same
                    ' columns as the officer case.
                    SetupHeaderStyle(HeaderStyle.hdrCustomer)
                    lvResults.Columns.RemoveAt(6)
                    lvResults.Columns.Add(TranslateText("Account Number"), 81, HorizontalAlignment.Left)

                Case HeaderStyle.hdrCompany
                    'Setup Header
                    RemoveHeaders()

                    ' Same six columns as the employer layout.
                    lvResults.Columns.Add(TranslateText("Name"), 116, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Address"), 140, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("City"), 107, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("State"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Zip Code"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Phone Number"), 81, HorizontalAlignment.Left)

                Case HeaderStyle.hdrVehicle
                    'Setup Header
                    RemoveHeaders()

                    ' Reuses the customer widths in order, so Year gets 140 and VIN gets 116.
                    lvResults.Columns.Add(TranslateText("VIN"), 116, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Year"), 140, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Make"), 107, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Model"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Body"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Color"), 81, HorizontalAlignment.Left)

                Case HeaderStyle.hdrLoans
                    'Setup Header
                    RemoveHeaders()

                    ' Same widths as the vehicle layout. Loan Amount is left aligned, unlike
                    ' Credit and the check amounts.
                    lvResults.Columns.Add(TranslateText("Loan Number"), 116, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Loan Date"), 140, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("End Date"), 107, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Loan Amount"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Loan Type"), 60, HorizontalAlignment.Left)
                    lvResults.Columns.Add(TranslateText("Status"), 81, HorizontalAlignment.Left)

            End Select

        Catch ex As Exception
            ' Errors are recorded and not rethrown, so the form stays open with whatever columns
            ' were added.
            LogError(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' xObj must be set before SetupHeaderStyle, because that method picks the panel caption from
    ''' xObj.
    ''' </summary>
    Private Sub lnkCustomers_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCustomers.LinkClicked
        'Switch to Customers
        HideScreens()
        ' The same xCustomers panel is reused by co-applicants, references, vehicles' caption and
        ' loans' caption; the caption set from xObj is what distinguishes them.
        ShowXObject(xCustomers)
        xObj = XObjects.xObjCustomer
        SetupHeaderStyle(HeaderStyle.hdrCustomer)
        ShowButtons()
        txtCustomerFirst.Focus()

    End Sub

    Private Sub lnkCompanies_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCompanies.LinkClicked
        'Switch to Companies
        HideScreens()
        ' The company panel is shared with officers, employers and makers, so all of them focus
        ' txtCompanyName.
        ShowXObject(xCompany)
        xObj = XObjects.xObjCompany
        SetupHeaderStyle(HeaderStyle.hdrCompany)
        ShowButtons()
        txtCompanyName.Focus()
    End Sub

    Private Sub lnkOfficers_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOfficers.LinkClicked
        'Switch to Officers
        HideScreens()
        ' Officers share the company panel; only the caption, the label and the list's last column
        ' differ.
        ShowXObject(xCompany)
        xObj = XObjects.xObjOfficer
        SetupHeaderStyle(HeaderStyle.hdrOfficer)
        ShowButtons()
        txtCompanyName.Focus()
    End Sub

#Region "Chooser Options Changed"
    'Chooser Options Changed

    Private Sub lnkBanks_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBanks.LinkClicked
        HideScreens()
        ' xObjBank has no case in the caption Select, so the bank panel keeps whatever caption it
        ' already has.
        ShowXObject(xBanks)
        xObj = XObjects.xObjBank
        SetupHeaderStyle(HeaderStyle.hdrBank)
        ShowButtons()
        txtBankName.Focus()
    End Sub

    Private Sub lnkChecks_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkChecks.LinkClicked
        HideScreens()
        ' Checks also have no caption case; only the column layout changes.
        ShowXObject(xChecks)
        xObj = XObjects.xObjCheck
        SetupHeaderStyle(HeaderStyle.hdrCheck)
        ShowButtons()
        txtCheckNo.Focus()
    End Sub

    Private Sub lnkLoans_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLoans.LinkClicked
        HideScreens()
        ' Loans set both the xCustomers caption and the loan columns, while the visible panel is
        ' xLoans.
        ShowXObject(xLoans)
        xObj = XObjects.xObjLoans
        SetupHeaderStyle(HeaderStyle.hdrLoans)
        ShowButtons()
        txtLoanNumber.Focus()
    End Sub
#End Region

    Private Sub lnkCoApplicants_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCoApplicants.LinkClicked
        'Switch to Co-Applicants
        HideScreens()
        ' Co-applicants search with the customer fields but list Account Number in place of
        ' Credit.
        ShowXObject(xCustomers)
        xObj = XObjects.xObjCoApplicant
        SetupHeaderStyle(HeaderStyle.hdrCoApplicant)
        ShowButtons()
        txtCustomerFirst.Focus()
    End Sub

    Private Sub lnkEmployers_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEmployers.LinkClicked
        'Switch to Employers
        HideScreens()
        ' Employers reuse the company panel but get the shorter six-column list.
        ShowXObject(xCompany)
        xObj = XObjects.xObjEmployer
        SetupHeaderStyle(HeaderStyle.hdrEmployer)
        ShowButtons()
        txtCompanyName.Focus()
    End Sub

    Private Sub lnkReferences_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkReferences.LinkClicked
        'Switch to References
        HideScreens()
        ' References use the customer panel and the Account Number variant of the customer
        ' columns.
        ShowXObject(xCustomers)
        xObj = XObjects.xObjReference
        SetupHeaderStyle(HeaderStyle.hdrReference)
        ShowButtons()
        txtCustomerFirst.Focus()
    End Sub

    Private Sub lnkVehicles_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVehicles.LinkClicked
        'Switch to Vehicles
        HideScreens()
        ' Vehicles have their own panel and the VIN-based column layout.
        ShowXObject(xVehicle)
        xObj = XObjects.xObjVehicle
        SetupHeaderStyle(HeaderStyle.hdrVehicle)
        ShowButtons()
        txtVIN.Focus()
    End Sub

    ''' <summary>
    ''' Reverses the link handlers: buttons are hidden rather than shown, and the list is emptied.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        HideScreens()
        HideButtons()
        ' xMain is made visible directly as well as through ShowXObject.
        xMain.Visible = True
        ShowXObject(xMain)
        xObj = XObjects.xObjMain
        ' Items are cleared before the columns are reset, so no rows from the previous search
        ' remain under the new headers.
        ClearListItems()
        ' xObjMain has no caption case, so panel captions keep their last values. hdrNone restores
        ' the customer columns and shows the start prompt.
        SetupHeaderStyle(HeaderStyle.hdrNone)
    End Sub

End Class
