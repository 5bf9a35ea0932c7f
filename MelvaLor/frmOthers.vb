' Maintains a list of "other charges" (item name, description, default price) shown in a list
' view, with text boxes for editing one entry. On load the inputs are cleared and the list is
' filled from GetAllOtherCharges, with each row's UID kept in its Tag. Selecting a row loads that
' record into the shared OtherChargesList field. Add, Update and Delete write that field back and
' mirror the change into the selected row. ClearAll then resets the field to Nothing, so the next
' Add starts a fresh record. OK and Apply save through the Update handler.
Imports ZaldaLia

Public Class frmOthers
    ''' <summary>
    ''' The record being edited. It is set by row selection, created by Add when Nothing, and reset
    ''' to Nothing by ClearAll and ResetCharges; Update and Delete do nothing while it is Nothing.
    ''' </summary>
    Private OtherChargesList As OtherChargesList
    ''' <summary>
    ''' The last column sorted. It is set to -1 after a repeat click, so a third click on that
    ''' column sorts without AltSort again.
    ''' </summary>
    Private mIntSelectedCol As Integer

    ''' <summary>
    ''' Dropping the record here is what makes the next Add create a new entry instead of updating
    ''' the previous one.
    ''' </summary>
    Private Sub ClearAll()
        Try
            OtherChargesList = Nothing
            txtItemName.ResetText()
            txtDescription.ResetText()
            txtDefaultPrice.ResetText()
            Me.Show()
            Me.txtItemName.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Calls the Update handler directly with no sender or event args, so saving only happens when
    ''' a record is loaded.
    ''' </summary>
    Private Sub SaveChanges()
        Try
            Me.btnUpdate_Click(Nothing, Nothing)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim lstTmp As ListViewItem
        Dim strDefaultPrice As String

        Try
            If Me.txtItemName.Text.Trim = "" Then Exit Sub

            If OtherChargesList Is Nothing Then OtherChargesList = New OtherChargesList(DataObject)
            ' An empty price becomes "0" so CDbl does not fail on an empty string; a blank box
            ' therefore stores 0.
            strDefaultPrice = Unformat(Me.txtDefaultPrice.Text)
            If strDefaultPrice = "" Then strDefaultPrice = 0

            Me.OtherChargesList.ItemName = Me.txtItemName.Text
            Me.OtherChargesList.ItemDescription = Me.txtDescription.Text
            Me.OtherChargesList.DefaultPrice = CDbl(strDefaultPrice)

            lstTmp = New ListViewItem

            ' An empty UID means the record is not stored yet, so AddNew runs and a new row is
            ' appended with the record's UID in its Tag. Otherwise the record came from a row
            ' selection, and that selected row is rewritten in place.
            If OtherChargesList.UID = "" Then
                Me.OtherChargesList.AddNew()
                lstTmp.Text = Me.OtherChargesList.ItemName
                lstTmp.Tag = Me.OtherChargesList.UID
                lstTmp.SubItems.Add(Me.OtherChargesList.ItemDescription)
                lstTmp.SubItems.Add(Me.OtherChargesList.DefaultPrice.ToString("C2"))
                lvOtherCharges.Items.Add(lstTmp)
            Else
                Me.OtherChargesList.Update(Me.OtherChargesList)
                lstTmp = lvOtherCharges.SelectedItems(0)
                lstTmp.Text = Me.OtherChargesList.ItemName
                ' Subitems 1 and 2 are the description and price columns, added in that order here
                ' and in ResetCharges.
                lstTmp.SubItems(1).Text = Me.OtherChargesList.ItemDescription
                lstTmp.SubItems(2).Text = Me.OtherChargesList.DefaultPrice.ToString("C2")
            End If
            Call ClearAll()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the comparison type from the first row's text in the clicked column: numeric, else
    ''' date, else plain text. Clicking the same column twice in a row sets AltSort on the second
    ''' click.
    ''' </summary>
    Private Sub lvOtherCharges_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvOtherCharges.ColumnClick
        Dim tmpSorter As New SortClass
        tmpSorter.column = e.Column

        Try
            If lvOtherCharges.Items.Count = 0 Then Exit Sub
            If IsNumeric(Me.lvOtherCharges.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                tmpSorter.Numeric = True
            Else
                If IsDate(Me.lvOtherCharges.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                    tmpSorter.IsDate = True
                Else
                    tmpSorter.Numeric = False
                End If
            End If

            If mIntSelectedCol = e.Column Then
                tmpSorter.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If

            ' Assigning a new sorter makes the list view re-sort immediately.
            Me.lvOtherCharges.ListViewItemSorter = tmpSorter
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both Click and SelectedIndexChanged, so it can run twice per click. Each run
    ''' refetches the record by the UID in the row's Tag.
    ''' </summary>
    Private Sub lvOtherCharges_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvOtherCharges.Click, lvOtherCharges.SelectedIndexChanged
        Try
            If lvOtherCharges.SelectedItems.Count > 0 Then
                OtherChargesList = New OtherChargesList(DataObject)
                OtherChargesList = OtherChargesList.GetOtherCharge(lvOtherCharges.SelectedItems(0).Tag.ToString)

                Me.txtItemName.Text = OtherChargesList.ItemName.ToString
                Me.txtDescription.Text = OtherChargesList.ItemDescription.ToString
                Me.txtDefaultPrice.Text = OtherChargesList.DefaultPrice.ToString("C2")
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub ResetCharges()
        Dim arrOtherCharges() As OtherChargesList
        Dim i As Integer
        Dim lvItem As ListViewItem

        Try
            ' Rebuilds every row from storage, so rows stay in the order GetAllOtherCharges
            ' returns.
            lvOtherCharges.Items.Clear()
            OtherChargesList = New OtherChargesList(DataObject)
            arrOtherCharges = OtherChargesList.GetAllOtherCharges
            If arrOtherCharges.Count > 0 Then
                For i = 0 To arrOtherCharges.Length - 1
                    lvItem = New ListViewItem
                    lvItem.Tag = arrOtherCharges(i).UID
                    lvItem.Text = arrOtherCharges(i).ItemName
                    lvItem.SubItems.Add(arrOtherCharges(i).ItemDescription)
                    lvItem.SubItems.Add(arrOtherCharges(i).DefaultPrice.ToString("C2"))
                    lvOtherCharges.Items.Add(lvItem)
                Next
            End If
            ' Leaves no record loaded after the list is filled.
            OtherChargesList = Nothing

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub frmOthers_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call SaveTheme(Me)
    End Sub

    Private Sub frmOthers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Pressing Enter in the form triggers Add.
            Me.AcceptButton = btnAdd
            ' ClearAll runs before the list is filled, so the form starts with empty inputs and no
            ' record loaded.
            ClearAll()
            ResetCharges()
            XPander1.CaptionText = ""
            SetTheme(Me, CharacterCasing.Upper, False)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves any loaded record, then closes; the FormClosed handler then stores the theme.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call SaveChanges()
        Me.Close()
    End Sub

#Region "OtherChargesList"

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            If IsNothing(Me.OtherChargesList) Then Exit Sub

            Me.OtherChargesList.ItemName = Me.txtItemName.Text
            Me.OtherChargesList.ItemDescription = Me.txtDescription.Text
            Me.OtherChargesList.DefaultPrice = Unformat(Me.txtDefaultPrice.Text)

            Me.OtherChargesList.Update(Me.OtherChargesList)
            ' Assumes the selected row is the one whose record is loaded, since only selection
            ' sets the field to an existing record.
            Me.lvOtherCharges.SelectedItems(0).Text = Me.txtItemName.Text
            Me.lvOtherCharges.SelectedItems(0).SubItems(1).Text = Me.txtDescription.Text
            ' The price is unformatted and then reformatted, so the row shows the same currency
            ' format as rows built in ResetCharges.
            Me.lvOtherCharges.SelectedItems(0).SubItems(2).Text = Unformat(Me.txtDefaultPrice.Text).ToString("C2")
            Call ClearAll()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If IsNothing(Me.OtherChargesList) Then Exit Sub

            ' Removes the stored record first, then the selected row, then clears the inputs.
            Me.OtherChargesList.Delete(Me.OtherChargesList)
            Me.lvOtherCharges.Items.RemoveAt(Me.lvOtherCharges.SelectedItems(0).Index)
            Call ClearAll()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveChanges()
    End Sub
#End Region

    Private Sub txtDefaultPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefaultPrice.GotFocus
        Try
            ' Shows the bare number while the box has focus, so the user edits digits rather than
            ' currency text.
            Me.txtDefaultPrice.Text = Unformat(Me.txtDefaultPrice.Text)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtDefaultPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefaultPrice.Leave
        Try
            ' Reformats on leaving, e.g. typing 5 shows as currency with two decimals.
            Me.txtDefaultPrice.Text = Unformat(Me.txtDefaultPrice.Text).ToString("C2")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
End Class
