' Lets the user pick either a recent year from a drop-down or a date from a date control, and
' closes on OK or Escape.
Imports Microsoft.Win32
Public Class frmDatePicker

    Public Sub ShowYearSelector()
        ' Fills six years, from the current year down to five years before, newest first, and
        ' selects the newest.
        For nCurrentYear As Integer = Year(GetToday()) To Year(GetToday()) - 5 Step -1
            cboYear.Items.Add(nCurrentYear)
        Next
        cboYear.SelectedIndex = 0
        cboYear.Visible = True
        cboYear.BringToFront()
    End Sub

    Public Sub ShowDateSelector()
        DT1.Value = GetToday()
        DT1.Visible = True
        DT1.BringToFront()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Close is called only for the "fixed" style (case-insensitive); setting DialogResult
        ' alone closes a form that was shown modally.
        If My.Settings.FormStyle.ToLower = "fixed" Then
            Me.Close()
        End If
    End Sub

    Private Sub frmDatePicker_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Escape character code (27) matches Keys.Escape.
        Select Case Asc(e.KeyChar.ToString)
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
End Class
