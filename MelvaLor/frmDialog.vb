''' <summary>
''' A question with three answers. btn1 closes with Yes, btn2 with No and btn3 with Cancel; the
''' caller sets the captions and reads DialogResult. When bAllowIconClick is set, a click on the
''' icon offers to reset the database settings and closes with Abort, which the licence prompts
''' answer with a restart.
''' </summary>
Public Class frmDialog

    Public bAllowIconClick As Boolean = False

    Private Sub frmDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        picIcon.Image = System.Drawing.SystemIcons.Exclamation.ToBitmap
    End Sub

    Private Sub picIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picIcon.Click
        Try
            If Not bAllowIconClick Then Exit Sub
            If MessageBox.Show(Me, "Do you want to reset your database settings?", "Change Database Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
            ' Both copies of the settings are cleared, as frmSetup writes both.
            SaveConfig("Server", "")
            SaveConfig("Database", "")
            SaveSetting(My.Application.Info.ProductName, "Database", "Server", "")
            SaveSetting(My.Application.Info.ProductName, "Database", "Database", "")
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
