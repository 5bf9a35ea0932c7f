' Shows a picture that is either captured from a camera or loaded from a file, and lets the user
' rotate, flip, open, print or save it as JPEG. The camera object cam and the picture box picBox
' hold the live preview. Taking a picture grabs the current frame and disposes both, then shows
' the frame in picPicture and writes it into PicStream as JPEG. The button caption picks the mode:
' "Take Picture" captures, while the "Save Picture" caption set by ShowPictureDialog only confirms
' the shown image. DialogResult carries the keep or discard answer back to the caller, and the
' closing handlers release the camera and preview window.
Imports System.ComponentModel
Imports TCVideo
Imports System.Drawing.Printing
Imports System.IO
Imports System.Drawing.Imaging
Imports MelvaLor.FCVideo

Public Class frmPicture
   ''' <summary>
   ''' Filled only by a camera capture, with a JPEG encoding of the frame; a file loaded through
   ''' ShowPictureDialog leaves it as it was.
   ''' </summary>
   Public PicStream As MemoryStream
   Dim cam As TCVideo.Capture
   Dim picBox As PictureBox
   ''' <summary>
   ''' iDevice is passed with the message that ClosePreviewWindow sends to the window whose handle
   ''' is hHwnd.
   ''' </summary>
   Dim iDevice As Integer = 0
   Dim hHwnd As Integer

   Dim m_ZoomRect As Drawing.Rectangle
   Dim m_blnZoom As Boolean

   Private WithEvents PrintDocument As New System.Drawing.Printing.PrintDocument
   Private WithEvents PrintDialog As New System.Drawing.Printing.PrintDocument
   Private WithEvents PrintPreview As New System.Drawing.Printing.PrintDocument
   Private WithEvents PageSetup As New System.Drawing.Printing.PrintDocument

