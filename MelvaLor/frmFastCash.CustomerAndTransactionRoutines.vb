Partial Public Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region " Links of the right-hand pane "
    ''' <summary>
    ''' Adds a customer link to the results page (its key is the customer's UID, or "New").
    ''' </summary>
    Public Sub AddNewLinkItem(ByVal Text As String, ByVal Key As String)
        ' Always targets the results page, with no indent and as a clickable link, so the new line
        ' picks a customer when clicked.
        AddNewLinkItem(Text, Key, PanelResults, 0, True)
    End Sub

    ''' <summary>
    ''' Adds a line under the last one on Panel: a link when IsLink (clicking a results link picks
    ''' that customer), else plain text. Indent moves the line right.
    ''' </summary>
    Public Sub AddNewLinkItem(ByVal Text As String, ByVal Key As String, ByVal Panel As Control, ByVal Indent As Integer, ByVal IsLink As Boolean)
        Dim lnk As New LinkLabel
        lnk.Text = Text
        lnk.Name = Key
        lnk.Tag = Key
        lnk.AutoSize = False
        lnk.SetBounds(4 + Indent, 4 + 20 * Panel.Controls.OfType(Of LinkLabel).Count, Math.Max(Panel.ClientSize.Width - 8 - Indent, 60), 18)
        ' Anchoring to the right lets the line grow and shrink with the panel.
        lnk.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        If IsLink Then
            AddHandler lnk.LinkClicked, AddressOf CustomerLink_LinkClicked
        Else
            lnk.LinkBehavior = LinkBehavior.NeverUnderline
            lnk.LinkColor = Panel.ForeColor
            ' Plain text lines on the results page are disabled, while on the other panels they
            ' stay enabled.
            lnk.Enabled = Panel IsNot PanelResults
        End If
        Panel.Controls.Add(lnk)
    End Sub

    ''' <summary>Removes the customer links of the results page.</summary>
    Public Sub RemoveLinks()
        RemoveLinks(PanelResults)
    End Sub

    Public Sub RemoveLinks(ByVal Panel As Control)
        ' ToArray copies the matches first, so removing controls cannot disturb the loop. Only
        ' LinkLabels are taken out, so other controls on the panel remain.
        For Each lnk As LinkLabel In Panel.Controls.OfType(Of LinkLabel).ToArray
            Panel.Controls.Remove(lnk)
            ' Disposing frees each label's window handle, since the panel no longer owns it.
            lnk.Dispose()
        Next
    End Sub

    Private Sub CustomerLink_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Try
            ' The Tag holds the key given to AddNewLinkItem: a customer UID, or "New".
            Dim Key As String = CStr(CType(sender, LinkLabel).Tag)
            ' While the gold panel is the current middle panel, a picked customer goes only to
            ' that panel, and the form's own Customer is left unchanged. "New" still opens the
            ' customer wizard.
            If CurXObject Is frmGold AndAlso Key <> "New" Then frmGold.SetCustomer(Key) : Exit Sub
            If Key = "New" Then
                AddNewCustomer()
            Else
                ' Loads the full customer record for the UID in the link.
                Customer = New ZaldaLia.Customer(DataObject).GetCustomer(Key)
                ' When no customer is found, the details panel is not refreshed.
                If Not IsNothing(Customer) Then SetCustomerInfo()
                ' The loan panel gets the same Customer value, found or not, whenever it is
                ' showing.
                If frmLoan.Visible Then frmLoan.SetCustomer(Customer)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Customer "
    ''' <summary>
    ''' One handler serves both name boxes, so an edit in either one marks the name as changed.
    ''' </summary>
    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtFirstName.KeyPress, txtLastName.KeyPress
        ' Tab and Enter only move on, so they do not start a new search.
        If e.KeyChar <> ControlChars.Tab And e.KeyChar <> ControlChars.Cr Then bNameChanged = True
    End Sub

    Private Sub txtFirstName_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtFirstName.Leave, txtLastName.Leave
        ' The search runs only when a name was typed since the last search, so tabbing through the
        ' boxes does not repeat it.
        If bNameChanged Then
            ' Cleared before searching, so the next Leave does not search again, even if this
            ' search fails.
            bNameChanged = False
            GetCustomerList()
        End If
    End Sub

    Public Sub GetCustomerList()
        ' Starts at the first page, with the page size from the system options.
        GetCustomerList(1, SystemOptions.MaxRecordsPerPage)
    End Sub

    ''' <summary>
    ''' Lists the customers whose names start as typed (in the loan panel's boxes while it shows)
    ''' on the results page, one page at a time; with none found, offers to add the customer.
    ''' </summary>
    Public Sub GetCustomerList(ByVal PageNumber As Integer, ByVal RecordsPerPage As Integer)
        Try
            Dim First As TextBox = txtFirstName, Last As TextBox = txtLastName
            ' The loan panel's name boxes take the place of this form's boxes while that panel is
            ' visible.
            If Not IsNothing(frmLoan) AndAlso frmLoan.Visible Then First = frmLoan.txtFirstName : Last = frmLoan.txtLastName
            ' With both names blank, nothing is searched and the old results stay on screen.
            If First.Text.Trim = "" And Last.Text.Trim = "" Then Exit Sub

            Dim cust As New ZaldaLia.Customer(DataObject)
            ' A blank name is left out of the search, so typing only a last name finds every first
            ' name.
            If First.Text.Trim <> "" Then cust.FirstName = First.Text
            If Last.Text.Trim <> "" Then cust.LastName = Last.Text
            ' Results come sorted by last name, rising, and hold at most one page of
            ' RecordsPerPage rows.
            Dim customers() As ZaldaLia.Customer = cust.FindNoImagesWithPaging("CustomerLast", ZaldaLia.Customer.Direction.Ascending, False, PageNumber, RecordsPerPage)
            ' The old results and the history list are cleared only after the search returns, so
            ' an error keeps the previous lists.
            RemoveLinks()
            RemoveLinks(navPanelHistory)

            If customers.Length > 0 Then
                ' Added first, so "New Customer" always sits at the top of the results.
                AddNewLinkItem("New Customer", "New")
                For Each c As ZaldaLia.Customer In customers
                    ' Shows "Last, First", or only the first name when the last name is blank. The
                    ' key is the UID that CustomerLink_LinkClicked loads.
                    AddNewLinkItem(If(c.LastName.Trim = "", c.FirstName, c.LastName & ", " & c.FirstName), c.UID)
                Next
                ' Each page button keeps its target page in Tag. Previous is offered only past
                ' page 1.
                btnPrevPage.Enabled = PageNumber > 1
                btnPrevPage.Tag = PageNumber - 1
                ' Next is offered when the page came back full. With 25 per page, 25 rows enable
                ' it even if no further rows exist, while 24 rows disable it.
                btnNextPage.Enabled = customers.Length >= RecordsPerPage
                btnNextPage.Tag = PageNumber + 1
                ' Switches the pane to the results page.
                btnResults.RaiseClick()
            Else
                btnPrevPage.Enabled = False
                btnNextPage.Enabled = False
                ' Only users with the AddCustomer right are offered the wizard. Others just see
                ' that the customer does not exist.
                If FCSecurity.CheckUserAccess(availableRoles.AddCustomer) Then
                    If MessageBox.Show(TranslateText("That customer does not exist") & vbNewLine & TranslateText("Would you like to add this as a new customer?"), TranslateText("Add New Customer?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then AddNewCustomer()
                Else
                    MessageBox.Show(TranslateText("That customer does not exist"), TranslateText("Customer does not exist"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Opens the customer wizard with the typed names and takes the customer it saves.</summary>
    Private Sub AddNewCustomer()
        frmCustomerWizards = New frmCustomerWizard
        frmCustomerWizards.txtCustFirst.Text = txtFirstName.Text
        frmCustomerWizards.txtCustLast.Text = txtLastName.Text
        ' The scanner poll is paused while the modal wizard is open. Afterwards it is turned on
        ' again only when AutoFeedDocument is set, whatever its state was before.
        tmrCheckForDocument.Enabled = False
        frmCustomerWizards.ShowDialog(Me)
        tmrCheckForDocument.Enabled = SystemOptions.AutoFeedDocument
        ' On Cancel, or when no customer was saved, the current Customer is kept and focus goes
        ' back to the first name box.
        If frmCustomerWizards.DialogResult = DialogResult.Cancel OrElse IsNothing(frmCustomerWizards.Customer) Then
            txtFirstName.Focus()
            Exit Sub
        End If
        Customer = frmCustomerWizards.Customer
        SetCustomerInfo()
    End Sub

    ''' <summary>
    ''' Shows the chosen Customer: names, fee table and check type, pictures, address lines,
    ''' notes and the last 20 checks. Returns False when an extension stops it or on an error.
    ''' </summary>
    Public Function SetCustomerInfo() As Boolean
        Try
            ' The same parameter array goes to the Pre and the Post extension calls, in this
            ' order.
            Dim params() As Object = {My.Settings, DataObject, MyTheme, StoreLocation, RS232, UserSecurity, Customer}
            ' A Pre extension that returns False stops everything before the screen changes.
            If Not ExecuteCustomExtension(Nothing, Nothing, EventHandler.Custom, Me, params, ConnectorPositions.Pre, "SetCustomerInfo") Then Return False
            If IsNothing(Customer) Then Return False

            ' An ID counts as expired only after its expiry date, so on the expiry day itself no
            ' warning appears. An expiry date that is not a date is never checked.
            If SystemOptions.WarnOnExpiredID AndAlso IsDate(Customer.DLExpireDate) AndAlso Today > CDate(Customer.DLExpireDate) Then
                If MessageBox.Show(TranslateText("WARNING") & ":" & vbNewLine & vbNewLine & TranslateText("The customer's ID has expired. Would you like to update it now?"), TranslateText("Expired License"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                    frmCustomerWizards = New frmCustomerWizard
                    frmCustomerWizards.SetCustomer(Customer)
                    frmCustomerWizards.ShowDialog(Me)
                    ' The updated record replaces Customer only when the wizard returns one.
                    If Not IsNothing(frmCustomerWizards.Customer) Then Customer = frmCustomerWizards.Customer
                End If
            End If

            txtFirstName.Text = Customer.FirstName
            txtLastName.Text = Customer.LastName
            ' Reset because setting the boxes in code is not typing, and a pending change flag
            ' would otherwise start a search on Leave that replaces this customer.
            bNameChanged = False
            ' The customer's fee table is chosen only when GetFeeTables listed it for this user.
            ' Restricted tables can be absent, and then the current table stays.
            If Customer.FeeTable <> "" AndAlso cboTable.Items.Contains(Customer.FeeTable) Then cboTable.SelectedItem = Customer.FeeTable
            If Customer.DefaultCheckType <> "" Then cboCheckType.Text = Customer.DefaultCheckType
            ' For an Officer customer, the conductor box takes the name of the company already
            ' chosen.
            If Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Officer AndAlso Not IsNothing(Company) Then txtConductor.Text = Company.CompanyName

            ' The photo needs system module 128, the same flag that shows the picture buttons in
            ' SetScreenSecurity.
            If FCSecurity.CheckSystemAccess(128) Then picPicture.Image = Customer.Picture
            picID.Image = Customer.AdditionalImage1

            RemoveLinks(navPanelCustomerDetails)
            ' These details are plain, non-clickable lines, stacked in the order of these calls.
            AddNewLinkItem(StrConv(Customer.FirstName & " " & Customer.LastName, VbStrConv.ProperCase), "lblName", navPanelCustomerDetails, 0, False)
            AddNewLinkItem(StrConv(Customer.Address1, VbStrConv.ProperCase), "lblAddress", navPanelCustomerDetails, 0, False)
            AddNewLinkItem(StrConv(Customer.City & ", " & Customer.State & " " & Customer.ZipCode, VbStrConv.ProperCase), "lblAddress2", navPanelCustomerDetails, 0, False)
            AddNewLinkItem(Customer.HomePhone, "lblPhone", navPanelCustomerDetails, 0, False)
            ' The store credit line appears only when the credit is above zero.
            If Customer.Credit > 0 Then AddNewLinkItem(TranslateText("Store Credit") & ": " & Customer.Credit.ToString("C2"), "lblCredit", navPanelCustomerDetails, 0, False)
            ' The fingerprint line is shown only when a biometric provider is set.
            ' AdditionalImage2 being present is what answers Yes.
            If My.Settings.BioProvider <> "None" Then AddNewLinkItem("Fingerprint on file?: " & If(IsNothing(Customer.AdditionalImage2), "No", "Yes"), "lblFingerPrint", navPanelCustomerDetails, 0, False)

            RemoveLinks(navPanelHistory)
            ' Takes the customer's 20 newest transactions, leaving out CurrentStatus 99, with the
            ' UID passed as parameter @p0.
            Dim ds As DataSet = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT TOP 20 CompanyName, TransDate FROM Transactions INNER JOIN Company ON Transactions.CompanyID = Company.CompanyID WHERE CustomerID = @p0 AND CurrentStatus <> 99 ORDER BY TransDate DESC", New Object() {Customer.UID})
            For Each row As DataRow In ds.Tables(0).Rows
                ' Each line reads "Company  [date]". The company name serves as its key, so the
                ' same company can appear more than once.
                AddNewLinkItem(row(0) & "  [" & CDate(row(1)).ToShortDateString & "]", CStr(row(0)), navPanelHistory, 0, False)
            Next
            ' Switches the pane to the customer details page.
            btnDetails.RaiseClick()

            ' Each stored note opens in its own modal window, highlighted in yellow. The next note
            ' shows only after the previous one is dismissed.
            For Each note As ZaldaLia.CustomerNotes In New ZaldaLia.CustomerNotes(DataObject).GetCustomerNotes(Customer.UID)
                Dim frm As New frmNote
                frm.ShowNote(note.UID, frmNote.WindowTypes.DismissWindow)
                frm.txtNote.BackColor = Color.Yellow
                frm.ShowDialog(Me)
            Next

            ' The Post extension's result is ignored, and the method reports success either way.
            ExecuteCustomExtension(Nothing, Nothing, EventHandler.Custom, Me, params, ConnectorPositions.Post, "SetCustomerInfo")
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checks the customer, the check maker and the bank before a check is cashed: the do not
    ''' cash list, the OFAC watch list and returned checks. False when the check must not be cashed.
    ''' </summary>
    Private Function VerifyCheck() As Boolean
        Try
            ' The checks run in order and stop at the first failure, so later lists are not
            ' consulted and the bad-check question is not asked.
            If IsNothing(Customer) Then Return False
            ' The customer is matched by full name, the company by name and the bank by routing
            ' number. The company and bank are checked only when set.
            If CheckDNCList(Customer.FirstName & " " & Customer.LastName, ZaldaLia.DNCList.Types.Customer) Then Return False
            If Not IsNothing(Company) AndAlso CheckDNCList(Company.CompanyName, ZaldaLia.DNCList.Types.Company) Then Return False
            If Not IsNothing(Bank) AndAlso CheckDNCList(Bank.RoutingNo, ZaldaLia.DNCList.Types.Bank) Then Return False
            ' Only an OFAC result of Failed blocks the check, so any other result lets it through.
            If ValidateOFAC(Me, Customer.FirstName, Customer.LastName) = OFACResults.Failed Then Return False
            If Customer.HasBadChecks Then
                ' The default button is No, so pressing Enter refuses the check.
                If MessageBox.Show(TranslateText("This customer has returned checks on file.") & vbNewLine & vbNewLine & TranslateText("Do you still want to cash this check?"), TranslateText("Bad Checks"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then Return False
            End If
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    Private Sub btnScan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScan.Click
        Try
            If IsNothing(Customer) Then
                MessageBox.Show(TranslateText("You must first select a customer"), TranslateText("Scan ID"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim img As Image = Nothing
            ' Devices whose names contain STX or ImageSafe, or a serial port named with MDX, scan
            ' through the check reader. Only the front image of an accepted read is used.
            If My.Settings.Scanner.Contains("STX") Or My.Settings.Scanner.Contains("ImageSafe") Or My.Settings.RS232Port.Contains("MDX") Then
                Dim check As New ZaldaLia.CheckReader
                check.ReadType = ZaldaLia.CheckReader.ReadTypes.Scan
                check.DeviceName = My.Settings.Scanner
                check.ColorOption = My.Settings.ImageColorOptions
                check = check.ProcessDocument
                If check.Result = ZaldaLia.CheckReader.Results.Accepted Then img = check.MICRData.ImageS1
            ElseIf My.Settings.Scanner = "None" Then
                Dim picSelect As New frmPicture()
                If Not picSelect.ShowPictureDialog() Then Exit Sub
                If picSelect.ShowDialog(Me) = DialogResult.OK Then img = picSelect.picPicture.Image
            Else
                ' Any other device is driven as an external scanner, at 100 and in colour.
                img = ScanExternalImage(Me, My.Settings.Scanner, My.Settings.ShowOtherScannerUI, 100, TelvoMex.TelvoMexHelper.PixelTypes.Color)
            End If
            ' When nothing was captured, the customer record is left untouched.
            If IsNothing(img) Then Exit Sub
            Customer.AdditionalImage1 = img
            ' The ID image is saved to the database before it is shown, so the screen matches what
            ' was stored.
            Customer.Update()
            picID.Image = img
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnTakePicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTakePicture.Click
        Try
            If IsNothing(Customer) Then
                MessageBox.Show(TranslateText("You must first select a customer"), TranslateText("Take Picture"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim dPictureForm As New frmPicture
            ' With no camera, the user picks a picture file; otherwise a live preview opens.
            If My.Settings.Camera.ToString = "None" Then
                If dPictureForm.ShowPictureDialog = False Then Exit Sub
            Else
                dPictureForm.ShowPreview()
            End If
            ' The picture is replaced only when the dialog returns OK with an image in it.
            If dPictureForm.ShowDialog(Me) = DialogResult.OK AndAlso Not IsNothing(dPictureForm.picPicture.Image) Then
                Customer.Picture = dPictureForm.picPicture.Image
                Customer.Update()
                picPicture.Image = Customer.Picture
            End If
            dPictureForm.Dispose()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tbManageCustomers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbManageCustomers.Click
        Try
            Dim frm As New frmCustomers
            ' In the fixed style, the customer manager opens as a non-modal MDI child and scanning
            ' goes on. Otherwise it is modal, with the scanner poll paused around it.
            If My.Settings.FormStyle.ToLower = "fixed" Then
                frm.MdiParent = mdiMain
                frm.Show()
            Else
                tmrCheckForDocument.Enabled = False
                frm.ShowDialog(Me)
                tmrCheckForDocument.Enabled = SystemOptions.AutoFeedDocument
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Transaction "
    ''' <summary>Lists the fee tables; restricted ones only for users with that right.</summary>
    Public Sub GetFeeTables()
        Try
            cboTable.Items.Clear()
            Dim Fee As New ZaldaLia.Fee(DataObject)
            For Each tab As ZaldaLia.Fee.FeeTable In Fee.EnumerateFeeTables()
                ' Restricted tables are listed only for users holding right 131072.
                If Not tab.Restricted OrElse FCSecurity.CheckUserAccess(131072) Then cboTable.Items.Add(tab.Name)
            Next
            ' A "Default" entry keeps the box from being empty, so a table can always be selected.
            If cboTable.Items.Count = 0 Then cboTable.Items.Add("Default")
            Dim sDefault As String = Fee.GetDefaultFeeTableName()
            ' Selects the default table when it is listed, and the first entry otherwise.
            cboTable.SelectedItem = If(cboTable.Items.Contains(sDefault), sDefault, cboTable.Items(0))
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works out the fee of the check amount from the chosen fee table, as frmMultiCheck does,
    ''' then the amount due with the checks added to it (frmMultiCheck), less the other charges.
    ''' </summary>
    Private Sub CalculateFee(ByVal sender As Object, ByVal e As EventArgs) Handles txtCheckAmount.Leave, cboTable.SelectedIndexChanged
        Try
            ' The sign is dropped, so an amount typed as negative is charged as positive.
            Dim CheckAmount As Double = Math.Abs(Unformat(txtCheckAmount.Text))
            Dim OtherCharges As Double = Unformat(txtOtherCharge.Text)
            Dim FeeAmount As Double = 0
            ' With no amount or no table chosen, nothing changes, and the previous fee and totals
            ' stay shown.
            If CheckAmount = 0 Or cboTable.SelectedIndex < 0 Then Exit Sub

            Dim Fee As New ZaldaLia.Fee(DataObject)
            Fee.Amount = CheckAmount
            Fee.TableName = cboTable.SelectedItem.ToString
            Fee = Fee.GetFeeAmount()
            Dim sActualFee As String
            If Fee.FeeAmount.EndsWith("%") Then
                sActualFee = Fee.FeeAmount.TrimEnd("%"c)
                ' A percent fee applies to the check amount: "3%" on 200 gives 6.
                FeeAmount = CDbl(sActualFee) / 100 * CheckAmount
                If Fee.RoundType = ZaldaLia.Fee.RoundTypes.Amount Then
                    ' Amount rounding works on the fee itself: 2.5% on 150 is 3.75, which becomes
                    ' 4 with Up and 3 with Down.
                    If Fee.Round = ZaldaLia.Fee.eRound.Up Then FeeAmount = Math.Ceiling(FeeAmount)
                    If Fee.Round = ZaldaLia.Fee.eRound.Down Then FeeAmount = Math.Floor(FeeAmount)
                ElseIf Fee.RoundType = ZaldaLia.Fee.RoundTypes.Percent Then
                    ' Rounds the amount paid out to a whole unit, which moves the rate.
                    Dim Net As Double = CheckAmount - FeeAmount
                    ' Example: 3% on 205.50 is a fee of 6.165 and a net of 199.335. Up makes the
                    ' net 200, the fee 5.50 and the rate 2.676%. Down makes the net 199, the fee
                    ' 6.50 and the rate 3.163%.
                    If Fee.Round = ZaldaLia.Fee.eRound.Up Then Net = Math.Ceiling(Net)
                    If Fee.Round = ZaldaLia.Fee.eRound.Down Then Net = Math.Floor(Net)
                    FeeAmount = Math.Round(CheckAmount - Net, 2)
                    sActualFee = Math.Round(FeeAmount / CheckAmount * 100, 3).ToString
                End If
                sActualFee &= "%"
            Else
                ' A flat fee is used as it stands, and shown with the currency symbol in front.
                FeeAmount = CDbl(Fee.FeeAmount)
                sActualFee = CurrencySymbol & Fee.FeeAmount
            End If
            ' The additional charge is added after rounding, and it does not appear in the
            ' actual-fee text.
            FeeAmount += Fee.AdditionalCharge

            txtCheckAmount.Text = CheckAmount.ToString("C2")
            txtCheckFee.Text = FeeAmount.ToString("C2")
            ' The expected fee is the table's own text, while the actual fee shows the rate after
            ' rounding, so the two can differ.
            txtExpectedFee.Text = Fee.FeeAmount
            txtActualFee.Text = sActualFee
            Dim MoreChecks As Double = 0
            For Each itm As ListViewItem In MultiCheckList.Items
                ' Each extra check adds its third column less its fourth.
                MoreChecks += Unformat(itm.SubItems(2).Text) - Unformat(itm.SubItems(3).Text)
            Next
            ' The amount due is the check amount, less the fee, plus the extra checks, less other
            ' charges. A 200 check with a 6 fee, 95 in extra checks and 5 in other charges comes
            ' to 284.
            txtAmountDue.Text = (CheckAmount - FeeAmount + MoreChecks - OtherCharges).ToString("C2")
            ' The results are also kept in the form's fields so they match the boxes.
            ' ClearTransaction resets them.
            ExpectedFee = Fee.FeeAmount
            ActualFee = sActualFee
            dblFeeAmount = FeeAmount
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Empties the check-cashing panel and forgets the customer, check and charges.</summary>
    Public Sub ClearTransaction()
        Customer = Nothing
        Company = Nothing
        Maker = Nothing
        Bank = Nothing
        Check = Nothing
        CustomerBanks = Nothing
        Transaction = Nothing
        StoreCredit = 0
        dblFeeAmount = 0
        strRawMICR = ""
        ExpectedFee = ""
        ActualFee = ""
        picCheckImageS1 = Nothing
        picCheckImageS2 = Nothing
        ' The lists are created when missing, so later code can always use their Items.
        If IsNothing(MultiCheckList) Then MultiCheckList = New ListView Else MultiCheckList.Items.Clear()
        If IsNothing(OtherChargeList) Then OtherChargeList = New ListView Else OtherChargeList.Items.Clear()
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtCheckNo.Text = ""
        txtConductor.Text = ""
        For Each box As TextBox In New TextBox() {txtCheckAmount, txtCheckFee, txtOtherCharge, txtAmountDue}
            ' The money boxes show zero as currency, not blank.
            box.Text = 0.0.ToString("C2")
        Next
        txtExpectedFee.Text = ""
        txtActualFee.Text = ""
        lblWarning.Visible = False
        lblWarningText.Text = ""
        picPicture.Image = Nothing
        picID.Image = Nothing
        RemoveLinks()
        RemoveLinks(navPanelCustomerDetails)
        RemoveLinks(navPanelHistory)
        btnPrevPage.Enabled = False
        btnNextPage.Enabled = False
        ' Reset so that leaving a name box after clearing does not start a search.
        bNameChanged = False
    End Sub

    ''' <summary>
    ''' Lists today's checks of this store (a cashier sees only his own) in lvTransactions, newest
    ''' first; the Created By column shows the cashier when it is there.
    ''' </summary>
    Public Sub LoadTransactions()
        Try
            ' The day runs from midnight up to, but not including, the next midnight. Rows with
            ' CurrentStatus 99 are left out.
            Dim sSQL As String = "SELECT Transactions.TransID, Transactions.TransDate, Customers.CustomerFirst, Customers.CustomerLast, Company.CompanyName, Checks.TransAmount, Checks.TotalAmount, Transactions.UserName FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID LEFT JOIN Customers ON Customers.CustomerID = Transactions.CustomerID LEFT JOIN Company ON Company.CompanyID = Transactions.CompanyID WHERE Transactions.LocationID = @p0 AND Transactions.CurrentStatus <> 99 AND Transactions.TransDate >= @p1 AND Transactions.TransDate < @p2"
            ' Users who are neither Admin nor Administrator see only their own transactions,
            ' through @p3.
            If UserSecurity.UserType <> ZaldaLia.UserSecurity.UserTypes.Admin And UserSecurity.UserType <> ZaldaLia.UserSecurity.UserTypes.Administrator Then sSQL &= " AND Transactions.UserName = @p3"
            ' The user name is always passed as the fourth value, even when the query has no @p3.
            Dim ds As DataSet = DataObject.ExecuteDataset(DataObject.GetConnectionString, sSQL & " ORDER BY Transactions.TransDate DESC", New Object() {StoreLocation.UID, GetToday.Date, GetToday.Date.AddDays(1), UserSecurity.UserName})
            ' Drawing is paused while the list is rebuilt, and EndUpdate resumes it.
            lvTransactions.BeginUpdate()
            lvTransactions.Items.Clear()
            For Each row As DataRow In ds.Tables(0).Rows
                Dim itm As New ListViewItem(CDate(row("TransDate")).ToShortTimeString)
                itm.Tag = row("TransID").ToString
                ' Trims a stray comma and spaces when a name part is blank: "Smith, " becomes
                ' "Smith", and ", John" becomes "John".
                itm.SubItems.Add((row("CustomerLast").ToString & ", " & row("CustomerFirst").ToString).Trim(","c, " "c))
                itm.SubItems.Add(row("CompanyName").ToString)
                itm.SubItems.Add(CDbl(row("TransAmount")).ToString("C2"))
                itm.SubItems.Add(CDbl(row("TotalAmount")).ToString("C2"))
                ' The cashier column is filled only when the list has more than five columns.
                If lvTransactions.Columns.Count > 5 Then itm.SubItems.Add(row("UserName").ToString)
                lvTransactions.Items.Add(itm)
            Next
            lvTransactions.EndUpdate()
        Catch ex As Exception
            ' EndUpdate also runs on failure, so the list is not left frozen.
            lvTransactions.EndUpdate()
            LogError(ex)
        End Try
    End Sub

    Private Sub picRefreshTransactions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picRefreshTransactions.Click
        LoadTransactions()
        ' Refreshing the list also refreshes the user's figures for the day.
        SetUserStats(UserSecurity.UserName)
    End Sub

    ''' <summary>
    ''' Prints the Currency Transaction Report of ForDate for each customer whose checks that day
    ''' add up to CTRAmount or more.
    ''' </summary>
    Private Sub PrintCTRReports(ByVal ForDate As Date, ByVal CTRAmount As Double)
        Try
            ' Uses the same qualifying rule as the closing reminder, with the date range and the
            ' amount passed as parameters.
            Dim ds As DataSet = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT Transactions.CustomerID FROM Transactions INNER JOIN Checks ON Transactions.CheckID = Checks.CheckID WHERE Transactions.CurrentStatus <> 99 AND Transactions.TransDate >= @p0 AND Transactions.TransDate < @p1 GROUP BY Transactions.CustomerID HAVING SUM(Checks.TotalAmount) >= @p2", New Object() {ForDate.Date, ForDate.Date.AddDays(1), CTRAmount})
            For Each row As DataRow In ds.Tables(0).Rows
                ' One report prints per qualifying customer, filtered by that CustomerID with
                ' quotes doubled. The teller is left blank, so the report covers all cashiers. A
                ' failure stops the reports still to come.
                PrintStoreReport("Currency Transaction Report.rpt", False, "", "{Transactions.CustomerID} = '" & row(0).ToString.Replace("'", "''") & "'", _
                                 New String() {"StartDate", "EndDate", "Store", "Teller"}, New String() {ForDate.ToShortDateString, ForDate.ToShortDateString & " 11:59:59 PM", StoreLocation.UID, ""})
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Screens "
    ''' <summary>Shows one of the middle panels (check cashing, POS, gold, loan) and hides the others.</summary>
    Private Sub ShowXObject(ByVal XObject As Control)
        ' Panels that were never created are skipped.
        For Each panel As Control In New Control() {xlTransaction, frmMicroPOS, frmMiniPOS, frmGold, frmLoan}
            If Not IsNothing(panel) AndAlso panel IsNot XObject Then panel.Visible = False
        Next
        ' Showing a panel also closes the backstage.
        SuperTabControl1.Visible = False
        XObject.Visible = True
        XObject.BringToFront()
        ' The link click handler reads CurXObject to send customers to the gold panel.
        CurXObject = XObject
    End Sub

    ''' <summary>The File button shows or hides the backstage; a ribbon tab hides it.</summary>
    Private Sub mnuFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFile.Click
        SuperTabControl1.Visible = Not SuperTabControl1.Visible
        ' The backstage is brought to the front when opened, so it covers the panels.
        If SuperTabControl1.Visible Then SuperTabControl1.BringToFront()
    End Sub

    Private Sub rbHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbHome.Click, rbTools.Click, rbReports.Click, rbHelp.Click
        ' Choosing any of the four ribbon tabs closes the backstage.
        SuperTabControl1.Visible = False
    End Sub

    Private Sub ItemPanel11_ControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs) Handles ItemPanel11.ControlAdded
        ' The reports panel goes over the item list of the panel that hosts it.
        e.Control.BringToFront()
    End Sub

    ''' <summary>
    ''' Shows only what this store's modules and this user's rights allow, and the licence's
    ''' registration and rental commands.
    ''' </summary>
    Public Sub SetScreenSecurity()
        Try
            ' Both this module flag and the backup right are needed, the same pair that the
            ' closing backup prompt checks.
            mnuBackup.Visible = CheckSystemAccess(1) And CheckUserAccess(UserRole.eUserRole.Backup_Files)
            rbVirtualDrawers.Visible = CheckSystemAccess(2)
            lnkVerifyCheck.Visible = CheckSystemAccess(16)
            ' Module flag 128 also decides whether SetCustomerInfo shows the customer photo.
            btnTakePicture.Visible = CheckSystemAccess(128)
            lnkTakePicture.Visible = CheckSystemAccess(128)
            btnCredit.Visible = CheckSystemAccess(16384)
            mnuGold.Visible = CheckSystemAccess(32768)
            tbManageGoldCustomer.Visible = CheckSystemAccess(32768)
            btnGoldStats.Visible = CheckSystemAccess(32768)
            mnuLoan.Visible = CheckSystemAccess(65536)
            tbManageLoanCustomer.Visible = CheckSystemAccess(65536)
            btnLoanStats.Visible = CheckSystemAccess(65536)
            btnMasterCard.Visible = CheckSystemAccess(131072)
            tbManageCustomers.Enabled = CheckUserAccess(availableRoles.AddCustomer)
            ' Registration commands show only when IsDEMO is set, and payment commands only when
            ' IsRENTAL is set.
            mnuRegister.Visible = IsDEMO
            btnRegister.Visible = IsDEMO
            mnuRenewMelvaLorRental.Visible = IsRENTAL
            btnMakePayment.Visible = IsRENTAL
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub OnThemeChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim item As DevComponents.DotNetBar.ButtonItem = CType(sender, DevComponents.DotNetBar.ButtonItem)
            For Each other As DevComponents.DotNetBar.ButtonItem In configButtonTheme.SubItems
                ' Only the clicked theme stays checked among the theme buttons.
                other.Checked = other Is item
            Next
            ' The button's name must match an eThemeStyle member. Otherwise Parse throws, the
            ' error is logged and the theme stays as it was.
            MyTheme.ThemeStyle = CType(System.Enum.Parse(GetType(eThemeStyle), item.Name), eThemeStyle)
            My.Settings.CurrentTheme = item.Name
            ' Saved before the theme is applied, so the choice is kept even if applying fails.
            My.Settings.Save()
            SetTheme(Me, CharacterCasing.Upper, MyTheme, False)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuShowToolTips_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowToolTips.Click
        Try
            ' A closed tips window is disposed, so a new one is made when needed.
            If IsNothing(TCTips) OrElse TCTips.IsDisposed Then TCTips = New TCTips.TCTips
            TCTips.Show(Me)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuRenewMelvaLorRental_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRenewMelvaLorRental.Click
        Try
            Dim frm As New frmMakePayment
            frm.ShowDialog(Me)
            ' Security is applied again so the registration and rental commands reflect any change
            ' the payment made.
            SetScreenSecurity()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region " Readers and timers "
    ''' <summary>Stops looking for a check in the scanner while another window takes the reads.</summary>
    Public Sub SuspendReader()
        ' Only the document poll stops. The STX check timer and the serial port are left alone.
        tmrCheckForDocument.Enabled = False
    End Sub

    ''' <summary>Looks for checks again when this window takes the reads back.</summary>
    Public Sub ResumeReader()
        ' This form is marked as the active one that receives reads.
        frmActive = Me.Name
        ActiveCtrl = Me
        ' Polling restarts only when AutoFeedDocument is set.
        tmrCheckForDocument.Enabled = SystemOptions.AutoFeedDocument
    End Sub

    ''' <summary>Stops the check scanner and the card readers for good (on closing).</summary>
    Public Sub StopReader()
        tmrCheckForDocument.Enabled = False
        tmrCheckSTX.Enabled = False
        ' Unread serial input is discarded, but the port stays open.
        If Not IsNothing(RS232) AndAlso RS232.IsOpen Then RS232.DiscardInBuffer()
    End Sub

    Private Sub StartIdentify()
        Try
            ' Identification starts only when a fingerprint reader was set up.
            If Not IsNothing(TCFingerprint) Then TCFingerprint.Identify()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Every 5 minutes: whether the internet can be reached, unless working offline.</summary>
    Private Sub tmrOffline_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrOffline.Tick
        Try
            ' Working offline forces the flag to False even when the network is up.
            InetConnected = Not WorkingOffline AndAlso My.Computer.Network.IsAvailable
            mnuWorkOffline.Checked = WorkingOffline
        Catch ex As Exception
            ' On any error, the store counts as offline.
            InetConnected = False
        End Try
    End Sub

    ''' <summary>Every 10 seconds: whether the serial check scanner still answers.</summary>
    Private Sub tmrCheckSTX_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrCheckSTX.Tick
        ExcellaSTXPresent = IsScannerInitialized AndAlso Not IsNothing(ChkReader)
        ' The scan button works when the scanner answers, or when the serial device is not in use
        ' at all.
        btnScanCheck.Enabled = ExcellaSTXPresent OrElse Not CBool(My.Settings.UseRS232)
    End Sub

    ''' <summary>Every 20 minutes with PreloadData: reads the customer list once on its own thread so later searches are quick.</summary>
    Private Sub tmrDataPreLoader_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrDataPreLoader.Tick
        ' A tick is skipped while the previous preload is still running, so at most one runs at a
        ' time.
        If Not IsNothing(thdDataPreLoader) AndAlso thdDataPreLoader.IsAlive Then Exit Sub
        thdDataPreLoader = New Threading.Thread(Sub()
                                                    Try
                                                        Dim cust As New ZaldaLia.Customer(DataObject)
                                                        ' The result is not kept here; the query is only
                                                        ' run.
                                                        cust.FindNoImages("CustomerLast", ZaldaLia.Customer.Direction.Ascending, False, SystemOptions.MaxSearch)
                                                    Catch ex As Exception
                                                        ' Errors are logged on the UI thread through
                                                        ' BeginInvoke.
                                                        Me.BeginInvoke(New LogErrorDelegate(AddressOf LogError), ex)
                                                    End Try
                                                End Sub)
        ' As a background thread, it does not keep the program running after the form closes.
        thdDataPreLoader.IsBackground = True
        thdDataPreLoader.Start()
    End Sub

    ''' <summary>Every 12 hours: today's figures and the drawer balance again.</summary>
    Private Sub tmrStatus_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrStatus.Tick
        SetUserStats(UserSecurity.UserName)
        ' Every 12 hours (and at the start): the maker's login service is told that this store is online.
        If InetConnected And Not WorkingOffline Then
            Try
                ' The service address comes from the application settings.
                Dim service As New TCLogins.Service With {.Url = My.Settings.MelvaLor_TCLogins_Service}
                service.UpdateOnlineStatus(New TCLogins.Location With {.UID = StoreLocation.UID, .CompanyName = StoreLocation.CompanyName, .StoreNumber = StoreLocation.StoreNumber})
            Catch ex As Exception
                ' The store works on without the login service.
            End Try
        End If
    End Sub

    Private Sub tmrUpdateStatus_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrUpdateStatus.Tick
        SetUserStats(UserSecurity.UserName)
    End Sub
