' Handles the payment form's field events, keeping derived fields in step with what the user
' edits. Typing in either amount box re-totals both into the payment field. Each box shows a raw
' number while focused and a currency value once focus leaves. The shared bInternal flag is True
' while a key is held down in the pay amount, and briefly while a focused box is rewritten;
' leaving a box and changing cboOther call RefreshDetails only when the flag is False. Month and
' year combos build the short expiry text, and the card type picks the card number input mask.
Partial Public Class frmMakePayment
    Inherits System.Windows.Forms.Form

#Region " Event Handlers "

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            ' Always check 
            RefreshDetails(True)
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub dtExpirationDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtExpirationDate.ValueChanged

    End Sub

    Private Sub cboMonth_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedValueChanged
        Try
            If cboYear.Text.Length > 0 Then
                ' Keeps the year's last two characters, so month "03" and year "2027" give
                ' "03/27"; a one-character year makes Substring throw, and the error is logged.
                txtNewCCExpireDate.Text = cboMonth.Text & "/" & cboYear.Text.Substring(2)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try


    End Sub

    Private Sub cboYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged
        Try
            If cboYear.Text.Length > 0 Then
                ' Same rule as the month handler, so changing either combo rebuilds the expiry
                ' text.
                txtNewCCExpireDate.Text = cboMonth.Text & "/" & cboYear.Text.Substring(2)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub cboPaymentFor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPaymentFor.SelectedIndexChanged
        RefreshDetails(True)
    End Sub

    Private Sub txtPayAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayAmount.GotFocus, txtRetentionAmount.GotFocus
        bInternal = True
        ' Shows the plain number for editing and selects all of it, so typing replaces the old
        ' amount.
        sender.Text = Unformat(sender.Text)
        sender.SelectionStart = 0
        sender.SelectionLength = sender.Text.Length
        bInternal = False
    End Sub

    Private Sub txtPayAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPayAmount.KeyDown
        ' Paired with KeyUp, this makes LostFocus and cboOther skip RefreshDetails while a key is
        ' down.
        bInternal = True
    End Sub

    Private Sub txtPayAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPayAmount.KeyUp
        bInternal = False
    End Sub

    Private Sub txtPayAmount_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPayAmount.LostFocus, txtRetentionAmount.LostFocus
        ' Reformats the text as currency on leaving, then refreshes only outside a keystroke.
        sender.Text = ConvertCurrencyHelper(sender.text)

        If Not bInternal Then RefreshDetails(False)

    End Sub


    Private Sub txtPayAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPayAmount.TextChanged, txtRetentionAmount.TextChanged
        ' Adds both amounts, e.g. 100 and 25.50 give 125.50, shown as currency in the current
        ' culture.
        txtPayment.Text = (Unformat(txtPayAmount.Text) + Unformat(txtRetentionAmount.Text)).ToString("C2")
    End Sub

    Private Sub cboNewCCCardType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNewCCCardType.SelectedIndexChanged

        ' American Express uses a 4-6-5 grouping of 15 digits, any other named type 4-4-4-4, and
        ' no type means no mask.
        Select Case cboNewCCCardType.Text
            Case "American Express"
                txtNewCCNumber.Mask = "0000-000000-00000"
            Case ""
                txtNewCCNumber.Mask = ""
            Case Else
                txtNewCCNumber.Mask = "0000-0000-0000-0000"
        End Select


    End Sub

    Private Sub txtNewCCNumber_ButtonClearClick(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNewCCNumber.ButtonClearClick

        ' Reapplies the card type's mask after a clear and returns the caret to the first slot.
        Select Case cboNewCCCardType.Text
            Case "American Express"
                txtNewCCNumber.Mask = "0000-000000-00000"
            Case ""
                txtNewCCNumber.Mask = ""
            Case Else
                txtNewCCNumber.Mask = "0000-0000-0000-0000"
        End Select
        txtNewCCNumber.SelectionStart = 0

    End Sub

    Private Sub txtNewCCNumber_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewCCNumber.GotFocus
        ' Entry starts at the first mask slot wherever the user clicked.
        txtNewCCNumber.SelectionStart = 0
    End Sub


    Private Sub cboOther_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOther.SelectedIndexChanged
        ' Unlike cboPaymentFor, this refresh is held back while bInternal is set.
        If Not bInternal Then RefreshDetails(True)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, HelpURL, "MakePayment")
    End Sub


#End Region

    Private Enum PaymentType
        CreditCard = 1
        ElectronicCheck = 2
        MailedCheck = 3
    End Enum


End Class
