' Implements a customer notes dialog that adds, edits, dismisses and lists notes through
' CustomerNotes and Customer objects built on DataObject. ShowNote sets the mode, which decides
' the form size, the OK caption and whether Delete shows; for update and dismiss it also loads one
' note into the shared Note field. btnOK_Click branches on that caption to add, update or delete,
' then refreshes the list through ShowAllNotes. Picking a list row re-enters ShowNote in update
' mode. Errors are passed to LogError instead of reaching the caller.
Imports ZaldaLia
Public Class frmNote
    Public m_Customer As Customer
    ''' <summary>
    ''' Holds the note last loaded by ShowNote or created by Add; Update, Dismiss and Delete all act
    ''' on whatever it holds.
    ''' </summary>
    Dim Note As ZaldaLia.CustomerNotes
    Enum WindowTypes
        AddWindow
        UpdateWindow
        DismissWindow
        ShowWindow
    End Enum
    ''' <summary>
    ''' Read after an add or update to decide whether the dialog closes or stays open for more
    ''' input.
    ''' </summary>
    Dim WindowType As WindowTypes = WindowTypes.AddWindow
    ''' <summary>
    ''' Stores the customer first because AddWindow mode never calls ShowAllNotes, and Add needs
    ''' m_Customer to be set.
    ''' </summary>
    Public Sub ShowNote(ByVal Customer As ZaldaLia.Customer, ByVal PopupType As WindowTypes)
        Try
            m_Customer = Customer
            ShowNote(Customer.UID, PopupType)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' UID is a note UID for UpdateWindow and DismissWindow but a customer ID for ShowWindow, where
    ''' it is passed to ShowAllNotes; AddWindow ignores it.
    ''' </summary>
    Public Sub ShowNote(ByVal UID As String, ByVal PopupType As WindowTypes)
        Try
            WindowType = PopupType
            Select Case PopupType
                Case WindowTypes.AddWindow
                    Me.Size = MinimumSize
                    btnOK.Text = "Add"
                    btnDelete.Visible = False
                Case WindowTypes.UpdateWindow
                    Note = New CustomerNotes(DataObject)
                    Note = Note.GetCustomerNote(UID)
                    txtNote.Text = Note.Note
                    Me.Size = MinimumSize
                    btnOK.Text = "Update"
                    btnDelete.Visible = True
                Case WindowTypes.DismissWindow
                    Note = New CustomerNotes(DataObject)
                    Note = Note.GetCustomerNote(UID)
                    txtNote.Text = Note.Note
                    Me.Size = MinimumSize
                    btnOK.Text = "Dismiss"
                    btnCancel.Text = "Close"
                    btnDelete.Visible = False
                Case WindowTypes.ShowWindow
                    ' ShowWindow alone uses this larger fixed size, while the other modes shrink
                    ' the form to MinimumSize.
                    Me.Size = New Drawing.Size(505, 404)
                    btnOK.Text = "Add"
                    btnDelete.Visible = False
                    ShowAllNotes(UID)
            End Select
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Public Sub ShowAllNotes(ByVal CustomerID As String)
        'Populate notes list based on customer selected
        Try
            ' Replaces m_Customer with a fresh load, so later adds and updates use this customer;
            ' if GetCustomer returns Nothing, the list keeps its old rows.
            m_Customer = New ZaldaLia.Customer(DataObject)
            m_Customer = m_Customer.GetCustomer(CustomerID)
            If Not IsNothing(m_Customer) Then
                Dim Notes As New ZaldaLia.CustomerNotes(DataObject)
                Dim Index As Integer
                Dim AllNotes() As CustomerNotes = Notes.GetCustomerNotes(m_Customer.UID)
                Index = 0
                lvNotes.Items.Clear()
                ' For an empty array, GetUpperBound(0) is -1, so no rows are added; each row shows
                ' the date, then the text, and keeps the note UID in Tag for selection.
                For Index = 0 To AllNotes.GetUpperBound(0)
                    Dim lvItem As ListViewItem = lvNotes.Items.Add(AllNotes(Index).NoteDate)
                    lvItem.Tag = AllNotes(Index).UID
                    lvItem.SubItems.Add(AllNotes(Index).Note)
                Next
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The caption set by ShowNote picks the action, so it must stay in step with the
            ' literals tested here.
            If btnOK.Text = "Add" Then
                If Not IsNothing(m_Customer) Then
                    Note = New CustomerNotes(DataObject)
                    Note.CustomerUID = m_Customer.UID
                    Note.Note = txtNote.Text
                    Note.AddNew()
                    ' Reloads m_Customer and the whole list, so the new note appears among the
                    ' rows.
                    Me.ShowAllNotes(m_Customer.UID)
                    ' In ShowWindow mode the dialog stays open after an add, so several notes can
                    ' be added in turn; an Add window closes with its text for its caller.
                    If WindowType = WindowTypes.AddWindow Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    Else
                        txtNote.ResetText()
                    End If
                Else
                    Throw New Exception("You must have a customer selected before creating a new note.")
                End If
            ElseIf btnOK.Text = "Update" Then
                If Not IsNothing(m_Customer) Then
                    ' Writes onto the note that ShowNote loaded for this UID, not onto a new
                    ' object.
                    Note.Note = txtNote.Text
                    Note.Update()
                    Me.ShowAllNotes(m_Customer.UID)
                    txtNote.ResetText()
                    If WindowType = WindowTypes.UpdateWindow Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                Else
                    Throw New Exception("You must have a customer selected before updating a note.")
                End If
            ElseIf btnOK.Text = "Dismiss" Then
                ' Choosing No leaves the note untouched; Yes deletes it and closes with OK so the
                ' caller can react.
                Dim result As MsgBoxResult = MessageBox.Show(TranslateText("Are you sure you want to dismiss this note?") & vbNewLine & vbNewLine & _
                                                             TranslateText("If you dismiss this note, it will no longer show up."), _
                                                                    TranslateText("Confirm Delete"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = MsgBoxResult.No Then Exit Sub
                Note.Delete(Note)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' A Cancel result lets the caller tell closing apart from a completed action.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmNote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The theme is saved on every close, whichever button closed the form.
        SaveTheme(Me)
    End Sub

    Private Sub frmNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetTheme(Me, CharacterCasing.Upper, MyTheme, False)
    End Sub

    ''' <summary>
    ''' Remembers the last sorted column. Clicking column 1 sorts it normally and stores 1; a second
    ''' click sets AltSort and stores -1; a third click sorts normally again.
    ''' </summary>
    Private mIntSelectedCol As Integer
    Private Sub lvNotes_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvNotes.ColumnClick
        Try
            'Create the Sort Class instance.
            Dim sortClass As SortClass = New SortClass

            'Set the column number that is to be sorted.
            sortClass.column = e.Column
            ' With no rows, the method returns before a sorter is assigned or mIntSelectedCol
            ' changes.
            If lvNotes.Items.Count = 0 Then Exit Sub
            ' Only the first row's cell decides how the whole column is compared, and the numeric
            ' test runs before the date test.
            If IsNumeric(lvNotes.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                sortClass.Numeric = True
            ElseIf IsDate(lvNotes.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
                sortClass.IsDate = True
            Else
                sortClass.Numeric = False
            End If

            If mIntSelectedCol = e.Column Then
                'Set the sort class to sort the other way
                sortClass.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = e.Column
            End If

            'Assign the sortClass object to the ListViewItemSorter property.
            lvNotes.ListViewItemSorter = sortClass

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lvNotes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvNotes.SelectedIndexChanged
        Try
            If lvNotes.SelectedItems.Count > 0 Then
                ' Tag holds the note UID set by ShowAllNotes. This switches the form into
                ' UpdateWindow mode, so it shrinks, shows Delete, and a later OK closes it.
                Me.ShowNote(lvNotes.SelectedItems(0).Tag, WindowTypes.UpdateWindow)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim result As MsgBoxResult = MessageBox.Show("Are you sure you want to delete this note?", _
                                                                    "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.No Then Exit Sub
            ' Deletes the note loaded by the last update-mode ShowNote, then closes with OK like
            ' Dismiss.
            Note.Delete(Note)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
End Class
