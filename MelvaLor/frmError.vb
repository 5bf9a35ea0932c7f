''' <summary>
''' Error dialog that themes itself on load, tints the picture behind each of three buttons while
''' the mouse is over it, and grows or shrinks with its details panel. A window close started by the
''' user is reported to the caller as OK.
''' </summary>
Public Class frmError

    Private Sub frmError_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only a user-started close becomes OK; closes from code or the system keep any result
        ' already set.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub


    Private Sub frmError_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetTheme(Me, CharacterCasing.Upper, True)
        XPanderList1.AutoScroll = False
        xDetails.AutoScroll = False
    End Sub

    Private Sub MouseEnterOver(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.MouseEnter, btnContinue.MouseEnter, _
                                                                                        btnCheckSolution.MouseEnter
        ' The sender's control name, lowercased, picks which picture to tint, so matching ignores
        ' case.
        Select Case sender.name.ToString.ToLower
            Case "btncontinue"
                picContinue.BackColor = SystemColors.ControlLight
            Case "btncancel"
                picCancel.BackColor = SystemColors.ControlLight
            Case "btnchecksolution"
                picCheckSolution.BackColor = SystemColors.ControlLight
        End Select
    End Sub

    Private Sub MouseLeaveOver(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.MouseLeave, btnContinue.MouseLeave, _
                                                                                        btnCheckSolution.MouseLeave
        ' Mirrors the enter handler, restoring transparency for the same three names.
        Select Case sender.name.ToString.ToLower
            Case "btncontinue"
                picContinue.BackColor = Color.Transparent
            Case "btncancel"
                picCancel.BackColor = Color.Transparent
            Case "btnchecksolution"
                picCheckSolution.BackColor = Color.Transparent
        End Select
    End Sub

    Private Sub xDetails_XPanderCollapsed(ByVal x As XPanderControl.XPander) Handles xDetails.XPanderCollapsed
        ' Collapsed height is 331 and expanded is 439, so the details area adds 108 pixels.
        Me.Height = 331
        xDetails.CaptionText = "Show problem details"
    End Sub

    Private Sub xDetails_XPanderExpanded(ByVal x As XPanderControl.XPander) Handles xDetails.XPanderExpanded
        Me.Height = 439
        xDetails.CaptionText = "Hide problem details"
    End Sub
End Class
