''' <summary>
''' A form that lists the cash drawers in use and lets the user close one, reopen one, or add or
''' withdraw funds through context-menu items. ResetGrid fills the list view from
''' ZaldaLia.Drawer.GetDrawersInUse and stores each DrawerID in its row's Tag. Every action handler
''' reads the Tag of the first selected row, acts on that drawer and then calls ResetGrid, so the
''' balances and status shown are refreshed. Adding and withdrawing funds share one handler that
''' branches on the clicked item's name. Exceptions in each handler go to LogError.
''' </summary>
Public Class frmDrawerList

    ''' <summary>
    ''' Rebuilds every row with the columns in this order: store number, drawer number, user name,
    ''' opening balance, current balance and status.
    ''' </summary>
    Private Sub ResetGrid()
        Dim i As Integer
        Try
            Dim objDrawer As New ZaldaLia.Drawer(DataObject)

            Dim dObjects As ZaldaLia.Drawer() = objDrawer.GetDrawersInUse

            Dim li As ListViewItem = Nothing


            ' The list is cleared first so that refreshing after each action does not add
            ' duplicate rows.
            lvDrawers.Items.Clear()

            ' When GetDrawersInUse returns Nothing, a single placeholder row is shown instead of
            ' an empty list.
            If Not IsNothing(dObjects) Then

                For i = 0 To dObjects.GetUpperBound(0)
                    li = New ListViewItem
                    ' The DrawerID kept here is what CloseDrawer and GetDrawer receive from the
                    ' handlers below.
                    li.Tag = dObjects(i).DrawerID
                    li.Text = StoreLocation.GetLocation(dObjects(i).LocationID).StoreNumber
                    li.SubItems.Add(dObjects(i).DrawerNumber)
                    li.SubItems.Add(UserSecurity.GetUser(dObjects(i).UserID).UserName)

                    li.SubItems.Add(FormatCurrency(dObjects(i).GetDrawerOpeningBalance))
                    li.SubItems.Add(FormatCurrency(dObjects(i).GetDrawerBalance))

                    ' Any status other than closed is displayed as "Opened".
                    If dObjects(i).DrawerStatus = ZaldaLia.Drawer.eDrawerStatus.closed Then
                        li.SubItems.Add("Closed")
                    Else
                        li.SubItems.Add("Opened")

                    End If

                    lvDrawers.Items.Add(li)
                Next
            Else
                li = New ListViewItem
                li.Text = "N/A"
                ' On this path the loop never ran, so i still holds its default of 0, and the
                ' drawer-number column shows 0.
                li.SubItems.Add(i)
                li.SubItems.Add("N/A")
                li.SubItems.Add(FormatCurrency(0, 2))
                li.SubItems.Add(FormatCurrency(0, 2))
                li.SubItems.Add("Opened")
                lvDrawers.Items.Add(li)

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub frmDrawerList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview on the form lets Escape arrive here even while the list has focus.
        If Asc(e.KeyChar.ToString) = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmDrawerList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ResetGrid()

    End Sub

    Private Sub ctxmnuCloseDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmnuCloseDrawer.Click
        Try

            ' Only the first selected row is acted on.
            If lvDrawers.SelectedItems.Count > 0 Then
                CloseDrawer(lvDrawers.SelectedItems.Item(0).Tag)
                ResetGrid()
            End If

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub ctxmnuOpenDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmnuOpenDrawer.Click
        Try

            If lvDrawers.SelectedItems.Count > 0 Then

                Dim objDrawer As New ZaldaLia.Drawer(DataObject)


                ' GetDrawer returns the drawer for the stored ID, replacing the empty instance
                ' created just to make this call.
                objDrawer = objDrawer.GetDrawer(lvDrawers.SelectedItems.Item(0).Tag)
                objDrawer.OpenDrawer()
                ResetGrid()
            End If

        Catch ex As Exception
            LogError(ex)
        End Try


    End Sub

    Private Sub lvDrawers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvDrawers.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Handles both fund menu items. The late-bound sender.name decides whether the amount is a
    ''' deposit or a withdrawal.
    ''' </summary>
    Private Sub ctxmnuAddFundsToDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmnuAddFundsToDrawer.Click, ctxmnuRemoveFundsFromDrawer.Click
        Try

            If lvDrawers.SelectedItems.Count = 0 Then Exit Sub
            Dim objDrawer As New ZaldaLia.Drawer(DataObject)

            objDrawer = objDrawer.GetDrawer(lvDrawers.SelectedItems.Item(0).Tag)

            Dim dblAmount As Double
            Dim strAmount As String
            Dim strForName As String

            If Not IsNothing(objDrawer) Then
                ' The amount and reason are read inside the Using block, before the dialog is
                ' disposed.
                Using frmF As New frmFunds

                    If sender.name = "ctxmnuAddFundsToDrawer" Then

                        frmF.Text = TranslateText("Add To Drawer")
                        frmF.lblHelp.Text = TranslateText("Enter the amount you wish to deposit")

                        frmF.ShowDialog(Me)

                        ' Cancelling leaves the drawer unchanged.
                        If frmF.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub

                        strAmount = frmF.txtAmount.Text
                        strForName = frmF.cboFor.Text
                    Else

                        frmF.Text = TranslateText("Withdrawl From Drawer")
                        ' The prompt shows the current balance as the withdrawal limit, formatted
                        ' as currency.
                        frmF.lblHelp.Text = TranslateText("Enter the amount you wish to withdrawl") & vbNewLine & "(" & TranslateText("max") & ": " & objDrawer.GetDrawerBalance.ToString("C2") & ")"

                        frmF.ShowDialog(Me)

                        If frmF.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub

                        strAmount = frmF.txtAmount.Text
                        strForName = frmF.cboFor.Text

                    End If
                End Using

                ' The text is only converted after IsNumeric accepts it. For example, "12.50"
                ' becomes 12.5, while "abc" shows the message and exits.
                If IsNumeric(strAmount) Then
                    dblAmount = Convert.ToDouble(strAmount)
                Else
                    MsgBox(TranslateText("You have entered an invalid amount") & vbNewLine & TranslateText("Enter a valid amount greater than zero"), MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, TranslateText("Invalid Amount"))
                    Exit Sub
                End If

                ' Zero or a negative amount reaches the Throw below, which the Catch hands to
                ' LogError rather than showing to the user.
                If dblAmount > 0 Then

                    ' A withdrawal may equal the balance but not exceed it. Because And evaluates
                    ' both sides, GetDrawerBalance is called for deposits as well.
                    If sender.name = "ctxmnuRemoveFundsFromDrawer" And dblAmount > objDrawer.GetDrawerBalance Then
                        MsgBox(TranslateText("You have entered an invalid amount") & vbNewLine & TranslateText("Enter a valid amount which is less than the drawer amount"), MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, TranslateText("Invalid Amount"))

                    Else

                        Dim intConfirm As Integer

                        If sender.name = "ctxmnuAddFundsToDrawer" Then
                            intConfirm = MsgBox(TranslateText("Are you sure you wish to deposit an additional") & " " & dblAmount.ToString("C2") & " " & TranslateText("to this drawer?"), MsgBoxStyle.YesNo, TranslateText("Confirm"))
                        Else
                            intConfirm = MsgBox(TranslateText("Are you sure you wish to withdrawl") & " " & dblAmount.ToString("C2") & " " & TranslateText("from this drawer?"), MsgBoxStyle.YesNo, TranslateText("Confirm"))
                            ' The sign now carries the direction. For example, withdrawing 20
                            ' makes dblAmount -20, which routes to DeductFromDrawer with Math.Abs
                            ' giving 20.
                            dblAmount = -dblAmount
                        End If

                        ' Answering No exits before any balance change.
                        If intConfirm = vbNo Then Exit Sub

                        ' Both calls receive a positive amount, entered as an adjustment with the
                        ' chosen reason as its label.
                        If dblAmount > 0 Then
                            objDrawer.AddToDrawer(Math.Abs(dblAmount), ZaldaLia.Drawer.eEntryType.adjustment, strForName)
                        Else
                            objDrawer.DeductFromDrawer(Math.Abs(dblAmount), ZaldaLia.Drawer.eEntryType.adjustment, strForName)
                        End If


                        If sender.name = "ctxmnuAddFundsToDrawer" Then
                            MsgBox(TranslateText("You have sucessfully added") & " " & dblAmount.ToString("C2") & " " & TranslateText("to drawer") & ": " & objDrawer.DrawerNumber & vbNewLine & TranslateText("The new balance is now") & ": " & objDrawer.GetDrawerBalance.ToString("C2"))
                        Else

                            ' Math.Abs is needed here because dblAmount was negated for
                            ' withdrawals.
                            MsgBox(TranslateText("You have sucessfully withdrawn") & " " & Math.Abs(dblAmount).ToString("C2") & " " & TranslateText("from drawer") & ": " & objDrawer.DrawerNumber & vbNewLine & TranslateText("The new balance is now") & ": " & objDrawer.GetDrawerBalance.ToString("C2"))
                        End If

                        ' The list is refreshed so the new balance appears in the grid.
                        ResetGrid()
                    End If

                Else
                    Throw New Exception(TranslateText("You have entered an invalid amount") & vbNewLine & TranslateText("Enter a valid amount greater than zero"))
                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub
End Class
