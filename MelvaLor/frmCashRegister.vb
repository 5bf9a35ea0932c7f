''' <summary>
''' Runs a modal calculator-style cash register: digit, bill and operator buttons, and the matching
''' keys, all go through ButtonPress. ButtonPress builds the current entry as text and, on each
''' operator, stores the parsed value and the operator in two parallel lists. On "=" the lists are
''' folded left to right into a currency total shown on the label, and "finish" closes the form with
''' OK only when that shown amount is positive. A store-credit button looks up a customer, lets the
''' user pick a credit amount, and loads it as the current entry while keeping the customer and
''' amount in public fields. Clearing with "c" resets the lists and the credit choice.
''' </summary>
Public Class frmCashRegister

#Region "Declarations"

    Private CurrentValue As Double = 0.0
    ''' <summary>
    ''' Text of the entry being typed; a digit or bill is appended only if the result still passes
    ''' IsNumeric, and the text is emptied after each operator.
    ''' </summary>
    Private CurrentType As String = ""
    ''' <summary>
    ''' Parsed value of each finished entry, in order; only the "c" key ever empties this list or
    ''' OpArray.
    ''' </summary>
    Private ValArray As New ArrayList
    ''' <summary>
    ''' The key pressed after each value in ValArray, at the same index.
    ''' </summary>
    Private OpArray As New ArrayList
    ''' <summary>
    ''' Amount the credit dialog suggests when no credit has been accepted yet; it is public, so
    ''' code outside the form can set or read it.
    ''' </summary>
    Public TotalDue As Double = 0.0
    ''' <summary>
    ''' Customer whose credit is being used; empty means none has been chosen, which makes the
    ''' credit button open a search first.
    ''' </summary>
    Public CreditCustomerUID As String = ""
    ''' <summary>
    ''' Credit amount accepted in the credit dialog; when above zero it is offered again instead of
    ''' TotalDue.
    ''' </summary>
    Public CreditAmountUsed As Double = 0.0
#End Region

