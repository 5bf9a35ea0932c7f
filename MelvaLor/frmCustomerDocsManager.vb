' Lets a user list, add, edit, view and delete the image documents of one customer, shown as rows
' in a list view whose Tag holds each document's UID. SetDocuments must run first: it stores the
' customer UID that adding and delete-all read, and it fills the list. Each database action builds
' a fresh CustomerDocuments object on DataObject and looks the record up again by the selected
' row's Tag. Selecting a row loads its image into picImage, and the view handlers show that image
' enlarged in a separate picture form. Most handlers catch exceptions and pass them to LogError
' instead of showing them.
Option Explicit On

Imports ZaldaLia

Public Class frmCustomerDocsManager

  ''' <summary>
  ''' Written only by SetDocuments and read by the add and delete-all handlers, so SetDocuments has
  ''' to be called before either is used.
  ''' </summary>
  Public strCustomerUID As String = String.Empty

  ''' <summary>
  ''' Column clicked last, used to switch between normal and alternate sort; -1 means no click is
  ''' pending, so a third click on the same column sorts normally again.
  ''' </summary>
  Private mIntSelectedCol As Integer = -1

  Public Sub SetDocuments(ByVal CustomerUID As String)
    Try
      strCustomerUID = CustomerUID
      Dim u As New CustomerDocuments(DataObject)
      Dim docs() As CustomerDocuments = u.GetDocuments(CustomerUID)
      ' Rows are appended to whatever the list already holds; nothing is cleared first.
      For d As Integer = 0 To docs.Count - 1
        Dim li As New ListViewItem
        ' The UID in Tag is how the delete, edit and selection handlers find the record again;
        ' subitems 1 and 2 hold the date and description, which the edit handler rewrites by
        ' index.
        li.Tag = docs(d).UID
        li.Text = docs(d).DocumentName
        li.SubItems.Add(CStr(docs(d).DateAdded))
        li.SubItems.Add(docs(d).DocumentDescription)
        lvDocuments.Items.Add(li)
      Next d
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub
  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    Try
      Dim f As New frmAddDocument
      f.ShowDialog(Me)
      If f.DialogResult = Windows.Forms.DialogResult.OK Then
        If Not IsNothing(f.picImage) Then
          Dim u As New CustomerDocuments(DataObject)
          u.CustomerUID = Me.strCustomerUID
          u.DocumentName = f.txtDocumentName.Text
          u.DateAdded = CDate(f.txtDate.Value)
          u.DocumentDescription = f.txtDescription.Text
          u.Image = f.picImage.Image
          ' u.UID is read after AddNew to tag the new row, so the row can later be found for edit
          ' or delete.
          u.AddNew()

          Dim li As New ListViewItem
          li.Tag = u.UID
          li.Text = u.DocumentName
          li.SubItems.Add(CStr(u.DateAdded))
          li.SubItems.Add(u.DocumentDescription)
          lvDocuments.Items.Add(li)
        End If
      End If
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub
  Private Sub lvDocuments_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvDocuments.ColumnClick
    Try
      ' The sort type comes from the first row's text in the clicked column; a value such as
      ' 12/03/2020 fails IsNumeric but passes IsDate, so the date comparison is chosen.
      Dim fillclass As New SortClass
      fillclass.column = e.Column
      If sender.Items.Count = 0 Then
        Exit Sub
      Else
        If IsNumeric(sender.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
          fillclass.Numeric = True
        ElseIf IsDate(sender.Items(0).SubItems(e.Column).Text.ToUpper.Trim) Then
          fillclass.IsDate = True
        Else
          fillclass.Numeric = False
        End If
      End If
      ' Example: clicking column 1 stores 1 and sorts normally; clicking it again sets AltSort and
      ' resets to -1; a third click sorts normally again.
      If mIntSelectedCol = e.Column Then
        fillclass.AltSort = True
        mIntSelectedCol = -1
      Else
        mIntSelectedCol = e.Column
      End If
      ' Assigning a new sorter makes the list view sort again at once.
      sender.ListViewItemSorter = fillclass
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub
  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    Try
      If lvDocuments.SelectedItems.Count > 0 Then
        ' The second button (No) is the default, so pressing Enter keeps the document.
        Dim iResult As MsgBoxResult = MessageBox.Show("Are you sure you want to delete this document?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If iResult = MsgBoxResult.No Then
          Exit Sub
        End If
        Dim u As New CustomerDocuments(DataObject)
        ' If the lookup returns Nothing, the row is left in place and nothing is deleted.
        u = u.GetDocument(CType(lvDocuments.SelectedItems(0).Tag, String))
        If IsNothing(u) = False Then
          u.Delete(u)
          lvDocuments.Items.Remove(lvDocuments.SelectedItems(0))
        End If
      End If
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub

  Private Sub lvDocuments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDocuments.DoubleClick
    Try
      Dim u As New CustomerDocuments(DataObject)
      u = u.GetDocument(CType(lvDocuments.SelectedItems(0).Tag, String))
      If IsNothing(u) = False Then
        Dim f As New frmAddDocument
        ' The dialog loads the stored values by UID, so its fields start with the current name,
        ' description and image.
        f.SetDocument(u.UID)
        f.ShowDialog(Me)
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
          u.DocumentName = f.txtDocumentName.Text
          u.DocumentDescription = f.txtDescription.Text
          u.Image = f.picImage.Image
          u.Update()
          lvDocuments.SelectedItems(0).Text = u.DocumentName
          ' DateAdded is not edited here, so this only writes the stored date back into the row.
          lvDocuments.SelectedItems(0).SubItems(1).Text = CStr(u.DateAdded)
          lvDocuments.SelectedItems(0).SubItems(2).Text = u.DocumentDescription
          ' The preview is refreshed so it shows the image that was just saved.
          picImage.Image = u.Image
        End If
      End If
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub

  Private Sub lvDocuments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDocuments.SelectedIndexChanged
    Try
      ' This event also fires when the selection is cleared, and that path turns off the delete
      ' and view commands and empties the preview.
      If lvDocuments.SelectedItems.Count > 0 Then
        Dim u As New CustomerDocuments(DataObject)
        u = u.GetDocument(CType(lvDocuments.SelectedItems(0).Tag, String))
        If IsNothing(u) = False Then
          picImage.Image = u.Image
        End If
        btnDelete.Enabled = True
        ctxmnuDelete.Enabled = True
        btnView.Enabled = True
        ctxmnuView.Enabled = True
      Else
        btnDelete.Enabled = False
        ctxmnuDelete.Enabled = False
        btnView.Enabled = False
        ctxmnuView.Enabled = False
        Me.picImage.Image = Nothing
      End If
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub

  Private Sub picImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImage.Click
    Try
      Dim frmPic As New frmPicture
      If IsNothing(picImage.Image) = False Then
        frmPic.picPicture.Image = picImage.Image
        ' The window takes the image size plus margins for the form's other controls, for example
        ' a 640x480 image gives a 645x580 window.
        frmPic.Size = picImage.Image.Size
        frmPic.Height += 100
        frmPic.Width += 5
        frmPic.picPicture.Size = picImage.Image.Size
        ' The capture button is hidden because this form only displays an existing image here.
        frmPic.btnTakePicture.Visible = False
        frmPic.ShowDialog(Me)
      Else
        MessageBox.Show("There is no image to display.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub
  Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
    Try
      Dim frmPic As New frmPicture
      If IsNothing(picImage.Image) = False Then
        frmPic.picPicture.Image = picImage.Image
        frmPic.Size = picImage.Image.Size
        frmPic.Height += 100
        frmPic.Width += 5
        frmPic.picPicture.Size = picImage.Image.Size
        frmPic.btnTakePicture.Visible = False
        frmPic.ShowDialog(Me)
      Else
        MessageBox.Show("There is no image to display.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub
  Private Sub ctxmnuDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmnuDeleteAll.Click
    Try
      Dim iResult As MsgBoxResult = MessageBox.Show("Are you sure you want to delete ALL of the customers documents?", "Confirm Delete All", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
      If iResult = MsgBoxResult.No Then
        Exit Sub
      End If
      Dim u As New CustomerDocuments(DataObject)
      Dim blnResult As Boolean = u.DeleteAll(Me.strCustomerUID)
      ' The list is cleared only when DeleteAll reports success, so after a failure the rows still
      ' match storage.
      If blnResult = True Then
        Me.lvDocuments.Items.Clear()
      End If
    Catch ex As Exception
      LogError(ex)
    End Try
  End Sub

  Private Sub ctxmnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmnuDelete.Click
    ' The context menu items reuse the button handlers, so each action keeps one code path.
    btnDelete_Click(sender, e)
  End Sub
  Private Sub ctxmnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmnuAdd.Click
    btnAdd_Click(sender, e)
  End Sub

  Private Sub ctxmnuView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmnuView.Click
    btnView_Click(sender, e)
  End Sub

  Private Sub frmCustomerDocsManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    SetTheme(Me, CharacterCasing.Upper, False)
  End Sub
End Class
