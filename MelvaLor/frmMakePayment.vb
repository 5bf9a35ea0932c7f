Imports CrystalDecisions.Shared
Imports System.IO
Imports System.ComponentModel

Partial Public Class frmMakePayment
    Inherits System.Windows.Forms.Form

#Region " Events "

#Region " Credit Card Information Events "

    ''' <summary>
    ''' Runs after each key in the card number box. It clears ActualCCNumber first, so once the user
    ''' edits the masked number shown by PopulateCreditCardInfo, the saved full number is dropped
    ''' and SaveCreditCardInfo and Validation fall back to the typed text.
    ''' </summary>
    Private Sub txtNewCCNumber_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewCCNumber.KeyUp

        Me.ActualCCNumber = ""
        If (Me.txtNewCCNumber.Text.Length = 0) Then
            Exit Sub
        End If

        ' The card type follows the first digit only: "4111…" gives Visa, "3…" American Express,
        ' "5…" MasterCard and "6…" Discover. Any other first digit leaves the chosen type as it
        ' was.
        Dim FirstDigit As String = Me.txtNewCCNumber.Text.Substring(0, 1)
        If (FirstDigit = "3") Then
            Me.cboNewCCCardType.Text = "American Express"
        ElseIf (FirstDigit = "4") Then
            Me.cboNewCCCardType.Text = "Visa"
        ElseIf (FirstDigit = "5") Then
            Me.cboNewCCCardType.Text = "MasterCard"
        ElseIf (FirstDigit = "6") Then
            Me.cboNewCCCardType.Text = "Discover"
        End If
    End Sub

    Private Sub cboNewCCCardType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNewCCCardType.GotFocus
    End Sub

    ''' <summary>
    ''' Undoes the red highlight that Validation puts on a label. Each handled control's Tag must
    ''' hold the Name of its label inside grpCreditCard, and the first label with that name goes
    ''' back to ControlText. A sender with no Tag, or a Tag that names no label in the group,
    ''' changes nothing.
    ''' </summary>
    Private Sub ResetLabel(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNewCCCardType.Leave, txtNewCCExpireDate.Leave, txtNewCCName.Leave, txtNewCCAddress.Leave, txtNewCCCity.Leave, txtNewCCState.Leave, txtNewCCZip.Leave, txtNewCCCode.LocationChanged

        Try
            Dim ctl As Control
            Dim ctlName As String
            For Each ctl In Me.grpCreditCard.Controls
                If (TypeOf ctl Is Label) Then
                    ' sender is declared as Object, so its Tag is looked up late bound at run
                    ' time.
                    If (Not IsNothing(sender.Tag)) Then
                        ctlName = ctl.Name.ToString
                        If (ctl.Name.ToString = sender.tag.ToString) Then
                            ctl.ForeColor = SystemColors.ControlText
                            Exit For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which either shows a message or
    ''' turns one label red, so only that one field is marked. It returns True only when every check
    ''' for the chosen payment method passes. An exception is logged and the function then ends
    ''' without a Return, so it yields False.
    ''' </summary>
    Private Function Validation() As Boolean

        Try
            If (Me.cboPaymentFor.Text = "") Then
                MessageBox.Show("You must specify what this payment is going towards", "No Payment Destination", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            ElseIf (Unformat(Me.txtPayAmount.Text) <= 0) Then
                MessageBox.Show("You have specified an invalid payment amount." & vbNewLine & "The payment amount must be greater than zero dollars", "Invalid Payment Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtPayAmount.Focus()
                Return False
            End If

            ' Only these payment types require the process to run elevated. Any other text in
            ' cboPaymentFor skips this check.
            Select Case Me.cboPaymentFor.Text
                Case "Rental Payment", "Lease Payment", "MelvaLor AVX Purchase", "MelvaLor Lite Purchase", "New MelvaLor AVX Rental", "New MelvaLor AVX Lease", "New MelvaLor LITE Lease"
                    If (Not IsUACAdmin()) Then
                        Dim message As String
                        message = "You must be running MelvaLor in administrator mode in order to perform this operation."
                        message &= vbNewLine & vbNewLine
                        message &= "Close and re-launch MelvaLor by right-clicking on the MelvaLor icon and choosing Run as Administrator."
                        MessageBox.Show(message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
            End Select

            ' The description box starts with this placeholder text, so leaving it untouched
            ' counts as giving no description.
            If (Me.txtType.Text = "<Enter Charge Description Here>") Then
                MessageBox.Show("Please enter a description for this purchase", "Charge Description", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtType.Focus()
                Return False
            End If

            If (Me.cboPayVia.Text = "Credit Card") Then
                ' The expiry is built as the first of the chosen month: month 7 and year 2030 give
                ' "7/1/2030". Because the first day is compared, a card whose month is the current
                ' month is refused as expired. A month or year text that CDate cannot read throws
                ' and ends in the Catch.
                If (Me.cboMonth.Text <> "" And Me.cboYear.Text <> "") Then
                    If (CDate(Me.cboMonth.Text & "/1/" & Me.cboYear.Text) <= Today) Then
                        MessageBox.Show("This credit card is already expired." & vbNewLine & "Please choose a valid credit card.", "Expired Credit Card", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                Else
                    MessageBox.Show("You must specify a valid credit card expiration date.", "Expired Credit Card", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                If (Me.cboNewCCCardType.Text = "") Then
                    Me.lblNewCCCardType.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblNewCCCardType.ForeColor = SystemColors.ControlText
                End If

                If (Me.txtNewCCName.Text = "") Then
                    Me.lblNewCCName.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblNewCCName.ForeColor = SystemColors.ControlText
                End If

                If (Me.txtNewCCAddress.Text = "") Then
                    Me.lblNewCCAddress.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblNewCCAddress.ForeColor = SystemColors.ControlText
                End If

                If (Me.txtNewCCCity.Text = "") Then
                    ' City, state and zip share one label, so any of the three being empty turns
                    ' the same label red.
                    Me.lblNewCCCityStateZip.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblNewCCCityStateZip.ForeColor = SystemColors.ControlText
                End If

                If (Me.txtNewCCState.Text = "") Then
                    Me.lblNewCCCityStateZip.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblNewCCCityStateZip.ForeColor = SystemColors.ControlText
                End If

                If (Me.txtNewCCZip.Text = "") Then
                    Me.lblNewCCCityStateZip.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblNewCCCityStateZip.ForeColor = SystemColors.ControlText
                End If

                ' A saved number in ActualCCNumber counts even when the box shows only the masked
                ' text, so a stored card passes without being retyped.
                If (Me.ActualCCNumber = "" And Me.txtNewCCNumber.Text = "") Then
                    Me.lblNewCCNumber.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblNewCCNumber.ForeColor = SystemColors.ControlText
                End If

                If (Me.txtNewCCExpireDate.Text = "") Then
                    Me.lblNewCCExpireDate.ForeColor = Color.Red
                    Return False

                ElseIf (Not IsDate(Me.txtNewCCExpireDate.Text)) Then
                    Me.lblNewCCExpireDate.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblNewCCExpireDate.ForeColor = SystemColors.ControlText
                End If

                ' Or evaluates all three parts, and Length still works on an empty box. Any
                ' numeric text of three or more characters passes, because no upper length is
                ' checked here.
                If (Me.txtNewCCCode.Text = "" Or Not IsNumeric(Me.txtNewCCCode.Text) Or Me.txtNewCCCode.Text.Length < 3) Then
                    Me.lblNewCCCode.ForeColor = Color.Red
                    MessageBox.Show("You must provide a valid 3 or 4 digit CCV number.", "Invalid CVV Code", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.txtNewCCCode.Focus()
                    Return False
                Else
                    Me.lblNewCCCode.ForeColor = SystemColors.ControlText
                End If

            ElseIf (Me.cboPayVia.Text = "Electronic Check") Then
                If (Me.txtBankCheckName.Text.Trim = "") Then
                    Me.lblBankCheckName.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblBankCheckName.ForeColor = SystemColors.ControlText
                End If

                ' Only the length of the routing number is checked: fewer than 9 characters fails,
                ' and the characters are not checked as digits.
                If (Me.txtBankRoutingNo.Text.Length() < 9) Then
                    Me.lblBankRoutingNo.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblBankRoutingNo.ForeColor = SystemColors.ControlText
                End If

                If (Me.txtBankAccountNo.Text = "") Then
                    Me.lblBankAccountNo.ForeColor = Color.Red
                    Return False
                Else
                    Me.lblBankAccountNo.ForeColor = SystemColors.ControlText
                End If

            End If

            Return True
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    Private Sub ClearCreditCardInfo()

        Try
            ' Blanks the stored card for the current store location. Quotes in the UID are doubled
            ' so it stays inside the SQL string literal.
            DataObject.ExecuteNonQuery(DataObject.GetConnectionString, "UPDATE Location SET CreditCardInfo = '' WHERE LocationID = '" & Replace(StoreLocation.UID, "'", "''") & "'")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one pipe-separated string in a fixed order: card type, name, address, city, state,
    ''' zip, number, expiry, code, and then the email when one is given. It stores the encrypted
    ''' form on the current location row. PopulateCreditCardInfo reads the fields back by position,
    ''' so this order must stay in step with it, and a field that contains a pipe would move every
    ''' later field.
    ''' </summary>
    Private Sub SaveCreditCardInfo()

        Try
            '' We're going to attempt to hide the credit card information by encrypting it before placing it in the database
            '' To do this, we're going to separate everything using a pipe separator. We're then going to encrypt the entire
            '' string value as a single entity. When we retrieve it, we unencrypt it, then pull it apart piece by piece
            Dim objSecurity As New NortaVia.NortaViaHelper
            Dim creditcardinfo As String = ""

            creditcardinfo = Me.cboNewCCCardType.Text
            creditcardinfo &= "|" & Me.txtNewCCName.Text
            creditcardinfo &= "|" & Me.txtNewCCAddress.Text
            creditcardinfo &= "|" & Me.txtNewCCCity.Text
            creditcardinfo &= "|" & Me.txtNewCCState.Text
            creditcardinfo &= "|" & Me.txtNewCCZip.Text

            ' The box may hold the masked "****1234" form, so the full number kept in
            ' ActualCCNumber is used whenever it is set.
            If (Me.ActualCCNumber <> "") Then
                creditcardinfo &= "|" & ActualCCNumber
            Else
                creditcardinfo &= "|" & Me.txtNewCCNumber.Text
            End If

            creditcardinfo &= "|" & Me.txtNewCCExpireDate.Text
            creditcardinfo &= "|" & Me.txtNewCCCode.Text
            If (Me.txtEmailTo.Text <> "") Then
                creditcardinfo &= "|" & Me.txtEmailTo.Text
            End If

            '' Now begin encrypting this string

            creditcardinfo = objSecurity.Encrypt3DES(creditcardinfo)
            ' The encrypted text is quote-doubled as well, since it is placed inside the SQL
            ' literal.
            DataObject.ExecuteNonQuery(DataObject.GetConnectionString(), "UPDATE Location SET CreditCardInfo = '" & Replace(creditcardinfo, "'", "''") & "' WHERE LocationID = '" & Replace(StoreLocation.UID, "'", "''") & "'")

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the saved card for the current location, decrypts it and fills the credit card fields,
    ''' then shows only the last four digits of the number. When there is no row or the value is
    ''' empty, nothing is changed.
    ''' </summary>
    Private Sub PopulateCreditCardInfo()

        Try
            Dim objSecurity As New NortaVia.NortaViaHelper
            Dim ds As New DataSet
            Dim creditcardinfo As String = ""
            Dim ccs() As String
            ds = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT CreditCardInfo FROM Location WHERE LocationID = '" & Replace(StoreLocation.UID, "'", "''") & "'")
            If (ds.Tables(0).Rows.Count > 0) Then
                creditcardinfo = ds.Tables(0).Rows(0).Item(0)
            End If

            '' Determine if there is any credit card information on file. If there is, begin decrypting
            '' the information and pull out the meat
            If (creditcardinfo <> "") Then
                creditcardinfo = objSecurity.Decrypt3DES(creditcardinfo)
                ' Indexes 0 to 8 are read without a bound check, so the stored string needs at
                ' least nine fields, which SaveCreditCardInfo always writes.
                ccs = creditcardinfo.Split("|")
                Me.cboPayVia.Text = "Credit Card"
                Me.cboNewCCCardType.Text = ccs(0)
                Me.txtNewCCName.Text = ccs(1)
                Me.txtNewCCAddress.Text = ccs(2)
                Me.txtNewCCCity.Text = ccs(3)
                Me.txtNewCCState.Text = ccs(4)
                Me.txtNewCCZip.Text = ccs(5)

                ' The full number is kept out of the visible box and is written there only in
                ' masked form below.
                Me.ActualCCNumber = ccs(6)

                Me.txtNewCCExpireDate.Text = ccs(7)
                ' The expiry is split on "/" into month and two-digit year: "07/28" sets the month
                ' to "07" and the year to "2028".
                Dim ExpirationDate() As String = ccs(7).Split("/")
                Me.cboMonth.Text = ExpirationDate(0)
                Me.cboYear.Text = "20" & ExpirationDate(1)
                Me.txtNewCCCode.Text = ccs(8)

                '' Make sure that we're getting an index from the emailto field
                If (ccs.GetUpperBound(0) = 9) Then
                    Me.txtEmailTo.Text = ccs(9)
                End If

                Me.chkSaveCreditCard.Checked = True

                ' For "4111111111111111", the first 12 digits become 12 asterisks and the last
                ' four stay, so the box shows "************1111". A number of four characters or
                ' fewer is not put into the box.
                If (Me.ActualCCNumber.Length > 4) Then
                    Dim tempCCNumber As String = Me.ActualCCNumber.Substring(0, Me.ActualCCNumber.Length - 4)
                    Dim CCLast4 As String = Me.ActualCCNumber.Substring(tempCCNumber.Length, 4)
                    tempCCNumber = Space(tempCCNumber.Length)
                    tempCCNumber = tempCCNumber.Replace(" ", "*")
                    ' The mask is cleared so the asterisks are shown as set instead of being
                    ' checked against the input mask.
                    Me.txtNewCCNumber.Mask = ""
                    Me.txtNewCCNumber.Text = tempCCNumber & CCLast4
                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

#End Region

#Region " eCheck Information Events "

    ''' <summary>
    ''' Blanks the stored bank details for the current location, with the same quote doubling as the
    ''' card methods.
    ''' </summary>
    Private Sub ClearBankInfo()

        Try
            DataObject.ExecuteNonQuery(DataObject.GetConnectionString, "UPDATE Location SET BankInfo = '' WHERE LocationID = '" & Replace(StoreLocation.UID, "'", "''") & "'")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the name, routing number, account number and, when given, the email as one
    ''' pipe-separated string. The whole string is encrypted and written to the BankInfo column of
    ''' the current location.
    ''' </summary>
    Private Sub SaveBankInfo()

        Try
            '' We're going to attempt to hide the bank information by encrypting it before placing it in the database
            '' To do this, we're going to separate everything using a pipe separator. We're then going to encrypt the entire
            '' string value as a single entity. When we retrieve it, we unencrypt it, then pull it apart piece by piece
            Dim objSecurity As New NortaVia.NortaViaHelper
            Dim cBankInfo As String = ""

            cBankInfo = Me.txtBankCheckName.Text
            cBankInfo &= "|" & Me.txtBankRoutingNo.Text
            cBankInfo &= "|" & Me.txtBankAccountNo.Text
            If (Me.txtEmailTo.Text <> "") Then
                cBankInfo &= "|" & Me.txtEmailTo.Text
            End If

            '' Now begin encrypting this string
            cBankInfo = objSecurity.Encrypt3DES(cBankInfo)
            DataObject.ExecuteNonQuery(DataObject.GetConnectionString(), "UPDATE Location SET BankInfo = '" & Replace(cBankInfo, "'", "''") & "' WHERE LocationID = '" & Replace(StoreLocation.UID, "'", "''") & "'")

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

#End Region

#End Region

End Class
