' This partial form class declares the form's delegate types and a few fields, and handles many of
' its buttons, menus and timers. The handlers convert officer records to makers after a
' service-code check, page the customer list, refresh the POS pole display, upload check images as
' a Check21 batch, restart and re-index SQL Server, reselect a customer's check maker through a
' wizard, and add store credit as an other-charge line. Most handlers run their work inside
' Try/Catch, send exceptions to LogError and then reset the cursor. They read and overwrite shared
' form state (Customer, Company, Bank, CustomerBanks, StoreCredit), so whatever runs last decides
' what later fee calculations see.
Imports System.ServiceProcess
Imports TaskbarNotifier
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports DevComponents.DotNetBar.Keyboard
Imports Microsoft.PointOfService
Imports System.Xml.XPath

Partial Public Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "UTILITY ENUMS/TYPES"
    Private Enum ViewState
        Hidden
        Visible
        Enabled
        Disabled
    End Enum
#End Region

#Region "NON - UTILITY DELEGATES"

    Private Delegate Sub OnIdentifyCompleteDelegate(ByVal result As String)
    Private Delegate Sub CheckUpdatesDelegate(ByVal MyForm As System.Windows.Forms.Form)

    Private Delegate Sub OnVerifyCompleteDelegate(ByVal result As String)
    Private Delegate Sub OnEnrollmentCompleteDelegate(ByVal CompleteStatus As TCFingerprint.TCFingerprint.eCompleteStatus, ByVal result As String)

    Private Delegate Sub InvokeDelegate()
    Public Delegate Sub LogErrorDelegate(ByVal ex As Exception)

    Private Delegate Sub UpdateCheckGuardDelegate()

    Private Delegate Sub DataPreLoaderDelegate()

    Private Delegate Sub UpdateProgressBarDelegate(ByVal CurrentValue As Integer, ByVal MaxValue As Integer)

    Private Delegate Sub CatchFingerPrintReadDelegate(ByVal Customer As ZaldaLia.Customer)
#End Region

#Region "UTILITY DELEGATES"
    Private Delegate Sub ResetFormCursorDelegate()
  
    Private Delegate Sub SetNextFocusDelegate(ByVal ctrl As System.Windows.Forms.Control, ByVal toctrl As System.Windows.Forms.Control)
#End Region

