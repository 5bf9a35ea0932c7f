#Region "Option Statements"

Option Explicit On

#End Region

''' <summary>
''' Dialog that edits a working copy of the main screen's other-charge rows. The main list is only
''' overwritten by UpdateParent, on Apply or OK.
''' </summary>
Public Class frmAddOtherCharge

#Region "Variable Declarations"

    Private OtherCharges As ZaldaLia.OtherCharges

    ' USED FOR SORTING PURPOSES. KEEPS TRACK OF CURRENT SORT COLUMN
    Dim mIntSelectedCol As Integer

    ' HOLDS DB ID OF LIST ITEMS
    Dim ItemArray As New ArrayList

#End Region

#Region "Function/Sub Definitions"

    ' PURPOSE: CLEAR/RESET EXTERNAL TEXTBOX CONTROLS
    ' LAST MODIFIED: 3/27/08 @ 6:40AM

    Private Sub ClearAll()
        ' ItemArray and cboItem.Items are parallel by index. They are always cleared and refilled
        ' together here, so SelectedIndex can look up the ID.
        Try
            ' INITIALIZE OBJECT
            OtherCharges = Nothing

            ' RESET VALUES
            cboItem.ResetText()

            ' CLEAR DROP-DOWN
            cboItem.Items.Clear()

            txtDescription.ResetText()
            txtQty.Value = 1
            txtPrice.ResetText()
            txtTotal.ResetText()

            ' CLEAR/RESET ARRAY
            ItemArray.Clear()

            ' INITIALIZE OBJECT
            Dim oc As New ZaldaLia.OtherChargesList(DataObject)

            ' RETRIEVE LIST OF ITEMS
            Dim oItems() As ZaldaLia.OtherChargesList = oc.GetAllOtherCharges

            ' IF WE HAVE ITEMS IN OUR LIST
            If oItems.Count > 0 Then

                ' POPULATE ITEMS DROP-DOWN
                For NX As Integer = 0 To oItems.Length - 1

                    ' ADD ITEM NAME TO DROP-DOWN
                    cboItem.Items.Add(oItems(NX).ItemName)

                    ' ADD DBID TO ARRAY
                    ItemArray.Add(oItems(NX).UID)

                Next NX

            End If

            ' SHOW FORM
            Show()

            ' SET FOCUS
            cboItem.Focus()

        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

    ' PURPOSE: ADD TO/SAVE CHANGES TO LIST
    ' LAST MODIFIED: 3/27/08 @ 6:45AM

    Private Sub SaveChanges()
        Try
            ' IF LIST IS SELECTED, UPDATE. OTHERWISE, ADD NEW
            If lvOtherCharges.SelectedItems.Count > 0 Then
                ' A selected row means the fields are editing that row, so pending edits go back
                ' into it. With no selection they become a new row. Both handlers return without a
                ' change when no drop-down item is chosen.
                btnUpdate_Click(Nothing, Nothing)
            Else
                btnAdd_Click(Nothing, Nothing)
            End If
        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

    ' PURPOSE: PASS CHANGES TO MAIN SCREEN LIST
    ' LAST MODIFIED: 3/27/08 @ 6:47AM

    Private Sub UpdateParent()
        Try
            ' CLEAR ITEMS FROM LIST
            frmMelvaLor.OtherChargeList.Items.Clear()

            ' PASS ITEMS ON LIST TO PARENT FORM
            For NX As Integer = 0 To lvOtherCharges.Items.Count - 1

                ' DECLARE VARIABLE
                Dim lvItem As New ListViewItem

                ' RETRIEVE PRIMARY ITEM DATA
                lvItem.Tag = lvOtherCharges.Items(NX).Tag
                ' New items are built because a ListViewItem can belong to only one ListView.
                ' Adding the same instances to the parent list would throw.
                lvItem.Text = lvOtherCharges.Items(NX).Text

                ' RETRIEVE SUBITEM DATA
                For SubX As Integer = 1 To lvOtherCharges.Items(NX).SubItems.Count - 1

                    ' Subitem 0 is the item's own Text, which a new ListViewItem already has, so
                    ' copying starts at index 1.
                    Dim lvSubItem As New ListViewItem.ListViewSubItem

                    ' ADD SUB ITEM
                    lvSubItem.Text = lvOtherCharges.Items(NX).SubItems(SubX).Text
                    lvSubItem.Tag = lvOtherCharges.Items(NX).SubItems(SubX).Tag

                    ' ADD SUB ITEM TO PRIMARY ITEM
                    lvItem.SubItems.Add(lvSubItem)

                Next SubX

                ' ADD LOADED ITEM TO PRIMARY LIST
                frmMelvaLor.OtherChargeList.Items.Add(lvItem)

            Next NX
        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

