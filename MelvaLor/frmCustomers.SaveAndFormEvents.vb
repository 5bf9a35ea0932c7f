' Collects the customer form's fields into Customer, Company, check-maker Company, Bank and
' CustomerBanks records and saves them, with custom extension hooks run before and after. The save
' runs in a fixed order because later records point at the UIDs of earlier ones: Company, then
' check maker and conductor, then Bank, then Customer and its images, then the CustomerBanks link.
' When the routing number box is left, a bank is filled in from local records or from an online
' lookup. Typing a name lists matching customers, and double-clicking a match loads it. Form
' events suspend and resume the main form's reader and release the fingerprint device on close.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Convert
Imports MelvaLor.CheckGuard1
Imports System.Net

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form
#Region "       Declarations"
    ''' <summary>
    ''' Declared WithEvents so the form can handle the device's events; FormClosed stops it, closes
    ''' it and sets it to Nothing.
    ''' </summary>
    Private WithEvents TCFingerprint As TCFingerprint.TCFingerprint
#End Region
#Region "       Primary Objects"
#End Region
    ''' <summary>
    ''' One handler serves Apply, OK and the Save menu, and only the OK button also sets the dialog
    ''' result.
    ''' </summary>
    Private Sub SaveChanges(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click, btnOK.Click, mnuSave.Click
        Cursor = Cursors.AppStarting
        Try
            ' The same array of shared objects goes to the pre-save and post-save extension calls,
            ' so extensions see the records being saved.
            Dim args() As Object = {My.Settings, DataObject, MyTheme, StoreLocation, UserSecurity, Customer, Company, Bank}
            ' A False result from the pre-save extension skips the whole save, but the post-save
            ' extension further down still runs.
            If ExecuteCustomExtension(Nothing, Nothing, EventHandler.Custom, Me, args, ConnectorPositions.Pre, "SaveCustomer") Then
                If Not Validation() Then
                    ' The cursor is reset here because Exit Sub skips the reset at the end, and
                    ' the post-save extension is not run on this path.
                    Cursor = Cursors.Default : Exit Sub
                End If
                bInNewBankAdd = False
                ' -- Customer --
                If Customer Is Nothing Then Customer = New ZaldaLia.Customer(DataObject)
                If Bank Is Nothing Then Bank = New ZaldaLia.Bank(DataObject)
                If Company Is Nothing Then Company = New ZaldaLia.Company(DataObject)
                If CustBank Is Nothing Then CustBank = New ZaldaLia.CustomerBanks(DataObject)
                If CheckMaker Is Nothing Then CheckMaker = New ZaldaLia.Company(DataObject)
                '########################################################################################
                '################################## Company saving ######################################
                '########################################################################################
                Company.CompanyName = txtCompanyName.Text
                Company.Address1 = txtCompanyAdd1.Text
                Company.Address2 = txtCompanyAdd2.Text
                Company.City = txtCompanyCity.Text
                Company.State = txtCompanyST.Text
                Company.ZipCode = txtCompanyZip.Text
                Company.Phone = txtCompanyPhone.Text
                Company.Fax = txtCompanyFax.Text
                Company.DummyMode = StoreLocation.DummyMode
                Company.Active = chkCompanyActive.Checked
                ' Only one record keeps the fee table: with Apply Fee checked the Customer gets
                ' cboTable's text and the Company gets an empty string, and unchecked swaps them.
                If chkApplyFee.Checked Then
                    Company.FeeTable = ""
                    Customer.FeeTable = cboTable.Text
                Else
                    Company.FeeTable = cboTable.Text
                    Customer.FeeTable = ""
                End If
                ' The officer ID, birth date, sex and SSN go on the Company only in company mode,
                ' which also marks it as the check casher's owner.
                If optCompany.Checked Then
                    Company.IDNumber = txtOfficerIDNo.Text
                    Company.IDType = cboOfficerIDType.Text
                    Company.IssuedBy = cboOfficerIDIssuedBy.Text
                    If IsDate(dtOfficerDOB.Text) Then
                        Company.DOB = CDate(dtOfficerDOB.Text)
                    Else
                        Company.DOB = Nothing
                    End If
                    ' Only month and year of a valid expiry date are kept, as a "MM/yyyy" string,
                    ' and text that is not a date is stored as an empty string.
                    If IsDate(txtOfficerDLExpireDate.Text) Then Company.DLExpireDate = CDate(txtOfficerDLExpireDate.Text).ToString("MM/yyyy") Else Company.DLExpireDate = ""
                    ' An unselected sex box is forced to the first entry, so Sex is stored as 0
                    ' and never as -1.
                    If cboOfficerSex.SelectedIndex = -1 Then cboOfficerSex.SelectedIndex = 0
                    Company.Sex = cboOfficerSex.SelectedIndex
                    Company.SSN = txtOfficerSSN.Text
                    Company.CompanyType = ZaldaLia.Company.CompanyTypes.Check_Casser_Owner
                End If
                ' An empty UID means the record has not been stored yet, so AddNew is used;
                ' otherwise it is updated. The same test is used for every record saved below.
                If Company.UID = "" Then
                    Company.AddNew()
                Else
                    Company.Update()
                End If
                ' The Company is saved before this point, so in company mode it is updated a
                ' second time to carry the default conductor; in individual mode the conductor
                ' goes on the Customer instead.
                If optCompany.Checked Then
                    '########################################################################################
                    '########################### Check Maker info saving ####################################
                    '########################################################################################
                    CheckMaker.CompanyName = txtMakerName.Text
                    CheckMaker.Address1 = txtMakerAdd1.Text
                    CheckMaker.Address2 = txtMakerAdd2.Text
                    CheckMaker.City = txtMakerCity.Text
                    CheckMaker.State = txtMakerST.Text
                    CheckMaker.ZipCode = txtMakerZip.Text
                    CheckMaker.Phone = txtMakerPhone.Text
                    CheckMaker.Fax = txtMakerFax.Text
                    CheckMaker.CompanyType = ZaldaLia.Company.CompanyTypes.Other
                    If CheckMaker.UID = "" Then
                        CheckMaker.AddNew()
                    Else
                        CheckMaker.Update()
                    End If
                    '########################################################################################
                    Company.DefaultConductor = txtConductor.Text
                    Company.Update()
                Else
                    Customer.DefaultConductor = txtConductor.Text
                    Customer.Update()
                End If
                '########################################################################################
                '################################ Bank data saving ######################################
                '########################################################################################
                If txtBankRoutingNo.Text <> "" Then Bank.RoutingNo = txtBankRoutingNo.Text
                Bank.BankName = txtBankName.Text
                Bank.Address1 = txtBankAdd1.Text
                Bank.Address2 = txtBankAdd2.Text
                Bank.City = txtBankCity.Text
                Bank.State = txtBankST.Text
                Bank.ZipCode = txtBankZip.Text
                Bank.Phone = txtBankPhone.Text
                Bank.Fax = txtBankFax.Text
                If txtBankNSFCharge.Text <> "" Then Bank.NSFCharge = Convert.ToDouble(txtBankNSFCharge.Text)
                Bank.DummyMode = StoreLocation.DummyMode
                Bank.IsTreasuryBank = chkIsTreasuryBank.Checked
                If Bank.UID = "" Then
                    Bank.AddNew()
                Else
                    Bank.Update()
                End If
                '########################################################################################
                '################################ ABA info processing ###################################
                '########################################################################################
                If InetConnected And Not WorkingOffline Then
                    Dim sABAXMLFile As String = Path.Combine(CommonDataPath, "aba.xml")
                    Dim ProcResults As TCProcessor.TCProcessorHelper.Results = ProcessCompanySave(sABAXMLFile, txtCompanyAccountNo.Text, Company, Bank)
                End If
                ' Company and Bank were saved first so that their UIDs exist here to link to the
                ' Customer.
                Customer.BankID = Bank.UID
                Customer.CompanyID = Company.UID
                If optCompany.Checked Then
                    Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Other
                Else
                    Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Customer
                End If
                Customer.FirstName = txtCustFirst.Text
                Customer.MiddleInitial = txtCustMI.Text
                Customer.LastName = txtCustLast.Text
                Customer.Address1 = txtCustAdd1.Text
                Customer.Address2 = txtCustAdd2.Text
                Customer.City = txtCustCity.Text
                Customer.State = txtCustST.Text
                Customer.ZipCode = txtCustZip.Text
                Customer.HomePhone = txtCustPhone.Text
                Customer.WorkPhone = txtCustWork.Text
                Customer.IDNumber = txtIDNo.Text
                Customer.IDType = cboIDType.Text
                Customer.IssuedBy = cboIssuedBy.Text
                If IsDate(dtDOB.Text) Then
                    Customer.DOB = CDate(dtDOB.Text)
                Else
                    Customer.DOB = Nothing
                End If
                If IsDate(txtDLExpireDate.Text) Then Customer.DLExpireDate = CDate(txtDLExpireDate.Text).ToString("MM/yyyy") Else Customer.DLExpireDate = ""
                If cboSex.SelectedIndex = -1 Then cboSex.SelectedIndex = 0
                Customer.Sex = cboSex.SelectedIndex
                Customer.SSN = txtSSN.Text
                Customer.DummyMode = StoreLocation.DummyMode
                Customer.OFACVerified = OFACVerified
                Customer.DefaultCheckType = cboCheckType.Text
                Customer.DefaultConductor = txtConductor.Text

                ' A company-mode customer carries no picture, ID image or fingerprint of its own,
                ' so those fields are cleared before saving.
                If optCompany.Checked Then
                    Customer.Picture = Nothing
                    Customer.PicturePath = ""
                    Customer.AdditionalImage1 = Nothing
                    Customer.AdditionalImage1Path = ""
                    Customer.AdditionalImage2 = Nothing
                    Customer.AdditionalImage2Path = ""
                End If

                If Customer.UID = "" Then
                    Customer.AddNew()
                Else
                    Customer.Update()
                End If
                ' The picture and ID image go to the Customer in individual mode and to the
                ' Company in company mode, so ci is late-bound to whichever record applies.
                Dim ci As Object = Nothing
                If optIndividual.Checked Then ci = Customer Else ci = Company
                ' With ImageStoringType 0 the image is kept on the record itself; with any other
                ' value it goes to the file store only when the matching backup setting is on, and
                ' the record keeps the returned path.
                Select Case My.Settings.ImageStoringType
                    Case 0 : ci.Picture = CustPicture
                    Case Else
                        If Not My.Settings.BackupFSIncludeCustomerPictures Then
                            ci.Picture = CustPicture
                        Else
                            ci.PicturePath = SaveImageToFileStore(ImageTypes.CustomerPicture, ImageFormat.Jpeg, ci, CustPicture, "")
                        End If
                End Select
                Select Case My.Settings.ImageStoringType
                    Case 0 : ci.AdditionalImage1 = AddImage1
                    Case Else
                        If Not My.Settings.BackupFSIncludeCustomerIDs Then
                            ci.AdditionalImage1 = AddImage1
                        Else
                            ci.AdditionalImage1Path = SaveImageToFileStore(ImageTypes.CustomerID, ImageFormat.Jpeg, ci, AddImage1, "")
                        End If
                End Select
                ' Fingerprints always belong to the Customer, even in company mode, unlike the two
                ' images above.
                Select Case My.Settings.ImageStoringType
                    Case 0 : Customer.AdditionalImage2 = Fingerprint
                    Case Else
                        If Not My.Settings.BackupFSIncludeCustomerFingerprints Then
                            Customer.AdditionalImage2 = Fingerprint
                        Else
                            Customer.AdditionalImage2Path = SaveImageToFileStore(ImageTypes.CustomerFingerprint, ImageFormat.Jpeg, Customer, Fingerprint, "")
                        End If
                End Select
                ' In individual mode ci is the Customer, so the Customer is updated twice here.
                ci.Update()
                Customer.Update()
                oCustomer = Customer
                ' -- Customer Banks --
                CustBank.CustomerID = Customer.UID
                CustBank.CompanyID = Company.UID
                If optCompany.Checked Then CustBank.MakerID = CheckMaker.UID
                CustBank.BankID = Bank.UID
                CustBank.AccountNumber = txtCompanyAccountNo.Text
                CustBank.Memo = txtBankMemo.Text
                CustBank.DummyMode = StoreLocation.DummyMode
                If CustBank.UID = "" Then
                    CustBank.AddNew()
                Else
                    CustBank.Update()
                End If
                ' Only the OK button sets the dialog result, and the form closes only when the
                ' form style setting is "fixed" in any letter case.
                If sender.Name = "btnOK" Then
                    DialogResult = System.Windows.Forms.DialogResult.OK
                    If My.Settings.FormStyle.ToLower = "fixed" Then Me.Close()
                End If
                ' Delete is enabled once a record has been saved.
                mnuDelete.Enabled = True
            End If
            Dim args2() As Object = {My.Settings, DataObject, MyTheme, StoreLocation, UserSecurity, Customer, Company, Bank}
            ExecuteCustomExtension(Nothing, Nothing, EventHandler.Custom, Me, args2, ConnectorPositions.Post, "SaveCustomer")
        Catch ex As Exception
            LogError(ex)
        End Try
        Cursor = Cursors.Default
    End Sub
    Private Sub txtBankRoutingNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankRoutingNo.Leave
        Try
            ' The lookup runs only for a routing number of exactly 9 characters, so a value of 8
            ' characters leaves the bank fields untouched.
            If txtBankRoutingNo.Text.Length = 9 Then
                If IsNothing(Bank) Then MatchCompany(txtBankRoutingNo.Text)
                ' Bank fields are filled only when the bank name is blank, so details the user
                ' typed are not overwritten.
                If txtBankName.Text = "" Then
                    Dim mBank As New ZaldaLia.Bank(DataObject)
                    mBank.RoutingNo = txtBankRoutingNo.Text
                    Dim banks() As ZaldaLia.Bank = mBank.Find
                    ' The first local match is loaded and the rest are ignored; only with no local
                    ' match is the online lookup tried.
                    If banks.Length > 0 Then
                        SetBank(banks(0).UID)
                    ElseIf InetConnected And Not WorkingOffline And _
                       StoreLocation.UseCheckGuard = True And _
                       StoreLocation.CheckGuardMode = ZaldaLia.Location.CheckGuardModes.Online_Serial And _
                       MelvaLorVersion = MelvaLorVersions.Full Then
                        Dim CheckGuard As New MelvaLor.CheckGuard1.CheckGuard
                        ' The service timeout setting is scaled by 1000, so a setting of 30 gives
                        ' a Timeout of 30000.
                        CheckGuard.Timeout = SystemOptions.ServiceTimeout * 1000
                        Dim loc As Location
                        loc = GetStoreInfo()
                        Dim oInfoData As sInfoData = CheckGuard.GetInfoData(loc, txtBankRoutingNo.Text, txtCompanyAccountNo.Text)
                        ' When the service reports no bank, the bank fields stay as they were.
                        If oInfoData.BankExists Then
                            txtBankName.Text = oInfoData.BankName
                            txtBankAdd1.Text = oInfoData.BankAddress1
                            txtBankAdd2.Text = oInfoData.BankAddress2
                            txtBankCity.Text = oInfoData.BankCity
                            txtBankST.Text = oInfoData.BankState
                            txtBankZip.Text = oInfoData.BankZip
                            txtBankPhone.Text = oInfoData.BankPhone
                            txtBankFax.Text = oInfoData.BankFax
                            txtBankNSFCharge.Text = oInfoData.BankNSFCharge
                        End If
                    End If
                End If
            End If
        Catch wex As WebException
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the results list with stored customers whose first and/or last name match the typed
    ''' names, without loading images.
    ''' </summary>
    Private Sub SetCustomerList()
        Try
            ' No search is made once a customer, company or bank is already loaded, so leaving a
            ' name box while editing a record does not replace the form.
            If Not Customer Is Nothing Or Not Company Is Nothing Or Not Bank Is Nothing Then Exit Sub
            If txtCustFirst.Text.Trim = "" And txtCustLast.Text.Trim = "" Then Exit Sub
            Dim scust As New ZaldaLia.Customer(DataObject)
            Dim sFirstName As String = txtCustFirst.Text
            Dim sLastName As String = txtCustLast.Text
            ' Only non-blank names become search criteria, so a first name alone matches on first
            ' name only.
            If txtCustFirst.Text.Trim <> "" Then scust.FirstName = txtCustFirst.Text
            If txtCustLast.Text.Trim <> "" Then scust.LastName = txtCustLast.Text
            Dim Res() As ZaldaLia.Customer = scust.FindNoImages
            If Res.Length > 0 Then
                ClearAll()
                ' The typed names are saved before ClearAll and written back after it, so the
                ' search terms stay in the boxes.
                txtCustFirst.Text = sFirstName
                txtCustLast.Text = sLastName
                Dim i As Integer
                For i = 0 To Res.Length - 1

                    Dim lvi As ListViewItem
                    ' Individuals are listed as "Last,First" in proper case; other customer types
                    ' show FirstName with image index 3.
                    If Res(i).CustomerType = ZaldaLia.Customer.CustomerTypes.Customer Then
                        lvi = lvResults.Items.Add(StrConv(Res(i).LastName & "," & Res(i).FirstName, VbStrConv.ProperCase))
                    Else
                        lvi = lvResults.Items.Add(Res(i).FirstName, 3)
                    End If
                    ' The Tag keeps the UID that the double-click handler passes to SetCustomer.
                    lvi.Tag = Res(i).UID

                    lvi.SubItems.Add(StrConv(Res(i).Address1, VbStrConv.ProperCase))
                    lvi.SubItems.Add(StrConv(Res(i).City, VbStrConv.ProperCase))
                    lvi.SubItems.Add(StrConv(Res(i).State, VbStrConv.Uppercase))
                    lvi.SubItems.Add(StrConv(Res(i).ZipCode, VbStrConv.ProperCase))
                    lvi.SubItems.Add(Res(i).HomePhone)
                Next
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub txtCustFirst_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustFirst.Leave, txtCustLast.Leave
        ' While a magnetic read is being handled, the name search is skipped.
        If bMAGRead Then Exit Sub ' otherwise user have to Cancel 4-5 times :(
        SetCustomerList()
    End Sub
    Private Sub lvResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvResults.DoubleClick
        Try
            ' Only the first selected row is loaded, and nothing happens when no row is selected.
            If lvResults.SelectedItems.Count > 0 Then SetCustomer(lvResults.SelectedItems(0).Tag.ToString)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub frmCustomers_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each activation marks this form as active and suspends the main form's reader;
        ' FormClosed resumes it.
        frmActive = Me.Name : ActiveCtrl = Me : frmMelvaLor.SuspendReader()
    End Sub
    Private Sub frmCustomers_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ClearCustomerInfo() : SaveTheme(Me)
        frmActive = ""
        ' The device is stopped from capturing and identifying before it is closed, and the field
        ' is then set to Nothing so nothing later reuses the closed device.
        If Not IsNothing(TCFingerprint) Then
            TCFingerprint.StopCapture()
            TCFingerprint.StopIdentify()
            TCFingerprint.Close()
            TCFingerprint = Nothing
        End If
        frmMelvaLor.ResumeReader()
    End Sub
    Private Sub frmCustomers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        frmMelvaLor.SuspendReader()
    End Sub
    ''' <summary>
    ''' F2, F3, F4 and F6 call the matching button handlers directly; every other key, F5 included,
    ''' is ignored.
    ''' </summary>
    Private Sub frmCustomers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyCode = Keys.F2 Then
                btnScanCheck_Click(sender, e)
            ElseIf e.KeyCode = Keys.F3 Then
                btnScan_Click(sender, e)
            ElseIf e.KeyCode = Keys.F4 Then
                btnTakePicture_Click(sender, e)
            ElseIf e.KeyCode = Keys.F6 Then
                btnScanMAG_Click(sender, e)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
