''' <summary>
''' Keeps a list of match entries (customer, company or bank text with warn and prevent flags) that
''' are stored through ZaldaLia.DNCList objects built on DataObject. Loading clears the inputs,
''' applies the theme and fills the list view sorted by match text. Each row's Tag holds the entry's
''' UID, which the double-click, update and delete handlers use to fetch the stored record back with
''' GetDNCItem. Adding or updating runs Validation first, which rejects blank text, text already
''' used by another entry, and an entry with both flags off. Column clicks install a SortClass
''' sorter, and a second click on the same column switches to the alternate order.
''' </summary>
Public Class frmDNCList

#Region " Variable/Constant Declarations "

    ''' <summary>
    ''' Column last clicked for sorting, or -1 for none; a second click on the same column resets it
    ''' to -1, so a third click sorts in the default order again.
    ''' </summary>
    Private mIntSelectedCol As Integer = -1


#End Region

#Region " Private Functions "

    ''' <summary>
    ''' Resets the text and the flags, but leaves the option buttons as they are, so the chosen
    ''' match type carries over to the next entry.
    ''' </summary>
    Private Sub ClearAll()
        Me.txtMatch.ResetText()
        Me.txtMatch.Focus()
        Me.chkWarning.Checked = True
        Me.chkPrevent.Checked = False
    End Sub

    Private Function Validation(Optional ByVal ForUpdate As Boolean = False) As Boolean
        Try
            ' Text made only of spaces counts as blank.
            If Me.txtMatch.Text.Trim() = "" Then
                Return False
            End If

            '################ THIS REALLY WOULD BE SO MUCH BETTER IF 
            '################ SEARCHING FOR MATCHES WAS WRITTEN IN PROPERLY
            Dim dnc As New ZaldaLia.DNCList(DataObject)
            dnc.MatchText = Me.txtMatch.Text
            Dim lstDNC() As ZaldaLia.DNCList = dnc.Find()
            ' If Find returns any entry for this text other than the row being updated, the input is
            ' rejected as a duplicate.
            If lstDNC.Count > 0 Then
                Dim strSelUID As String = ""
                ' Only in update mode is the selected row's UID excluded, so an entry may keep its
                ' own text when it is edited.
                If ForUpdate AndAlso Me.lvDNC.SelectedItems.Count > 0 Then strSelUID = CStr(Me.lvDNC.SelectedItems(0).Tag)
                For Each found As ZaldaLia.DNCList In lstDNC
                    If found.UID <> strSelUID Then
                        Return False
                    End If
                Next
            End If
            '#############################################################

            If Me.chkPrevent.Checked = False And Me.chkWarning.Checked = False Then
                Return False
            End If

            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends rows without clearing the list first, so it is called only once, from the Load
    ''' handler.
    ''' </summary>
    Private Sub LoadGrid()
        Dim objDNC As New ZaldaLia.DNCList(DataObject)

        Dim lstDNC() As ZaldaLia.DNCList = objDNC.Find("MatchText", ZaldaLia.DNCList.Direction.Ascending)
        If lstDNC.Count > 0 Then
            For iCount As Integer = lstDNC.GetLowerBound(0) To lstDNC.GetUpperBound(0)
                ' This default covers any MatchType outside the three cases below.
                Dim strMatchType As String = "Customer"

                ' Business is shown as "Company" so that the label matches the option button.
                Select Case lstDNC(iCount).MatchType
                    Case ZaldaLia.DNCList.Types.Customer
                        strMatchType = "Customer"
                    Case ZaldaLia.DNCList.Types.Business
                        strMatchType = "Company"
                    Case ZaldaLia.DNCList.Types.Bank
                        strMatchType = "Bank"
                End Select

                Dim lvItem As New Windows.Forms.ListViewItem
                ' The UID in Tag is the key the later handlers use to find the stored record.
                lvItem.Tag = lstDNC(iCount).UID
                lvItem.Text = strMatchType
                lvItem.SubItems.Add(lstDNC(iCount).MatchText)
                ' Warn goes in sub-item 2 and Prevent in sub-item 3, the indexes btnUpdate_Click
                ' writes to.
                lvItem.SubItems.Add(lstDNC(iCount).Warn)
                lvItem.SubItems.Add(lstDNC(iCount).Prevent)
                Me.lvDNC.Items.Add(lvItem)
            Next
        End If
    End Sub

    Private Function SaveChanges() As Boolean
        Try
            Dim NewDNC As New ZaldaLia.DNCList(DataObject)

            If optCustomer.Checked = True Then
                ' The enum member is reached through the instance, which gives the same value as
                ' ZaldaLia.DNCList.Types.Customer.
                NewDNC.MatchType = NewDNC.MatchType.Customer
            ElseIf optCompany.Checked = True Then
                NewDNC.MatchType = NewDNC.MatchType.Business
            ElseIf optBank.Checked = True Then
                NewDNC.MatchType = NewDNC.MatchType.Bank
            Else
                NewDNC.MatchType = NewDNC.MatchType.Customer
            End If

            NewDNC.MatchText = Me.txtMatch.Text
            NewDNC.Prevent = Me.chkPrevent.Checked
            NewDNC.Warn = Me.chkWarning.Checked
            ' UID is read for the new row only after Add has run.
            NewDNC.Add()

            Dim lvItem As New Windows.Forms.ListViewItem
            lvItem.Tag = NewDNC.UID
            ' The label is worked out again from the option buttons, so this chain must stay in
            ' step with the one above.
            If optCustomer.Checked = True Then
                lvItem.Text = "Customer"
            ElseIf optCompany.Checked = True Then
                lvItem.Text = "Company"
            ElseIf optBank.Checked = True Then
                lvItem.Text = "Bank"
            Else
                lvItem.Text = "Customer"
            End If
            lvItem.SubItems.Add(Me.txtMatch.Text)
            ' The Boolean becomes the row text through implicit conversion, for example "True".
            lvItem.SubItems.Add(Me.chkWarning.Checked)
            lvItem.SubItems.Add(Me.chkPrevent.Checked)
            Me.lvDNC.Items.Add(lvItem)

            ' The fields are cleared only after the record and the row were both added; an
            ' exception skips this step.
            ClearAll()

            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

#End Region

#Region " Form Events "

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' Without update mode, any existing entry with the same text blocks the add.
            If Validation() = True Then
                ' SaveChanges clears the fields itself, and only when saving succeeded.
                SaveChanges()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lvDNC_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvDNC.ColumnClick
        Dim objSort As New SortClass
        objSort.column = e.Column
        Try
            ' The sort type is judged from the first row only; on an empty list the index throws,
            ' and the exception is caught and logged below.
            If IsNumeric(Me.lvDNC.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                objSort.Numeric = True
            ElseIf IsDate(Me.lvDNC.Items(0).SubItems(e.Column).Text.ToUpper.Trim) = True Then
                objSort.IsDate = True
            Else
                objSort.Numeric = False
            End If

            ' Example: the first click on column 1 sorts in the default order and stores 1; the
            ' second click sets AltSort and stores -1.
            If Me.mIntSelectedCol = e.Column Then
                objSort.AltSort = True
                Me.mIntSelectedCol = -1
            Else
                Me.mIntSelectedCol = e.Column
            End If

            ' Setting the sorter makes the ListView sort at once with these settings.
            Me.lvDNC.ListViewItemSorter = objSort
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lvDNC_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDNC.DoubleClick
        If Me.lvDNC.SelectedIndices.Count > 0 Then
            ' Clearing first means the flags fall back to their defaults if the record is not
            ' found.
            ClearAll()

            Dim dnc As New ZaldaLia.DNCList(DataObject)
            ' The fields are loaded from the stored record, not from the row's text.
            dnc = dnc.GetDNCItem(CStr(Me.lvDNC.Items(Me.lvDNC.SelectedIndices(0)).Tag))
            If IsNothing(dnc) = False Then
                Dim strMatchType As String = "Customer"

                ' A MatchType outside these three cases leaves the option buttons as they were.
                Select Case dnc.MatchType
                    Case ZaldaLia.DNCList.Types.Customer
                        strMatchType = "Customer"
                        optCustomer.Checked = True
                    Case ZaldaLia.DNCList.Types.Business
                        strMatchType = "Company"
                        optCompany.Checked = True
                    Case ZaldaLia.DNCList.Types.Bank
                        strMatchType = "Bank"
                        optBank.Checked = True
                End Select

                txtMatch.Text = dnc.MatchText
                chkPrevent.Checked = dnc.Prevent
                chkWarning.Checked = dnc.Warn
            End If
        End If
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If Me.lvDNC.SelectedIndices.Count > 0 Then
            Dim dnc As New ZaldaLia.DNCList(DataObject)
            ' OK and Apply reach this handler only after Validation(True) has passed.
            dnc = dnc.GetDNCItem(CStr(Me.lvDNC.SelectedItems(0).Tag))
            If IsNothing(dnc) = False Then
                Dim strMatchType As String = "Customer"

                If optCustomer.Checked = True Then
                    dnc.MatchType = dnc.MatchType.Customer
                    strMatchType = "Customer"
                ElseIf optCompany.Checked = True Then
                    dnc.MatchType = dnc.MatchType.Business
                    strMatchType = "Company"
                ElseIf optBank.Checked = True Then
                    dnc.MatchType = dnc.MatchType.Bank
                    strMatchType = "Bank"
                Else
                    dnc.MatchType = dnc.MatchType.Customer
                End If

                dnc.MatchText = Me.txtMatch.Text
                dnc.Prevent = chkPrevent.Checked
                dnc.Warn = chkWarning.Checked
                dnc.Update()


                ' The row's cells are rewritten in place, in the same column order that LoadGrid
                ' uses.
                Me.lvDNC.SelectedItems(0).Text = strMatchType
                Me.lvDNC.SelectedItems(0).SubItems(1).Text = Me.txtMatch.Text
                Me.lvDNC.SelectedItems(0).SubItems(2).Text = chkWarning.Checked
                Me.lvDNC.SelectedItems(0).SubItems(3).Text = chkPrevent.Checked

                ClearAll()
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Me.lvDNC.SelectedIndices.Count > 0 Then
            Dim dnc As New ZaldaLia.DNCList(DataObject)
            dnc = dnc.GetDNCItem(CStr(Me.lvDNC.SelectedItems(0).Tag))
            If IsNothing(dnc) = False Then
                ' The stored record is deleted before its row is removed from the list.
                dnc.Delete()
                Me.lvDNC.Items.Remove(Me.lvDNC.SelectedItems(0))

                ClearAll()
            End If
        End If
    End Sub

    Private Sub frmDNCList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Saves the form's theme settings when it closes.
            Call SaveTheme(Me)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub frmDNCList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Clears the fields, applies the theme, then fills the list.
            ClearAll()
            SetTheme(Me, CharacterCasing.Upper, MyTheme, False)
            LoadGrid()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' If validation fails, the update is skipped without a message and the form still closes.
        If Validation(True) = True Then
            Me.btnUpdate_Click(sender, e)
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Works like OK but keeps the form open.
        If Validation(True) = True Then
            Me.btnUpdate_Click(sender, e)
        End If
    End Sub

    Private Sub lvDNC_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvDNC.SelectedIndexChanged

    End Sub


#End Region

End Class
