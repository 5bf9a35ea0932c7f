' Shows one customer's stored documents as a horizontal strip of thumbnails in panel p1, with a
' large preview in picImage and the selected document's name, date and description beside it.
' LoadDocuments fetches the documents, builds one clickable thumbnail per document and selects the
' first one. SetPicture is the single selection path used by thumbnail clicks and by the
' Previous/Next buttons. It reads the document UID and a 1-based position from the thumbnail's
' Tag, reloads that document and refreshes the buttons and highlight. The Manage button opens an
' editor dialog, then clears and rebuilds the whole strip.
Imports ZaldaLia

Public Class frmDocumentViewer
    Dim strCustomerUID As String = ""
    ''' <summary>
    ''' Left coordinate where the next thumbnail will be placed; it advances as thumbnails are
    ''' added.
    ''' </summary>
    Dim intLastLeft As Integer = 3
    Dim images() As PictureBox
    ''' <summary>
    ''' 1-based position of the selected thumbnail, matching both the number after "&amp;" in its
    ''' Tag and its slot in images.
    ''' </summary>
    Dim lastImage As Integer = 1
    Dim totalImages As Integer = 0
    Dim square As System.Drawing.Point

    'When needed, resets the forms properties
    Private Sub ClearAll()
        'reset all the document viewer properties
        ReDim images(-1)

        lastImage = 1
        totalImages = 0
        intLastLeft = 3

        picImage.Image = Nothing
        txtDocumentName.Text = ""
        txtDateAdded.Text = ""
        txtDescription.Text = ""

        ' Walks the panel's controls from the end because each Remove shifts the later items down,
        ' which would skip controls in a forward loop.
        For x As Integer = p1.Controls.Count - 1 To 0 Step -1
            If TypeOf p1.Controls.Item(x) Is PictureBox Then
                Dim pic As PictureBox = DirectCast(p1.Controls.Item(x), PictureBox)
                p1.Controls.Remove(pic)
                If Not IsNothing(pic.Image) Then pic.Image.Dispose()
                pic.Dispose()
            End If
        Next
    End Sub
    Private Sub SetPicture(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objCustomerDoc As CustomerDocuments
        Dim strDocUID As String
        Try
            objCustomerDoc = New CustomerDocuments(mdlMain.DataObject)
            ' The Tag has the form "UID&position", so a tag such as "abc&3" gives strDocUID "abc"
            ' and lastImage 3, the text after "&" being converted to Integer on assignment.
            strDocUID = sender.tag.substring(0, sender.tag.indexof("&"))
            lastImage = sender.tag.substring(sender.tag.indexof("&") + 1)
            objCustomerDoc = objCustomerDoc.GetDocument(strDocUID)

            If IsNothing(objCustomerDoc) = False Then
                Me.txtDocumentName.Text = objCustomerDoc.DocumentName
                Me.txtDateAdded.Text = objCustomerDoc.DateAdded
                Me.txtDescription.Text = objCustomerDoc.DocumentDescription

                picImage.Image = objCustomerDoc.Image
            End If
            ' Run after lastImage is updated from the tag so the Previous/Next states reflect the
            ' new selection, and after picImage is set so btnView follows whether an image is
            ' shown.
            SetNavigation()
            p1.ScrollControlIntoView(sender)
            'draw a thick border around the image within the p1 panel
            DrawRectangle(sender)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub DrawRectangle(ByVal image As PictureBox)
        'dim all of the images
        For Each img As PictureBox In p1.Controls
            img.BorderStyle = BorderStyle.FixedSingle
        Next

        'set current image with thick border
        image.BorderStyle = BorderStyle.Fixed3D
    End Sub
    Private Sub SetNavigation()
        ' Example with totalImages 3: at position 3 Next is disabled and Previous enabled, and at
        ' position 1 only Next is enabled.
        If lastImage >= totalImages Then
            'last image reached
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
        End If

        If lastImage <= 1 Then
            'start of images
            btnPrevious.Enabled = False
        Else
            btnPrevious.Enabled = True
        End If

        If totalImages = 1 Then
            btnNext.Enabled = False
            btnPrevious.Enabled = False
        End If

        ' Viewing is allowed only while the preview holds an image, including when no document was
        ' found.
        If IsNothing(picImage.Image) = True Then
            btnView.Enabled = False
        Else
            btnView.Enabled = True
        End If
    End Sub
    Public Sub LoadDocuments(ByVal CustomerUID As String)
        Dim objCustomerDoc As CustomerDocuments
        Dim arrCustomerDocs() As CustomerDocuments

        Try
            strCustomerUID = CustomerUID

            objCustomerDoc = New CustomerDocuments(mdlMain.DataObject)
            arrCustomerDocs = objCustomerDoc.GetDocuments(CustomerUID)
            ' The upper bound is the document count, so there are Count+1 slots and slot 0 stays
            ' empty, letting positions 1..Count index the array directly.
            ReDim images(arrCustomerDocs.Count)

            totalImages = arrCustomerDocs.Count

            If arrCustomerDocs.Count > 1 Then
                btnNext.Enabled = True
            End If

            For i As Integer = 0 To arrCustomerDocs.Count - 1
                Dim img1 As New PictureBox
                AddHandler img1.Click, AddressOf SetPicture
                img1.Size = New Point(80, 75)
                img1.SizeMode = PictureBoxSizeMode.StretchImage
                'set border style
                img1.BorderStyle = BorderStyle.FixedSingle
                'set cursor style
                img1.Cursor = Cursors.Hand
                'set image tag to uid 
                img1.Tag = arrCustomerDocs(i).UID & "&" & CType((i + 1), String)
                'set the image parent panel
                img1.Parent = p1
                'set the image 
                img1.Image = arrCustomerDocs(i).Image
                img1.Visible = True

                ' Thumbnails sit in one row; each is 80 wide with an 8 pixel gap, so with the
                ' starting value of 3 they land at Left 3, 91, 179 and so on.
                img1.Top = 3
                img1.Left = intLastLeft
                intLastLeft += img1.Width + 8

                p1.Controls.Add(img1)

                ' Stored at the same 1-based position written into the Tag, so btnPrevious and
                ' btnNext can look up a thumbnail by lastImage.
                images(i + 1) = img1

                If i = 0 Then
                    ' Selecting the first thumbnail fills the preview and details and sets the
                    ' navigation buttons.
                    SetPicture(img1, Nothing)
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub picImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picImage.Click
        'view the current image
        Dim frmPic As frmPicture
        Try
            frmPic = New frmPicture

            If IsNothing(picImage.Image) = False Then
                'place the image within picPicture
                frmPic.picPicture.Image = picImage.Image

                ' The viewer form takes the image's pixel size plus 100 in height and 5 in width,
                ' leaving room around the image.
                frmPic.Size = picImage.Image.Size
                frmPic.Height += 100
                frmPic.Width += 5

                'resize the image picturebox to fit this size
                frmPic.picPicture.Size = picImage.Image.Size

                frmPic.btnTakePicture.Visible = False

                frmPic.ShowDialog(Me)
            Else
                MessageBox.Show("There is no image to display.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            LogError(ex)
        Finally
            ' Disposed in Finally so the dialog is released whether it was shown, skipped or
            ' failed.
            If Not IsNothing(frmPic) Then frmPic.Dispose()
        End Try
    End Sub

    Private Sub frmDocumentViewer_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveTheme(Me)
    End Sub

    Private Sub frmDocumentViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetTheme(Me, CharacterCasing.Upper, False)
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' Moves the position first, then shows the thumbnail stored at that slot; SetPicture sets
        ' lastImage again from that thumbnail's Tag, which holds the same value.
        lastImage -= 1
        SetPicture(images(lastImage), Nothing)
        SetNavigation()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        lastImage += 1
        SetPicture(images(lastImage), Nothing)
        SetNavigation()
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        'view the current image
        Dim frmPic As frmPicture
        Try
            frmPic = New frmPicture

            If IsNothing(picImage.Image) = False Then
                'place the image within picPicture
                frmPic.picPicture.Image = picImage.Image

                frmPic.Size = picImage.Image.Size
                frmPic.Height += 100
                frmPic.Width += 5

                'resize the image picturebox to fit this size
                frmPic.picPicture.Size = picImage.Image.Size

                frmPic.btnTakePicture.Visible = False

                frmPic.ShowDialog(Me)
            Else
                MessageBox.Show("There is no image to display.", "View Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            LogError(ex)
        Finally
            If Not IsNothing(frmPic) Then frmPic.Dispose()
        End Try
    End Sub

    Private Sub btnManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManage.Click
        Dim frm As New frmCustomerDocsManager
        frm.SetDocuments(strCustomerUID)
        frm.ShowDialog(Me)
        frm.Dispose()

        ' Runs after the manager dialog closes, so documents added or removed there appear, and
        ' old thumbnails and their images are disposed before new ones are built.
        ClearAll()

        LoadDocuments(strCustomerUID)
        SetNavigation()
    End Sub
End Class
