Partial Public Class frmHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a customer's transactions, newest first (Tag = TransID), with the customer's totals:
    ''' first transaction, checks and bad checks this year, and the bad checks' total.
    ''' </summary>
    Public Sub GetHistoryByCustomer(ByVal CustomerUID As String)
        ' The cursor is set to AppStarting for the load, and Finally always restores it, including
        ' on the early Exit Sub when no customer is found.
        Try
            Me.Cursor = Cursors.AppStarting
            ' UID is kept so the void and flag handlers can reload this same customer's history
            ' after they change a transaction.
            UID = CustomerUID
            ' The detail panel is cleared first so that a transaction selected earlier does not
            ' stay on screen beside the rebuilt list.
            ClearDetails()
            lvHistory.Items.Clear()
            Dim c As ZaldaLia.Customer = New ZaldaLia.Customer(DataObject).GetCustomer(CustomerUID)
            ' When the customer is not found, the list stays empty, but the name, on-file labels
            ' and summary boxes keep their earlier text, because ClearDetails does not touch them.
            If IsNothing(c) Then Exit Sub
            txtCustName.Text = c.FirstName & " " & c.LastName
            ' Each on-file label reads Yes whenever the image property is set at all, whatever the
            ' image holds.
            lblPhotoOnFile.Text = If(IsNothing(c.Picture), "No", "Yes")
            lblIDOnFile.Text = If(IsNothing(c.AdditionalImage1), "No", "Yes")
            lblFingerprintOnFile.Text = If(IsNothing(c.AdditionalImage2), "No", "Yes")

            Dim t As New ZaldaLia.Transaction(DataObject)
            t.Customer = c
            ' The search runs from a Transaction whose Customer is c, newest TransDate first, so
            ' the array's last element is the oldest transaction.
            Dim trans() As ZaldaLia.Transaction = t.Find("TransDate", ZaldaLia.Transaction.Direction.Desc)
            Dim checksYTD As Integer = 0, badYTD As Integer = 0, badTotal As Double = 0
            For Each tr As ZaldaLia.Transaction In trans
                Dim itm As ListViewItem = lvHistory.Items.Add(tr.TransDate.ToString)
                ' The Tag holds the transaction UID, which SelectedTransaction and the void and
                ' Check21 handlers read back.
                itm.Tag = tr.UID
                itm.SubItems.Add(CStr(tr.Check.CheckNo))
                itm.SubItems.Add(tr.Company.CompanyName)
                itm.SubItems.Add(tr.Check.TransAmount.ToString("C2"))
                itm.SubItems.Add(tr.Check.TotalAmount.ToString("C2"))
                itm.SubItems.Add(tr.CurrentStatus.ToString)
                If tr.CurrentStatus = ZaldaLia.Transaction.StatusTypes.Void Then itm.ForeColor = Color.Gray
                ' The bad total adds TransAmount from every year, but badYTD counts only this
                ' calendar year. For example, a $100 bad check last year and a $50 one this year
                ' give $150.00 and 1.
                If tr.CurrentStatus = ZaldaLia.Transaction.StatusTypes.Bad Then
                    itm.ForeColor = Color.Red
                    badTotal += tr.Check.TransAmount
                    If tr.TransDate.Year = Today.Year Then badYTD += 1
                End If
                ' checksYTD counts every non-void transaction this year, bad ones included, so a
                ' bad check adds to both counters.
                If tr.TransDate.Year = Today.Year And tr.CurrentStatus <> ZaldaLia.Transaction.StatusTypes.Void Then checksYTD += 1
            Next
            ' Since the list is newest first, the last element gives the first transaction's date.
            ' With no transactions, txtCustSince keeps its old text.
            If trans.Length > 0 Then txtCustSince.Text = trans(trans.Length - 1).TransDate.ToShortDateString
            txtChecksYTD.Text = CStr(checksYTD)
            txtBadYTD.Text = CStr(badYTD)
            txtBadTotal.Text = badTotal.ToString("C2")
        Catch ex As Exception
            LogError(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>Empties the selected transaction's details, images and notes.</summary>
    Private Sub ClearDetails()
        For Each txt As TextBox In New TextBox() {txtCheckNo, txtDate, txtAmount, txtFee, txtTotal, txtStatus, txtOfficer, txtCompanyName, txtBankName, txtOther, txtConductor, txtCheckType, txtNotes}
            txt.Text = ""
        Next
        For Each pic As PictureBox In New PictureBox() {picFront, picBack, picBadFront, picBadBack}
            pic.Image = Nothing
        Next
        lblImageFrontNone.Visible = True
        lblImageBackNone.Visible = True
        lblBadImageFrontNone.Visible = True
        lblBadImageBackNone.Visible = True
        ' An empty notes array leaves H1_Scroll with nothing to show.
        TNotes = New String() {}
        ' Maximum is set before Value so that Value 0 is always within range.
        H1.Maximum = 0
        H1.Value = 0
        H1.Enabled = False
    End Sub

    ''' <summary>The transaction selected in the list; Nothing for none, or for a check record.</summary>
    Private Function SelectedTransaction() As ZaldaLia.Transaction
        ' Rows whose Tag is Nothing, and check records (tagged with "[CheckRecord]"), have no
        ' transaction to load.
        If lvHistory.SelectedItems.Count = 0 OrElse IsNothing(lvHistory.SelectedItems(0).Tag) Then Return Nothing
        If lvHistory.SelectedItems(0).Tag.ToString.Contains("[CheckRecord]") Then Return Nothing
        ' The transaction is fetched from the database on each call, so its status is current
        ' rather than the status shown in the row.
        Return New ZaldaLia.Transaction(DataObject).GetTransaction(lvHistory.SelectedItems(0).Tag.ToString)
    End Function

    ''' <summary>Shows the selected transaction: its check, images, and notes (H1 pages through them, newest last).</summary>
    Private Sub lvHistory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvHistory.SelectedIndexChanged
        Try
            ' Clearing comes before the early exit, so deselecting a row leaves the panel empty.
            ClearDetails()
            Dim t As ZaldaLia.Transaction = SelectedTransaction()
            If IsNothing(t) Then Exit Sub
            txtCheckNo.Text = CStr(t.Check.CheckNo)
            txtDate.Text = t.TransDate.ToString
            txtAmount.Text = t.Check.TransAmount.ToString("C2")
            txtFee.Text = t.Check.TransFee.ToString("C2")
            txtTotal.Text = t.Check.TotalAmount.ToString("C2")
            txtStatus.Text = t.CurrentStatus.ToString
            txtOfficer.Text = t.UserName
            txtCompanyName.Text = t.Company.CompanyName
            txtBankName.Text = t.Bank.BankName
            txtOther.Text = t.Check.Memo
            txtConductor.Text = t.Conductor
            txtCheckType.Text = t.Check.CheckType
            ShowImage(picFront, lblImageFrontNone, t.Check.CheckImageS1)
            ShowImage(picBack, lblImageBackNone, t.Check.CheckImageS2)
            ShowImage(picBadFront, lblBadImageFrontNone, t.Check.BadCheckImageS1)
            ShowImage(picBadBack, lblBadImageBackNone, t.Check.BadCheckImageS2)

            ' The notes are read straight from the Transactions table, with the UID passed as the
            ' @p0 parameter.
            Dim notes As Object = DataObject.ExecuteScalar(DataObject.GetConnectionString, "SELECT Note FROM Transactions WHERE TransID = @p0", New Object() {t.UID})
            ' Nothing, DBNull and empty text all leave the notes empty and H1 disabled.
            If Not IsNothing(notes) AndAlso Not IsDBNull(notes) AndAlso notes.ToString <> "" Then
                ' The text is split at each CRLF that is followed by "[". The lookahead keeps the
                ' "[" in the next entry, so "[a] x\r\n[b] y" gives "[a] x" and "[b] y". A CRLF not
                ' followed by "[" stays inside its entry.
                TNotes = System.Text.RegularExpressions.Regex.Split(notes.ToString, "\r\n(?=\[)")
                H1.Enabled = True
                ' Maximum is the last index, and Value is set to it so the last entry shows first.
                ' Two entries give Maximum 1.
                H1.Maximum = TNotes.Length - 1
                H1.Value = H1.Maximum
                txtNotes.Text = TNotes(H1.Value)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The "none" label is visible exactly when no image is given.
    ''' </summary>
    Private Sub ShowImage(ByVal pic As PictureBox, ByVal lblNone As Label, ByVal img As Image)
        pic.Image = img
        lblNone.Visible = IsNothing(img)
    End Sub

    Private Sub H1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles H1.Scroll
        ' The index is checked against the array so that a scroll value past the notes shows
        ' nothing new.
        If Not IsNothing(TNotes) AndAlso e.NewValue < TNotes.Length Then txtNotes.Text = TNotes(e.NewValue)
    End Sub

    ''' <summary>Prints the transaction's receipt on the receipt printer (Reports\Receipts\Check Receipt.rpt).</summary>
    Private Sub PrintReceipt(ByVal TransID As Object)
        ' A missing tag or a check-record row prints nothing.
        If IsNothing(TransID) OrElse TransID.ToString.Contains("[CheckRecord]") Then Exit Sub
        ' The copy count comes from the ReceiptCount setting through Val, so non-numeric text
        ' gives 0.
        PrintReceiptReport("Check Receipt.rpt", New String() {"TransID"}, New String() {TransID.ToString}, CInt(Val(My.Settings.ReceiptCount)))
    End Sub

    ''' <summary>Voids the selected transaction as the main window's list does, then shows the history again.</summary>
    Private Sub mnuVoidTransaction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuVoidTransaction.Click
        Try
            If lvHistory.SelectedItems.Count = 0 OrElse IsNothing(lvHistory.SelectedItems(0).Tag) Then Exit Sub
            If lvHistory.SelectedItems(0).Tag.ToString.Contains("[CheckRecord]") Then Exit Sub
            ' The history is reloaded only when VoidTransaction returns True, so a cancelled void
            ' changes nothing on screen.
            If frmMelvaLor.VoidTransaction(Me, lvHistory.SelectedItems(0).Tag.ToString) Then GetHistoryByCustomer(UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Flags the selected transaction Pending, Good or Bad, then shows the history again. A void one stays void.</summary>
    Private Sub mnuFlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFlagPending.Click, mnuFlagGood.Click, mnuFlagBad.Click
        Try
            Dim t As ZaldaLia.Transaction = SelectedTransaction()
            If IsNothing(t) Then Exit Sub
            If t.CurrentStatus = ZaldaLia.Transaction.StatusTypes.Void Then
                MessageBox.Show(Me, TranslateText("This transaction has already been voided."), TranslateText("Invalid Procedure"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The clicked menu item picks the status: Bad and Good map to themselves, and any
            ' other sender gives Pending.
            t.CurrentStatus = If(sender Is mnuFlagBad, ZaldaLia.Transaction.StatusTypes.Bad, If(sender Is mnuFlagGood, ZaldaLia.Transaction.StatusTypes.Good, ZaldaLia.Transaction.StatusTypes.Pending))
            t.Update()
            ' The whole history is reloaded so that row colours and the yearly counts reflect the
            ' new status.
            GetHistoryByCustomer(UID)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuGetCheck21Status_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGetCheck21Status.Click
        Try
            If lvHistory.SelectedItems.Count = 0 OrElse IsNothing(lvHistory.SelectedItems(0).Tag) Then Exit Sub
            ' Unlike the void and flag handlers, this passes check-record tags through too.
            frmMelvaLor.ShowCheck21Status(Me, lvHistory.SelectedItems(0).Tag.ToString)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
