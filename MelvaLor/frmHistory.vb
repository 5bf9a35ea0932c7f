' A history form that lists transactions in lvHistory and acts on the selected rows. From the rows
' it can print a check report, add notes, transfer checks to another customer, change the
' conductor or check type, and print a receipt. Each row's Tag holds a transaction ID, which
' ZaldaLia.Transaction.GetTransaction resolves. Rows whose Tag contains "[CheckRecord]" are
' skipped by the report, conductor and check-type actions. UID identifies the customer for the
' customer switch and the note dialog. TNotes and the H1 scroll bar page saved notes into
' txtNotes. Every handler sends exceptions to LogError instead of letting them escape.
Partial Public Class frmHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Note texts shown one at a time in txtNotes, indexed by H1's value; btnAdd_Click grows this
    ''' array by one and moves H1 to the new last index.
    ''' </summary>
    Private TNotes() As String
    ''' <summary>
    ''' Customer identifier passed to GetCustomer in btnSwitch_Click and to frmNote.ShowAllNotes in
    ''' btnAdd_Click.
    ''' </summary>
    Private UID As String

    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents H1 As System.Windows.Forms.HScrollBar
    Friend WithEvents lvHistory As System.Windows.Forms.ListView
    Friend WithEvents btnSwitch As System.Windows.Forms.Button

    ''' <summary>
    ''' Previews the Customer Check Report for the first selected transaction. It returns quietly if
    ''' nothing is selected, the Tag is Nothing, or the Tag is marked "[CheckRecord]". It shows an
    ''' error message instead when no report printer is configured.
    ''' </summary>
    Private Sub mnuPrintCheckInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintCheckInfo.Click
        Try
            If My.Settings.ReportPrinter <> "" Then
                If lvHistory.SelectedItems.Count = 0 Then Exit Sub
                If IsNothing(lvHistory.SelectedItems(0).Tag) Then Exit Sub
                If lvHistory.SelectedItems(0).Tag.ToString.Contains("[CheckRecord]") Then Exit Sub
                Me.Cursor = Cursors.AppStarting

                Dim Fields(3) As String, tvalues(3) As String, t As TCPrint.TCPrintHelper.LoginInfo

                Fields(0) = "StartDate"
                ' The date range runs from 20 years before GetToday to the last second of today.
                ' With Store and Teller both "ALL", the TransID selection formula is what narrows
                ' the report to one transaction.
                tvalues(0) = DateAdd(DateInterval.Year, -20, GetToday).ToShortDateString
                Fields(1) = "EndDate"
                tvalues(1) = GetToday.ToShortDateString & " 11:59:59 PM"
                Fields(2) = "Store"
                tvalues(2) = "ALL"
                Fields(3) = "Teller"
                tvalues(3) = "ALL"

                ' The report logs in with the same connection settings the rest of the application
                ' uses, so it reads the same database.
                t.ServerName = Server
                t.DatabaseName = Database
                t.UserName = UserName
                t.Password = Password
                t.DatabaseType = DatabaseVersion
                t.ServerPort = DatabasePort
                t.UseDSN = UseDSN
                t.ConnectionString = ConnectionString

                Dim winprops As New TCPrint.WindowProperties
                winprops.Text = "MelvaLor Print"
                winprops.BorderStyle = FormBorderStyle.Sizable
                Dim rtpath As String = IO.Path.Combine(ApplicationPath, "Reports\Customer Check Report.rpt")

                Dim pi As New TCPrint.TCPrintHelper.PrinterInfo
                pi.PrinterName = My.Settings.ReportPrinter

                Dim obj As New TCPrint.TCPrintHelper
                ' Quotes the Tag text so the report matches Transactions.TransID against it as a
                ' string.
                obj.SelectionFormula = "{Transactions.TransID} = '" & lvHistory.SelectedItems(0).Tag & "'"
                obj.Preview = True
                obj.Copies = 1
                obj.Layout = TCPrint.TCPrintHelper.PaperLayout.Portrait
                obj.PrintDetails = True
                obj.ReportLoginInfo = t
                obj.ReportPath = rtpath
                obj.WindowProperties = winprops
                obj.Printer = pi
                obj.IgnoreDoNotPrint = True
                obj.PrintReport(False, Fields, tvalues)
                ' The cursor is reset here and again in the Catch block, so a failed print does
                ' not leave the AppStarting cursor showing.
                Me.Cursor = Cursors.Default
            Else
                MessageBox.Show("You have not specified a report printer." & vbNewLine & vbNewLine & "Please specify your report printer under Tools | Setup | Devices", "Invalid Printer Specified", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the customer for UID through a PeldaLin helper built from GetDataLogin and shows it
    ''' modally in frmCustomers. That form's own switch button is hidden, so the dialog does not
    ''' offer the same switch again.
    ''' </summary>
    Private Sub btnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitch.Click
        Try
            Dim td = New PeldaLin.PeldaLinHelper
            td.LoginInfo = GetDataLogin()

            Dim f As New frmCustomers
            Dim c As New ZaldaLia.Customer(td)
            c = c.GetCustomer(UID)
            ' If the lookup returns Nothing, no form is opened and the user sees nothing.
            If IsNothing(c) = False Then
                f.SetCustomer(c)
                f.btnSwitch.Visible = False
                f.ShowDialog(Me)
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Needs a selected row. frmNote is preloaded with all notes for UID. On OK, the note is saved
    ''' to the first selected transaction and also appended to TNotes, so the viewer shows it
    ''' without reloading.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            If lvHistory.SelectedItems.Count > 0 Then
                Dim f As New frmNote
                f.ShowAllNotes(UID)
                f.ShowDialog(Me)
                If f.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim t As New ZaldaLia.Transaction(DataObject)
                    t = t.GetTransaction(lvHistory.SelectedItems(0).Tag.ToString)
                    If Not t Is Nothing Then
                        ' Stored format is the bracketed GetToday(True) stamp, a space, a line
                        ' break, then the typed text.
                        t.Note = "[" & GetToday(True) & "] " & vbNewLine & f.txtNote.Text

                        t.AddNote()

                        ' For example, with three notes (upper bound 2), this makes the upper
                        ' bound 3. The new note goes in index 3, and H1's Maximum and Value both
                        ' become 3.
                        ReDim Preserve TNotes(TNotes.GetUpperBound(0) + 1)
                        TNotes(TNotes.GetUpperBound(0)) = "[" & GetToday(True) & "] " & vbNewLine & f.txtNote.Text
                        With H1
                            .Maximum = TNotes.Length - 1
                            .Value = .Maximum
                        End With
                        txtNotes.Text = TNotes(H1.Value)
                    End If
                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Enum SearchTypes
        Customers = 1
        Companies = 2
    End Enum

    ''' <summary>
    ''' Finds the current customer from the first selected transaction, then lets the user pick a
    ''' target customer in frmSearch. Only an OK result with a selected row continues. Each selected
    ''' row that has a check is transferred and removed from the list.
    ''' </summary>
    Private Sub mnuTransferCheckTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTransferCheckTo.Click
        Try
            If IsNothing(lvHistory.SelectedItems(0).Tag) Then Exit Sub
            Dim t As New ZaldaLia.Transaction(DataObject)
            t = t.GetTransaction(lvHistory.SelectedItems(0).Tag.ToString)
            Dim c As New ZaldaLia.Check(DataObject)

            If Not IsNothing(t) Then

                Dim s As New frmSearch

                s.SearchCustomers()
                s.Visible = False
                s.ShowDialog(Me)
                If s.lvResults.SelectedItems.Count > 0 And s.DialogResult = DialogResult.OK Then
                    ' The search result's Tag is the target customer's UID; its Text supplies the
                    ' display name for the prompts.
                    Dim TargetUID As String = s.lvResults.SelectedItems(0).Tag
                    Dim oname As String = t.Customer.FirstName & " " & t.Customer.LastName
                    Dim nname As String = s.lvResults.SelectedItems(0).Text
                    ' A target equal to the current customer is refused with an error message.
                    If TargetUID <> t.Customer.UID Then
                        Dim result As MsgBoxResult = MessageBox.Show("Are you sure you want to transfer the selected check(s) from " & oname & " to " & nname & "?", "Confirm Transfer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If result = MsgBoxResult.Yes Then
                            ' Walks backwards because removing an item shrinks SelectedItems.
                            ' Going from the last index down keeps the remaining lower indices
                            ' pointing at the same rows.
                            For I As Integer = lvHistory.SelectedItems.Count - 1 To 0 Step -1
                                t = (New ZaldaLia.Transaction(DataObject)).GetTransaction(lvHistory.SelectedItems(I).Tag.ToString)
                                If Not IsNothing(t) Then
                                    If Not IsNothing(t.Check) Then
                                        ' The single Check object is reused, each time reloaded by
                                        ' the transaction's check UID before transferring.
                                        c = c.GetCheck(t.Check.UID)
                                        c.TransferCheckTo(TargetUID)
                                        lvHistory.Items.Remove(lvHistory.SelectedItems(I))
                                    End If
                                End If

                            Next
                            ' Clears this form's details and reloads the main form's transactions,
                            ' so both views reflect the moved checks.
                            ClearDetails()
                            frmMelvaLor.LoadTransactions()
                            MessageBox.Show("The selected check(s) have been sucessfully transfered to " & nname, "Transfer Complete", MessageBoxButtons.OK)
                        End If
                    Else
                        MessageBox.Show("You cannot transfer a check to the same person", "Transfer Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The first selected transaction's conductor is the input box default. An empty answer, which
    ''' InputBox also returns on Cancel, changes nothing.
    ''' </summary>
    Private Sub mnuChangeConductor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeConductor.Click
        Try
            If lvHistory.SelectedItems.Count > 0 Then
                Dim t As New ZaldaLia.Transaction(DataObject)
                t = t.GetTransaction(lvHistory.SelectedItems(0).Tag.ToString)
                Dim NewConductor As String = InputBox("Type in new conductor.", "Change Conductor", t.Conductor)
                If NewConductor <> "" Then
                    For I As Integer = 0 To lvHistory.SelectedItems.Count - 1
                        If Not IsNothing(lvHistory.SelectedItems(I).Tag) Then
                            If lvHistory.SelectedItems(I).Tag.ToString.Contains("[CheckRecord]") = False Then
                                t = (New ZaldaLia.Transaction(DataObject)).GetTransaction(lvHistory.SelectedItems(I).Tag.ToString)
                                ' Rows whose transaction cannot be loaded are skipped; the rest
                                ' are still updated.
                                If IsNothing(t) Then Continue For
                                t.Conductor = NewConductor
                                t.Update()
                                ' Re-runs the selection handler after each update so the details
                                ' panel shows the new conductor.
                                lvHistory_SelectedIndexChanged(sender, e)
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all six menu items, and the clicked item's Text becomes the stored check
    ''' type. For example, an item captioned "Payroll" sets CheckType to "Payroll" on each selected
    ''' row that has a check.
    ''' </summary>
    Private Sub mnuChangeCheckTypeTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeCheckTypeToPersonal.Click, mnuChangeCheckTypeToPayroll.Click, mnuChangeCheckTypeToGovernment.Click, mnuChangeCheckTypeToCorporate.Click, mnuChangeCheckTypeToThirdParty.Click, mnuChangeCheckTypeToOther.Click
        Try
            If lvHistory.SelectedItems.Count > 0 Then
                Dim result As MsgBoxResult = MessageBox.Show("Are you sure you want to change this check to " & sender.text & "?", "Confirm Change", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = MsgBoxResult.Yes Then

                    For I As Integer = 0 To lvHistory.SelectedItems.Count - 1
                        If Not IsNothing(lvHistory.SelectedItems(I).Tag) Then
                            If lvHistory.SelectedItems(I).Tag.ToString.Contains("[CheckRecord]") = False Then
                                Dim t As New ZaldaLia.Transaction(DataObject)
                                t = t.GetTransaction(lvHistory.SelectedItems(I).Tag.ToString)
                                If Not IsNothing(t) AndAlso Not IsNothing(t.Check) Then
                                    t.Check.CheckType = sender.text
                                    t.Check.Update()
                                End If
                                ' Details are refreshed even when a row had no check to change.
                                lvHistory_SelectedIndexChanged(sender, e)
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the first selected row's Tag to PrintReceipt; with no selection, nothing happens.
    ''' </summary>
    Private Sub mnuPrintReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintReceipt.Click
        Try
            If lvHistory.SelectedItems.Count > 0 Then
                PrintReceipt(lvHistory.SelectedItems(0).Tag)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
End Class
