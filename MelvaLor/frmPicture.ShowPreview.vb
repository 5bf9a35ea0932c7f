Partial Class frmPicture

    ''' <summary>
    ''' Starts the camera named in the settings, with its live picture in a box over picPicture;
    ''' btnTakePicture then takes the picture. ResetButton sets the button back to "Take Picture"
    ''' (False when the preview restarts after a refused picture).
    ''' </summary>
    Public Sub ShowPreview(ByVal ResetButton As Boolean)
        Try
            If Not IsNothing(cam) Then
                cam.Dispose()
                cam = Nothing
            End If
            If IsNothing(picBox) Then
                picBox = New PictureBox
                picBox.Bounds = picPicture.Bounds
                picBox.Anchor = picPicture.Anchor
                picBox.SizeMode = PictureBoxSizeMode.Zoom
                picPicture.Parent.Controls.Add(picBox)
            End If
            picBox.Visible = True
            picBox.BringToFront()
            cam = New TCVideo.Capture(My.Settings.Camera.ToString, picBox)
            hHwnd = 0
            If ResetButton Or Me.btnTakePicture.Text <> "Take Picture" Then Me.btnTakePicture.Text = "Take Picture"
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