#End Region

#Region "Button Handlers"

    ' PURPOSE: ADD OTHER CHARGE TO COLLECTION
    ' LAST MODIFIED: 4/18/08 @ 6:14PM

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' MAKE SURE ITEM IS CHOSEN
            If cboItem.SelectedIndex < 0 Then
                Exit Sub
            End If

            ' MAKE SURE ITEM DOES NOT HAVE BLANK ID
            If ItemArray.Item(cboItem.SelectedIndex) = "" Then
                Exit Sub
            End If

            ' MAKE SURE ITEM IS NOT NULL
            If cboItem.Text.Trim <> "" Then

                ' DECLARE VARIABLES
                Dim lvItem As ListViewItem

                ' INSTANTIATE OBJECT
                lvItem = New ListViewItem

                ' SET ITEM TEXT AND TAG VALUE
                lvItem.Text = cboItem.Text
                ' The tag holds the database ID taken from ItemArray at the same index as the
                ' drop-down entry. It travels with the row to the main screen.
                lvItem.Tag = ItemArray.Item(cboItem.SelectedIndex)

                ' ADD SUBITEMS
                lvItem.SubItems.Add(txtDescription.Text)
                ' Subitem order is description, quantity, price, total. The selection handler
                ' reads them back by these indices, so add, update and load must keep this order.
                lvItem.SubItems.Add(txtQty.Value)
                lvItem.SubItems.Add(Unformat(txtPrice.Text).ToString("C2"))
                ' Total is quantity times unformatted price, e.g. 3 × "$2.50" gives "$7.50".
                lvItem.SubItems.Add((Convert.ToDouble(txtQty.Value) * Unformat(txtPrice.Text)).ToString("C2"))

                ' ADD ITEM TO LIST
                lvOtherCharges.Items.Add(lvItem)

                ' CLEAR ELEMENTS
                ClearAll()

            End If

        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

#End Region