#Region " Form Events"

   Private Sub btnTakePicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTakePicture.Click
      ' Comparing against the exact caption selects the mode, because ShowPictureDialog replaces
      ' it with "Save Picture".
      If Me.btnTakePicture.Text = "Take Picture" Then
         Dim img As Drawing.Image
         Dim data As IDataObject
         Dim response As MsgBoxResult

         ' The frame must be fetched before cam is disposed a few lines below.
         Dim frame As Object = cam.GetCurrentImage
         Clipboard.SetDataObject(frame)

         cam.Dispose()
         cam = Nothing

         picBox.Visible = False
         picBox.Dispose()
         picBox = Nothing

         ' Mono's clipboard gives no bitmap back, so the frame is read from a data object of its own.
         data = New DataObject(frame)

         ' Both failure paths (no bitmap format in the data object, or a Nothing bitmap) show the
         ' same error and leave DialogResult unchanged.
         If data.GetDataPresent(GetType(Drawing.Bitmap)) Then
            img = CType(data.GetData(GetType(Drawing.Bitmap)), System.Drawing.Image)

            If Not IsNothing(img) Then

               PlaySound("camera.wav", 0, 131072)

               picPicture.Image = img

               ' A new stream is created for each capture and replaces any earlier one.
               PicStream = New System.IO.MemoryStream

               img.Save(PicStream, Drawing.Imaging.ImageFormat.Jpeg)

               picPicture.Image = img
               response = MessageBox.Show("Would you like to keep this picture?", "Keep Picture", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

               ' On No the image is cleared and ShowPreview(False) is called with DialogResult
               ' None; the form closes only when FormStyle is "fixed", compared
               ' case-insensitively.
               If response = MsgBoxResult.No Then
                  picPicture.Image = Nothing
                  Me.ShowPreview(False)

                  Me.DialogResult = Windows.Forms.DialogResult.None

                  If My.Settings.FormStyle.ToLower() = "fixed" Then
                     Me.Close()
                  End If
               Else
                  ' Setting OK ends a form shown with ShowDialog; for the "fixed" style Close is
                  ' also called explicitly.
                  Me.DialogResult = Windows.Forms.DialogResult.OK

                  If My.Settings.FormStyle.ToLower() = "fixed" Then
                     Me.Close()
                  End If
               End If
            Else
               MessageBox.Show("Unable to capture image." + vbCrLf + "Please check your camera and try again.", "Capture Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
         Else
            MessageBox.Show("Unable to capture image." + vbCrLf + "Please check your camera and try again.", "Capture Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
         End If
      Else
         ' In file mode nothing happens without an image; otherwise the form closes after the
         ' question with OK or None as the answer.
         If Not IsNothing(Me.picPicture.Image) Then
            Dim response As MsgBoxResult
            response = MessageBox.Show("Would you like to keep this picture?", "Keep Picture", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If response = MsgBoxResult.No Then
               Me.DialogResult = Windows.Forms.DialogResult.None
            Else
               Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
            Me.Close()
         End If
      End If
   End Sub


   Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
      ' Cancel ends a modal form and lets the caller tell it apart from None (picture rejected)
      ' and OK.
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
   End Sub

#End Region

#Region "FCVideo Handling"

   ''' <summary>
   ''' Sends the message with iDevice as its parameter to the preview window, then destroys that
   ''' window.
   ''' </summary>
   Private Sub ClosePreviewWindow()
      Call SendMessage(hHwnd, 1035, iDevice, 0)
      Call DestroyWindow(hHwnd)
   End Sub

   ''' <summary>
   ''' After a capture cam is already Nothing, hence the check; FormClosed repeats the same check
   ''' later.
   ''' </summary>
   Private Sub frmPicture_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
      If Not IsNothing(cam) Then
         cam.Dispose()
         cam = Nothing
      End If

      Call ClosePreviewWindow()
   End Sub
#End Region


   ''' <summary>
   ''' The caption switches to "Save Picture" even when the dialog is cancelled. Returns True only
   ''' for an existing chosen file; any error, such as a file that is not an image, is logged and
   ''' gives False.
   ''' </summary>
   Public Function ShowPictureDialog() As Boolean
      Try
         Dim imageDialog As OpenFileDialog = New OpenFileDialog

         imageDialog.Filter = "Pictures|*.jpg;*.bmp;*.gif;*.png|All Files (*.*)|*.*"
         imageDialog.ShowDialog()
         Me.btnTakePicture.Text = "Save Picture"

         If imageDialog.FileName <> "" Then
            If File.Exists(imageDialog.FileName) Then
               picPicture.Image = Drawing.Image.FromFile(imageDialog.FileName)

               Return True
            Else
               picPicture.Image = Nothing

               Return False
            End If
         Else
            picPicture.Image = Nothing

            Return False
         End If
      Catch ex As Exception
         LogError(ex)
         Return False
      End Try
   End Function

   ''' <summary>
   ''' Delegates to the Boolean overload with True.
   ''' </summary>
   Public Sub ShowPreview()
      ShowPreview(True)
   End Sub

   ''' <summary>
   ''' Saves the theme, then releases whichever of cam and picBox still exists; both may already be
   ''' Nothing after a capture.
   ''' </summary>
   Private Sub frmPicture_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
      Call SaveTheme(Me)

      If Not IsNothing(cam) Then
         cam.Dispose()
         cam = Nothing
      End If

      If Not IsNothing(picBox) Then
         picBox.Dispose()
         picBox = Nothing
      End If
   End Sub

   Private Sub frmPicture_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
   End Sub

   Private Sub frmPicture_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      ' The form is hidden while SetTheme applies, then shown again.
      Me.Visible = False

      Call SetTheme(Me)

      Me.Visible = True
   End Sub

   Private Sub tbRotate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRotate.Click
      If Not IsNothing(Me.picPicture.Image) Then
         ' RotateFlip changes the Image object in place, so later saves and prints use the rotated
         ' picture while PicStream keeps the capture as taken.
         Me.picPicture.Image.RotateFlip(System.Drawing.RotateFlipType.Rotate90FlipNone)
         Me.picPicture.Refresh()
      End If
   End Sub

   Private Sub tbFlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFlip.Click
      If Not IsNothing(Me.picPicture.Image) Then
         ' Rotate180FlipNone turns the picture upside down rather than mirroring it.
         Me.picPicture.Image.RotateFlip(System.Drawing.RotateFlipType.Rotate180FlipNone)
         Me.picPicture.Refresh()
      End If
   End Sub

   Private Sub tbLaunchViewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLaunchViewer.Click
      Try
         If Not IsNothing(Me.picPicture.Image) Then
            Dim tempFilePath As String

            ' GetTempFileName returns a full path, and Combine returns its second argument when
            ' that is absolute, so the ".jpg" file sits next to the empty temp file.
            tempFilePath = System.IO.Path.GetTempFileName & ".jpg"
            tempFilePath = System.IO.Path.Combine(System.IO.Path.GetTempPath(), tempFilePath)

            Me.picPicture.Image.Save(tempFilePath, System.Drawing.Imaging.ImageFormat.Jpeg)

            If System.IO.File.Exists(tempFilePath) Then
               ' The shell "open" verb launches whatever application is associated with .jpg
               ' files.
               Dim p As New System.Diagnostics.Process
               p.StartInfo.CreateNoWindow = False
               p.StartInfo.Verb = "open"
               p.StartInfo.FileName = tempFilePath
               p.Start()
            End If
         End If
      Catch ex As Exception
         LogError(ex)
      End Try
   End Sub

   Private Sub tbSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSaveAs.Click
      Try
         If Not IsNothing(Me.picPicture.Image) Then
            Dim fileName As String
            ' An empty result counts as no file chosen, and nothing is saved.
            fileName = SaveAsFilePath(CStr(39), "", "JPEG Files (*.jpg)|*.jpg")

            If fileName <> "" Then
               Me.picPicture.Image.Save(fileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
         End If
      Catch ex As Exception
         LogError(ex)
      End Try
   End Sub

   Private Sub tbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrint.Click
      Try
         If Not IsNothing(Me.picPicture.Image) Then
            Dim tempFilePath As String

            tempFilePath = System.IO.Path.GetTempFileName & ".jpg"
            tempFilePath = System.IO.Path.Combine(System.IO.Path.GetTempPath(), tempFilePath)

            Me.picPicture.Image.Save(tempFilePath, System.Drawing.Imaging.ImageFormat.Jpeg)

            If System.IO.File.Exists(tempFilePath) Then
               Dim startInfo As New ProcessStartInfo
               startInfo.CreateNoWindow = False
               ' The "print" verb hands the temp file to the associated application for printing.
               startInfo.Verb = "print"
               startInfo.FileName = tempFilePath
               Process.Start(startInfo)
            End If
         End If
      Catch ex As Exception
         LogError(ex)
      End Try
   End Sub

   Private Sub frmPicture_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
      If Not Me.WindowState = FormWindowState.Minimized Then

         ' Runs only while the live preview exists, keeping the camera image size equal to the
         ' preview box.
         If Not IsNothing(cam) And Not IsNothing(picBox) Then
            cam.ImageHeight = picBox.Height
            cam.ImageWidth = picBox.Width
         End If
      End If
   End Sub

   Private Sub frmPicture_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
   End Sub
End Class