#Region "Private Methods"

    Private Sub ButtonPress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC.Click, btnEquals.Click, btnPercent.Click, btnDivide.Click, btnTimes.Click, btnPeriod.Click, btn00.Click, btn100Dollars.Click, btn50Dollars.Click, btn20Dollars.Click, btn10Dollars.Click, btn5Dollars.Click, btnMinus.Click, btn0.Click, btnPlus.Click, btn3.Click, btn2.Click, btn1.Click, btn6.Click, btn5.Click, btn4.Click, btn9.Click, btn8.Click, btn7.Click, btnFinish.Click
        Try
            Me.Focus()
            Select Case CType(sender, DevComponents.DotNetBar.ButtonX).Text.ToLower
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "00", "."
                    ' Example: entry "1.5" plus "." gives "1.5.", which is not numeric, so a
                    ' second decimal point is ignored.
                    If IsNumeric(CurrentType & CType(sender, DevComponents.DotNetBar.ButtonX).Text) Then
                        CurrentType = CurrentType & CType(sender, DevComponents.DotNetBar.ButtonX).Text
                        lblCalculator.Text = CurrentType
                    End If
                Case "$5", "$10", "$20", "$50", "$100"
                    ' A bill caption loses its "$" and gains ".00": from an empty entry $20 gives
                    ' "20.00", but a following $5 would give "20.005.00" and is ignored.
                    If IsNumeric(CurrentType & CType(sender, DevComponents.DotNetBar.ButtonX).Text.Substring(1) & ".00") Then
                        CurrentType = CurrentType & CType(sender, DevComponents.DotNetBar.ButtonX).Text.Substring(1) & ".00"
                        lblCalculator.Text = CurrentType
                    End If
                Case "+" 'Do addition
                    ' Each operator closes the current entry; its value and the operator share an
                    ' index, so the operator is applied to the next value, not this one.
                    ValArray.Add(Unformat(CurrentType))
                    OpArray.Add("+")
                    lblCalculator.Text = ""
                    CurrentType = ""
                Case "-"
                    ValArray.Add(Unformat(CurrentType))
                    OpArray.Add("-")
                    lblCalculator.Text = ""
                    CurrentType = ""
                Case "%"
                    ValArray.Add(Unformat(CurrentType))
                    OpArray.Add("%")
                    lblCalculator.Text = ""
                    CurrentType = ""
                Case "÷"
                    ValArray.Add(Unformat(CurrentType))
                    OpArray.Add("÷")
                    lblCalculator.Text = ""
                    CurrentType = ""
                Case "x"
                    ValArray.Add(Unformat(CurrentType))
                    OpArray.Add("x")
                    lblCalculator.Text = ""
                    CurrentType = ""
                ' The stored values are worked left to right, each by the key pressed before it,
                ' e.g. 20.00 - 5.00 shows "$15.00"; a value after "=" is added. Clearing the entry
                ' makes the next digit start a new one.
                Case "=" 'Do equals
                    ValArray.Add(Unformat(CurrentType))
                    OpArray.Add("=")
                    lblCalculator.Text = ""
                    CurrentType = ""
                    ' Example: 20 x 10 % 5 = stores values [20, 10, 5] with keys [x, %, =]; the
                    ' total runs 0 + 20 = 20, then 20 * 10 = 200, then 200 * 5 / 100 = 10, shown
                    ' as $10.00.
                    Dim Count As Integer = 0
                    Dim Total As Double = 0
                    For Count = 0 To ValArray.Count - 1
                        ' The first value has no key before it and is added to zero; each later
                        ' value uses the key stored just before it.
                        Select Case If(Count = 0, "+", OpArray(Count - 1))
                            Case "-" : Total -= CDbl(ValArray(Count))
                            Case "%" : Total = Total * CDbl(ValArray(Count)) / 100
                            Case "÷" : Total /= CDbl(ValArray(Count))
                            Case "x" : Total *= CDbl(ValArray(Count))
                            Case Else : Total += CDbl(ValArray(Count))
                        End Select
                    Next

                    ' The lists are not emptied here, so a later "=" folds every earlier value
                    ' again; only the label holds the total.
                    lblCalculator.Text = Total.ToString("C2")
                    CurrentType = ""
                Case "c"
                    ' Clearing also drops any chosen store credit, so the next credit press starts
                    ' with a customer search.
                    ValArray.Clear()
                    OpArray.Clear()
                    lblCalculator.Text = ""
                    CurrentType = ""
                    CreditAmountUsed = 0.0
                    CreditCustomerUID = ""
                Case "finish"
                    ' The shown amount, e.g. "$15.00", is parsed back; only a positive amount sets
                    ' OK, otherwise the form closes without it.
                    If Unformat(lblCalculator.Text) > 0 Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
            End Select
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub frmCashRegister_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveTheme(Me)
    End Sub

    ''' <summary>
    ''' Turns keys into button captions on a temporary ButtonX and passes them to ButtonPress; every
    ''' key is marked handled.
    ''' </summary>
    Private Sub frmCashRegister_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim tmpButton As New DevComponents.DotNetBar.ButtonX
        tmpButton.Text = ""

        If e.KeyCode = Keys.Escape Then
            tmpButton.Text = "c"
            ButtonPress(tmpButton, e)
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter totals like the "=" button.
            tmpButton.Text = "="
        ElseIf e.KeyCode = Keys.Back Then
            ' Backspace trims the entry directly without going through ButtonPress and does
            ' nothing when the entry is empty.
            If CurrentType.Length > 0 Then
                CurrentType = CurrentType.Substring(0, CurrentType.Length - 1)
                lblCalculator.Text = CurrentType
            End If
        ElseIf e.KeyCode = Keys.Add Then
            tmpButton.Text = "+"
        ElseIf e.KeyCode = Keys.Subtract Then
            tmpButton.Text = "-"
        ElseIf e.KeyCode = Keys.Divide Then
            tmpButton.Text = "÷"
        ElseIf e.KeyCode = Keys.Multiply Then
            ' The upper-case X still matches, because ButtonPress lowercases the caption.
            tmpButton.Text = "X"
        ElseIf e.KeyCode = Keys.OemPeriod Or e.KeyCode = Keys.Decimal Then
            tmpButton.Text = "."
        ElseIf e.KeyCode = Keys.NumPad0 Then
            tmpButton.Text = "0"
        ElseIf e.KeyCode = Keys.NumPad1 Then
            tmpButton.Text = "1"
        ElseIf e.KeyCode = Keys.NumPad2 Then
            tmpButton.Text = "2"
        ElseIf e.KeyCode = Keys.NumPad3 Then
            tmpButton.Text = "3"
        ElseIf e.KeyCode = Keys.NumPad4 Then
            tmpButton.Text = "4"
        ElseIf e.KeyCode = Keys.NumPad5 Then
            tmpButton.Text = "5"
        ElseIf e.KeyCode = Keys.NumPad6 Then
            tmpButton.Text = "6"
        ElseIf e.KeyCode = Keys.NumPad7 Then
            tmpButton.Text = "7"
        ElseIf e.KeyCode = Keys.NumPad8 Then
            tmpButton.Text = "8"
        ElseIf e.KeyCode = Keys.NumPad9 Then
            tmpButton.Text = "9"
        ElseIf e.KeyCode >= Keys.D0 Then
            ' Other character keys pass their key code as a character, so top-row digits arrive as "0" to
            ' "9" and the C key arrives as "c" and clears everything.
            tmpButton.Text = Chr(e.KeyCode)
        End If

        If tmpButton.Text <> "" Then
            ButtonPress(tmpButton, e)
        End If
        ' The temporary button is only needed for the call, so it is disposed right after.
        tmpButton.Dispose()
        tmpButton = Nothing
        e.Handled = True
    End Sub

    Private Sub frmCashRegister_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub frmCashRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetTheme(Me, CharacterCasing.Upper, True)
        ' The user check can show the credit button, but the system check runs after it, so a
        ' failed system check hides the button either way.
        If FCSecurity.CheckUserAccess(8796093022208L) Then btnStoreCredit.Visible = True
        If FCSecurity.CheckSystemAccess(16384L) = False Then btnStoreCredit.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the credit dialog for a customer. With none chosen it first runs a customer search;
    ''' with one chosen it reloads that customer so the amount can be changed.
    ''' </summary>
    Private Sub btnStoreCredit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStoreCredit.Click
        Try


            If CreditCustomerUID = "" Then
                Dim SearchForm As New frmSearch
                SearchForm.SearchCustomers()
                ' ShowDialog cannot be used on a form that is already visible, so the search form
                ' is hidden before it is shown modally.
                SearchForm.Visible = False
                SearchForm.ShowDialog(Me)

                ' A selected row and OK are both required; cancelling leaves the credit state
                ' untouched.
                If SearchForm.lvResults.SelectedItems.Count > 0 And SearchForm.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' The selected row's Tag holds the customer id used for the lookup.
                    Dim tmpCustomerUID As String = SearchForm.lvResults.SelectedItems(0).Tag.ToString
                    Dim tmpCustomer As New ZaldaLia.Customer(DataObject)
                    tmpCustomer = tmpCustomer.GetCustomerNoImages(tmpCustomerUID)
                    If IsNothing(tmpCustomer) = False Then
                        Dim CreditForm As New frmAddCredit
                        Dim CustomerName As String
                        ' Companies show as "Last, First"; other customers show by first name
                        ' only.
                        If tmpCustomer.CustomerType = ZaldaLia.Customer.CustomerTypes.Company Then
                            CustomerName = tmpCustomer.LastName & ", " & tmpCustomer.FirstName
                        Else
                            CustomerName = tmpCustomer.FirstName
                        End If
                        CreditForm.txtCustomer.Text = CustomerName
                        CreditForm.txtCurrentCredit.Text = tmpCustomer.Credit.ToString("C2")
                        CreditForm.txtChangeDue.Text = Unformat(TotalDue).ToString("C2")
                        ' An amount accepted earlier is offered again; otherwise the whole
                        ' TotalDue is suggested.
                        If CreditAmountUsed > 0.0 Then
                            CreditForm.txtCredit.Text = CreditAmountUsed.ToString("C2")
                        Else
                            CreditForm.txtCredit.Text = TotalDue.ToString("C2")
                        End If
                        CreditForm.lblChangeDue.Text = TranslateText("Total Due:")
                        CreditForm.lblCredit.Text = TranslateText("Credit to Use:")
                        CreditForm.ShowDialog(Me)

                        If CreditForm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                            ' The customer is remembered only after OK, so after a cancelled
                            ' dialog the next press still takes the search path.
                            CreditCustomerUID = tmpCustomerUID
                            CreditAmountUsed = Unformat(CreditForm.txtCredit.Text)
                            ' The accepted credit becomes the current entry as currency text, e.g.
                            ' "$12.50", which the next operator parses with Unformat.
                            CurrentType = CreditAmountUsed.ToString("C2")
                            lblCalculator.Text = CurrentType
                        End If
                        CreditForm.Dispose()
                    End If
                End If
                SearchForm.Dispose()
            Else
                ' Reuses the remembered customer without a search; only the credit amount can
                ' change on this path.
                Dim tmpCustomer As New ZaldaLia.Customer(DataObject)
                tmpCustomer = tmpCustomer.GetCustomerNoImages(CreditCustomerUID)
                If IsNothing(tmpCustomer) = False Then
                    Dim CreditForm As New frmAddCredit
                    Dim CustomerName As String
                    If tmpCustomer.CustomerType = ZaldaLia.Customer.CustomerTypes.Company Then
                        CustomerName = tmpCustomer.LastName & ", " & tmpCustomer.FirstName
                    Else
                        CustomerName = tmpCustomer.FirstName
                    End If
                    CreditForm.txtCustomer.Text = CustomerName
                    CreditForm.txtCurrentCredit.Text = tmpCustomer.Credit.ToString("C2")
                    CreditForm.txtChangeDue.Text = Unformat(TotalDue).ToString("C2")
                    If CreditAmountUsed > 0.0 Then
                        CreditForm.txtCredit.Text = CreditAmountUsed.ToString("C2")
                    Else
                        CreditForm.txtCredit.Text = TotalDue.ToString("C2")
                    End If
                    CreditForm.lblChangeDue.Text = TranslateText("Total Due:")
                    CreditForm.lblCredit.Text = TranslateText("Credit to Use:")
                    CreditForm.ShowDialog(Me)

                    If CreditForm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                        CreditAmountUsed = Unformat(CreditForm.txtCredit.Text)
                        CurrentType = CreditAmountUsed.ToString("C2")
                        lblCalculator.Text = CurrentType
                    End If
                    CreditForm.Dispose()
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

End Class
