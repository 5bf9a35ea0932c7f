''' <summary>
''' Lists the vendor's notices for this product and account, read from the login service. Each
''' notice is an array of strings: the first is listed, all of them show when it is selected.
''' </summary>
Public Class frmNotices

    Private Sub frmNotices_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Cursor = Cursors.AppStarting
            Dim s As New MelvaLor.TCLogins.Service
            ' The product code of the edition that runs, as frmRegister sends it.
            Dim ProductID As Integer = 16533
            If MelvaLorVersion = MelvaLorVersions.Lite Then ProductID = 26533
            Dim Notices()() As String = s.GetNotices3(ProductID, StoreLocation.AccountNumber)
            lvNotices.Items.Clear()
            If Not IsNothing(Notices) Then
                For Each Notice() As String In Notices
                    If IsNothing(Notice) OrElse Notice.Length = 0 Then Continue For
                    Dim lvItem As ListViewItem = lvNotices.Items.Add(Notice(0))
                    lvItem.Tag = String.Join(vbNewLine & vbNewLine, Notice)
                Next
            End If
            If lvNotices.Items.Count > 0 Then
                lvNotices.Items(0).Selected = True
            Else
                txtNotice.Text = "There are no notices."
            End If
        Catch ex As Exception
            txtNotice.Text = "The notices could not be read."
            LogError(ex)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lvNotices_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvNotices.SelectedIndexChanged
        If lvNotices.SelectedItems.Count > 0 Then txtNotice.Text = CStr(lvNotices.SelectedItems(0).Tag)
    End Sub

End Class
