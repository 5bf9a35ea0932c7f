' Attaches a vehicle picture through a picture dialog form and a paystub image from the configured
' scanner, storing each in a form field. Any exception clears that field and is logged.
Imports TCProductBase.ProductBase
Imports MelvaLor.clsDocuments.DocumentType
Imports TCExtensionClasses.ExtensionClasses
Imports TCFingerprint.TCFingerprint

Partial Public Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    Private Delegate Sub ResetFormCursorDelegate()


    Private Delegate Sub OnEnrollmentCompleteDelegate(ByVal CompleteStatus As eCompleteStatus, ByVal result As String)


    Private Sub btnImportPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportPicture.Click
        Try
            Using Form As New MelvaLor.frmPicture
            ' A False result exits early and leaves any earlier picture untouched, while Using
            ' still disposes the form.
            If Form.ShowPictureDialog = False Then Exit Sub


            Form.ShowDialog(Me)
            If Form.DialogResult = DialogResult.OK Then
                picVehiclePicture = Form.picPicture.Image
            Else
                ' Cancelling the dialog discards a previously imported picture.
                picVehiclePicture = Nothing
            End If
            End Using
        Catch ex As Exception
            picVehiclePicture = Nothing
            LogError(ex)
        End Try

    End Sub

    Private Sub btnScanPaystub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanPaystub.Click
        Try
            ' A setting value that CBool cannot convert also ends up in the Catch below.
            picPayStubPicture = ScanExternalImage(Me, My.Settings.DocumentScanner, CBool(My.Settings.ShowOtherScannerUI))
        Catch ex As Exception
            picPayStubPicture = Nothing
            LogError(ex)
        End Try
    End Sub

End Class
