Imports ZaldaLia
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every wizard field onto the customer, employer, co-applicant, reference, bank,
    ''' vehicle and loan records, then adds or updates each one in that order. Later records take
    ''' their link keys from the UIDs of records saved earlier, so the order matters. It returns
    ''' True only when every step completes. On any exception it deletes just the records this call
    ''' added, logs the error and returns False. Records that existed before the call are left as
    ''' they were.
    ''' </summary>
    Private Function SaveChanges() As Boolean
        ' The records this save adds; a failed save removes only these.
        Dim Added As New List(Of Object)

        Try

            ' Customer Information
            If IsNothing(Customer) Then Customer = New Customer(DataObject)

            ' The three picture boxes go onto the customer unconditionally. An empty box simply
            ' sets the property to whatever Image holds.
            Customer.Picture = Me.picCustomerPicture.Image
            Customer.AdditionalImage1 = Me.picCustomerID.Image
            Customer.AdditionalImage2 = Me.picFingerprint.Image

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

            ' Sex is set from the combo's index cast to Customer.Sexes. The combo's item order
            ' therefore has to follow that enum's numbering. With no selection the earlier value
            ' is kept.
            If Not IsNothing(txtCustSex.SelectedItem) Then Customer.Sex = CType(txtCustSex.SelectedIndex, Customer.Sexes)
            Customer.DLExpireDate = txtCustIDExpirationDate.Value
            Customer.IssuedBy = txtCustIDIssuedBy.Text
            Customer.IDType = txtCustIDType.Text

            ' Only the Own option counts; any other state of the pair, including neither checked,
            ' is saved as Rent.
            If optCustOwn.Checked Then
                Customer.HomeOwnership = Customer.HomeOwnerships.Own
            Else
                Customer.HomeOwnership = Customer.HomeOwnerships.Rent
            End If
            Customer.HomePayment = txtCustPaymentAmount.Text
            Customer.HomeLength = txtCustLengthAtResidence.Text

            ' An empty UID marks a record never stored, so it is added and listed for rollback;
            ' otherwise it is updated in place. Every record below follows the same rule.
            If Customer.UID = "" Then
                Customer.AddNew()
                Added.Add(Customer)
            Else
                Customer.Update()
            End If

            ' Customer Employer Info
            If txtCustEmpName.Text <> "" Then
                If IsNothing(CustomerEmployer) Then CustomerEmployer = New Employer(DataObject)

                ' The employer is tied to the customer through Customer.UID. That value is read
                ' only after the customer has been added or updated above. The employer block runs
                ' only when a company name was entered.
                CustomerEmployer.ReferenceUID = Customer.UID
                CustomerEmployer.CompanyName = txtCustEmpName.Text
                CustomerEmployer.Address1 = txtCustEmpAddress1.Text
                CustomerEmployer.Address2 = txtCustEmpAddress2.Text
                CustomerEmployer.City = txtCustEmpCity.Text
                CustomerEmployer.State = txtCustEmpState.Text
                CustomerEmployer.ZipCode = txtCustEmpZipCode.Text

                CustomerEmployer.OfficePhone = txtCustEmpPhone.Text
                CustomerEmployer.OfficeFax = txtCustEmpFax.Text
                CustomerEmployer.Extension = txtCustEmpExt.Text
                CustomerEmployer.Email = txtCustEmpEmail.Text
                CustomerEmployer.Website = txtCustEmpWebsite.Text

                CustomerEmployer.StartDate = txtCustEmpStartDate.Value
                ' Income goes through Unformat because the field shows a currency string.
                ' SetCustomerEmployer fills it with ToString("C2").
                CustomerEmployer.Income = Unformat(txtCustEmpIncome.Text)
                CustomerEmployer.Notes = txtCustEmpNotes.Text
                CustomerEmployer.PayFrequency = txtCustEmpPayFrequency.Text
                CustomerEmployer.Position = txtCustEmpPosition.Text
                CustomerEmployer.Supervisor = txtCustEmpSupervisor.Text

                If CustomerEmployer.UID = "" Then
                    CustomerEmployer.AddNew()
                    Added.Add(CustomerEmployer)
                Else
                    CustomerEmployer.Update()
                End If

            End If

            ' Co App Info
            If txtCoFirstName.Text <> "" Then
                If IsNothing(CoApplicant) Then CoApplicant = New CoApplicant(DataObject)

                ' The co-applicant is linked to the customer the same way the customer's employer
                ' is. The block is skipped when no co-applicant first name was entered.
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


                ' Unlike the customer, this cast uses SelectedIndex without checking for a
                ' selection. With nothing selected the combo reports -1.
                CoApplicant.Sex = CType(txtCoSex.SelectedIndex, CoApplicant.Sexes)
                CoApplicant.IDExpireDate = txtCoIDExpirationDate.Value
                CoApplicant.IDIssuedBy = txtCoIDIssuedBy.Text
                CoApplicant.IDType = txtCoIDType.Text
                If optCoOwn.Checked Then
                    CoApplicant.HomeOwnership = CoApplicant.HomeOwnerships.Own
                Else
                    CoApplicant.HomeOwnership = CoApplicant.HomeOwnerships.Rent
                End If
                CoApplicant.HomePayment = txtCoPaymentAmount.Text
                CoApplicant.HomeLength = txtCoLengthAtResidence.Text
                If CoApplicant.UID = "" Then
                    CoApplicant.AddNew()
                    Added.Add(CoApplicant)
                Else
                    CoApplicant.Update()
                End If
            End If

            ' Co Applicant Employment (an employer needs the co-applicant it belongs to)
            If txtCoEmpName.Text <> "" And Not IsNothing(CoApplicant) Then
                If IsNothing(CoApplicantEmployer) Then CoApplicantEmployer = New Employer(DataObject)

                ' The co-applicant employer is keyed to CoApplicant.UID. The condition above
                ' requires a CoApplicant object to exist, whether it was saved in this call or
                ' loaded earlier.
                CoApplicantEmployer.ReferenceUID = CoApplicant.UID
                CoApplicantEmployer.CompanyName = txtCoEmpName.Text
                CoApplicantEmployer.Address1 = txtCoEmpAddress1.Text
                CoApplicantEmployer.Address2 = txtCoEmpAddress2.Text
                CoApplicantEmployer.City = txtCoEmpCity.Text
                CoApplicantEmployer.State = txtCoEmpState.Text
                CoApplicantEmployer.ZipCode = txtCoEmpZipCode.Text

                CoApplicantEmployer.OfficePhone = txtCoEmpPhone.Text
                CoApplicantEmployer.OfficeFax = txtCoEmpFax.Text
                CoApplicantEmployer.Extension = txtCoEmpExt.Text
                CoApplicantEmployer.Email = txtCoEmpEmail.Text
                CoApplicantEmployer.Website = txtCoEmpWebsite.Text

                CoApplicantEmployer.StartDate = txtCoEmpStartDate.Value
                CoApplicantEmployer.Income = Unformat(txtCoEmpIncome.Text)
                CoApplicantEmployer.Notes = txtCoEmpNotes.Text
                CoApplicantEmployer.PayFrequency = txtCoEmpPayFrequency.Text
                CoApplicantEmployer.Position = txtCoEmpPosition.Text
                CoApplicantEmployer.Supervisor = txtCoEmpSupervisor.Text

                If CoApplicantEmployer.UID = "" Then
                    CoApplicantEmployer.AddNew()
                    Added.Add(CoApplicantEmployer)
                Else
                    CoApplicantEmployer.Update()
                End If

            End If

            ' References
            For i As Integer = 0 To lvReferences.Items.Count - 1
                ' Each list view item carries its LoanReference in Tag. The reference is given the
                ' current connection and customer key before it is stored.
                Reference = DirectCast(lvReferences.Items(i).Tag, LoanReference)
                Reference.DataConnection = DataObject
                Reference.ReferenceUID = Customer.UID

                ' New references are added and recorded for rollback; existing ones are updated.
                If Reference.UID = "" Then Reference.AddNew() : Added.Add(Reference) Else Reference.Update()
            Next i


            ' Bank Info
            If txtBankRoutingNo.Text <> "" And txtLoanType.Text = "Payday Loan" Then
                If IsNothing(Bank) Then Bank = New Bank(DataObject)

                Bank.RoutingNo = txtBankRoutingNo.Text
                Bank.BankName = txtBankName.Text
                Bank.Address1 = txtBankAddress1.Text
                Bank.Address2 = txtBankAddress2.Text
                Bank.City = txtBankCity.Text
                Bank.State = txtBankState.Text
                Bank.ZipCode = txtBankZipCode.Text
                Bank.Phone = txtBankPhone.Text
                Bank.Fax = txtBankFax.Text

                ' A blank NSF field leaves the bank's existing NSFCharge untouched instead of
                ' writing the result of Unformat on an empty string.
                If txtBankNSFCharge.Text <> "" Then
                    Bank.NSFCharge = Unformat(txtBankNSFCharge.Text)
                End If

                If Bank.UID = "" Then
                    Bank.AddNew()
                    Added.Add(Bank)
                Else
                    Bank.Update()
                End If
            End If

            ' Vehicle Info
            If txtVehicleVIN.Text <> "" And txtLoanType.Text = "Title Loan" Then
                ' Vehicle data is saved only for a title loan with a VIN, just as bank data is
                ' saved only for a payday loan with a routing number.
                If IsNothing(Vehicle) Then Vehicle = New Vehicle(DataObject)

                Vehicle.VIN = txtVehicleVIN.Text
                Vehicle.Year = txtVehicleYear.Text
                Vehicle.Make = txtVehicleMake.Text
                Vehicle.Model = txtVehicleModel.Text
                Vehicle.Body = txtVehicleBody.Text
                Vehicle.InteriorColor = txtVehicleIntColor.Text
                Vehicle.ExteriorColor = txtVehicleExtColor.Text
                Vehicle.Mileage = txtVehicleMileage.Text
                Vehicle.Features = txtVehicleFeatures.Text
                Vehicle.TagNumber = txtVehicleTagNumber.Text
                Vehicle.Notes = txtVehicleNotes.Text

                ' Save the Title Record images
                If My.Settings.ImageStoringType = 0 Then
                    ' With ImageStoringType 0, or when BackupFSIncludeCheckRecords is False, the
                    ' picture boxes are assigned to the record itself. Only when both settings
                    ' point to the file store are the TIFFs written out with SaveImageToFileStore,
                    ' and the record keeps their paths.
                    Vehicle.TitleImageS1 = Me.picTitleS1
                    Vehicle.TitleImageS2 = Me.picTitleS2
                Else
                    If My.Settings.BackupFSIncludeCheckRecords = False Then
                        Vehicle.TitleImageS1 = Me.picTitleS1
                        Vehicle.TitleImageS2 = Me.picTitleS2
                    Else
                        Vehicle.TitleImageS1Path = SaveImageToFileStore(ImageTypes.TitleRecord, Imaging.ImageFormat.Tiff, Vehicle, Me.picTitleS1, "S1")
                        Vehicle.TitleImageS2Path = SaveImageToFileStore(ImageTypes.TitleRecord, Imaging.ImageFormat.Tiff, Vehicle, Me.picTitleS2, "S2")
                    End If
                End If


                If Vehicle.UID = "" Then
                    Vehicle.AddNew()
                    Added.Add(Vehicle)
                Else
                    Vehicle.Update()
                End If
            End If

            ' Loan Info
            If IsNothing(Loan) Then Loan = New Loan(DataObject)

            ' The loan collects the UIDs of all related records. Optional links are set only when
            ' that record object exists, so a link left from an earlier load is not cleared here.
            Loan.CustomerUID = Customer.UID
            If Not IsNothing(CustomerEmployer) Then Loan.CustomerEmployerUID = CustomerEmployer.UID
            If Not IsNothing(CoApplicant) Then Loan.CoApplicantUID = CoApplicant.UID
            If Not IsNothing(CoApplicantEmployer) Then Loan.CoApplicantEmployerUID = CoApplicantEmployer.UID
            If Not IsNothing(Bank) Then
                Loan.BankUID = Bank.UID
            End If

            If Not IsNothing(Vehicle) Then
                Loan.VehicleUID = Vehicle.UID
            End If

            ' Location and user come from the session (strCurrentLocation and UserSecurity), not
            ' from the form.
            Loan.LocationID = strCurrentLocation
            Loan.UserName = UserSecurity.UserName
            Loan.LoanNumber = txtLoanNumber.Text
            Loan.LoanDate = txtLoanStartDate.Value
            Loan.EndDate = txtLoanEndDate.Value

            ' The loan amount is stored as a number, while LoanRate and LoanFee keep the raw text
            ' the user typed.
            Loan.LoanAmount = Unformat(txtLoanAmount.Text)
            Loan.LoanTerm = txtLoanTerm.Value
            Loan.LoanRate = txtLoanRate.Text
            Loan.LoanFee = txtLoanFee.Text

            ' A rate containing "%" is a percentage of the amount; any other rate is a flat
            ' charge. If Unformat gives 500 for the amount and 15 for "15%", InterestCharge is 500
            ' * (15 / 100) = 75. A rate of "$40" gives 40.
            If txtLoanRate.Text.Contains("%") Then
                Loan.InterestCharge = Unformat(txtLoanAmount.Text) * (Unformat(txtLoanRate.Text) / 100)
            Else
                Loan.InterestCharge = Unformat(txtLoanRate.Text)
            End If

            ' The fee follows the same percent-or-flat rule but is kept only in this local
            ' variable. It reaches the loan solely through the repayment total.
            Dim decLoanFee As Double = 0

            If txtLoanFee.Text.Contains("%") Then
                decLoanFee = Unformat(txtLoanAmount.Text) * (Unformat(txtLoanFee.Text) / 100)
            Else
                decLoanFee = Unformat(txtLoanFee.Text)
            End If

            ' Continuing the example, a flat fee of 20 gives a total of 500 + 20 + 75 = 595.
            Loan.TotalLoanRepayment = Loan.LoanAmount + decLoanFee + Loan.InterestCharge


            Loan.LoanFrequency = txtLoanFrequency.Text

            Loan.BankAccountNo = txtBankAccountNo.Text
            Loan.BankCheckNo = txtBankCheckNo.Text

            ' The check and pay stub images use the same three-way choice as the vehicle title
            ' images. The pay stub file is saved under CheckRecord with an empty side suffix.
            If My.Settings.ImageStoringType = 0 Then
                Loan.CheckImageS1 = Me.picCheckImageS1
                Loan.CheckImageS2 = Me.picCheckImageS2
                Loan.AdditionalImage1 = Me.picPayStubPicture
            Else
                If My.Settings.BackupFSIncludeCheckRecords = False Then
                    Loan.CheckImageS1 = Me.picCheckImageS1
                    Loan.CheckImageS2 = Me.picCheckImageS2
                    Loan.AdditionalImage1 = Me.picPayStubPicture
                Else
                    Loan.CheckImageS1Path = SaveImageToFileStore(ImageTypes.CheckRecord, Imaging.ImageFormat.Tiff, Loan, Me.picCheckImageS1, "S1")
                    Loan.CheckImageS2Path = SaveImageToFileStore(ImageTypes.CheckRecord, Imaging.ImageFormat.Tiff, Loan, Me.picCheckImageS2, "S2")
                    Loan.AdditionalImage1Path = SaveImageToFileStore(ImageTypes.CheckRecord, Imaging.ImageFormat.Tiff, Loan, Me.picPayStubPicture, "")

                End If
            End If

            ' Only the two known texts set LoanType. Any other selection leaves the previous value
            ' in place.
            If Not IsNothing(txtLoanType.SelectedItem) Then
                Select Case txtLoanType.SelectedItem.ToString
                    Case "Payday Loan"
                        Loan.LoanType = Loan.LoanTypes.PaydayLoan
                    Case "Title Loan"
                        Loan.LoanType = Loan.LoanTypes.TitleLoan
                End Select
            End If

            ' The rate table is saved only when one is selected, so an earlier value survives an
            ' empty combo.
            If Not IsNothing(txtLoanRateTable.SelectedItem) Then Loan.RateTable = txtLoanRateTable.SelectedItem.ToString

            ' APR and DPR are read back from their display labels, which hold formatted text;
            ' Unformat turns them into numbers.
            Loan.APR = Unformat(lblAPR.Text)
            Loan.DPR = Unformat(lblDPR.Text)
            Loan.Notes = txtLoanNotes.Text

            ' The loan is saved last because it references every other record's UID.
            If Loan.UID = "" Then
                Loan.AddNew()
                Added.Add(Loan)
            Else
                Loan.Update()
            End If

            ' Reaching here means every add or update completed without throwing.
            Return True

        Catch ex As Exception

            Try
                ' The UID is captured before Customer is set to Nothing. It is still needed to
                ' delete that customer's documents.
                Dim CustomerUID As String = Customer.UID

                ' Each record removed is dropped too, so that a retry adds it again.
                If Added.Contains(Customer) Then
                    Customer.Delete(Customer, True)
                    Customer = Nothing
                    Dim oDocuments As New CustomerDocuments(mdlMain.DataObject)
                    oDocuments.DeleteAll(CustomerUID)
                End If
                ' Every record in Added was created by this call, so deleting it restores the
                ' store to how it was before the save.
                If Added.Contains(CustomerEmployer) Then
                    CustomerEmployer.Delete(True)
                    CustomerEmployer = Nothing
                End If
                If Added.Contains(CoApplicant) Then
                    CoApplicant.Delete(True)
                    CoApplicant = Nothing
                End If
                If Added.Contains(CoApplicantEmployer) Then
                    CoApplicantEmployer.Delete(True)
                    CoApplicantEmployer = Nothing
                End If

                ' Need to delete loanrefernces that were added 
                For i As Integer = 0 To lvReferences.Items.Count - 1
                    ' References are found again through the list view tags, because Added holds
                    ' them with no field to reach them by. Only those found in Added are deleted.
                    Reference = DirectCast(lvReferences.Items(i).Tag, LoanReference)
                    If Added.Contains(Reference) Then Reference.Delete(True)
                Next

                If Added.Contains(Bank) Then
                    Bank.Delete(Bank, True)
                    Bank = Nothing
                End If

                If Added.Contains(Vehicle) Then
                    Vehicle.Delete(True)
                    Vehicle = Nothing
                End If

                If Added.Contains(Loan) Then
                    Loan.Delete(True)
                    Loan = Nothing
                End If
            Catch
            End Try

            ' Any error raised during the cleanup is swallowed by the empty Catch. The original
            ' exception is still the one logged, and the caller still gets False.
            LogError(ex)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Loads the loan with the given UID and displays it through the object overload. The Loan
    ''' field takes the lookup result even when nothing is found, because the overload exits before
    ''' it reassigns the field.
    ''' </summary>
    Public Sub SetLoan(ByVal UID As String)

        Loan = New Loan(DataObject)
        Loan = Loan.GetLoan(UID)

        SetLoan(Loan)

    End Sub

    ''' <summary>
    ''' Shows a stored loan on the form and makes it the wizard's current Loan. Any later
    ''' SaveChanges therefore updates this loan rather than adding a new one.
    ''' </summary>
    Public Sub SetLoan(ByVal oLoan As ZaldaLia.Loan)

        Try
            ' A missing loan leaves the form and the Loan field unchanged.
            If IsNothing(oLoan) Then Exit Sub
            Loan = oLoan
            txtLoanNumber.Text = oLoan.LoanNumber
            ' The combo index is taken directly from the LoanTypes value, so its items must be
            ' ordered to match. SaveChanges maps them back by text.
            txtLoanType.SelectedIndex = CInt(oLoan.LoanType)
            txtLoanStartDate.Value = oLoan.LoanDate
            txtLoanAmount.Text = oLoan.LoanAmount.ToString("C2")
            txtLoanRate.Text = oLoan.LoanRate
            txtLoanFee.Text = oLoan.LoanFee
            txtLoanFrequency.Text = oLoan.LoanFrequency
            txtLoanTerm.Value = oLoan.LoanTerm
            txtLoanEndDate.Value = oLoan.EndDate
            txtBankAccountNo.Text = oLoan.BankAccountNo
            txtBankCheckNo.Text = oLoan.BankCheckNo
            txtLoanNotes.Text = oLoan.Notes
            ' Bank and vehicle are loaded only when the loan holds their keys. SetBank is passed
            ' the UID, while the vehicle is looked up here and passed as an object.
            If oLoan.BankUID <> "" Then SetBank(oLoan.BankUID)
            If oLoan.VehicleUID <> "" Then SetVehicle(New Vehicle(DataObject).GetVehicle(oLoan.VehicleUID))

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the customer by UID into the Customer field, then fills the form from it.
    ''' </summary>
    Public Sub SetCustomer(ByVal UID As String)

        Customer = New Customer(DataObject)
        Customer = Customer.GetCustomer(UID)

        SetCustomer(Customer)

    End Sub

    ''' <summary>
    ''' Fills the customer tab but does not change the Customer field. From DOB onward the values
    ''' are read from that field, not from the parameter, so a caller passing an object must have
    ''' already made Customer point to it. A Nothing argument throws inside the Try and is only
    ''' logged.
    ''' </summary>
    Public Sub SetCustomer(ByVal oCustomer As Customer)

        Try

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
            ' A DOB that cannot be parsed as a date clears the box rather than showing the raw
            ' text. A valid one is shown as MM/dd/yyyy.
            If IsDate(Customer.DOB) Then
                txtCustDOB.Text = CDate(Customer.DOB).ToString("MM/dd/yyyy")
            Else
                txtCustDOB.ResetText()
            End If


            ' This is the reverse of the save's SelectedIndex-to-Sexes cast.
            txtCustSex.SelectedIndex = CInt(Customer.Sex)

            ' Any value other than Own selects Rent, which matches how SaveChanges writes the
            ' pair.
            If Customer.HomeOwnership = Customer.HomeOwnerships.Own Then
                optCustOwn.Checked = True
            Else
                optCustRent.Checked = True
            End If

            txtCustPaymentAmount.Text = Customer.HomePayment
            txtCustLengthAtResidence.Text = Customer.HomeLength

            ' Race, height and eyes are cleared each time, because SaveChanges stores none of
            ' them.
            txtCustRace.Text = ""
            txtCustHeightFT.Value = 0
            txtCustHeightIN.Value = 0

            txtCustEyes.Text = ""
            txtCustIDNumber.Text = Customer.IDNumber
            txtCustIDType.Text = Customer.IDType
            txtCustIDIssuedBy.Text = Customer.IssuedBy
            ' The expiration date is shown only as month and year.
            If IsDate(Customer.DLExpireDate) Then
                txtCustIDExpirationDate.Text = CDate(Customer.DLExpireDate).ToString("MM/yyyy")
            Else
                txtCustIDExpirationDate.ResetText()
            End If

            txtCustNotes.Text = oCustomer.Notes

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the customer's employer by UID and passes the result to the object overload.
    ''' </summary>
    Public Sub SetCustomerEmployer(ByVal UID As String)

        CustomerEmployer = New Employer(DataObject)
        CustomerEmployer = CustomerEmployer.GetEmployer(UID)

        SetCustomerEmployer(CustomerEmployer)

    End Sub

    ''' <summary>
    ''' Shows an employer on the employment tab and adopts it as CustomerEmployer, so that saving
    ''' updates it. Nothing leaves both the form and the field untouched.
    ''' </summary>
    Public Sub SetCustomerEmployer(ByVal oCustomerEmployer As Employer)

        Try
            If IsNothing(oCustomerEmployer) Then Exit Sub
            CustomerEmployer = oCustomerEmployer
            txtCustEmpName.Text = oCustomerEmployer.CompanyName
            txtCustEmpAddress1.Text = oCustomerEmployer.Address1
            txtCustEmpAddress2.Text = oCustomerEmployer.Address2
            txtCustEmpCity.Text = oCustomerEmployer.City
            txtCustEmpState.Text = oCustomerEmployer.State
            txtCustEmpZipCode.Text = oCustomerEmployer.ZipCode
            txtCustEmpPhone.Text = oCustomerEmployer.OfficePhone
            txtCustEmpFax.Text = oCustomerEmployer.OfficeFax
            txtCustEmpExt.Text = oCustomerEmployer.Extension
            txtCustEmpEmail.Text = oCustomerEmployer.Email
            txtCustEmpWebsite.Text = oCustomerEmployer.Website
            txtCustEmpStartDate.Value = oCustomerEmployer.StartDate
            ' The income is shown as currency, and SaveChanges strips that format with Unformat.
            txtCustEmpIncome.Text = oCustomerEmployer.Income.ToString("C2")
            txtCustEmpNotes.Text = oCustomerEmployer.Notes
            txtCustEmpPayFrequency.Text = oCustomerEmployer.PayFrequency
            txtCustEmpPosition.Text = oCustomerEmployer.Position
            txtCustEmpSupervisor.Text = oCustomerEmployer.Supervisor

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the co-applicant by UID into the CoApplicant field, then hands it to the overload that
    ''' takes the object.
    ''' </summary>
    Public Sub SetCoApplicant(ByVal UID As String)

        CoApplicant = New CoApplicant(DataObject)
        CoApplicant = CoApplicant.GetCoApplicant(UID)

        SetCoApplicant(CoApplicant)

    End Sub

End Class
