' Runs a buy counter where a store buys gold, silver, platinum and diamonds from a customer. A
' name typed into the first or last name box is searched when the box loses focus; matches become
' links on the parent form, and a miss can open the customer wizard. The chosen customer's
' details, notes and recent history are then loaded into the parent form's panels. Each item tab
' adds lines to lvItems, whose value column CalculatePayout totals. Saving needs a customer and at
' least one line, and is confirmed through a payout dialog before the purchase is stored, the
' drawer debited and, on request, a receipt printed. Later, a purchase can be reprinted or voided
' by its number.
Imports DalraZo.DalraZoHelper
Imports PeldaLin.PeldaLinHelper
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports TelvoMex.ScanHelper
Imports TCReader.ReaderHelper
Imports ZaldaLia.ZaldaLia
Imports TCUpdate.TCUpdateHelper
Imports TCPrint.PrintHelper
Imports TCFileGrabber.FileGrabberHelper
Imports TCProcessor.ProcessorHelper
Imports TCDebug.DebugHelper
Imports TCMasterCard.MasterCardHelper
Imports TCRFID.RFIDHelper

Public Class ctlGoldXChange

    ''' <summary>
    ''' The customer the items are bought from. It is set by SetCustomer or by the new customer
    ''' wizard, and ClearAllSales resets it to Nothing; btnSave_Click refuses to save while it is
    ''' Nothing.
    ''' </summary>
    Public Customer As GXAPI.Customer
    ''' <summary>
    ''' True means the name boxes hold text that has not been searched yet, so leaving a box runs a
    ''' search. It starts True and is set again by every TextChanged and by ClearAllSales. It is
    ''' cleared only after a search completes or a customer is loaded.
    ''' </summary>
    Dim bNameChanged As Boolean = True

    ''' <summary>The number of the last purchase saved here, offered when a receipt is reprinted or a purchase voided.</summary>
    Dim LastPurchaseNo As Long = 0

    ''' <summary>Starts a new purchase: no customer, no items, every item tab emptied.</summary>
    Public Sub ClearAllSales()
        Try
            Customer = Nothing
            txtFirstName.ResetText()
            txtLastName.ResetText()
            ' Resetting the boxes already raises TextChanged; setting the flag here keeps the rule
            ' explicit.
            bNameChanged = True
            lvItems.Items.Clear()
            For Each tab As TabPage In tbItems.TabPages
                ' Every item tab is emptied, not only the one in view.
                ClearItem(tab)
            Next
            ' With no lines left, the total label is reset to zero.
            CalculatePayout()
            txtFirstName.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Both name boxes share this handler, so moving from first name to last name searches once,
    ''' after the first box, unless the second is edited.
    ''' </summary>
    Private Sub txtFirstName_Leave(sender As Object, e As EventArgs) Handles txtFirstName.Leave, txtLastName.Leave
        Try
            If bNameChanged Then
                GetCustomerList()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub GetCustomerList()
        Try
            ' A fresh search starts at page 1 with the page size from SystemOptions.
            GetCustomerList(1, SystemOptions.MaxRecordsPerPage)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Finds customers by whichever names are filled, lists them as links on the parent form and
    ''' sets the paging buttons. When nothing matches, it offers to create the customer.
    ''' </summary>
    Private Sub GetCustomerList(ByVal PageNumber As Integer, ByVal RecordsPerPage As Integer)
        Try

            ' With both boxes blank there is no search, and bNameChanged stays True.
            If txtFirstName.Text.Trim = "" And txtLastName.Text.Trim = "" Then Exit Sub

            Dim cust As New ZaldaLia.Customer(DataObject)
            ' A blank box sets no criterion, so a last name alone matches every first name.
            If txtFirstName.Text.Trim <> "" Then cust.FirstName = txtFirstName.Text
            If txtLastName.Text.Trim <> "" Then cust.LastName = txtLastName.Text
            Dim customers() As ZaldaLia.Customer
            ' On the two Express database types the search is capped at MaxSearch and paging is
            ' not used; every other type requests only the given page.
            If DataObject.LoginInfo.DatabaseType = eDataBaseType.SqlServer2005Express Or DataObject.LoginInfo.DatabaseType = eDataBaseType.SqlServer2008Express Then
                customers = cust.FindNoImages("CustomerLast", ZaldaLia.Customer.Direction.Ascending, False, SystemOptions.MaxSearch)
            Else
                customers = cust.FindNoImagesWithPaging("CustomerLast", ZaldaLia.Customer.Direction.Ascending, False, PageNumber, RecordsPerPage)
            End If
            ' The old result links and the history panel are cleared before the new list is built.
            frmMelvaLor.RemoveLinks()
            frmMelvaLor.RemoveLinks(frmMelvaLor.navPanelHistory)

            If customers.Length > 0 Then
                Cursor = Cursors.AppStarting
                ' The "New" link comes first, ahead of the matches.
                frmMelvaLor.AddNewLinkItem("New Customer", "New")
                For I As Integer = 0 To customers.Length - 1
                    ' A customer with a blank last name shows only the first name; otherwise the
                    ' link reads "Last, First".
                    If customers(I).LastName.Trim = "" Then
                        frmMelvaLor.AddNewLinkItem(customers(I).FirstName, customers(I).UID)

                    Else
                        frmMelvaLor.AddNewLinkItem(customers(I).LastName & ", " & customers(I).FirstName, customers(I).UID)
                    End If
                Next

                ' Each paging button's Tag holds the page it will request. For example, page 1
                ' with 25 per page and 25 results gives Prev disabled and Next tagged 2. Page 3
                ' with 10 results gives Prev tagged 2 and Next disabled. A full page enables Next
                ' even if no further rows exist.
                If DataObject.LoginInfo.DatabaseType = eDataBaseType.SqlServer2005Express Or DataObject.LoginInfo.DatabaseType = eDataBaseType.SqlServer2008Express Then
                    frmMelvaLor.btnPrevPage.Enabled = False
                    frmMelvaLor.btnNextPage.Enabled = False
                Else
                    If PageNumber = 1 Then
                        frmMelvaLor.btnPrevPage.Enabled = False
                        frmMelvaLor.btnPrevPage.Tag = PageNumber
                        If customers.Length >= RecordsPerPage Then
                            frmMelvaLor.btnNextPage.Enabled = True
                            frmMelvaLor.btnNextPage.Tag = PageNumber + 1
                        Else
                            frmMelvaLor.btnNextPage.Enabled = False
                        End If
                    Else
                        frmMelvaLor.btnPrevPage.Enabled = True
                        frmMelvaLor.btnPrevPage.Tag = PageNumber - 1
                        If customers.Length >= RecordsPerPage Then
                            frmMelvaLor.btnNextPage.Enabled = True
                            frmMelvaLor.btnNextPage.Tag = PageNumber + 1
                        Else
                            frmMelvaLor.btnNextPage.Enabled = False
                        End If
                    End If
                End If

                ' Brings the results panel into view.
                frmMelvaLor.btnResults.RaiseClick()
                Cursor = Cursors.Default
            Else
                frmMelvaLor.btnPrevPage.Enabled = False
                frmMelvaLor.btnNextPage.Enabled = False

                Dim sMessage As String
                Dim ret As Integer
                ' Users without the right to add customers get no offer and take the same path as
                ' answering No.
                If FCSecurity.CheckUserAccess(NortaVia.NortaViaHelper.ePermissions.AddCustomer) Then
                    sMessage = TranslateText("That customer does not exist") & vbNewLine & TranslateText("Would you like to add this as a new customer?")
                    ret = CInt(MsgBox(sMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.SystemModal, TranslateText("Add New Customer?")))
                Else
                    ret = MsgBoxResult.No
                    sMessage = TranslateText("That customer does not exist")
                    MsgBox(sMessage, MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, TranslateText("Customer does not exist"))
                End If


                ' Both No and a missing permission clear the whole purchase through
                ' btnClear_Click, discarding the typed names.
                If ret = MsgBoxResult.No Then
                    btnClear_Click(Nothing, Nothing)
                    Exit Sub
                End If

                ' The wizard is prefilled with the typed names, and the boxes are emptied so they
                ' can be refilled from the saved customer.
                Dim custWizard As New frmGoldCustomer()
                If txtFirstName.Text <> "" Then custWizard.txtCustFirst.Text = txtFirstName.Text
                If txtLastName.Text <> "" Then custWizard.txtCustLast.Text = txtLastName.Text
                txtFirstName.Text = ""
                txtLastName.Text = ""
                If My.Settings.FormStyle.ToLower = "fixed" Then
                    custWizard.ShowDialog(Me)
                Else
                    custWizard.ShowDialog(Me)
                End If

                ' When the wizard yields no customer, the search stops with the names cleared.
                Customer = custWizard.Customer

                If IsNothing(Customer) Then
                    txtFirstName.Focus()
                    Exit Sub
                End If

                SetTransactionData()
            End If
            ' This runs after SetTransactionData, because filling the name boxes there raises
            ' TextChanged and sets the flag back to True.
            bNameChanged = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Makes the customer with this UID the one the items are bought from (a results link picked on the gold panel).</summary>
    Public Sub SetCustomer(ByVal CustomerUID As String)
        Try
            ' An unknown UID leaves Customer as Nothing and nothing is shown.
            Customer = New GXAPI.Customer(DataObject).GetCustomer(CustomerUID)
            If IsNothing(Customer) Then Exit Sub
            SetTransactionData()
            ' It is cleared after the name boxes are filled, for the same TextChanged reason as in
            ' GetCustomerList.
            bNameChanged = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The Boolean from SetCustomerInfo is not looked at.
    ''' </summary>
    Private Sub SetTransactionData()
        SetCustomerInfo()
    End Sub

    ''' <summary>
    ''' Shows the current customer on the parent form: expired ID warning, pictures, name boxes,
    ''' address panel, notes and transaction history. Custom extensions run before and after. It
    ''' returns False when the Pre extension declines, and True once the panels are filled.
    ''' </summary>
    Private Function SetCustomerInfo() As Boolean

        Try

            ' The same parameter array goes to both the Pre and the Post extension call.
            Dim params2() As Object = {My.Settings, DataObject, MyTheme, StoreLocation, RS232, UserSecurity, Customer}
            ' A Pre extension returning False stops the whole display, before any panel is
            ' touched.
            If Not ExecuteCustomExtension(Nothing, Nothing, EventHandler.Custom, frmMelvaLor, params2, ConnectorPositions.Pre, "SetCustomerInfo") Then Return False


            If Not IsNothing(Customer) Then

                ' A warning appears only when the option is on and DLExpireDate parses as a date.
                ' Because the comparison is strict, an ID that expires today does not warn until
                ' tomorrow.
                If SystemOptions.WarnOnExpiredID Then
                    If IsDate(Customer.DLExpireDate) Then
                        If Today() > CDate(Customer.DLExpireDate) Then
                            Dim dlg As MsgBoxResult
                            dlg = CType(MessageBox.Show(TranslateText("WARNING") & ":" & vbNewLine & vbNewLine & TranslateText("The customer's ID has expired. Would you like to update it now?"), TranslateText("Expired License"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning), MsgBoxResult)
                            If dlg = MsgBoxResult.Yes Then
                                Dim custWizard As New frmGoldCustomer
                                custWizard.SetCustomer(Customer)
                                ' In the "fixed" form style the wizard opens as a non-modal MDI
                                ' child, so the display continues with the customer as already
                                ' loaded; otherwise it is modal.
                                If My.Settings.FormStyle.ToLower = "fixed" Then
                                    custWizard.MdiParent = mdiMain
                                    custWizard.Show()
                                Else
                                    custWizard.ShowDialog(Me)
                                End If
                            End If
                        End If
                    End If
                End If

                SetPictureInfo()
                ' Proper case turns, for example, "SMITH" into "Smith".
                txtFirstName.Text = StrConv(Customer.First, VbStrConv.ProperCase)
                txtLastName.Text = StrConv(Customer.Last, VbStrConv.ProperCase)
                Dim s As String = "No"
                Dim hasImage As Boolean = False
                ' The presence of AdditionalImage2 drives both the Yes/No text and the flag passed
                ' with the fingerprint link.
                If Not IsNothing(Customer.AdditionalImage2) Then
                    s = "Yes"
                    hasImage = True
                Else
                    s = "No"
                End If
                frmMelvaLor.RemoveLinks(frmMelvaLor.navPanelCustomerDetails)
                frmMelvaLor.AddNewLinkItem(StrConv(Customer.First & " " & Customer.Last, VbStrConv.ProperCase), "lblAddress", frmMelvaLor.navPanelCustomerDetails, 0, False)
                frmMelvaLor.AddNewLinkItem(StrConv(Customer.Address1, VbStrConv.ProperCase), "lblAddress", frmMelvaLor.navPanelCustomerDetails, 175, False)
                frmMelvaLor.AddNewLinkItem(StrConv(Customer.City & ", " & Customer.State & " " & Customer.ZipCode, VbStrConv.ProperCase), "lblAddress2", frmMelvaLor.navPanelCustomerDetails, 0, False)
                frmMelvaLor.AddNewLinkItem(Customer.HomePhone, "lblPhone", frmMelvaLor.navPanelCustomerDetails, 0, False)
                ' The fingerprint line appears only when a biometric provider setting other than
                ' "None" is chosen.
                If My.Settings.BioProvider <> "None" Then
                    frmMelvaLor.AddNewLinkItem("Fingerprint on file?: " & s, "lblFingerPrint", frmMelvaLor.navPanelCustomerDetails, 0, hasImage)
                End If
                Dim oCNotes As New ZaldaLia.CustomerNotes(DataObject)
                Dim oNotes() As ZaldaLia.CustomerNotes

                ' Each note opens as a modal, yellow dismiss window in turn, before the history is
                ' loaded. When there are no notes, GetUpperBound(0) is -1 and the loop is skipped.
                oNotes = oCNotes.GetCustomerNotes(Customer.UID)
                Dim i As Integer = 0
                For i = 0 To oNotes.GetUpperBound(0)
                    Dim note As New frmNote
                    note.ShowNote(oNotes(i).UID, frmNote.WindowTypes.DismissWindow)
                    note.txtNote.BackColor = Color.Yellow
                    note.ShowDialog(Me)
                Next
            End If

            frmMelvaLor.RemoveLinks(frmMelvaLor.navPanelHistory)

            ' Up to 20 of the customer's transactions, newest first, excluding those with
            ' CurrentStatus 99. Single quotes in the UID are doubled so the value stays inside the
            ' string literal.
            Dim ds As DataSet = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT TOP 20 CompanyName, TransDate FROM Transactions INNER JOIN Company ON Transactions.CompanyID = Company.CompanyID WHERE CustomerID = '" & Customer.UID.Replace("'", "''") & "' AND CurrentStatus <> 99 ORDER BY TransDate DESC")

            Dim i2 As Integer = 0
            For i2 = 0 To ds.Tables(0).Rows.Count - 1
                ' Each history link reads "Company  [short date]" and is keyed by the company
                ' name.
                frmMelvaLor.AddNewLinkItem(ds.Tables(0).Rows(i2)(0) & "  [" & CDate(ds.Tables(0).Rows(i2)(1)).ToShortDateString & "]", ds.Tables(0).Rows(i2)(0), frmMelvaLor.navPanelHistory, 0, False)
            Next
            frmMelvaLor.btnDetails.RaiseClick()

            ' The Post extension's result is ignored; the method returns True regardless.
            ExecuteCustomExtension(Nothing, Nothing, EventHandler.Custom, frmMelvaLor, params2, ConnectorPositions.Post, "SetCustomerInfo")


            Return True
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' These record the size of the photo and ID boxes at the time SetPictureInfo last gave them an
    ''' image.
    ''' </summary>
    Dim Oph As Integer = 0
    Dim Opw As Integer = 0
    Dim Oph2 As Integer = 0
    Dim Opw2 As Integer = 0

    Private Sub SetPictureInfo()
        Try

            Dim picLoaded As Image = Nothing
            Dim picLoaded2 As Image = Nothing

            ' With storing type 0, both images come from the customer record. Otherwise, a file
            ' path is used only when the backup option covers that image, the path is set and the
            ' file exists. In any other case the stored image is used.
            If CDbl(My.Settings.ImageStoringType) = 0 Then
                picLoaded = Customer.Picture
                picLoaded2 = Customer.AdditionalImage1
            Else
                If My.Settings.BackupFSIncludeCustomerPictures Then
                    If Customer.PicturePath = "" Then
                        picLoaded = Customer.Picture
                    Else
                        If System.IO.File.Exists(Customer.PicturePath) Then
                            picLoaded = System.Drawing.Image.FromFile(Customer.PicturePath)
                        Else
                            picLoaded = Customer.Picture
                        End If
                    End If
                Else
                    picLoaded = Customer.Picture
                End If
                If My.Settings.BackupFSIncludeCustomerIDs Then
                    If Customer.AdditionalImage1Path = "" Then
                        picLoaded2 = Customer.AdditionalImage1
                    Else
                        If System.IO.File.Exists(Customer.AdditionalImage1Path) Then
                            picLoaded2 = System.Drawing.Image.FromFile(Customer.AdditionalImage1Path)
                        Else
                            picLoaded2 = Customer.AdditionalImage1
                        End If
                    End If
                Else
                    picLoaded2 = Customer.AdditionalImage1
                End If


            End If


            ' The photo is shown only when this access check passes; the ID image has no such
            ' check.
            If FCSecurity.CheckSystemAccess(128) Then
                ' With no image loaded, a box keeps whatever image it showed before.
                If Not IsNothing(picLoaded) Then
                    frmMelvaLor.picPicture.Image = picLoaded
                    Oph = frmMelvaLor.picPicture.Height
                    Opw = frmMelvaLor.picPicture.Width
                End If
            End If

            If Not IsNothing(picLoaded2) Then
                frmMelvaLor.picID.Image = picLoaded2
                Oph2 = frmMelvaLor.picID.Height
                Opw2 = frmMelvaLor.picID.Width
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ClearAllSales()
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged, txtLastName.TextChanged
        bNameChanged = True
    End Sub

#Region " Items "

    ''' <summary>Empties the fields of one item tab.</summary>
    Private Sub ClearItem(ByVal tab As TabPage)
        ' Only direct children of the tab are reset; numeric boxes go to their Minimum, text and
        ' combo boxes are blanked, and other controls are left alone.
        For Each c As Control In tab.Controls
            If TypeOf c Is NumericUpDown Then
                CType(c, NumericUpDown).Value = CType(c, NumericUpDown).Minimum
            ElseIf TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.ResetText()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The payout is the sum of the lines' values, each the quantity times the value of one piece;
    ''' for example 2 x $150.00 and 1 x $40.00 pay out $340.00.
    ''' </summary>
    Private Function CalculatePayout() As Double
        ' The value column already holds quantity times unit value, so the lines are simply
        ' summed. For example, lines of $300.00 and $40.00 give $340.00, shown as currency with
        ' two decimals.
        Dim total As Double = 0
        For Each itm As ListViewItem In lvItems.Items
            total += Unformat(itm.SubItems(colValue.Index).Text)
        Next
        lblTotalPayout.Text = total.ToString("C2")
        Return total
    End Function

    ''' <summary>
    ''' Adds the item of the tab whose Add button was pressed as a line of lvItems, its metal in Tag.
    ''' A line needs a value; grams give the troy ounces (31.1034768 g each).
    ''' </summary>
    Private Sub btnAddItem_Click(sender As Object, e As EventArgs) Handles btnAddItem.Click, ButtonX2.Click, ButtonX4.Click, ButtonX6.Click
        Try
            ' Each Add button sits directly on its tab, so its Parent identifies the metal. The
            ' gold controls are the default, replaced below for the other three tabs.
            Dim tab As TabPage = CType(CType(sender, Control).Parent, TabPage)
            Dim qty As NumericUpDown = txtGQty, grams As NumericUpDown = txtGGrams, value As TextBox = txtGValue, description As TextBox = txtGDescription, promotion As ComboBox = cboGPromotion
            Dim carats As String = cboGCarats.Text
            If tab Is tbSilver Then
                qty = txtSQty : grams = txtSGrams : value = txtSValue : description = txtSDescription : promotion = cboSPromotion : carats = ""
            ElseIf tab Is tbPlatinum Then
                qty = txtPQty : grams = txtPGrams : value = txtPValue : description = txtPDescription : promotion = cboPPromotion : carats = ""
            ElseIf tab Is tbDiamond Then
                ' Diamonds have no weight, so their grams and ounces columns stay blank.
                qty = txtDQty : grams = Nothing : value = txtDValue : description = txtDDescription : promotion = cboDPromotion : carats = cboDCarats.Text
            End If
            ' A blank, zero or negative unit value is rejected, and the line is not added.
            If Unformat(value.Text) <= 0 Then
                MessageBox.Show(TranslateText("You cannot add a zero dollar item to this purchase."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                value.Focus()
                Exit Sub
            End If
            ' The line's text is the quantity, and its Tag holds the tab caption, which
            ' btnSave_Click reads back as the metal.
            Dim itm As ListViewItem = lvItems.Items.Add(CStr(qty.Value))
            itm.Tag = tab.Text
            ' Subitems must be added in column order: description, carats, grams, ounces,
            ' diameter, depth, type, cut, promotion, value. btnSave_Click reads them back by those
            ' columns' indexes.
            itm.SubItems.Add(description.Text.Trim)
            itm.SubItems.Add(carats)
            If grams Is Nothing Then
                itm.SubItems.AddRange(New String() {"", ""})
            Else
                itm.SubItems.Add(grams.Value.ToString("0.0"))
                ' Ounces are computed from the full grams value, not the rounded display. For
                ' example, 62.2 g / 31.1034768 = 1.99978, shown as "2.000".
                itm.SubItems.Add((grams.Value / GXAPI.PurchaseItem.GramsPerTroyOunce).ToString("0.000"))
            End If
            If tab Is tbDiamond Then
                itm.SubItems.AddRange(New String() {cboDDiameter.Text, cboDDepth.Text, cboDType.Text, cboDCut.Text})
            Else
                itm.SubItems.AddRange(New String() {"", "", "", ""})
            End If
            itm.SubItems.Add(promotion.Text)
            ' The value column stores the line total; for example, 3 x $25.50 is stored as $76.50.
            itm.SubItems.Add((qty.Value * Unformat(value.Text)).ToString("C2"))
            lvItems.EnsureVisible(itm.Index)
            ' The tab is reset only after the line is in the list, ready for the next item.
            ClearItem(tab)
            CalculatePayout()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' All four Delete buttons act on the list, not on their own tab, and remove only the first
    ''' selected line after confirmation.
    ''' </summary>
    Private Sub btnDeleteItem_Click(sender As Object, e As EventArgs) Handles btnDeleteItem.Click, ButtonX1.Click, ButtonX3.Click, ButtonX5.Click
        Try
            If lvItems.SelectedItems.Count = 0 Then Exit Sub
            If MessageBox.Show(TranslateText("Are you sure you wish to remove this item from the purchase?"), TranslateText("Remove Item?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            lvItems.Items.Remove(lvItems.SelectedItems(0))
            CalculatePayout()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>The quick calculator is the cash register's keypad; what it finishes with becomes the gold item's value.</summary>
    Private Sub btnQuickCalc_Click(sender As Object, e As EventArgs) Handles btnQuickCalc.Click
        Try
            Dim calc As New frmCashRegister
            ' The calculator opens blank. On OK, its result is formatted into the gold value box,
            ' whichever tab is in view.
            calc.lblCalculator.Text = ""
            calc.lblTotal.Text = ""
            calc.ShowDialog(Me)
            If calc.DialogResult = DialogResult.OK Then txtGValue.Text = Unformat(calc.lblCalculator.Text).ToString("C2")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region " Purchases "

    ''' <summary>
    ''' Saves the purchase once its payout is confirmed: the purchase and its items, the cash paid out
    ''' of the drawer and, for Save and Print, the receipt. It needs a customer and at least one item.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSaveNew.Click, btnSavePrint.Click
        Try
            If IsNothing(Customer) Then
                MessageBox.Show(TranslateText("Choose the customer the items are bought from."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFirstName.Focus()
                Exit Sub
            End If
            If lvItems.Items.Count = 0 Then
                MessageBox.Show(TranslateText("Add the items bought to this purchase."), TranslateText("Validation Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim purchase As New GXAPI.Purchase(DataObject)
            Dim items As New List(Of GXAPI.PurchaseItem)
            ' Each line becomes a PurchaseItem again. Blank grams or ounces read as 0 through Val,
            ' and Value is the line total, not the unit value.
            For Each itm As ListViewItem In lvItems.Items
                items.Add(New GXAPI.PurchaseItem With {.Metal = CStr(itm.Tag), .Quantity = CInt(itm.Text), .Description = itm.SubItems(colDescription.Index).Text, _
                    .Carats = itm.SubItems(colCarats.Index).Text, .Grams = Val(itm.SubItems(colGrams.Index).Text), .Ounces = Val(itm.SubItems(colOunces.Index).Text), _
                    .Diameter = itm.SubItems(colDiameter.Index).Text, .Depth = itm.SubItems(colDepth.Index).Text, .DiamondType = itm.SubItems(colType.Index).Text, _
                    .Cut = itm.SubItems(colCut.Index).Text, .Promotion = itm.SubItems(colPromotion.Index).Text, .Value = Unformat(itm.SubItems(colValue.Index).Text)})
            Next
            purchase.Items = items.ToArray
            Dim payout As New frmChangeDue
            payout.Text = TranslateText("Total Payout")
            payout.lblCaption.Text = TranslateText("Total Payout:")
            payout.lblTransNoCaption.Text = TranslateText("Customer:")
            payout.lblTransNo.Text = Customer.First & " " & Customer.Last
            ' The total shown comes from the purchase object built from the items, not from the
            ' payout label.
            payout.txtAmountDue.Text = purchase.Total.ToString("C2")
            payout.ShowDialog(Me)
            payout.Dispose()
            ' Any result other than OK leaves the purchase unsaved and the list intact.
            If payout.DialogResult <> DialogResult.OK Then Exit Sub

            purchase.CustomerID = Customer.UID
            purchase.LocationID = StoreLocation.UID
            purchase.DrawerID = DrawerID
            purchase.UserName = UserSecurity.UserName
            ' PurchaseNo is read only after AddNew, and it becomes the default offered for reprint
            ' and void.
            purchase.AddNew()
            LastPurchaseNo = purchase.PurchaseNo
            ' Without a drawer, the purchase is saved but no cash entry is made.
            If DrawerID <> "" Then
                Dim dr As New ZaldaLia.Drawer(DataObject)
                dr = dr.GetDrawer(DrawerID)
                dr.TransactionID = purchase.UID
                ' The drawer entry is tied to the purchase UID, and its text carries the purchase
                ' number.
                dr.DeductFromDrawer(purchase.Total, ZaldaLia.Drawer.eEntryType.NewTransaction, "GOLD PURCHASE -- NO: " & purchase.PurchaseNo)
                frmMelvaLor.txtDrawerBalance.Text = ConvertCurrencyHelper(GetDrawerBalance())
            End If
            ' The form is cleared before printing; the receipt uses the purchase UID held in the
            ' local variable.
            ClearAllSales()
            ' Only the Save and Print button prints, with the copy count from the ReceiptCount
            ' setting.
            If sender Is btnSavePrint Then PrintGoldReceipt(purchase.UID, My.Settings.ReceiptCount)
            frmMelvaLor.SetGoldStats()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub PrintGoldReceipt(ByVal PurchaseUID As String, ByVal Copies As String)
        ' The copy count is parsed with Val, so non-numeric text gives 0 copies.
        PrintReceiptReport("Gold Receipt.rpt", New String() {"PurchaseUID"}, New String() {PurchaseUID}, CInt(Val(Copies)))
    End Sub

    ''' <summary>Asks for the number of a saved purchase, the last one saved here by default; Nothing when none is given or found.</summary>
    Private Function AskPurchase() As GXAPI.Purchase
        ' A Cancel returns an empty string, which Val reads as 0. Val also reads "12abc" as 12.
        Dim answer As String = InputBox(TranslateText("Purchase number:"), TranslateText("Gold Purchase"), If(LastPurchaseNo > 0, CStr(LastPurchaseNo), ""))
        ' A zero or negative number returns Nothing without a message.
        If Val(answer) <= 0 Then Return Nothing
        Dim purchase As GXAPI.Purchase = New GXAPI.Purchase(DataObject).GetPurchase(CLng(Val(answer)))
        If IsNothing(purchase) Then MessageBox.Show(TranslateText("There is no purchase with that number."), TranslateText("Gold Purchase"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return purchase
    End Function

    Private Sub ctxMenuPrintMicroSaleReceipt_Click(sender As Object, e As EventArgs) Handles ctxMenuPrintMicroSaleReceipt.Click
        Try
            Dim purchase As GXAPI.Purchase = AskPurchase()
            ' A reprint is a single copy, whatever ReceiptCount says.
            If Not IsNothing(purchase) Then PrintGoldReceipt(purchase.UID, "1")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Voids a purchase and puts its payout back in the drawer.</summary>
    Private Sub ctxMenuVoidMicroSale_Click(sender As Object, e As EventArgs) Handles ctxMenuVoidMicroSale.Click
        Try
            Dim purchase As GXAPI.Purchase = AskPurchase()
            If IsNothing(purchase) Then Exit Sub
            ' A purchase can be voided only once.
            If purchase.Status = GXAPI.Purchase.StatusTypes.Void Then
                MessageBox.Show(TranslateText("This purchase has already been voided."), TranslateText("Invalid Procedure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The default button is No, so pressing Enter does not void.
            If MessageBox.Show(TranslateText("Are you sure you want to VOID this purchase?"), TranslateText("Void Purchase?"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
            purchase.Void()
            If DrawerID <> "" Then
                Dim dr As New ZaldaLia.Drawer(DataObject)
                dr = dr.GetDrawer(DrawerID)
                dr.TransactionID = purchase.UID
                ' The void puts the purchase total back into the drawer, reversing the deduction
                ' made at save.
                dr.AddToDrawer(purchase.Total, ZaldaLia.Drawer.eEntryType.VoidedTransaction, "GOLD PURCHASE VOIDED -- NO: " & purchase.PurchaseNo)
                frmMelvaLor.txtDrawerBalance.Text = ConvertCurrencyHelper(GetDrawerBalance())
            End If
            frmMelvaLor.SetGoldStats()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region
End Class