#Region " APP VARIABLES "
    ''' <summary>
    ''' Shadows hides any base member of the same name. Holds the amount last accepted in the
    ''' add-credit dialog. btnCredit_Click adds it back to the amount due for the change-due figure
    ''' and also uses it as the dialog's default credit.
    ''' </summary>
    Private Shadows StoreCredit As Double

#End Region

#Region " CONTROLS "
    ''' <summary>
    ''' Paused while the loan customer screen is shown modally, and enabled again once that dialog
    ''' closes.
    ''' </summary>
    Public WithEvents tmrCheckForDocument As System.Windows.Forms.Timer
#End Region

#Region " SETTINGS "

#End Region

#Region " FORM EVENTS "
    ''' <summary>
    ''' Button2 (No) is the default, so pressing Enter declines. The conversion also needs
    ''' ServiceCodeVerified to return Succeeded. The button stays disabled while
    ''' ConvertOfficersToMakers runs.
    ''' </summary>
    Private Sub btnConvertOfficerToMaker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvertOfficerToMaker.Click
        Try

            Dim result As MsgBoxResult = MessageBox.Show("WARNING!" & vbCrLf & vbCrLf & "RUNNING THIS CONVERSION IS IRREVERSIBLE!" & vbCrLf & vbCrLf & vbCrLf & "Are you sure you want to continue?", "Convert Data?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

            If result = MsgBoxResult.No Then Exit Sub
            If ServiceCodeVerified(Me) = ServiceCodeResult.Succeeded Then
                Me.Cursor = Cursors.AppStarting
                btnConvertOfficerToMaker.Enabled = False
                ConvertOfficersToMakers(pABA)
            Else
                'Do nothing!
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
        ' Runs after both a completed conversion and a logged exception. The early exit on No
        ' leaves before the cursor or the button has been changed.
        Me.Cursor = Cursors.Default
        btnConvertOfficerToMaker.Enabled = True
    End Sub

    Private Sub btnNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextPage.Click, btnPrevPage.Click
        Try
            
            ' Next and Previous share this handler. The clicked button's Tag is passed through
            ' late binding as the first argument, and the page size comes from
            ' SystemOptions.MaxRecordsPerPage.
            Me.GetCustomerList(sender.tag, SystemOptions.MaxRecordsPerPage)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tmrDateTimeUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDateTimeUpdate.Tick
        Try
            ' When a display port is set and refresh is allowed, idle text (containing "Register
            ' Open" or "Initializing") is rewritten on every tick. Other text is replaced only
            ' once it is 3 or more minutes old. For example, text set at 10:00 is kept on a 10:02
            ' tick and replaced on a 10:03 tick.
            If My.Settings.POSDisplayPort <> "None" Then
                If AllowPOSTextRefresh = True Then
                    If CurrentPOSText.Contains("Register Open") Or CurrentPOSText.Contains("Initializing") Then
                        SendDataToPOSDisplay(Now)
                    ElseIf DateDiff(DateInterval.Minute, CurrentPOSTextTime, Now) >= 3 Then
                        SendDataToPOSDisplay(Now)

                    End If
                End If


            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Private Sub btnRequestTechSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRequestTechSupport.Click, mnuRequestTechnicalSupport.Click
        Try
            ' The support request page address is fixed here and opened by LaunchBrowser. Both the
            ' button and the menu item reach this handler.
            Dim RequestSupportURL As String = "http://www.livehelpnow.net/lhn/TicketsVisitor.aspx?lhnid=YOUR_LHN_ID"

            LaunchBrowser(RequestSupportURL)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

   
    ''' <summary>
    ''' Pending Check21 items are transactions whose Check21ID is still "TBD". Each one with both
    ''' images goes into the batch, and each one missing an image is offered for permanent
    ''' exclusion. After a successful send, every batched transaction gets the returned ID, so a
    ''' later run no longer finds it.
    ''' </summary>
    Private Sub mnuSendC21Transactions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendC21Transactions.Click
        Me.Cursor = Cursors.AppStarting

        Dim WaitWin As New frmWait
        WaitWin.Label1.Text = "Uploading Check21 Data... Please Wait..."
        WaitWin.Show(Me)

        Try


            Dim Check21 As New ZaldaLia.Transaction(DataObject)

            'Look for transactions that have not been Check21 processed yet:
            Check21.Check21ID = "TBD"
            ' Includes pending items from any date, not only the current search range.
            Check21.IgnoreDateSearch = True

            Dim Trxs() As ZaldaLia.Transaction = Check21.Find

            If Trxs.Length > 0 Then
                'There are some Check21 transactions to compile:
                Dim Trx(-1) As ZaldaLia.Transaction
                Dim LastItem As Integer = -1
                Dim i As Integer = 0

                For i = 0 To Trxs.GetUpperBound(0)


                    'Check the front/back image. If one of them is nothing, skip the check:
                    If IsNothing(Trxs(i).Check.CheckImageS1) Or IsNothing(Trxs(i).Check.CheckImageS2) Then
                        'Skip the check. Warn the user:
                        Dim ErrorMsg As String

                        ErrorMsg = "The following transaction is invalid because it does not contain the front and back images:" & vbCrLf & vbCrLf
                        ErrorMsg &= "Transaction No: " & Trxs(i).TransactionNumber & vbCrLf
                        ErrorMsg &= "Check No: " & Trxs(i).Check.CheckNo & vbCrLf
                        ErrorMsg &= "Check Date: " & Trxs(i).TransDate & vbCrLf & vbCrLf
                        ErrorMsg &= "This check will be skipped." & vbCrLf & "To correct this check, VOID it and re-scan it." & vbCrLf & vbCrLf
                        ' Answering No leaves the ID at "TBD", so the same prompt appears on the
                        ' next run.
                        ErrorMsg &= "Do you wish to permanently skip this check for future Check21 processes?"

                        Dim Result As MsgBoxResult = MessageBox.Show(ErrorMsg, "Check21 Record Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2)

                        If Result = MsgBoxResult.Yes Then
                            'Mark it as 'invalid' by removing the check21ID:
                            Trxs(i).Check21ID = ""
                            ' Saves the cleared ID, so later searches for "TBD" no longer match
                            ' this transaction.
                            Trxs(i).Update()
                        End If

                    Else
                        'Ok - this check is good. Let's add it:
                        LastItem += 1

                        ' Grows the array by one and keeps earlier entries. For example, with
                        ' three found and the middle one lacking an image, Trx ends up holding
                        ' items 0 and 2.
                        ReDim Preserve Trx(LastItem)
                        Trx(Trx.GetUpperBound(0)) = Trxs(i)
                    End If

                Next i

                If Trx.Length > 0 Then
                    Dim C21Processor As New TCCheck21.Check21

                    Dim Result As TCProcessor.TCProcessorHelper.Results
                    Result = C21Processor.ProcessCheck21(StoreLocation, Trx, StoreLocation.Check21TestMode)

                    ' On failure no transaction is updated, so the whole batch stays pending as
                    ' "TBD".
                    If Result.Status = TCProcessor.TCProcessorHelper.StatusCodes.ProcessFailed Then
                        MessageBox.Show(TranslateText("This batch failed the Check21 validation rule(s) with the following error") & ":" & vbCrLf & vbCrLf & Result.ErrorMessage, TranslateText("Check21 Validation Failure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else

                        'Update transactions with ID:
                        For i = 0 To Trx.GetUpperBound(0)
                            ' Every sent transaction shares the single TransactionID returned for
                            ' the batch.
                            Trx(i).Check21ID = Result.TransactionID
                            Trx(i).Update()
                        Next i

                        MessageBox.Show("Check21 batch has been sent.", "Send Check21 Transactions", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    End If


                Else
                    ' Reached when items were found but all of them lacked images.
                    MessageBox.Show("There are no Check21 transactions to send.", "Send Check21 Transactions", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

            Else
                MessageBox.Show("There are no Check21 transactions to send.", "Send Check21 Transactions", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

            End If

            ' The wait window is closed on both the normal path and the exception path, before the
            ' cursor is reset.
            WaitWin.Close()
        Catch ex As Exception
            WaitWin.Close()
            LogError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The keyboard covers lvTransactions exactly. Its position adds the xlTransaction container's
    ''' offset to the list's own offset, because the list sits inside that container. The number pad
    ''' goes 20 pixels to the right of txtCheckNo. Only virtualKeyboard is tested for Nothing, but
    ''' the number pad is moved inside the same branch.
    ''' </summary>
    Private Sub frmMelvaLor_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'When size is changed, move the virtual keyboard and maintain its original position:
        If Not IsNothing(Me.virtualKeyboard) Then
            Me.virtualKeyboard.Left = Me.xlTransaction.Left + Me.lvTransactions.Left
            Me.virtualKeyboard.Top = Me.xlTransaction.Top + Me.lvTransactions.Top

            Me.virtualKeyboard.Height = Me.lvTransactions.Height
            Me.virtualKeyboard.Width = Me.lvTransactions.Width

            Me.virtualNumPad.Left = Me.xlTransaction.Left + Me.txtCheckNo.Left + Me.txtCheckNo.Width + 20
            Me.virtualNumPad.Top = Me.xlTransaction.Top + Me.txtCheckNo.Top
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for events attached with AddHandler. The late-bound
    ''' call needs the sender to expose SelectAll.
    ''' </summary>
    Private Sub FocusSet(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Tries each candidate service name in order and stops at the first one that exists and can be
    ''' stopped and started without an exception. A failure on one name is swallowed and the next
    ''' name is tried. If no name exists, the failure message is shown.
    ''' </summary>
    Private Sub mnuRestartSQLServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestartSQLServer.Click
        'Calls to restart SQL server!
        Me.Cursor = Cursors.AppStarting
        Dim ServiceRestarted As Boolean = False

        Try
            'Call to 'restart' SQL:
            Dim SigServiceHelper As New DalraZo.ServiceHelper
            Dim ServiceOptionList() As String = {"MSSQL$MELVALOR", "SQL Server (CYVINIA)"}

            Dim Service As String = ""
            Dim i As Integer
            For i = 0 To ServiceOptionList.GetUpperBound(0)
                Service = ServiceOptionList(i)
                ' Empty entries are skipped without calling the service helper.
                If Service <> "" Then

                    If SigServiceHelper.CheckIfServiceExists(Service) = True Then
                        Try
                            SigServiceHelper.StopService(Service)
                            SigServiceHelper.StartService(Service)

                            ServiceRestarted = True
                            Exit For
                        Catch ex As Exception
                            'Something went wrong with the stop/start of the SQL service!
                            'Default to 'not restarted' and move on to the next service
                        End Try
                    End If
                End If
            Next i

            If ServiceRestarted = True Then
                MessageBox.Show("SQL Server has been successfully restarted.", "Restart SQL Server", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                'Nothing was done!
                MessageBox.Show("SQL Server could not be restarted.", "Restart SQL Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            LogError(ex)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Needs a selected Customer. The wizard opens in minimum mode with the current customer and
    ''' bank, and Cancel leaves all form state unchanged. If the wizard returns no Company, or Bank
    ''' is Nothing, the transaction is cleared.
    ''' </summary>
    Private Sub lnkWrongMaker_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWrongMaker.LinkClicked
        Try
            Dim CustBankID As String

            If IsNothing(Customer) Then
                MessageBox.Show(TranslateText("You must first select a customer in order to select a check maker"), TranslateText("Check Maker Error"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Handle the 'Wrong Maker' linklabel being clicked:
            frmCustomerWizards = New frmCustomerWizard

            'First 'get' the bank info:
            frmCustomerWizards.Customer = Customer
            frmCustomerWizards.Bank = Bank
            frmCustomerWizards.MinimumMode = True

            frmCustomerWizards.ShowDialog(Me)

            If frmCustomerWizards.DialogResult = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            ' Company is overwritten from the wizard before the Nothing test, so it changes even
            ' on the paths that exit early.
            Company = frmCustomerWizards.Company
            If IsNothing(Company) Or IsNothing(Bank) Then
                'Clear the info collected so far and exit:
                ClearTransaction()

                Exit Sub
            Else
                CustBankID = frmCustomerWizards.CustBank.UID

                'Get the customer bank record:
                Me.CustomerBanks = New ZaldaLia.CustomerBanks(DataObject)
                ' Replaces the fresh instance with the record looked up by the wizard's
                ' customer-bank UID. The Nothing test that follows ends the handler without
                ' further changes.
                Me.CustomerBanks = Me.CustomerBanks.GetCustomerBank(CustBankID)

                If Not Me.CustomerBanks Is Nothing Then

                    'Get the bank record:
                    Bank = New ZaldaLia.Bank(DataObject)
                    Company = New ZaldaLia.Company(DataObject)
                    Company = Company.GetCompany(Me.CustomerBanks.CompanyID)

                    ' The company's fee table wins. For example, a company with an empty FeeTable
                    ' selects the customer's table, and a company with table "B" selects "B".
                    If Company.FeeTable = "" Then
                        cboTable.SelectedItem = Me.Customer.FeeTable
                    Else
                        cboTable.SelectedItem = Company.FeeTable
                    End If

                    'If this customer is an officer, then automatically substitute the company name as the conductor:
                    If Me.Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Officer Then
                        txtConductor.Text = Company.CompanyName

                    End If

                    Call Me.SetCustomerInfo()

                    'Capture this customer's bank info:
                    Bank = Bank.GetBank(Me.CustomerBanks.BankID)

                    ' A failed VerifyCheck discards everything loaded here and returns focus to
                    ' the first-name box.
                    If Not VerifyCheck() Then
                        ClearTransaction()
                        txtFirstName.Focus()

                        Exit Sub
                    End If

                    ' Focus passes through txtCheckAmount before it settles on txtCheckNo.
                    txtCheckAmount.Focus()
                    txtCheckNo.Focus()
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only acts when a customer is selected. Client customers appear as "Last, First", and every
    ''' other type appears by first name only.
    ''' </summary>
    Private Sub btnCredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCredit.Click
        Try
            If Not IsNothing(Customer) Then
                'Show the add credit screen:
                Dim AddCreditWindow As New frmAddCredit

                Dim Name As String = ""
                If Customer.CustomerType = ZaldaLia.Customer.CustomerTypes.Client Then
                    Name = Customer.LastName & ", " & Customer.FirstName
                Else
                    Name = Customer.FirstName

                End If

                AddCreditWindow.txtCustomer.Text = Name
                AddCreditWindow.txtCurrentCredit.Text = Customer.Credit.ToString("C2")
                ' For example, an amount due of $50.00 with StoreCredit at 20 shows $70.00 as
                ' change due.
                AddCreditWindow.txtChangeDue.Text = (Unformat(txtAmountDue.Text) + StoreCredit).ToString("C2")

                ' Offers the earlier store credit again if there is one, otherwise the full amount
                ' due.
                If StoreCredit > 0 Then
                    AddCreditWindow.txtCredit.Text = StoreCredit.ToString("C2")
                Else
                    AddCreditWindow.txtCredit.Text = CDbl(txtAmountDue.Text).ToString("C2")
                End If

                Call AddCreditWindow.ShowDialog(Me)

                If AddCreditWindow.DialogResult = Windows.Forms.DialogResult.OK Then
                    StoreCredit = Unformat(AddCreditWindow.txtCredit.Text)

                    'Remove any 'Store Credit' list item:
                    Dim i As Integer

                    ' Walks backward so that removing a row does not shift the rows still to be
                    ' checked. This leaves at most one STORE CREDIT row once the new one is added.
                    For i = OtherChargeList.Items.Count - 1 To 0 Step -1
                        If OtherChargeList.Items(i).Text = "STORE CREDIT" Then
                            OtherChargeList.Items.Remove(OtherChargeList.Items(i))
                        End If
                    Next i

                    'Add Store Credit to the other charge list
                    Dim Chg As ListViewItem

                    ' A zero or negative credit adds no row, so the total below then covers only
                    ' the other charges.
                    If StoreCredit > 0 Then
                        Chg = New ListViewItem
                        Chg.Text = "STORE CREDIT"
                        ' A new GUID is generated for every row added.
                        Chg.Tag = Guid.NewGuid.ToString
                        Chg.SubItems.Add("Money Added to Customer Credit Account")
                        ' Columns are description, quantity, unit amount and total. SubItems(0) is
                        ' the item Text, so index 4 is the line total that the sum below adds.
                        Chg.SubItems.Add(1)
                        Chg.SubItems.Add(AddCreditWindow.txtCredit.Text)
                        Chg.SubItems.Add(AddCreditWindow.txtCredit.Text)

                        OtherChargeList.Items.Add(Chg)

                    End If

                    ' Recomputes the total from every row rather than adjusting the old value. For
                    ' example, rows of $5.00 and $20.00 give $25.00 in txtOtherCharge, after which
                    ' CalculateFee runs.
                    Dim OtherChargeTotal As Double = 0

                    For i = 0 To OtherChargeList.Items.Count - 1
                        OtherChargeTotal += Unformat(OtherChargeList.Items(i).SubItems(4).Text)
                    Next i

                    txtOtherCharge.Text = OtherChargeTotal.ToString("C2")

                    Call CalculateFee(sender, e)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lnkScanID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkScanID.LinkClicked
        ' Forwards to btnScan_Click with this link's sender and event arguments.
        btnScan_Click(sender, e)
    End Sub

    Private Sub lnkTakePicture_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTakePicture.LinkClicked
        ' Forwards to btnTakePicture_Click with this link's sender and event arguments.
        btnTakePicture_Click(sender, e)
    End Sub

    Private Sub btnMakePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakePayment.Click
        ' Uses the same handler as the rental renewal menu item.
        Call mnuRenewMelvaLorRental_Click(sender, e)
    End Sub

    Private Sub mnuCustomAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomAction.Click
        Try


            'Custom action menu item!

            'Arg(0) = Settings
            'Arg(1) = DataObject
            'Arg(2) = MyTheme
            'Arg(3) = StoreLocation
            'Arg(4) = RS232
            'Arg(5) = UserSecurity
            'Arg(6) = Customer
            'Arg(7) = Company
            'Arg(8) = Bank
            'Arg(9) = Check

            Dim Args(9) As Object

            ' Slots 0 through 9 follow the order listed above and are passed as one array with the
            ' Click event and the Post connector position.
            Args(0) = My.Settings
            Args(1) = DataObject
            Args(2) = MyTheme
            Args(3) = StoreLocation
            Args(4) = RS232
            Args(5) = UserSecurity
            Args(6) = Customer
            Args(7) = Company
            Args(8) = Bank
            Args(9) = Check

            ' Nothing follows this call, so the handler ends the same way whatever the extension
            ' returns.
            If Not ExecuteCustomExtension(sender, e, EventHandler.Click, Me, Args, ConnectorPositions.Post, "") Then
                Exit Sub
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuReIndexDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReIndexDatabase.Click
        Me.Cursor = Cursors.AppStarting
        Try
            'Re-index all the tables:
            DataObject.CommandTimeOut = 900
            ' sp_msForEachTable replaces each ? with a table name and runs DBCC DBREINDEX on that
            ' table. The doubled quotes in the VB literal produce "?" in the SQL.
            Dim Success As Boolean = DataObject.ExecuteNonQuery(DataObject.GetConnectionString, "Exec sp_msForEachTable @COMMAND1= 'DBCC DBREINDEX (""?"")'")

            If Success = False Then
                ' Turns the stored data error into an exception, so LogError records it and the
                ' success message is skipped.
                Throw DataObject.LastDataError.GetException
            End If

            MessageBox.Show("Database re-index has completed successfully.", "Database Re-Index", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            LogError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The check-cashing customer item opens the same screen as tbManageCustomers_Click.
    ''' </summary>
    Private Sub tbManageCheckCashingCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbManageCheckCashingCustomer.Click
        tbManageCustomers_Click(sender, e)
    End Sub

    Private Sub tbManageLoanCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbManageLoanCustomer.Click
        Try

            frmLoanCustomer = New frmLoanCustomers
            ' The comparison ignores case. "fixed" shows the screen as a non-modal MDI child of
            ' mdiMain, and any other style shows it as a modal dialog over this form.
            If My.Settings.FormStyle.ToLower = "fixed" Then
                'Fixed
                frmLoanCustomer.MdiParent = mdiMain
                frmLoanCustomer.Show()
            Else
                tmrCheckForDocument.Enabled = False
                frmLoanCustomer.ShowDialog(Me)
                tmrCheckForDocument.Enabled = True

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tbManageGoldCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbManageGoldCustomer.Click
        ' The gold customer item also opens the screen from tbManageCustomers_Click.
        tbManageCustomers_Click(sender, e)
    End Sub
#End Region

#Region " CUSTOMER FUNCTIONS "
   
#End Region

   
    Private Sub txtCheckAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class

''' <summary>
''' Result holder that starts as OK with an empty ErrorCode until the caller sets other values.
''' </summary>
Public Class CheckGuardResults

    Public Property Result As CheckGuardResultTypes = CheckGuardResultTypes.OK
    Public Property ErrorCode As String = ""

End Class
