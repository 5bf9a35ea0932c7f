Partial Class frmFastCash

    ''' <summary>Log Out: the teller signs off and the log-on asks who works next; cancelling it closes the program.</summary>
    Private Sub tbLogOut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbLogOut.Click
        Try
            ClearTransaction()
            Me.Hide()
            If LogOn() Then
                SetUserStats(UserSecurity.UserName)
                SetScreenSecurity()
                Me.Show()
            Else
                DisableShutdownPrompts = True
                Me.Close()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