#End Region

#Region " ABA bank list "
    Private Sub ImportABAMenu(ByVal State As ViewState)
        Select Case State
            Case ViewState.Hidden, ViewState.Visible
                ' Hidden and Visible change only visibility, while the other states change only
                ' whether the item is enabled.
                mnuImportABABanks.Visible = State = ViewState.Visible
            Case Else
                ' The import needs the bank list file (aba.xml) that ships beside the program.
                mnuImportABABanks.Enabled = State = ViewState.Enabled AndAlso Not ImportingABA AndAlso IO.File.Exists(IO.Path.Combine(ApplicationPath, "aba.xml"))
        End Select
    End Sub

    ''' <summary>
    ''' Adds the banks of aba.xml (rows of RoutingNo, BankName, Address1, City, State, ZipCode,
    ''' Phone) that the Banks table lacks; runs on thdABA and shows its progress in pABA.
    ''' </summary>
    Private Sub ImportABAData()
        ' Set before anything else, so the closing prompt already sees an import in progress.
        ImportingABA = True
        Try
            ' Invoke waits until the UI thread has disabled the menu, so it cannot start a second
            ' import.
            Me.Invoke(New InvokeDelegate(Sub() ImportABAMenu(ViewState.Disabled)))
            Dim ds As New DataSet
            ' Only the first table of the file is read.
            ds.ReadXml(IO.Path.Combine(ApplicationPath, "aba.xml"))
            Dim rows As DataRowCollection = ds.Tables(0).Rows
            ' Holds the routing numbers already in the Banks table.
            Dim known As New HashSet(Of String)
            For Each b As ZaldaLia.Bank In New ZaldaLia.Bank(DataObject).Find
                known.Add(b.RoutingNo)
            Next
            For i As Integer = 0 To rows.Count - 1
                Dim row As DataRow = rows(i)
                ' A column missing from the file reads as an empty string.
                Dim Text As Func(Of String, String) = Function(col) If(row.Table.Columns.Contains(col), row(col).ToString, "")
                ' HashSet.Add returns False for a known routing number, so banks already stored,
                ' or repeated in the file, are skipped. Blank routing numbers are skipped too.
                If Text("RoutingNo") <> "" AndAlso known.Add(Text("RoutingNo")) Then
                    Dim b As New ZaldaLia.Bank(DataObject)
                    b.RoutingNo = Text("RoutingNo")
                    b.BankName = Text("BankName")
                    b.Address1 = Text("Address1")
                    b.City = Text("City")
                    b.State = Text("State")
                    b.ZipCode = Text("ZipCode")
                    b.Phone = Text("Phone")
                    b.AddNew()
                End If
                ' Progress is posted for every row, added or skipped, without waiting for the UI
                ' thread.
                Me.BeginInvoke(New UpdateProgressBarDelegate(AddressOf UpdateABAProgress), i + 1, rows.Count)
            Next
        Catch ex As Exception
            Me.BeginInvoke(New LogErrorDelegate(AddressOf LogError), ex)
        End Try
        ' Reset even after an error, so closing no longer warns and the menu comes back, provided
        ' aba.xml still exists.
        ImportingABA = False
        Me.BeginInvoke(New InvokeDelegate(Sub() ImportABAMenu(ViewState.Enabled)))
    End Sub

    Private Sub UpdateABAProgress(ByVal CurrentValue As Integer, ByVal MaxValue As Integer)
        ' The maximum is at least 1, so an empty file still gives a valid bar, and the value is
        ' clamped to that maximum.
        pABA.Maximum = Math.Max(MaxValue, 1)
        pABA.Value = Math.Min(CurrentValue, pABA.Maximum)
    End Sub
#End Region

End Class
