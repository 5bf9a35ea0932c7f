' Lets the user attach one image to a customer document record by capturing it from a camera, a
' check, ID or document scanner, or by importing a file. The capture path is picked through the
' public ScanType before the form is shown. SetDocument preloads an existing record by UID and
' switches the form to update mode. Every capture path ends by placing the image in picImage,
' which the viewer and btnAdd read. Theme settings are applied on load and saved on close.
Imports System.IO
Imports System.Xml.Serialization
Imports MelvaLor.mdlMain
Imports TCVideo
Imports TCReader.TCReadHelper
Imports System.Drawing.Imaging
Public Class frmAddDocument
    Private cam As Capture

    Private picBox As PictureBox

    Private PicStream As MemoryStream

    Private iDevice As Integer = 0

    Private hHwnd As Integer

    ''' <summary>
    ''' Selects which capture path btnScan takes; callers set it before showing the form, and it
    ''' defaults to the document scanner.
    ''' </summary>
    Public Property ScanType As ScanTypes = ScanTypes.DocumentScanner

    ''' <summary>
    ''' Values are fixed integers from 1 to 5; Import reuses the file import handler instead of a
    ''' device.
    ''' </summary>
    Public Enum ScanTypes
        PictureScanner = 1
        CheckScanner = 2
        IDScanner = 3
        DocumentScanner = 4
        [Import] = 5
    End Enum

    ''' <summary>
    ''' The date lock and the Update caption are applied even when GetDocument returns nothing. Any
    ''' exception is logged and swallowed, which can leave the form partly filled.
    ''' </summary>
    Public Sub SetDocument(ByVal UID As String)
        Try
            Dim oDocument As New ZaldaLia.CustomerDocuments(mdlMain.DataObject)
            oDocument = oDocument.GetDocument(UID)
            If Not IsNothing(oDocument) Then
                txtDocumentName.Text = oDocument.DocumentName
                txtDate.Value = oDocument.DateAdded
                txtDescription.Text = oDocument.DocumentDescription
                picImage.Image = oDocument.Image
            End If
            txtDate.Enabled = False
            btnAdd.Text = "Update"
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        Try
            ' Each device branch first checks its configured device name. The literal "None" means
            ' no device was chosen, so a translated notice is shown and the handler returns with
            ' the current image untouched.
            Select Case ScanType
                Case ScanTypes.PictureScanner
                    If My.Settings.Camera = "None" Then
                        MessageBox.Show(TranslateText("You have not chosen a picture camera.") & vbCrLf & vbCrLf & _
                                        TranslateText("Please select a picture camera under Tools and Setup."), _
                                        TranslateText("No Camera Selected"), MessageBoxButtons.OK, _
                                        MessageBoxIcon.Information)
                        Return
                    End If
                    ' The Using block disposes the camera form after its modal dialog closes; only
                    ' its picture is kept.
                    Using oPictureForm As New frmPicture
                        oPictureForm.ShowPreview()
                        oPictureForm.ShowDialog(Me)
                        Dim image As Image = oPictureForm.picPicture.Image
                        ' A null result, such as a capture closed without a picture, keeps
                        ' whatever image was already shown.
                        If Not IsNothing(image) Then
                            picImage.Image = image
                        End If
                    End Using
                Case ScanTypes.CheckScanner
                    If My.Settings.CheckImageScanner = "None" Then
                        MessageBox.Show(TranslateText("You have not chosen a check scanner.") & vbCrLf & vbCrLf & _
                                        TranslateText("Please select a check scanner under Tools and Setup."), _
                                        TranslateText("No Scanner Selected"), MessageBoxButtons.OK, _
                                        MessageBoxIcon.Information)
                        Return
                    End If
                    ' Check, ID and document scans all call ScanExternalImage with the same 100
                    ' and 24-bit colour arguments and differ only in which configured device name
                    ' they pass.
                    Dim image As Image = ScanExternalImage(Me, My.Settings.CheckImageScanner, My.Settings.ShowDocScannerUI, 100, TelvoMex.TelvoMexHelper.PixelTypes.TwentyFourBitColor)
                    If Not IsNothing(image) Then
                        picImage.Image = image
                    End If
                Case ScanTypes.IDScanner
                    If My.Settings.Scanner = "None" Then
                        MessageBox.Show(TranslateText("You have not chosen an ID scanner.") & vbCrLf & vbCrLf & _
                                        TranslateText("Please select an ID scanner under Tools and Setup."), _
                                        TranslateText("No Scanner Selected"), MessageBoxButtons.OK, _
                                        MessageBoxIcon.Information)
                        Return
                    End If
                    Dim image As Image = ScanExternalImage(Me, My.Settings.Scanner, My.Settings.ShowDocScannerUI, 100, TelvoMex.TelvoMexHelper.PixelTypes.TwentyFourBitColor)
                    If Not IsNothing(image) Then
                        picImage.Image = image
                    End If
                Case ScanTypes.DocumentScanner
                    If My.Settings.DocumentScanner = "None" Then
                        MessageBox.Show(TranslateText("You have not chosen a document scanner.") & vbCrLf & vbCrLf & _
                                        TranslateText("Please select a document scanner under Tools and Setup."), _
                                        TranslateText("No Scanner Selected"), MessageBoxButtons.OK, _
                                        MessageBoxIcon.Information)
                        Return
                    End If
                    Dim image As Image = ScanExternalImage(Me, My.Settings.DocumentScanner, My.Settings.ShowDocScannerUI, 100, TelvoMex.TelvoMexHelper.PixelTypes.TwentyFourBitColor)
                    If Not IsNothing(image) Then
                        picImage.Image = image
                    End If
                Case ScanTypes.Import
                    ' Forwards the click so that Import behaves exactly like the Import button.
                    btnImport_Click(sender, e)
            End Select
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub picImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picImage.Click
        Try
            Dim oPictureForm As New frmPicture
            If Not IsNothing(picImage.Image) Then
                oPictureForm.picPicture.Image = picImage.Image
                ' The viewer is sized to the image plus extra room: an 800 by 600 image gives an
                ' 805 by 700 form.
                oPictureForm.Size = picImage.Image.Size
                oPictureForm.Height += 100
                oPictureForm.Width += 5
                oPictureForm.picPicture.Size = picImage.Image.Size
                ' Hidden because this dialog only views the current image.
                oPictureForm.btnTakePicture.Visible = False
                oPictureForm.ShowDialog(Me)
            Else
                MessageBox.Show("There is no image to display.", "View Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            Dim oPictureForm As New frmPicture
            ' Returns at once when ShowPictureDialog yields False, so the picture form is never
            ' shown.
            If Not oPictureForm.ShowPictureDialog Then Return
            oPictureForm.ShowDialog(Me)
            ' Only an OK result copies the picture, so closing the dialog any other way keeps the
            ' old image.
            If oPictureForm.DialogResult = Windows.Forms.DialogResult.OK Then
                picImage.Image = oPictureForm.picPicture.Image
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A missing image makes the caller see Cancel; otherwise the dialog result already set on
        ' the form stands.
        If IsNothing(picImage.Image) Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub frmAddDocument_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Persists the theme state that SetTheme applies when the form loads.
        mdlMain.SaveTheme(Me)
    End Sub

    Private Sub frmAddDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mdlMain.SetTheme(Me, CharacterCasing.Upper, True)

        ' Load runs when the form is first shown, so the date field holds the current time at that
        ' point, and a date set earlier by SetDocument is replaced.
        txtDate.Value = Now

        Select Case ScanType
            Case ScanTypes.PictureScanner
            Case ScanTypes.CheckScanner
            Case ScanTypes.IDScanner
            Case ScanTypes.DocumentScanner
            Case ScanTypes.Import
        End Select

    End Sub


End Class
