Imports ZaldaLia

''' <summary>
''' What the other pieces of frmLoanWizard call on the form and no piece held: the card read, the
''' bank and co-applicant loaders and the check of every page before the summary.
''' </summary>
Partial Public Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A card or barcode read (MagInfo or BarCodeInfo, late bound) fills the customer page.
    ''' </summary>
    Private Sub SetMagInfo(ByVal MagInfo As Object)
        Try
            ' A read of Nothing leaves the page unchanged. Members are looked up at run time, so a
            ' missing member throws and is logged, and fields set before it keep their new values.
            If IsNothing(MagInfo) Then Exit Sub
            txtCustFirstName.Text = MagInfo.FirstName
            txtCustLastName.Text = MagInfo.LastName
            txtCustAddress1.Text = MagInfo.Address
            txtCustCity.Text = MagInfo.City
            txtCustState.Text = MagInfo.State
            txtCustZipCode.Text = MagInfo.ZipCode
            If IsDate(MagInfo.BirthDay) Then txtCustDOB.Value = CDate(MagInfo.BirthDay)
            ' An expiry whose year is 9999 is not copied, so the expiry picker keeps its previous
            ' value.
            If IsDate(MagInfo.ExpirationDate) AndAlso Year(MagInfo.ExpirationDate) <> 9999 Then txtCustIDExpirationDate.Value = CDate(MagInfo.ExpirationDate)
            txtCustIDNumber.Text = MagInfo.IDNumber
            txtCustIDType.Text = "Drivers License"
            ' Only Male and Female change the selection, to index 1 or 2; any other value leaves
            ' the current index as it is.
            Select Case MagInfo.Sex
                Case TCReader.Sexes.Male : txtCustSex.SelectedIndex = 1
                Case TCReader.Sexes.Female : txtCustSex.SelectedIndex = 2
            End Select
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub SetBank(ByVal UID As String)
        ' This first Bank exists only so GetBank can be called through DataObject. Its result
        ' replaces it, so when no bank matches, the Bank field becomes Nothing and the overload
        ' below returns without touching the text boxes.
        Bank = New Bank(DataObject)
        Bank = Bank.GetBank(UID)
        SetBank(Bank)
    End Sub

    Public Sub SetBank(ByVal oBank As ZaldaLia.Bank)
        Try
            If IsNothing(oBank) Then Exit Sub
            ' The field is set before the text boxes, so if a later line throws, Bank holds the
            ' new bank while some boxes still show old values.
            Bank = oBank
            txtBankRoutingNo.Text = oBank.RoutingNo
            txtBankName.Text = oBank.BankName
            txtBankAddress1.Text = oBank.Address1
            txtBankAddress2.Text = oBank.Address2
            txtBankCity.Text = oBank.City
            txtBankState.Text = oBank.State
            txtBankZipCode.Text = oBank.ZipCode
            txtBankPhone.Text = oBank.Phone
            txtBankFax.Text = oBank.Fax
            ' The charge is shown as currency with two decimals, so 25 becomes $25.00 under a US
            ' culture.
            txtBankNSFCharge.Text = oBank.NSFCharge.ToString("C2")
            txtBankMemo.Text = oBank.Memo
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub SetCoApplicant(ByVal oCoApplicant As ZaldaLia.CoApplicant)
        Try
            If IsNothing(oCoApplicant) Then Exit Sub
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
            ' Sex is used directly as the list index, so its numeric values must match the order
            ' of the txtCoSex items.
            txtCoSex.SelectedIndex = CInt(oCoApplicant.Sex)
            txtCoIDNumber.Text = oCoApplicant.IDNumber
            txtCoIDType.Text = oCoApplicant.IDType
            txtCoIDIssuedBy.Text = oCoApplicant.IDIssuedBy
            txtCoIDExpirationDate.Value = oCoApplicant.IDExpireDate
            ' Any ownership value other than Own selects Rent.
            If oCoApplicant.HomeOwnership = ZaldaLia.CoApplicant.HomeOwnerships.Own Then optCoOwn.Checked = True Else optCoRent.Checked = True
            txtCoPaymentAmount.Text = oCoApplicant.HomePayment
            txtCoLengthAtResidence.Text = oCoApplicant.HomeLength
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks every page in use before the summary, in wizard order, and stops at the first that fails.
    ''' </summary>
    Private Function Validation() As Boolean
        For Each page As DevComponents.DotNetBar.WizardPage In Wizard1.WizardPages
            ' The summary page and pages not in use are skipped. Selecting the failing page moves
            ' the user to it before False is returned.
            If page.Name <> "wpSummary" AndAlso PageInUse(page) AndAlso Not ValidatePage(page, True) Then
                Wizard1.SelectedPage = page
                Return False
            End If
        Next
        ' This is reached only when every checked page passes, including when no page besides the
        ' summary is in use.
        Return True
    End Function

End Class