#Region "ListView Events"

    ' PURPOSE: SORT CLICKED COLUMN BASED ON TYPE
    ' LAST MODIFIED: 3/27/08 @ 6:43AM

    Private Sub lvOtherCharges_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvOtherCharges.ColumnClick
        Dim ClassSort As New SortClass

        ' SET SORT COLUMN
        ClassSort.column = e.Column

        Try
            ' DO NOT CONTINUE IF NO ITEMS EXIST IN LIST
            If lvOtherCharges.Items.Count = 0 Then
                Exit Sub
            End If

            ' SEE IF COLUMN TYPE IS NUMERIC OR ALPHABETICAL
            If IsNumeric(lvOtherCharges.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                ClassSort.Numeric = True
            ElseIf IsDate(lvOtherCharges.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                ClassSort.IsDate = True
            Else
                ClassSort.Numeric = False
            End If

            ' IF COLUMN IS ALREADY SORTED, PERFORM REVERSE ORDER
            If mIntSelectedCol = e.Column Then

                ' REVERSE ORDER
                ClassSort.AltSort = True

                ' RESET COLUMN
                mIntSelectedCol = -1

            Else

                ' TOGGLE SORTED COLUMN
                mIntSelectedCol = e.Column

            End If

            ' CARRY OUT SORT
            ' Assigning the sorter sorts the list at once. Column type comes from the first row
            ' only, so mixed values in a column still use that row's type.
            lvOtherCharges.ListViewItemSorter = ClassSort

        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

    ' PURPOSE: PULL DATA FROM LIST TO EDIT
    ' LAST MODIFIED: 4/18/08 @ 7:14PM

    Private Sub lvOtherCharges_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvOtherCharges.SelectedIndexChanged, lvOtherCharges.Click
        Try
            ' MAKE SURE ITEM IS SELECTED
            If lvOtherCharges.SelectedItems.Count > 0 Then

                ' LOAD DATA FROM SELECTED ITEM
                cboItem.Text = lvOtherCharges.SelectedItems(0).Text
                txtDescription.Text = lvOtherCharges.SelectedItems(0).SubItems(1).Text
                ' The quantity text is converted implicitly. txtQty has a minimum of 1, and a
                ' value outside its range throws; that is logged and the remaining fields are left
                ' unloaded.
                txtQty.Value = lvOtherCharges.SelectedItems(0).SubItems(2).Text
                txtPrice.Text = lvOtherCharges.SelectedItems(0).SubItems(3).Text
                txtTotal.Text = lvOtherCharges.SelectedItems(0).SubItems(4).Text

            End If
        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

#End Region

#Region "Form Events"

    Private Sub frmAddOtherCharge_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' SAVE DIMENSIONS/POSITION OF FORM
        SaveTheme(Me)

    End Sub

    ' PURPOSE: LOAD OBJECT, VARIABLES, AND PARAMETERS
    ' LAST MODIFIED: 3/27/08 @ 6:07AM

    Private Sub frmAddOtherCharge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Enter in any field triggers Add.
        Try
            ' SET DEFAULT BUTTON TO ADD
            AcceptButton = btnAdd

            ' CLEAR ELEMENTS
            ClearAll()

            ' CLEAR ELEMENTS AND REPOPULATE SAVED VALUES
            XPander1.CaptionText = ""
            ' ClearAll resets only the edit fields and drop-down, so the list is emptied here
            ' before the main screen's rows are copied in.
            lvOtherCharges.Items.Clear()

            ' LOAD ITEMS FROM PARENT FORM LIST
            For NX As Integer = 0 To frmMelvaLor.OtherChargeList.Items.Count - 1

                ' DECLARE VARIABLE
                Dim lvItem As New ListViewItem

                ' RETRIEVE PRIMARY ITEM DATA
                lvItem.Tag = frmMelvaLor.OtherChargeList.Items(NX).Tag
                lvItem.Text = frmMelvaLor.OtherChargeList.Items(NX).Text

                ' RETRIEVE SUBITEM DATA
                For SubX As Integer = 1 To frmMelvaLor.OtherChargeList.Items(NX).SubItems.Count - 1

                    Dim lvSubItem As New ListViewItem.ListViewSubItem

                    ' ADD SUB ITEM
                    lvSubItem.Text = frmMelvaLor.OtherChargeList.Items(NX).SubItems(SubX).Text
                    lvSubItem.Tag = frmMelvaLor.OtherChargeList.Items(NX).SubItems(SubX).Tag

                    ' ADD SUB ITEM TO PRIMARY ITEM
                    lvItem.SubItems.Add(lvSubItem)

                Next SubX

                ' ADD LOADED ITEM TO PRIMARY LIST
                lvOtherCharges.Items.Add(lvItem)

            Next NX

            ' SET THEME SETTING
            SetTheme(Me, CharacterCasing.Upper, False)

        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Saving first puts any values still in the fields into the list before it is copied to the
    ''' main screen. Close then raises FormClosed, which saves the form's theme.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' SAVE CHANGES (OR ADD NEW LISTING)
        SaveChanges()

        ' UPDATE PARENT
        UpdateParent()

        ' CLOSE FORM
        Me.Close()

    End Sub

#End Region

#Region "Button Handlers"

    ''' <summary>
    ''' Needs a selected row; with none, SelectedItems(0) throws and the error is logged with no
    ''' change. The tag is rewritten with the chosen drop-down item's ID.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            ' MAKE SURE ITEM IS CHOSEN
            If cboItem.SelectedIndex < 0 Then
                Exit Sub
            End If

            ' UPDATE SELECTED ITEMS
            lvOtherCharges.SelectedItems(0).Text = cboItem.Text
            lvOtherCharges.SelectedItems(0).Tag = ItemArray.Item(cboItem.SelectedIndex)
            lvOtherCharges.SelectedItems(0).SubItems(1).Text = txtDescription.Text
            lvOtherCharges.SelectedItems(0).SubItems(2).Text = txtQty.Value
            lvOtherCharges.SelectedItems(0).SubItems(3).Text = Unformat(txtPrice.Text).ToString("C2")
            lvOtherCharges.SelectedItems(0).SubItems(4).Text = (Convert.ToDouble(txtQty.Value) * Unformat(txtPrice.Text)).ToString("C2")

            ' CLEAR ELEMENTS
            ClearAll()

        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' With no selected row the index lookup throws and is logged, and nothing is removed.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' REMOVE SELECTED ITEM
            lvOtherCharges.Items.RemoveAt(lvOtherCharges.SelectedItems(0).Index)

            ' CLEAR ELEMENTS
            ClearAll()

        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            ' SAVE CHANGES (OR ADD NEW LISTING)
            SaveChanges()

            ' UPDATE PARENT
            UpdateParent()

        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

#End Region

#Region "Textbox Handlers"

    Private Sub cboItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboItem.KeyPress
    End Sub

    ' PURPOSE: LOAD DESCRIPTION AND DEFAULT PRICE OF CHOSEN ITEM
    ' LAST MODIFIED: 3/5/08 @ 7:52AM

    Private Sub cboItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItem.SelectedIndexChanged
        Try

            ' IF ITEM WAS CHOSEN
            If Not IsNothing(cboItem.SelectedItem) Then

                ' DECLARE VARIABLE
                Dim sIID As String = ItemArray.Item(cboItem.SelectedIndex)

                ' INITIALIZE OBJECT
                Dim oc As New ZaldaLia.OtherChargesList(DataObject)
                ' Loading the default price triggers Calculate through TextChanged, so the total
                ' updates without a separate call.
                oc = oc.GetOtherCharge(sIID)

                ' SET DESCRIPTION AND PRICE
                txtDescription.Text = oc.ItemDescription
                txtPrice.Text = oc.DefaultPrice.ToString("C2")

                ' MOVE FOCUS TO APPROPRIATE TEXTBOX
                If Unformat(txtPrice.Text) > 0 Then
                    ' A preset price lets the clerk go straight to quantity. A zero price sends
                    ' focus to the price box so one is entered.
                    txtQty.Focus()
                Else
                    txtPrice.Focus()
                End If

            End If

        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Typed text that matches no list entry leaves SelectedItem empty. The clearing here stops a
    ''' charge without a database ID from being entered.
    ''' </summary>
    Private Sub cboItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboItem.LostFocus
        Try
            ' IF ITEM NOT IN LIST, SET TO BLANK
            If IsNothing(cboItem.SelectedItem) And cboItem.Text <> "" Then

                ' ALERT USER
                MessageBox.Show("The item you selected is not in your other charges list" & vbNewLine & "To add this item to the list, choose Manage Other Charges from the tools menu on the main screen.", "Invalid Selection", MessageBoxButtons.OK, MessageBoxIcon.Error)

                ' CLEAR ALL ITEMS
                ClearAll()

                ' SET FOCUS
                cboItem.Focus()

            End If
        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub


    Private Sub txtPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.Leave
        Try
            ' "C2" formats with the current culture's currency symbol and two decimals, e.g.
            ' "12.5" becomes "$12.50".
            txtPrice.Text = Unformat(txtPrice.Text).ToString("C2")
        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Runs on both price and quantity changes so the total always matches the fields, e.g. qty 2
    ''' at "$4.25" shows "$8.50".
    ''' </summary>
    Private Sub Calculate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged, txtQty.ValueChanged
        Try
            ' CALCULATE VALUE
            txtTotal.Text = (Convert.ToDouble(txtQty.Value) * Unformat(txtPrice.Text)).ToString("C2")
        Catch ex As Exception

            ' LOG ERROR
            LogError(ex)

        End Try
    End Sub

#End Region

End Class
