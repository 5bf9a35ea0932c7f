' Builds a list of checks that are typed in or read from a check scanner, then hands the list back
' to the main window. On load the main window's MultiCheckList rows are copied into lvChecks.
' Picking a row loads it into the entry fields, and Add or Update writes the fields back into a
' row. The module fields (MICR, the fee strings, the UIDs and the images) carry the current
' check's state between LookupCheck, CalculateFee, selection, Add and Update, and ClearAll resets
' them after each add, update or delete. OK and Apply first run VerifyData, which resolves the
' bank, company and customer bank for every row, and only then copy the rows back to the main
' window.
Imports System.ComponentModel
Imports System.Threading

Imports DevComponents.DotNetBar.Keyboard



Public Class frmMultiCheck
    Private virtualKeyboard As KeyboardControl
    ''' <summary>
    ''' Created only when the TouchScreen setting is on; otherwise it stays Nothing, and the Resize
    ''' handler checks for that before moving it.
    ''' </summary>
    Private virtualNumPad As KeyboardControl
    ''' <summary>
    ''' Shared scratch value. It is set to the reader's raw MICR, to a row's Tag and then its
    ''' MICRLine cell when a row is selected, and to a rebuilt MICR line by Add and Update before
    ''' that line is stored in the MICRLine column.
    ''' </summary>
    Private MICR As String = ""
    ''' <summary>
    ''' Images for the check currently in the entry fields. They are set by a scan or by selecting a
    ''' row, stored by reference in the Pic1 and Pic2 cells' Tag on add or update, and cleared by
    ''' ClearAll.
    ''' </summary>
    Public picCheckImageS1 As Image
    Public picCheckImageS2 As Image
    Private CheckImageS1() As Image
    Private CheckImageS2() As Image
    ''' <summary>
    ''' The fee value exactly as the fee table returns it, either a rate ending in "%" or a flat
    ''' amount; it is stored in the ExpectedFee column.
    ''' </summary>
    Private strExpectedFee As String = ""
    ''' <summary>
    ''' The fee as actually applied: the rate after any percent rounding with "%" appended, or the
    ''' flat fee with the currency symbol in front; it is stored in the ActualFee column.
    ''' </summary>
    Private strActualFee As String = ""
    Private strBankUID As String = ""
    Private strCompanyUID As String = ""
    Private strMakerUID As String = ""
    ''' <summary>
    ''' True while the fields show a row picked from lvChecks. In that state Add routes to Update so
    ''' the row is replaced rather than duplicated.
    ''' </summary>
    Private bInRecord As Boolean = False
    ''' <summary>
    ''' Polls the scanner every 250 ms, but only when auto-feed is on (set in Load, stopped on
    ''' close).
    ''' </summary>
    Public WithEvents tmrCheckForDocument As New System.Windows.Forms.Timer
    Public MultiCheckList As ListView

    ''' <summary>
    ''' Resets every entry field and every piece of per-check state, so the next check does not
    ''' inherit UIDs, fees, images or the edit flag from the previous one. Focus returns to the
    ''' routing number, where manual entry starts.
    ''' </summary>
    Private Sub ClearAll()
        Try
            bInRecord = False
            txtAcctNo.ResetText()
            txtCheckAmount.ResetText()
            txtCheckNo.ResetText()
            txtRoutingNo.ResetText()
            txtCheckFee.ResetText()
            txtAmountDue.ResetText()
            lblBankName.Text = ""
            lblCompanyName.Text = ""
            picCheckImageS1 = Nothing
            picCheckImageS2 = Nothing
            CheckImageS1 = Nothing
            CheckImageS2 = Nothing
            picCheckS1.Image = Nothing
            lbl1.Visible = True
            picCheckS1.Cursor = Cursors.Default
            strExpectedFee = ""
            strActualFee = ""
            strBankUID = ""
            strCompanyUID = ""
            strMakerUID = ""
            MICR = ""
            txtRoutingNo.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order; the first failure shows a message, focuses that field
    ''' and returns False. If an exception is caught and logged, the function falls through and
    ''' returns the Boolean default, False.
    ''' </summary>
    Private Function Validation() As Boolean
        Try
            ' Recalculates the fee first so the fee fields and fee strings match the current
            ' amount. It also has a side effect: a non-numeric amount is rewritten to "0.00", so
            ' text such as "abc" ends up rejected by the "<= 0" test below.
            CalculateFee(Nothing, Nothing)
            Dim ErrorMsg As String = ""
            If txtCheckNo.Text = "" Then
                MessageBox.Show("Invalid Check Number" & vbNewLine & "Please enter a valid check number", "Invalid Check Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SetFocus(txtCheckNo)
                Return False
            End If
            ' The routing number needs at least nine characters and must also be numeric. For
            ' example, "12345678" fails here, while "12345678A" passes this test and fails the
            ' next one.
            If txtRoutingNo.Text.Length < 9 Then
                MessageBox.Show("Invalid Routing Number" & vbNewLine & "Please enter a valid routing number", "Invalid Check Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SetFocus(txtRoutingNo)
                Return False
            End If
            If Not IsNumeric(txtRoutingNo.Text) Then
                MessageBox.Show("Invalid Routing Number" & vbNewLine & "Please enter a valid routing number", "Invalid Check Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SetFocus(txtRoutingNo)
                Return False
            End If
            If txtAcctNo.Text = "" Then
                MessageBox.Show("Invalid Account Number" & vbNewLine & "Please enter a valid account number", "Invalid Check Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SetFocus(txtAcctNo)
                Return False
            End If

            If IsNumeric(txtCheckAmount.Text) Then
                If Unformat(txtCheckAmount.Text) <= 0 Then
                    ErrorMsg = TranslateText("Invalid check amount") & vbNewLine & TranslateText("Please enter a valid check amount")
                    MessageBox.Show(ErrorMsg, "Invalid Check Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    SetFocus(txtCheckAmount)
                    Return False
                End If
            Else
                ErrorMsg = TranslateText("Invalid check amount") & vbNewLine & TranslateText("Please enter a valid check amount")
                MessageBox.Show(ErrorMsg, "Invalid Check Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SetFocus(txtCheckAmount)
                Return False
            End If
            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills the three number fields from parsed reader data and keeps the raw MICR. It then looks
    ''' up bank and company names and moves focus to the amount, the only field still left to type.
    ''' The caller must set the check images before calling this.
    ''' </summary>
    Public Sub CatchCheckRead(ByVal CheckInfo As TCReader.CheckInfo)
        Try
            txtRoutingNo.Text = CheckInfo.RoutingNumber
            txtAcctNo.Text = CheckInfo.AccountNumber
            txtCheckNo.Text = CheckInfo.CheckNumber
            MICR = CheckInfo.RawMICR
            LookupCheck(Nothing, Nothing)
            txtCheckAmount.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the bank, company and customer-bank link for every row in order and writes their
    ''' UIDs into the row's cells. There is no Try here, so a row whose Tag cannot be parsed raises
    ''' into the caller's handler.
    ''' </summary>
    Private Function VerifyData() As Boolean
        Dim cpos As Integer = 0
        Dim strCheckNo As String
        Dim strRoutingNo As String
        Dim strAcctNo As String
        Dim Bank As ZaldaLia.Bank
        Dim Company As ZaldaLia.Company
        For cpos = 0 To lvChecks.Items.Count - 1
            MICR = lvChecks.Items(cpos).Tag
            strCheckNo = MICR.Substring(0, MICR.IndexOf("@"))
            ' Takes the text between the first and last "@". For example, Tag "1001@123456789@555"
            ' has "@" at 4 and 14, giving start 5 and length ((14-1)-4+1)-1 = 9, which is
            ' "123456789". The account number is then "555".
            strRoutingNo = MICR.Substring(MICR.IndexOf("@") + 1, (((MICR.LastIndexOf("@") - 1) - MICR.IndexOf("@")) + 1) - 1)
            strAcctNo = MICR.Substring(MICR.LastIndexOf("@") + 1)
            Bank = LookupBank(strRoutingNo)
            Dim CustomerBanks As New ZaldaLia.CustomerBanks(DataObject)
            If Not IsNothing(Bank) Then
                Company = LookupCompany(Bank, strAcctNo)
            Else
                Company = Nothing
            End If
            ' A customer-bank link is looked up only when both the bank and the company were
            ' found; otherwise it is forced to Nothing so the wizard opens.
            If Not IsNothing(Bank) And Not IsNothing(Company) Then
                CustomerBanks = CustomerBanks.GetCustomerBank(frmMelvaLor.Customer.UID, strRoutingNo, strAcctNo)
            Else
                CustomerBanks = Nothing
            End If
            ' For a store customer the main window's company is used whatever the lookup found.
            ' Because this replacement comes after the customer-bank lookup, a missing company
            ' still leaves CustomerBanks Nothing.
            If frmMelvaLor.Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Store Then
                Company = frmMelvaLor.Company
            End If
            ' Any missing piece opens the customer wizard in minimum mode, prefilled with this
            ' row's numbers, any objects already found and the row's Pic1 image.
            If IsNothing(Bank) Or IsNothing(Company) Or IsNothing(CustomerBanks) Then
                frmCustomerWizards = New frmCustomerWizard()
                frmCustomerWizards.MinimumMode = True
                frmCustomerWizards.txtCompanyAccountNo.Text = strAcctNo
                frmCustomerWizards.txtBankRoutingNo.Text = strRoutingNo
                frmCustomerWizards.Customer = frmMelvaLor.Customer
                frmCustomerWizards.Bank = Bank
                frmCustomerWizards.Company = Company
                frmCustomerWizards.CustBank = CustomerBanks
                frmCustomerWizards.MultiCheckImage = lvChecks.Items(cpos).SubItems(Pic1.Index).Tag
                frmCustomerWizards.ShowDialog(Me)
                ' Cancelling stops the whole verification and returns False, so the main window's
                ' list is not replaced. Rows processed before this one keep the UIDs already
                ' written into them.
                If frmCustomerWizards.DialogResult = Windows.Forms.DialogResult.Cancel Then Return False
                Bank = frmCustomerWizards.Bank
                Company = frmCustomerWizards.Company
                CustomerBanks = frmCustomerWizards.CustBank
                lvChecks.Items(cpos).SubItems(Exists.Index).Text = "Yes"
            End If
            ' These writes need Bank, Company and CustomerBanks to be set, either by the lookups
            ' above or by the wizard.
            lvChecks.Items(cpos).SubItems(BankUID.Index).Text = Bank.UID
            lvChecks.Items(cpos).SubItems(CompanyUID.Index).Text = Company.UID
            lvChecks.Items(cpos).SubItems(CustBanksUID.Index).Text = CustomerBanks.UID
            lvChecks.Items(cpos).SubItems(MakerUID.Index).Text = CustomerBanks.MakerID
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns the first ACH bank with this routing number, or Nothing when there is no match.
    ''' </summary>
    Private Function LookupBank(ByVal RoutingNo As String) As ZaldaLia.Bank
        Dim Bank As New ZaldaLia.Bank(DataObject)
        Dim Banks() As ZaldaLia.Bank
        Bank.RoutingNo = RoutingNo
        Bank.BankType = ZaldaLia.Bank.BankTypes.ACH
        Banks = Bank.Find()
        If Banks.Length > 0 Then
            Return Banks(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Finds ACH customer-bank records for this bank's UID and account number, and loads the
    ''' company of the first one. Returns Nothing when no record matches.
    ''' </summary>
    Private Function LookupCompany(ByVal Bank As ZaldaLia.Bank, ByVal AccountNo As String) As ZaldaLia.Company
        Dim CustomerBanks As New ZaldaLia.CustomerBanks(DataObject)
        Dim CustBanks() As ZaldaLia.CustomerBanks
        CustomerBanks.BankID = Bank.UID
        CustomerBanks.AccountNumber = AccountNo
        CustomerBanks.BankType = ZaldaLia.CustomerBanks.BankTypes.ACH
        CustBanks = CustomerBanks.Find()
        If CustBanks.Length > 0 Then
            Dim Company As New ZaldaLia.Company(DataObject)
            Company = Company.GetCompany(CustBanks(0).CompanyID)
            Return Company
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs when the routing or account field loses focus, and is also called after a scan, a row
    ''' selection and on Add. It only refreshes the two name labels and strMakerUID; it never sets
    ''' the bank or company UIDs.
    ''' </summary>
    Private Sub LookupCheck(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAcctNo.Leave, txtRoutingNo.Leave
        Try
            ' Labels are blanked first so names from an earlier check never remain. Update later
            ' reads their emptiness to fill the Exists column.
            lblBankName.Text = ""
            lblCompanyName.Text = ""
            If txtRoutingNo.Text.Trim <> "" Then
                Dim Bank As New ZaldaLia.Bank(DataObject)
                Bank.RoutingNo = txtRoutingNo.Text
                Bank.BankType = ZaldaLia.Bank.BankTypes.ACH
                Dim Banks() As ZaldaLia.Bank = Bank.Find()
                If Banks.Length > 0 Then
                    lblBankName.Text = "(" & Banks(0).BankName & ")"
                    If txtAcctNo.Text <> "" Then
                        Dim CustomerBanks As New ZaldaLia.CustomerBanks(DataObject)
                        CustomerBanks.BankID = Banks(0).UID
                        CustomerBanks.AccountNumber = txtAcctNo.Text
                        CustomerBanks.BankType = ZaldaLia.CustomerBanks.BankTypes.ACH
                        Dim CustBanks() As ZaldaLia.CustomerBanks = CustomerBanks.Find()
                        If CustBanks.Length > 0 Then
                            Dim Comp As New ZaldaLia.Company(DataObject)
                            Comp = Comp.GetCompany(CustBanks(0).CompanyID)
                            If Not IsNothing(Comp) Then
                                lblCompanyName.Text = "(" & Comp.CompanyName & ")"
                            End If
                            ' May replace a maker UID that was loaded from a selected row with the
                            ' current database value.
                            strMakerUID = CustBanks(0).MakerID
                        End If
                    End If
                Else
                    ' Only when no local bank matches, the connection is up, the form is not
                    ' working offline and the location's check mode is Internet: the remote lookup
                    ' supplies display names and nothing else.
                    If InetConnected And Not WorkingOffline And StoreLocation.UseCheckGuard And (StoreLocation.CheckGuardMode = ZaldaLia.Location.CheckGuardModes.Internet) Then
                        Dim q As New CheckGuard1.CheckGuard
                        Dim L As CheckGuardAPI.CheckGuard1.Location = GetStoreInfo()
                        Dim retArray As CheckGuardAPI.CheckGuard1.sInfoData = q.GetInfoData(L, txtRoutingNo.Text, txtAcctNo.Text)
                        If retArray.BankExists Then
                            lblBankName.Text = "(" & retArray.BankName & ")"
                        End If
                        If retArray.CompanyExists Then
                            lblCompanyName.Text = "(" & retArray.CompanyName & ")"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also runs when the fee table selection changes. It computes the fee and the net amount due
    ''' from the amount and the selected table, writes both as currency text and records the
    ''' expected and actual fee strings.
    ''' </summary>
    Private Sub CalculateFee(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCheckAmount.Leave, cboTable.SelectedValueChanged
        Try
            Dim Fee As New ZaldaLia.Fee(DataObject)
            Dim dblFeeAmount As Double = 0
            Dim TotalFeeCharge As Double = 0
            Dim CheckAmount As Double = 0
            Dim due As Double
            Dim sActualFee As String
            Dim strCheckAmount As String = txtCheckAmount.Text

            ' Strips the currency symbol and parentheses, and Math.Abs drops any sign, so
            ' "($100.00)" is read as 100.
            strCheckAmount = strCheckAmount.Replace(CurrencySymbol, "")
            strCheckAmount = strCheckAmount.Replace("(", "")
            strCheckAmount = strCheckAmount.Replace(")", "")
            If IsNumeric(strCheckAmount) Then
                CheckAmount = Math.Abs(CDec(strCheckAmount))
            Else
                txtCheckAmount.Text = "0.00"
            End If

            ' A zero or unreadable amount returns here, leaving the fee fields and fee strings as
            ' they were. This also keeps RollFeeToRound from dividing by zero.
            If CheckAmount = 0 Then Return

            Fee.Amount = CheckAmount
            Fee.TableName = cboTable.SelectedItem.ToString

            Fee = Fee.GetFeeAmount()

            sActualFee = ""
            ' Percentage fee. With RoundType Amount the fee itself is rounded to a whole unit. For
            ' example, 2.5% of 100 is 2.5, which becomes 3 when rounding up and 2 when rounding
            ' down.
            If Fee.FeeAmount.EndsWith("%") Then
                sActualFee = Fee.FeeAmount.Substring(0, Fee.FeeAmount.Length - 1)
                dblFeeAmount = (CDbl(sActualFee) / 100) * Decimal.ToDouble(CheckAmount)
                sActualFee &= "%"
                If Fee.RoundType = ZaldaLia.Fee.RoundTypes.Amount Then
                    Select Case Fee.Round
                        Case ZaldaLia.Fee.eRound.Up
                            dblFeeAmount = Math.Ceiling(dblFeeAmount)
                        Case ZaldaLia.Fee.eRound.Down
                            dblFeeAmount = Math.Floor(dblFeeAmount)
                    End Select
                ElseIf Fee.RoundType = ZaldaLia.Fee.RoundTypes.Percent Then
                    ' With RoundType Percent the rate is adjusted so that the net amount, not the
                    ' fee, lands on a whole unit. The adjusted rate is then applied and rounded to
                    ' cents.
                    sActualFee = RollFeeToRound(CheckAmount, sActualFee, Fee.Round)
                    due = Decimal.ToDouble(CheckAmount) * (CDbl(sActualFee) / 100)
                    dblFeeAmount = Math.Round(due, 2)
                    sActualFee = CDbl(sActualFee) & "%"
                End If
            Else
                ' Flat fee: the table value is used as-is. For example, "3.00" on a 100 check
                ' gives fee $3.00 and due $97.00.
                sActualFee = CurrencySymbol & Fee.FeeAmount
                dblFeeAmount = CDbl(Fee.FeeAmount)
            End If

            ' The table's additional charge is added after rounding, so it is never rounded
            ' itself. TotalFeeCharge stays 0 here.
            dblFeeAmount += Fee.AdditionalCharge

            due = CheckAmount - (dblFeeAmount + TotalFeeCharge)

            txtCheckAmount.Text = CheckAmount.ToString("C2")
            ' Marks that the amount text has been reformatted as currency.
            txtCheckAmount.Tag = "1"
            txtCheckFee.Text = dblFeeAmount.ToString("C2")
            txtAmountDue.Text = due.ToString("C2")
            strExpectedFee = Fee.FeeAmount
            strActualFee = sActualFee
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the rate (in percent) that makes CheckAmount minus the fee a whole number, rounded
    ''' in the given direction. Whether to round at all is decided from the fractional part of
    ''' amount plus fee, while the rounding is applied to amount minus fee. On a caught exception it
    ''' returns the Double default, 0.
    ''' </summary>
    Private Function RollFeeToRound(ByVal CheckAmount As Double, ByVal FeeValue As String, ByVal Direction As ZaldaLia.Fee.eRound) As Double
        Try
            Dim FeePercent As Object = CheckAmount * (Unformat(FeeValue) / 100)
            Dim FullAmount As Double = CheckAmount + FeePercent
            Dim FeeDecimals As Double = 0
            Dim FeeDue As Double
            ' The fractional part is found numerically, so it does not depend on the culture's
            ' decimal separator.
            If FullAmount <> Math.Truncate(FullAmount) Then
                FeeDecimals = FullAmount - Math.Truncate(FullAmount)
            Else
                FeeDecimals = 0
            End If
            FullAmount = CheckAmount - FeePercent

            ' Worked case: amount 101.50 with a rate that reads as 2.5 gives a fee of 2.5375. The
            ' sum 104.0375 has a fraction, and 98.9625 rounded up is 99. The new rate is
            ' (101.50-99)/101.50*100 ≈ 2.463, so the fee comes to 2.50.
            If FeeDecimals > 0 Then
                Select Case Direction
                    Case ZaldaLia.Fee.eRound.Up
                        FullAmount = Math.Ceiling(FullAmount)
                    Case ZaldaLia.Fee.eRound.Down
                        FullAmount = Math.Floor(FullAmount)
                End Select
                FeeDue = CheckAmount - FullAmount
                FeeDue = FeeDue / CheckAmount
                Return FeeDue * 100
            Else
                ' When amount plus fee is already whole, the fee is rounded to a whole unit and
                ' turned back into a rate to two decimals. For example, amount 100 at 3 gives
                ' 3.00.
                Return Math.Round(((Math.Round(FeePercent) / CheckAmount) * 100), 2)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills the fee-table list, skipping restricted tables unless the user passes the access
    ''' check, and selects the first entry. A single "Default" entry is used only when no tables are
    ''' enumerated at all. If every table is restricted and access is denied, the list stays empty.
    ''' </summary>
    Private Sub GetFeeTables()
        Try
            cboTable.Items.Clear()
            Dim Fee As New ZaldaLia.Fee(DataObject)
            Dim FeeTabs() As ZaldaLia.Fee.FeeTable = Fee.EnumerateFeeTables()
            ' A nonzero length converts to True.
            If FeeTabs.Length Then
                For x As Integer = 0 To FeeTabs.Length - 1
                    If FeeTabs(x).Restricted Then
                        If FCSecurity.CheckUserAccess(131072) Then
                            cboTable.Items.Add(FeeTabs(x).Name)
                        End If
                    Else
                        cboTable.Items.Add(FeeTabs(x).Name)
                    End If
                Next
                If cboTable.Items.Count > 0 Then
                    cboTable.SelectedItem = cboTable.Items(0).ToString
                End If
            Else
                cboTable.Items.Add("Default")
                cboTable.SelectedItem = cboTable.Items(0).ToString
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub frmMultiCheck_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            ' frmActive holds this form's name while it is active, and it is cleared on close.
            frmActive = Me.Name
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub frmMultiCheck_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            frmActive = ""
            ' Stops scanner polling so no tick starts a scan after the form is gone.
            tmrCheckForDocument.Enabled = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub frmMultiCheck_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            SaveTheme(Me)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the test button only on the two named machines, loads the fee tables, copies the main
    ''' window's rows into lvChecks and sets up auto-feed and the touch keypad.
    ''' </summary>
    Private Sub frmMultiCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If System.Environment.MachineName = "BUILDPC1" Or System.Environment.MachineName = "BUILDPC2" Then
                btnTest.Visible = True
            End If

            GetFeeTables()
            txtDate.Text = GetToday.ToShortDateString()
            lvChecks.Items.Clear()
            Dim x As Integer
            Dim itm As ListViewItem
            ' Rows are rebuilt rather than moved, because a ListViewItem cannot belong to two
            ' lists. Sub-item 0 is the item's own text, so copying starts at 1. Tags are copied as
            ' references, so check images are shared and not duplicated.
            For x = 0 To frmMelvaLor.MultiCheckList.Items.Count - 1
                itm = New ListViewItem
                itm.Tag = frmMelvaLor.MultiCheckList.Items(x).Tag
                itm.Text = frmMelvaLor.MultiCheckList.Items(x).Text
                For i As Integer = 1 To frmMelvaLor.MultiCheckList.Items(x).SubItems.Count - 1
                    Dim Column As New ListViewItem.ListViewSubItem
                    Column.Text = frmMelvaLor.MultiCheckList.Items(x).SubItems(i).Text
                    Column.Tag = frmMelvaLor.MultiCheckList.Items(x).SubItems(i).Tag
                    itm.SubItems.Add(Column)
                Next
                lvChecks.Items.Add(itm)
            Next
            cboCheckType.Text = frmMelvaLor.Customer.DefaultCheckType
            tmrCheckForDocument.Interval = 250

            ' Polling starts only when auto-feed is on; the tick handler checks the option again.
            If SystemOptions.AutoFeedDocument Then tmrCheckForDocument.Enabled = True
            If My.Settings.TouchScreen Then
                virtualNumPad = New KeyboardControl()
                ' Places the keypad just to the right of the routing field, offset by the XPander1
                ' container's position; Resize repeats this calculation.
                virtualNumPad.Left = Me.XPander1.Left + txtRoutingNo.Left + txtRoutingNo.Width + 5
                virtualNumPad.Top = Me.XPander1.Top + txtRoutingNo.Top
                virtualNumPad.Size = New System.Drawing.Size(237, 296)
                virtualNumPad.Visible = False
                virtualNumPad.Text = "Touch Keyboard"
                virtualNumPad.Keyboard = mdlMain.CreateNumericKeyboard
                Me.Controls.Add(virtualNumPad)
                Me.virtualNumPad.BringToFront()

                virtualNumPad.AttachTo(txtRoutingNo)
                virtualNumPad.AttachTo(txtAcctNo)
                virtualNumPad.AttachTo(txtCheckNo)
                virtualNumPad.AttachTo(txtDate)
                virtualNumPad.AttachTo(txtCheckAmount)

            End If
            SetTheme(Me, CharacterCasing.Upper, MyTheme, False)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected row into the fields and sets bInRecord, so a later Add updates this row.
    ''' Check, routing and account come from the "@" Tag, and everything else comes from cells by
    ''' column index. When the selection becomes empty, nothing is changed.
    ''' </summary>
    Private Sub lvChecks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvChecks.SelectedIndexChanged

        Try
            If lvChecks.SelectedIndices.Count > 0 Then
                bInRecord = True
                MICR = lvChecks.Items(lvChecks.SelectedIndices(0)).Tag
                Dim strCheckNo As String
                Dim strRoutingNo As String
                Dim strAcctNo As String
                strCheckNo = MICR.Substring(0, MICR.IndexOf("@"))
                strRoutingNo = MICR.Substring(MICR.IndexOf("@") + 1, (((MICR.LastIndexOf("@") - 1) - MICR.IndexOf("@")) + 1) - 1)
                strAcctNo = MICR.Substring(MICR.LastIndexOf("@") + 1)

                txtCheckNo.Text = strCheckNo
                txtRoutingNo.Text = strRoutingNo
                txtAcctNo.Text = strAcctNo
                txtDate.Text = lvChecks.SelectedItems(0).SubItems(ChkDate.Index).Text
                txtCheckAmount.Text = lvChecks.SelectedItems(0).SubItems(ChkAmt.Index).Text
                txtCheckFee.Text = lvChecks.SelectedItems(0).SubItems(ChkFee.Index).Text
                cboCheckType.Text = lvChecks.SelectedItems(0).SubItems(ChkType.Index).Text

                cboTable.Text = lvChecks.SelectedItems(0).SubItems(FeeTable.Index).Text

                ' Overwrites the MICR that was just read from the Tag with the row's stored MICR
                ' line.
                MICR = lvChecks.SelectedItems(0).SubItems(MICRLine.Index).Text
                strExpectedFee = lvChecks.SelectedItems(0).SubItems(ExpectedFee.Index).Text
                strActualFee = lvChecks.SelectedItems(0).SubItems(ActualFee.Index).Text
                picCheckImageS1 = lvChecks.SelectedItems(0).SubItems(Pic1.Index).Tag
                picCheckImageS2 = lvChecks.SelectedItems(0).SubItems(Pic2.Index).Tag
                strBankUID = lvChecks.SelectedItems(0).SubItems(BankUID.Index).Text
                strCompanyUID = lvChecks.SelectedItems(0).SubItems(CompanyUID.Index).Text
                strMakerUID = lvChecks.SelectedItems(0).SubItems(MakerUID.Index).Text
                If Not IsNothing(lvChecks.SelectedItems(0).SubItems(Pic1.Index).Tag) Then
                    picCheckS1.Image = lvChecks.SelectedItems(0).SubItems(Pic1.Index).Tag
                    picCheckS1.Cursor = Cursors.Help
                    lbl1.Visible = False
                Else
                    picCheckS1.Image = Nothing
                    picCheckS1.Cursor = Cursors.Default
                    lbl1.Visible = True
                End If
                ' Refreshes the name labels and maker UID, then recomputes the fee strings from
                ' the amount and table. The stored fee texts are therefore replaced by current
                ' results.
                LookupCheck(sender, e)
                CalculateFee(sender, e)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Validates, refreshes the lookups, and then either updates the row being edited or appends a
    ''' new row.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            Dim Banks() As ZaldaLia.Bank
            Dim Bank As ZaldaLia.Bank
            Dim CustBanks() As ZaldaLia.CustomerBanks
            Dim CustBank As ZaldaLia.CustomerBanks

            If Validation() Then
                LookupCheck(sender, e)
                Dim itm As ListViewItem
                If bInRecord Then
                    btnUpdate_Click(sender, e)
                    Exit Sub
                End If
                ' For example, check 1001, routing 123456789 and account 555 give "U1001U
                ' T123456789T555U", and the Tag below becomes "1001@123456789@555", which
                ' selection and VerifyData split at the first and last "@".
                MICR = "U" & txtCheckNo.Text & "U T" & txtRoutingNo.Text & "T" & txtAcctNo.Text & "U"
                ' Sub-items must be added in the designer's column order: ChkNo, ChkDate, ChkAmt,
                ' ChkFee, MICRLine, Exists, ExpectedFee, ActualFee, Pic1, Pic2, BankUID,
                ' CompanyUID, CustBanksUID, ChkType, MakerUID, FeeTable. Other code reads cells by
                ' column Index, and the main window reads its copies by position.
                itm = lvChecks.Items.Add(txtCheckNo.Text)
                itm.Tag = txtCheckNo.Text & "@" & txtRoutingNo.Text & "@" & txtAcctNo.Text
                itm.SubItems.Add(txtDate.Text)
                itm.SubItems.Add(FormatCurrency(txtCheckAmount.Text, 2))
                itm.SubItems.Add(FormatCurrency(txtCheckFee.Text, 2))
                itm.SubItems.Add(MICR)
                ' Unlike LookupBank, this search does not restrict the bank type to ACH.
                Bank = New ZaldaLia.Bank(DataObject)
                Bank.RoutingNo = txtRoutingNo.Text
                Banks = Bank.Find
                CustBanks = New ZaldaLia.CustomerBanks() {}
                If Banks.Length > 0 Then
                    CustBank = New ZaldaLia.CustomerBanks(DataObject)
                    CustBank.BankID = Banks(0).UID
                    CustBank.AccountNumber = txtAcctNo.Text
                    CustBanks = CustBank.Find
                End If
                Dim CustomerBank As New ZaldaLia.CustomerBanks(DataObject)
                CustomerBank = CustomerBank.GetCustomerBank(frmMelvaLor.Customer.UID, txtRoutingNo.Text, txtAcctNo.Text)
                ' Exists is "No" unless a bank, a customer-bank record and this customer's own
                ' bank link are all found. VerifyData later opens the wizard for such rows.
                If Banks.Length = 0 Or CustBanks.Length = 0 Or IsNothing(CustomerBank) Then
                    itm.SubItems.Add("No")
                Else
                    itm.SubItems.Add("Yes")
                End If
                itm.SubItems.Add(strExpectedFee)
                itm.SubItems.Add(strActualFee)
                ' These locals hide the Pic1 and Pic2 column fields inside this method. The image
                ' is kept only in the sub-item's Tag, and its text stays empty.
                Dim Pic1 As New ListViewItem.ListViewSubItem
                If Not IsNothing(picCheckImageS1) Then
                    Pic1.Tag = picCheckImageS1
                    itm.SubItems.Add(Pic1)
                Else
                    Pic1.Tag = Nothing
                    itm.SubItems.Add(Pic1)
                End If
                Dim Pic2 As New ListViewItem.ListViewSubItem
                If Not IsNothing(picCheckImageS2) Then
                    Pic2.Tag = picCheckImageS2
                    itm.SubItems.Add(Pic2)
                Else
                    Pic2.Tag = Nothing
                    itm.SubItems.Add(Pic2)
                End If
                If Banks.Length > 0 Then
                    itm.SubItems.Add(Banks(0).UID)
                Else
                    itm.SubItems.Add("")
                End If
                ' When no company UID is held, this column receives the first customer-bank
                ' record's UID instead.
                If strCompanyUID = "" Then
                    If CustBanks.Length > 0 Then
                        itm.SubItems.Add(CustBanks(0).UID)
                    Else
                        itm.SubItems.Add("")
                    End If
                Else
                    itm.SubItems.Add(strCompanyUID)
                End If
                If CustBanks.Length > 0 Then
                    itm.SubItems.Add(CustBanks(0).UID)
                Else
                    itm.SubItems.Add("")
                End If
                itm.SubItems.Add(cboCheckType.Text)
                If CustBanks.Length > 0 Then
                    itm.SubItems.Add(CustBanks(0).MakerID)
                Else
                    itm.SubItems.Add("")
                End If
                itm.SubItems.Add(cboTable.Text)
                ClearAll()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the first selected row and resets the fields, which also clears the edit flag.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If lvChecks.SelectedIndices.Count > 0 Then
                lvChecks.Items.Remove(lvChecks.Items(lvChecks.SelectedIndices(0)))
                ClearAll()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the form state over the selected row in place. The check type and customer-bank UID
    ''' cells are left as they were.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            Dim itm As ListViewItem
            If lvChecks.SelectedIndices.Count > 0 Then
                MICR = "U" & txtCheckNo.Text & "U T" & txtRoutingNo.Text & "T" & txtAcctNo.Text & "U"
                itm = lvChecks.Items(lvChecks.SelectedIndices(0))
                itm.Tag = txtCheckNo.Text & "@" & txtRoutingNo.Text & "@" & txtAcctNo.Text
                itm.Text = txtCheckNo.Text
                itm.SubItems(ChkDate.Index).Text = txtDate.Text
                itm.SubItems(ChkAmt.Index).Text = FormatCurrency(txtCheckAmount.Text, 2)
                itm.SubItems(ChkFee.Index).Text = FormatCurrency(txtCheckFee.Text, 2)
                itm.SubItems(MICRLine.Index).Text = MICR
                ' Exists here follows the name labels set by LookupCheck, not the database
                ' searches that Add uses.
                If lblBankName.Text = "" Or lblCompanyName.Text = "" Then
                    itm.SubItems(Exists.Index).Text = "No"
                Else
                    itm.SubItems(Exists.Index).Text = "Yes"
                End If
                itm.SubItems(ExpectedFee.Index).Text = strExpectedFee
                itm.SubItems(ActualFee.Index).Text = strActualFee
                itm.SubItems(Pic1.Index).Tag = picCheckImageS1
                itm.SubItems(Pic2.Index).Tag = picCheckImageS2
                ' These UIDs are the ones loaded when the row was selected; Update does not look
                ' them up again.
                itm.SubItems(BankUID.Index).Text = strBankUID
                itm.SubItems(CompanyUID.Index).Text = strCompanyUID
                itm.SubItems(MakerUID.Index).Text = strMakerUID
                itm.SubItems(FeeTable.Index).Text = cboTable.Text
                ClearAll()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Scans one document, but only when the reader setting names one of the two supported readers.
    ''' ClearAll runs first so a scan never mixes with a check typed earlier.
    ''' </summary>
    Private Sub btnScanCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanCheck.Click
        Try
            ClearAll()
            Dim Answer As MsgBoxResult = 0
            If My.Settings.RS232Port.Contains("STX") Or My.Settings.RS232Port.Contains("ImageSafe") Then
                If Not IsScannerInitialized Then
                    MessageBox.Show("Your scanner has not been properly initialized." & vbNewLine & vbNewLine & _
                                  "Please verify that you have selected the correct scanner in Tools | Setup" & vbNewLine & _
                                  "and that the scanner is properly configured and plugged in.", "Scanner Initialization Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim chk As ZaldaLia.CheckReader
                chk = ChkReader.ProcessDocument
                ' An accepted read whose MICR parses as Matched or Missing keeps the images and
                ' fills the fields. Any other parse status leaves the fields cleared.
                If chk.Result = ZaldaLia.CheckReader.Results.Accepted Then
                    Dim CheckInfo As TCReader.CheckInfo = ParseMICRString(Me, chk.MICRData.RawMICRData)
                    If CheckInfo.ReadStatus = TCReader.ReadStatus.Matched Then
                        picCheckImageS1 = chk.MICRData.ImageS1
                        picCheckImageS2 = chk.MICRData.ImageS2
                        ' The images are set before CatchCheckRead, because Add later stores
                        ' picCheckImageS1 and picCheckImageS2, not the CheckInfo copies.
                        CheckInfo.CheckImageS1 = picCheckImageS1
                        CheckInfo.CheckImageS2 = picCheckImageS2
                        If Not IsNothing(picCheckImageS1) Then
                            picCheckS1.Image = picCheckImageS1
                            picCheckS1.Cursor = Cursors.Help
                            lbl1.Visible = False
                        Else
                            picCheckS1.Image = Nothing
                            picCheckS1.Cursor = Cursors.Default
                            lbl1.Visible = True
                        End If
                        CatchCheckRead(CheckInfo)
                    ElseIf CheckInfo.ReadStatus = TCReader.ReadStatus.Missing Then
                        picCheckImageS1 = chk.MICRData.ImageS1
                        picCheckImageS2 = chk.MICRData.ImageS2
                        CheckInfo.CheckImageS1 = picCheckImageS1
                        CheckInfo.CheckImageS2 = picCheckImageS2
                        If Not IsNothing(picCheckImageS1) Then
                            picCheckS1.Image = picCheckImageS1
                            picCheckS1.Cursor = Cursors.Help
                            lbl1.Visible = False
                        Else
                            picCheckS1.Image = Nothing
                            picCheckS1.Cursor = Cursors.Default
                            lbl1.Visible = True
                        End If
                        CatchCheckRead(CheckInfo)
                    End If
                Else
                    ' When the reader does not accept the document, the operator can still keep
                    ' the images. A blank CheckInfo marked Matched is then passed on, so the
                    ' number fields are left to type.
                    Answer = MessageBox.Show("NO MICR DATA WAS PRESENT ON THIS CHECK" & vbNewLine & "Would you like to save the check images anyway?", "Input Read Failure", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Answer = vbYes Then
                        Dim CheckInfo As New TCReader.CheckInfo
                        picCheckImageS1 = chk.MICRData.ImageS1
                        picCheckImageS2 = chk.MICRData.ImageS2
                        CheckInfo.CheckImageS1 = picCheckImageS1
                        CheckInfo.CheckImageS2 = picCheckImageS2
                        CheckInfo.ReadStatus = TCReader.ReadStatus.Matched
                        If Not IsNothing(picCheckImageS1) Then
                            picCheckS1.Image = picCheckImageS1
                            picCheckS1.Cursor = Cursors.Help
                            lbl1.Visible = False
                        Else
                            picCheckS1.Image = Nothing
                            picCheckS1.Cursor = Cursors.Default
                            lbl1.Visible = True
                        End If
                        CatchCheckRead(CheckInfo)
                    Else
                        MessageBox.Show("Please re-scan the document", "Input Read Failure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both OK and Apply. It offers to add a typed but unsaved check, then verifies every
    ''' row. Only if verification succeeds does it replace the main window's list with copies. Only
    ''' OK closes the form.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnApply.Click
        Try
            If txtRoutingNo.Text <> "" Then
                Dim Results As MsgBoxResult
                Results = MessageBox.Show("Do you want to add the current check to the check list before closing?", "Add Check?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Results = MsgBoxResult.Yes Then
                    ' An invalid current check keeps the form open, so the entry is not silently
                    ' lost.
                    If Validation() Then
                        btnAdd_Click(sender, e)
                    Else
                        Exit Sub
                    End If
                End If
            End If
            If VerifyData() Then
                frmMelvaLor.MultiCheckList.Items.Clear()
                Dim x As Integer
                Dim itm As ListViewItem
                For x = 0 To lvChecks.Items.Count - 1
                    itm = New ListViewItem
                    itm.Tag = lvChecks.Items(x).Tag
                    itm.Text = lvChecks.Items(x).Text
                    For i As Integer = 1 To lvChecks.Items(x).SubItems.Count - 1
                        Dim Column As New ListViewItem.ListViewSubItem
                        Column.Text = lvChecks.Items(x).SubItems(i).Text
                        Column.Tag = lvChecks.Items(x).SubItems(i).Tag
                        itm.SubItems.Add(Column)
                    Next
                    frmMelvaLor.MultiCheckList.Items.Add(itm)
                Next
                ' Apply leaves the form open for more checks.
                If CType(sender, Button).Name = "btnOK" Then Me.Close()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without copying anything back, so the main window's list keeps its earlier contents.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds 150 identical test checks through the normal fee and Add path. The numbers are
    ''' converted to text implicitly.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        For x As Integer = 1 To 150
            txtCheckNo.Text = 100
            txtRoutingNo.Text = "123456789"
            txtAcctNo.Text = "123456789"
            txtDate.Text = GetToday()
            txtCheckAmount.Text = 100
            CalculateFee(sender, e)
            btnAdd_Click(sender, e)
        Next
    End Sub

    ''' <summary>
    ''' Shows the current check image zoomed in a dialog, with the picture-taking button hidden.
    ''' Using disposes the dialog when it closes. Nothing happens when there is no image.
    ''' </summary>
    Private Sub picCheckS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCheckS1.Click
        Try
            Using frmPic As New frmPicture
            If Not IsNothing(picCheckS1.Image) Then
                frmPic.picPicture.SizeMode = PictureBoxSizeMode.Zoom
                frmPic.picPicture.Image = picCheckS1.Image
                frmPic.btnTakePicture.Enabled = False
                frmPic.btnTakePicture.Visible = False
                frmPic.ShowDialog(Me)
                picCheckS1.Refresh()
                picCheckS1.Update()
            End If
            End Using
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every 250 ms, when auto-feed is on and the reader is initialized and reports a document,
    ''' runs the same path as the Scan button. Exceptions are swallowed without logging, so polling
    ''' continues.
    ''' </summary>
    Private Sub tmrCheckForDocument_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCheckForDocument.Tick
        Try
            If Not SystemOptions.AutoFeedDocument Then Exit Sub
            If My.Settings.RS232Port.Contains("STX") Or My.Settings.RS232Port.Contains("ImageSafe") Then
                If IsScannerInitialized Then
                    If ChkReader.IsCheckPresent Then
                        btnScanCheck_Click(sender, e)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the keypad beside the routing field after a resize, using the same offsets as Load.
    ''' </summary>
    Private Sub frmMultiCheck_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not IsNothing(virtualNumPad) Then
            virtualNumPad.Left = Me.XPander1.Left + txtRoutingNo.Left + txtRoutingNo.Width + 5
            virtualNumPad.Top = Me.XPander1.Top + txtRoutingNo.Top
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole field on focus, so typing replaces a value such as a currency-formatted
    ''' amount instead of appending to it.
    ''' </summary>
    Private Sub FocusSet(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRoutingNo.GotFocus, txtAcctNo.GotFocus, txtCheckNo.GotFocus, txtCheckAmount.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub
End Class
