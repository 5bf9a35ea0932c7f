Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' A small window of tips on using the program, one at a time, read from Tips.txt (one tip a
''' line) in the program's folder.
''' </summary>
Public Class TCTips
    Inherits Form

    ''' <summary>
    ''' Non-blank lines of Tips.txt; it stays an empty array when the file is missing.
    ''' </summary>
    Private Tips As String() = {}
    Private Index As Integer
    Private WithEvents lblTip As New Label
    Private WithEvents btnNext As New Button
    Private WithEvents btnClose As New Button

    Public Sub New()
        Text = "Tips"
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ClientSize = New Size(360, 130)
        StartPosition = FormStartPosition.CenterScreen
        lblTip.SetBounds(12, 12, 336, 70)
        btnNext.SetBounds(192, 92, 75, 26)
        btnNext.Text = "&Next Tip"
        btnClose.SetBounds(273, 92, 75, 26)
        btnClose.Text = "&Close"
        Controls.AddRange(New Control() {lblTip, btnNext, btnClose})
        Dim file As String = Path.Combine(Application.StartupPath, "Tips.txt")
        ' Blank and whitespace-only lines are dropped, so every index points at a real tip.
        If IO.File.Exists(file) Then Tips = Array.FindAll(IO.File.ReadAllLines(file), Function(l) l.Trim <> "")
        ' Opens on a random tip; with no tips Index stays 0 and is never used.
        If Tips.Length > 0 Then Index = New Random().Next(Tips.Length)
        ShowTip()
    End Sub

    Private Sub ShowTip()
        lblTip.Text = If(Tips.Length > 0, Tips(Index), "")
        ' Next is disabled with zero or one tip, which also keeps the Mod in btnNext_Click from
        ' dividing by zero.
        btnNext.Enabled = Tips.Length > 1
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        ' Wraps from the last tip back to the first.
        Index = (Index + 1) Mod Tips.Length
        ShowTip()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
