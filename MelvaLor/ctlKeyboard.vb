' Slides an embedded on-screen keyboard open and shut by changing the control's height by 35 on
' each timer tick, and passes its key presses to ActiveCtrl. Showing and hiding each stop the
' opposite timer first, so only one animation runs at a time.
Imports KeyboardClassLibrary
Public Class ctlKeyboard
    Private WithEvents tmrHide As New Timer
    Private WithEvents tmrShow As New Timer

    Public Sub HideKeyboard()
        tmrShow.Stop()
        tmrHide.Start()
    End Sub
    Public Sub ShowKeyboard()
        tmrHide.Stop()
        ' Growth restarts from 0 and goes 35, 70 … 210, then 245 is clamped to 226.
        Me.Height = 0
        Me.Visible = True

        tmrShow.Start()
    End Sub

    Private Sub Keyboardcontrol1_HideKeyboardClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Keyboardcontrol1.HideKeyboardClick
        HideKeyboard()
    End Sub

    Private Sub Keyboardcontrol1_UserKeyPressed(ByVal sender As Object, ByVal e As KeyboardClassLibrary.KeyboardEventArgs) Handles Keyboardcontrol1.UserKeyPressed
        If Not IsNothing(ActiveCtrl) Then
            ActiveCtrl.Focus()
            ' Focus comes first because SendKeys types into whichever control has focus.
            SendKeys.Send(e.KeyboardKeyPressed)
        End If
    End Sub

    Private Sub tmrHide_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrHide.Tick
        Dim Num As Integer = Me.Height - 35

        ' From height 20 the step gives -15, so the height ends at 0 and the control is hidden.
        If Num <= 0 Then
            Me.Height = 0
            tmrHide.Stop()
            Me.Visible = False
        Else
            Me.Height = Num
        End If
    End Sub

    Private Sub tmrShow_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrShow.Tick
        Dim Num As Integer = Me.Height + 35

        If Num >= 226 Then
            Me.Height = 226
            tmrShow.Stop()
        Else
            Me.Height = Num
        End If
    End Sub

    Private Sub ctlKeyboard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tmrHide.Interval = 1
        tmrShow.Interval = 1

        Me.Visible = False
    End Sub
End Class
