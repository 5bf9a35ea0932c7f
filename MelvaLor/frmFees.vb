' Edits the rows of named fee tables. Each row has a start and end amount, a fee given as a number
' or a percentage, an additional charge, and rounding settings. The ListView shows the rows of the
' table named in cboTable; clicking a row loads it into the shared Fee field, which the Update,
' Delete and Add handlers then act on. Every add, update and delete is written through Fee at
' once, and the list and combo box are rebuilt afterwards. Lite builds limit tables and rows to
' four each and turn off restriction and rounding.
Imports ZaldaLia
Public Class frmFees
    ''' <summary>
    ''' Holds the row loaded by clicking the list, a fresh Fee after ResetFees or a table delete, or
    ''' Nothing after ClearAll; btnUpdate_Click and btnDelete_Click do nothing while it is Nothing.
    ''' </summary>
    Private Fee As Fee
    ''' <summary>
    ''' Column last sorted ascending, or -1 after a reversed sort, so repeated clicks on one column
    ''' alternate between normal and reversed order.
    ''' </summary>
    Private mIntSelectedCol As Integer

#Region "Functions"
    ''' <summary>
    ''' With bResetFocus False the restriction and default boxes keep the values ResetFees has just
    ''' copied from the table, which is how a table change shows those flags.
    ''' </summary>
    Private Sub ClearAll(ByVal bResetFocus As Boolean)
        Try
            'Reset form
            Fee = Nothing
            txtStart.ResetText()
            txtEnd.ResetText()
            txtFee.ResetText()
            txtAdditionalFee.ResetText()

            chkRoundFee.Checked = False
            chkRoundPayout.Checked = False
            optUp.Checked = False
            optDown.Checked = False

            Me.Show()

            If bResetFocus = True Then
                chkRestricted.Checked = False
                chkDefault.Checked = False
                txtStart.Focus()
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by Apply, OK and Cancel: it saves any edited row, then stores the restriction and
    ''' default flags on the first row found for the current table.
    ''' </summary>
    Private Sub SaveChanges()
        Try
            'Save Changes
            Dim bRestricted As Boolean = chkRestricted.Checked
            Dim bDefault As Boolean = chkDefault.Checked
            btnUpdate_Click(Nothing, Nothing)

            Dim iniFee As New Fee(DataObject)
            iniFee.TableName = Me.cboTable.Text
            ' The search argument is a Fee whose only field set here is TableName.
            Dim Fees() As Fee = iniFee.Find(iniFee)

            If Fees.Length > 0 Then
                Fees(0).TableName = cboTable.Text

                'Read restriction status
                Fees(0).Restricted = bRestricted
                Fees(0).IsDefault = bDefault
                Fees(0).Update(Fees(0))
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns fee text into a number. A trailing percent sign divides by 100, so "15%" gives 0.15,
    ''' while "2.5" gives 2.5.
    ''' </summary>
    Private Function LogicalConvert(ByVal FeeValue As String) As Double
        Try
            FeeValue = FeeValue.Trim
            Dim ConvertedFee As Double

            If FeeValue.EndsWith("%") = True Then
                FeeValue = FeeValue.Substring(0, FeeValue.Length - 1)
                ConvertedFee = Convert.ToDouble(FeeValue) / 100

            Else
                ConvertedFee = Convert.ToDouble(FeeValue)
            End If

            Return ConvertedFee

        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    Private Function IsValidFee(ByVal FeeValue As String) As Boolean
        Try
            FeeValue = FeeValue.Trim
            Dim ConvertedFee As Double

            If FeeValue.EndsWith("%") = True Then
                FeeValue = FeeValue.Substring(0, FeeValue.Length - 1)
                ConvertedFee = Convert.ToDouble(FeeValue) / 100

            Else
                ConvertedFee = Convert.ToDouble(FeeValue)
            End If

            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sort type is judged from the clicked column of the first row only: numeric, then date,
    ''' otherwise text.
    ''' </summary>
    Private Sub lvFees_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvFees.ColumnClick
        Dim s As New SortClass
        s.column = e.Column
        Try
            'Make sure there are items
            If lvFees.Items.Count = 0 Then Exit Sub

            'Determine sort type
            If IsNumeric(lvFees.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                s.Numeric = True

            ElseIf IsDate(lvFees.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                s.IsDate = True

            Else
                s.Numeric = False
            End If

            'If clicking on same column, reverse sort direction
            If mIntSelectedCol = e.Column Then
                s.AltSort = True
                mIntSelectedCol = -1 'Reset so next click is normal sort
            Else
                mIntSelectedCol = e.Column
            End If

            'Set the ListViewItem comparer.
            lvFees.ListViewItemSorter = s

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also runs on Click, so clicking the row that is already selected still reloads it.
    ''' </summary>
    Private Sub lvFees_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvFees.SelectedIndexChanged, lvFees.Click
        Try
            If lvFees.SelectedItems.Count > 0 Then
                Fee = New Fee(DataObject)
                ' Tag holds the row UID that ResetFees or btnAdd_Click stored.
                Fee = Fee.GetFee(lvFees.SelectedItems(0).Tag.ToString)

                txtStart.Text = Fee.StartAmount.ToString
                txtEnd.Text = Fee.EndAmount.ToString
                txtFee.Text = Fee.FeeAmount.ToString
                txtAdditionalFee.Text = Fee.AdditionalCharge.ToString

                chkRestricted.Checked = Fee.Restricted
                chkDefault.Checked = Fee.IsDefault

                ' Checking a rounding box enables the Up/Down options through its CheckedChanged
                ' handler, so the options below can then be set. RoundType None unchecks both
                ' boxes, which also clears and disables the options.
                Select Case Fee.RoundType
                    Case Fee.RoundTypes.None
                        chkRoundFee.Checked = False
                        chkRoundPayout.Checked = False

                    Case Fee.RoundTypes.Fee
                        chkRoundPayout.Checked = False

                        chkRoundFee.Checked = True

                    Case Fee.RoundTypes.Payout
                        chkRoundFee.Checked = False
                        chkRoundPayout.Checked = True
                End Select

                Select Case Fee.Round
                    Case Fee.eRound.Up
                        optUp.Checked = True

                    Case Fee.eRound.Down
                        optDown.Checked = True
                End Select

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list from the table named in cboTable, sorted by start amount. It also sets the
    ''' restriction and default boxes from each row in turn, so the last row's flags remain.
    ''' </summary>
    Private Sub ResetFees()
        Try
            lvFees.Items.Clear()

            Fee = New Fee(DataObject)
            Fee.TableName = cboTable.Text

            Dim FeeList() As Fee = Fee.Find("StartAmount", Fee.Direction.ASC)

            Dim i As Integer

            For i = 0 To FeeList.Length - 1

                With FeeList(i)
                    'Set Flags
                    chkRestricted.Checked = .Restricted
                    chkDefault.Checked = .IsDefault

                    Dim lvItem As New ListViewItem
                    lvItem.Tag = .UID
                    ' Amounts are shown in currency format. The fee column keeps its raw text so
                    ' percentages such as "10%" stay visible.
                    lvItem.Text = .StartAmount.ToString("C2")
                    lvItem.SubItems.Add(.EndAmount.ToString("C2"))
                    lvItem.SubItems.Add(.FeeAmount)
                    lvItem.SubItems.Add(.AdditionalCharge.ToString("C2"))
                    lvFees.Items.Add(lvItem)

                End With
            Next

            Fee = Nothing
            ' After the loop i equals the row count, even for zero rows, so 3 rows give "(1 rows
            ' remaining)" and an empty table gives 4.
            lblRowsRemaining.Text = "(" & 4 - i & " rows remaining)"


            Dim s As New SortClass
            s.column = 0

            'Make sure there are items
            If lvFees.Items.Count = 0 Then Exit Sub

            'Determine sort type
            If IsNumeric(lvFees.Items(0).SubItems(0).Text.ToUpper.Trim) Then
                s.Numeric = True

            ElseIf IsDate(lvFees.Items(0).SubItems(0).Text.ToUpper.Trim) Then
                s.IsDate = True

            Else
                s.Numeric = False
            End If

            ' Marks column 0 as already sorted, so the user's first click on that column reverses
            ' it.
            mIntSelectedCol = 0

            'Set the ListViewItem comparer.
            lvFees.ListViewItemSorter = s

            'End of sort code

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the table list and selects the last table flagged as default, or the first one if
    ''' none is flagged. Changing the selection fires cboTable's handlers, which reload the rows.
    ''' </summary>
    Private Sub GetFeeTables()
        Try
            Dim ioFee As New Fee(DataObject)
            Dim iDefaultIndex As Integer = 0
            cboTable.Items.Clear()

            Dim FeeTables() As Fee.FeeTable = ioFee.EnumerateFeeTables

            If FeeTables.Length <> 0 Then
                'Add Fee Tables to combobox
                For i As Integer = 0 To FeeTables.Length - 1
                    cboTable.Items.Add(FeeTables(i).Name)

                    If FeeTables(i).IsDefault = True Then
                        'Default table found
                        iDefaultIndex = i
                    End If
                Next

                If cboTable.Items.Count > 0 Then
                    cboTable.SelectedItem = cboTable.Items(iDefaultIndex).ToString
                End If

            Else
                'No fee tables found
                cboTable.Items.Add("Default")
                cboTable.SelectedItem = cboTable.Items(0).ToString
            End If

            ' In Lite with four or more tables the combo box becomes a fixed list, so no new table
            ' name can be typed. The message appears only on the switch itself, not on every
            ' rebuild.
            If cboTable.Items.Count >= 4 And MelvaLorVersion = MelvaLorVersions.Lite Then
                If cboTable.DropDownStyle <> ComboBoxStyle.DropDownList Then
                    cboTable.DropDownStyle = ComboBoxStyle.DropDownList
                    MessageBox.Show("MelvaLor Lite only supports adding up to " & 4 & " custom fee tables." & vbNewLine & "You have reached the custom fee table limit.", "Max Fee Table Limit Reached", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ' An editable combo box lets a new table name be typed, and that text becomes the
                ' TableName of rows added afterwards.
                cboTable.DropDownStyle = ComboBoxStyle.DropDown
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
#End Region

#Region "Event Procedures"
    ''' <summary>
    ''' Refreshes the fee table lists of whichever form opened this one, and of the main form, so
    ''' they show tables added or deleted here.
    ''' </summary>
    Private Sub frmFees_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Check if we were called by the customer form
        Select Case frmActive.ToLower
            Case "frmcustomerwizard"
                frmCustomerWizards.GetFeeTables()

            Case "frmcustomers"
                frmCustomer.GetFeeTables()
        End Select

        frmMelvaLor.GetFeeTables()

        SaveTheme(Me)
    End Sub

    Private Sub frmFees_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.AcceptButton = btnAdd
            ' Filling the list before SetTheme and GetFeeTables gives the first sort setup.
            ' GetFeeTables then reloads it when it selects the default table.
            ResetFees()
            XPander1.CaptionText = ""

            SetTheme(Me, CharacterCasing.Upper, False)
            ClearAll(True)

            GetFeeTables()

            ' Restriction can't be set while UserSecurity is empty.
            If UserSecurity.IsEmpty() Then
                chkRestricted.Enabled = False
            End If

            If MelvaLorVersion = MelvaLorVersions.Lite Then LockSystemFeatures()

            'Help File
            hp1.HelpNamespace = HelpURL
            hp1.SetHelpNavigator(Me, HelpNavigator.Index)
            hp1.SetHelpKeyword(Me, "Setting Up Your Fees")
            hp1.SetShowHelp(Me, True)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub LockSystemFeatures()
        'Disable restriction
        chkRestricted.Enabled = False

        'End-user has a limited number of rows
        lblRowsRemaining.Visible = True

        'Disable rounding
        chkRoundFee.Enabled = False
        chkRoundPayout.Enabled = False
        optUp.Enabled = False
        optDown.Enabled = False
        lblFavor.Enabled = False

    End Sub

    ''' <summary>
    ''' Cancel is wired here too, so it also saves pending changes before closing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, btnOK.Click
        SaveChanges()
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' Start and end must pass IsNumeric. The fee may also carry a trailing percent sign,
            ' which IsValidFee accepts.
            If IsNumeric(txtStart.Text) = True And IsNumeric(txtEnd.Text) = True And IsValidFee(txtFee.Text) = True Then

                'Check if we have reached row limit
                If MelvaLorVersion = MelvaLorVersions.Lite _
                AndAlso lvFees.Items.Count >= 4 Then
                    MessageBox.Show("MelvaLor Lite only supports adding up to " & 4 & " fee rows per table.", "Maximum Rows Reached", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                'Add new entry
                If Fee Is Nothing Then Fee = New Fee(DataObject)
                Dim lvItem As New ListViewItem

                ' A blank or invalid additional charge is stored as 0.
                If IsNumeric(Me.txtAdditionalFee.Text) = False Then txtAdditionalFee.Text = CStr(0)

                Fee.StartAmount = Convert.ToDouble(Me.txtStart.Text)
                Fee.EndAmount = Convert.ToDouble(Me.txtEnd.Text)
                Fee.FeeAmount = txtFee.Text.Trim
                Fee.AdditionalCharge = Convert.ToDouble(Me.txtAdditionalFee.Text)

                Fee.TableName = Me.cboTable.Text
                Fee.Restricted = chkRestricted.Checked
                Fee.IsDefault = chkDefault.Checked

                ' Fee rounding takes priority when both boxes somehow end up checked. If neither
                ' Up nor Down is chosen, Down is stored.
                If chkRoundFee.Checked = True Then
                    Fee.RoundType = Fee.RoundTypes.Fee

                    If optUp.Checked = True Then
                        Fee.Round = Fee.eRound.Up
                    Else
                        Fee.Round = Fee.eRound.Down
                    End If

                ElseIf chkRoundPayout.Checked = True Then
                    Fee.RoundType = Fee.RoundTypes.Payout

                    If optUp.Checked = True Then
                        Fee.Round = Fee.eRound.Up
                    Else
                        Fee.Round = Fee.eRound.Down
                    End If

                Else
                    Fee.Round = Fee.eRound.None
                    Fee.RoundType = Fee.RoundTypes.None
                End If

                ' Computed before the form is cleared so the next row can start one cent above
                ' this one: an end of 50 gives a next start of 50.01.
                Dim dEndAmount As Double = Fee.EndAmount + 0.01

                ' An empty UID marks a fee not yet saved. After AddNew, its UID is stored in the
                ' new list item's Tag for later lookups.
                If Fee.UID = "" Then
                    'Auto-save changes
                    Fee.AddNew()

                    lvItem.Text = Fee.StartAmount.ToString("C2")
                    lvItem.SubItems.Add(Fee.EndAmount.ToString("C2"))
                    lvItem.SubItems.Add(Fee.FeeAmount.ToString)
                    lvItem.SubItems.Add(Fee.AdditionalCharge.ToString("C2"))
                    lvItem.Tag = Fee.UID
                    lvFees.Items.Add(lvItem)

                Else
                    'Auto-save changes
                    Fee.Update(Fee)

                    ' Updating relies on the list still having the edited row selected.
                    lvItem = lvFees.SelectedItems(0)

                    lvItem.Text = Fee.StartAmount.ToString("C2")
                    lvItem.SubItems(1).Text = Fee.EndAmount.ToString("C2")
                    lvItem.SubItems(2).Text = Fee.FeeAmount.ToString
                    lvItem.SubItems(3).Text = Fee.AdditionalCharge.ToString("C2")
                End If

                'Keep selected table for the subsequent fees
                Dim sTempStorage As String = cboTable.Text

                'Reset form
                ClearAll(True)
                ' GetFeeTables reselects the default table, so the name saved just above is passed
                ' to SetComboBox to return to the table being edited.
                GetFeeTables()

                SetComboBox(cboTable, sTempStorage)

                'Prepare next fee entry
                txtStart.Text = CStr(dEndAmount)

            Else
                If IsNumeric(txtStart.Text) = False Then
                    MessageBox.Show("Start amount must be a numeric value.", "Invalid Start Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtStart.Focus()

                ElseIf IsNumeric(txtEnd.Text) = False Then
                    MessageBox.Show("End amount must be a numeric value.", "Invalid End Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtEnd.Focus()

                ElseIf Not IsNumeric(txtFee.Text.Trim) And Not IsValidFee(txtFee.Text) Then
                    txtFee.Focus()
                    MessageBox.Show("Fee amount must be a numeric value or a percentage." & vbNewLine & vbNewLine & "(Note: include the % sign if percentage)", "Invalid Fee Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

        ' btnAdd is the form's AcceptButton, so clearing DialogResult keeps the form open when
        ' Enter adds a row.
        Me.DialogResult = Windows.Forms.DialogResult.None
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            ' Only a row loaded by clicking the list can be updated.
            If IsNothing(Fee) = True Then Exit Sub

            If IsNumeric(Me.txtAdditionalFee.Text) = False Then txtAdditionalFee.Text = CStr(0)

            If IsNumeric(txtStart.Text) = True And IsNumeric(txtEnd.Text) = True And IsValidFee(txtFee.Text) = True Then
                Fee.StartAmount = Convert.ToDouble(Me.txtStart.Text)
                Fee.EndAmount = Convert.ToDouble(Me.txtEnd.Text)
                Fee.FeeAmount = txtFee.Text
                Fee.AdditionalCharge = Convert.ToDouble(Me.txtAdditionalFee.Text)
                Fee.IsDefault = chkDefault.Checked

                If chkRoundFee.Checked = True Then
                    Fee.RoundType = Fee.RoundTypes.Fee

                    If optUp.Checked = True Then
                        Fee.Round = Fee.eRound.Up
                    Else
                        Fee.Round = Fee.eRound.Down
                    End If

                ElseIf chkRoundPayout.Checked = True Then
                    Fee.RoundType = Fee.RoundTypes.Payout

                    If optUp.Checked = True Then
                        Fee.Round = Fee.eRound.Up
                    Else
                        Fee.Round = Fee.eRound.Down
                    End If

                Else
                    Fee.Round = Fee.eRound.None
                    Fee.RoundType = Fee.RoundTypes.None
                End If

                'Auto-save changes
                Fee.Update(Fee)

                'Update listview display
                lvFees.SelectedItems(0).Text = CDbl(txtStart.Text).ToString("C2")
                lvFees.SelectedItems(0).SubItems(1).Text = CDbl(Me.txtEnd.Text).ToString("C2")
                lvFees.SelectedItems(0).SubItems(2).Text = Me.txtFee.Text.Trim
                lvFees.SelectedItems(0).SubItems(3).Text = CDbl(Me.txtAdditionalFee.Text).ToString("C2")

                ClearAll(True)
            Else
                If Not IsNumeric(txtStart.Text) Then
                    MessageBox.Show("Start amount must be a numeric value.", "Invalid Start Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtStart.Focus()

                ElseIf Not IsNumeric(txtEnd.Text) Then
                    MessageBox.Show("End amount must be a numeric value.", "Invalid End Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtEnd.Focus()

                ElseIf Not IsNumeric(txtFee.Text.Trim) And Not IsValidFee(txtFee.Text) Then
                    txtFee.Focus()
                    MessageBox.Show("Fee amount must be a numeric value or a percentage." & vbNewLine & vbNewLine & "(Note: include the % sign if percentage)", "Invalid Fee Amount", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' A row must be both loaded and still selected.
            If IsNothing(Fee) = True OrElse lvFees.SelectedItems.Count = 0 Then Exit Sub

            'Auto-save changes
            Fee.Delete(Fee)
            ' The item is removed at once, although ResetFees rebuilds the whole list right after.
            lvFees.Items.RemoveAt(lvFees.SelectedItems(0).Index)

            ResetFees()

            ClearAll(True)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every keystroke too, so typing a new table name shows that table's rows, which start
    ''' out empty.
    ''' </summary>
    Private Sub cboTable_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTable.SelectedValueChanged, cboTable.TextChanged
        ResetFees()
        ClearAll(False)
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveChanges()
    End Sub

    ''' <summary>
    ''' Makes the two rounding boxes mutually exclusive. Up and Down are only usable while one of
    ''' them is checked.
    ''' </summary>
    Private Sub chkRoundFee_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRoundFee.CheckedChanged
        Try
            If chkRoundFee.Checked = True Then chkRoundPayout.Checked = False

            If chkRoundFee.Checked = True Then
                optUp.Enabled = True
                optDown.Enabled = True
            Else
                optUp.Checked = False
                optUp.Enabled = False
                optDown.Checked = False
                optDown.Enabled = False
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub chkRoundPayout_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRoundPayout.CheckedChanged
        Try
            If chkRoundPayout.Checked = True Then chkRoundFee.Checked = False

            If chkRoundPayout.Checked = True Then
                optUp.Enabled = True
                optDown.Enabled = True
            Else
                optUp.Checked = False
                optUp.Enabled = False
                optDown.Checked = False
                optDown.Enabled = False
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    'Fee Rounding
    Private Sub CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUp.CheckedChanged, optDown.CheckedChanged, chkRoundFee.CheckedChanged, chkRoundPayout.CheckedChanged
        Try
            If optUp.Checked = False And optDown.Checked = False Then
                lblFavor.Visible = False

            ElseIf optUp.Checked = True Then
                If chkRoundFee.Checked = True Then
                    lblFavor.Text = "(" & TranslateText("Your Favor") & ")"

                Else
                    lblFavor.Text = "(" & TranslateText("Customer's Favor") & ")"
                End If
                lblFavor.Visible = True

            ElseIf optDown.Checked = True Then
                If chkRoundPayout.Checked = True Then
                    lblFavor.Text = "(" & TranslateText("Your Favor") & ")"

                Else
                    lblFavor.Text = "(" & TranslateText("Customer's Favor") & ")"
                End If
                lblFavor.Visible = True
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The reply is compared with MsgBoxResult.No. Only that value returns early; any other reply
    ''' deletes the named table.
    ''' </summary>
    Private Sub btnDeleteTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteTable.Click
        Try
            Dim mResponse As MsgBoxResult = MessageBox.Show(TranslateText("Are you sure you wish to delete the fee table named") & " " & cboTable.Text & "?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If mResponse = MsgBoxResult.No Then Exit Sub

            If IsNothing(Fee) = True Then Fee = New Fee(DataObject)

            'Auto-save changes
            Fee.DeleteTable(cboTable.Text)
            ' Removing the item before GetFeeTables stops the deleted name from staying selected,
            ' then the rows are reloaded for the new selection.
            cboTable.Items.Remove(cboTable.SelectedItem)

            ClearAll(True)

            GetFeeTables()

            ResetFees()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the currency symbol so the amount fields can be parsed as plain numbers. sender is
    ''' used late-bound, so any of these text boxes works.
    ''' </summary>
    Private Sub txtFee_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStart.LostFocus, txtFee.LostFocus, txtEnd.LostFocus, txtAdditionalFee.LostFocus
        sender.Text = sender.Text.Replace(CurrencySymbol, "")
    End Sub

    ''' <summary>
    ''' Payout rounding is offered only when the fee is a percentage. Removing the percent sign also
    ''' unchecks it, which turns off the rounding options.
    ''' </summary>
    Private Sub txtFee_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFee.TextChanged
        If txtFee.Text.Contains("%") Then
            chkRoundPayout.Visible = True
        Else
            chkRoundPayout.Checked = False
            chkRoundPayout.Visible = False
        End If
    End Sub
#End Region

End Class
