' Takes a typed reason and prints a report for one customer covering today, and remembers the
' form's size and position between openings. Clicking OK passes the reason text to SubmitForm.
' SubmitForm builds StartDate, EndDate and Reason parameters, fills login and printer details from
' module-level settings, and hands everything to the print helper with a selection formula on the
' customer's UID. Load restores the geometry that FormClosing saved.
Imports System.IO

Public Class frmActivityReason

#Region "Class Variables"

    ''' <summary>
    ''' The caller must set this before OK is clicked; if it is Nothing, reading UID throws and the
    ''' error is only logged.
    ''' </summary>
    Public Customer As ZaldaLia.Customer

#End Region

#Region "Private Functions"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SubmitForm(txtReason.Text)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SubmitForm(ByVal strReason As String)
        Try
            Cursor = Cursors.AppStarting

            ' The two arrays are matched by index, so ParameterFields(i) names the report
            ' parameter whose value is Parameters(i); Dim (2) gives three slots, 0 to 2.
            Dim ParameterFields(2) As String
            Dim Parameters(2) As String
            ParameterFields(0) = "StartDate"
            Parameters(0) = GetToday.ToShortDateString
            ParameterFields(1) = "EndDate"
            ' Appending the last second of the day makes the range cover all of today rather than
            ' stopping at midnight.
            Parameters(1) = GetToday.ToShortDateString & " 11:59:59 PM"

            ParameterFields(2) = "Reason"
            Parameters(2) = strReason

            Dim LoginInfo As New TCPrint.TCPrintHelper.LoginInfo
            LoginInfo.ServerName = Server
            LoginInfo.DatabaseName = Database
            LoginInfo.UserName = UserName
            LoginInfo.Password = Password
            LoginInfo.DatabaseType = DatabaseVersion
            LoginInfo.ServerPort = DatabasePort
            LoginInfo.UseTrusted = UseTrusted
            LoginInfo.UseDSN = UseDSN
            LoginInfo.ConnectionString = ConnectionString

            Dim PrinterInfo As New TCPrint.TCPrintHelper.PrinterInfo

            PrinterInfo.PrinterName = My.Settings.ReportPrinter

            Dim PR As New TCPrint.TCPrintHelper
            ' Limits the report to this one customer, with UID placed inside single quotes as a
            ' string literal.
            PR.SelectionFormula = "{Customers.CustomerID} = '" & Customer.UID & "'"
            PR.Preview = True
            PR.Copies = 1
            PR.Layout = TCPrint.TCPrintHelper.PaperLayout.Landscape
            PR.PrintDetails = False
            PR.ReportLoginInfo = LoginInfo
            PR.ReportPath = Path.Combine(mdlMain.ApplicationPath, "Reports\Suspicious Activity Report.rpt")
            PR.Printer = PrinterInfo
            PR.IgnoreDoNotPrint = True
            PR.PrintReport(True, ParameterFields, Parameters)

            Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset on this path as well, so a failed print does not leave the busy
            ' cursor showing.
            Cursor = Cursors.Default
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Form Events"

    Private Sub frmActivityReason_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Set all defaults before closing this form
        SaveDefaults("frmActivityReason.Height", CStr(Me.Height))
        SaveDefaults("frmActivityReason.Width", CStr(Me.Width))
        SaveDefaults("frmActivityReason.Top", CStr(Me.Top))
        SaveDefaults("frmActivityReason.Left", CStr(Me.Left))
    End Sub

    Private Sub frmActivityReason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Load all defaults
        If GetDefaults("frmActivityReason.Height") <> "" Then
            Me.Height = CInt(GetDefaults("frmActivityReason.Height"))
            Me.Width = CInt(GetDefaults("frmActivityReason.Width"))
            Me.Top = CInt(GetDefaults("frmActivityReason.Top"))
            Me.Left = CInt(GetDefaults("frmActivityReason.Left"))
        End If
    End Sub

#End Region

End Class
