''' <summary>
''' Lets the user pick report files from tabbed checked lists and print, preview or export each one
''' with date, store and teller parameters. The Load handler fills five lists from report folders
''' under the application path, skipping names found in the user's comma-delimited report list, and
''' fills the teller and store combos according to user type. The print handler reads the checked
''' items of whichever tab is selected, rebuilds each report path from that tab's folder plus the
''' item text, and hands it to a new TCPrint helper with parameter overrides and the connection
''' settings held in mdlMain. The preview and export checkboxes are kept mutually exclusive, and
''' together they choose between PrintReport and ExportReport.
''' </summary>
Public Class ctlPrintReports

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim intIndex As Integer
        Dim strReportName As String = ""

        Try
            ' Nothing is printed or exported until a report printer is set; otherwise the user is
            ' told where to set one.
            If My.Settings.ReportPrinter <> "" Then
                ' The loop count comes from the selected tab's checked list; a tab name matching
                ' no case leaves it at 0, so nothing runs.
                Select Case TabControl1.SelectedTab.Name
                    Case "tbReports"
                        intIndex = tvReports.CheckedItems.Count
                    Case "tbSales"
                        intIndex = tvSales.CheckedItems.Count
                    Case "tbCharts"
                        intIndex = tvCharts.CheckedItems.Count
                    Case "tbLoans"
                        intIndex = tvLoans.CheckedItems.Count
                    Case "tbGold"
                        intIndex = tvGold.CheckedItems.Count
                End Select

                ' Each checked report gets its own override arrays, login info and helper, so one
                ' report's settings never carry into the next.
                For i As Integer = 0 To intIndex - 1
                    Me.Cursor = Cursors.AppStarting
                    ' Dim (3) gives four slots, indexes 0 to 3, one per parameter pair filled
                    ' below.
                    Dim overrideLabels(3) As String
                    Dim overrideValues(3) As String

                    overrideLabels(0) = "StartDate"
                    overrideValues(0) = dt1.Value.ToShortDateString
                    overrideLabels(1) = "EndDate"
                    ' The fixed end-of-day time makes the range include the whole end date, e.g.
                    ' 5/31 becomes "5/31 11:59:59 PM" and not midnight at its start.
                    overrideValues(1) = dt2.Value.ToShortDateString & " 11:59:59 PM"
                    overrideLabels(2) = "Store"
                    ' Store entries built in Load end in "©" plus the location UID, so only the
                    ' text after the last "©" is passed, e.g. "(12) MAIN" padded then "©7" gives
                    ' "7"; "ALL" carries no "©" and is passed unchanged.
                    If cboStore.Text.Contains("©") Then
                        overrideValues(2) = cboStore.Text.Substring(cboStore.Text.LastIndexOf("©") + 1)
                    Else : overrideValues(2) = cboStore.Text
                    End If
                    overrideLabels(3) = "Teller"
                    ' The teller text is passed as shown, either "ALL" or a single user name.
                    overrideValues(3) = cboTeller.Text

                    Dim loginInfo As New TCPrint.TCPrintHelper.LoginInfo

                    loginInfo.ServerName = mdlMain.Server
                    loginInfo.DatabaseName = mdlMain.Database
                    loginInfo.UserName = mdlMain.UserName
                    loginInfo.Password = mdlMain.Password
                    loginInfo.DatabaseType = mdlMain.DatabaseVersion
                    loginInfo.ServerPort = mdlMain.DatabasePort
                    loginInfo.UseTrusted = mdlMain.UseTrusted
                    loginInfo.UseDSN = mdlMain.UseDSN
                    loginInfo.ConnectionString = mdlMain.ConnectionString

                    Dim winProps As New TCPrint.WindowProperties

                    winProps.Text = "MelvaLor Print"
                    winProps.BorderStyle = Windows.Forms.FormBorderStyle.Sizable

                    ' The folder chosen here must match the folder Load enumerated for the same
                    ' tab, since only the file name is kept in each list item.
                    Dim strReportPath As String = ""
                    Select Case TabControl1.SelectedTab.Name
                        Case "tbReports"
                            strReportPath = IO.Path.Combine(mdlMain.ApplicationPath, "Reports\" & tvReports.CheckedItems(i).Text)
                            ' strReportName is kept outside the loop so the error handler can
                            ' report which report was being processed.
                            strReportName = tvReports.CheckedItems(i).Text
                        Case "tbSales"
                            strReportPath = IO.Path.Combine(mdlMain.ApplicationPath, "Reports\Sales\" & tvSales.CheckedItems(i).Text)
                            strReportName = tvSales.CheckedItems(i).Text
                        Case "tbCharts"
                            strReportPath = IO.Path.Combine(mdlMain.ApplicationPath, "Charts\" & tvCharts.CheckedItems(i).Text)
                            strReportName = tvCharts.CheckedItems(i).Text
                        Case "tbLoans"
                            strReportPath = IO.Path.Combine(mdlMain.ApplicationPath, "Reports\Loans\" & tvLoans.CheckedItems(i).Text)
                            strReportName = tvLoans.CheckedItems(i).Text
                        Case "tbGold"
                            strReportPath = IO.Path.Combine(mdlMain.ApplicationPath, "Reports\Gold\" & tvGold.CheckedItems(i).Text)
                            strReportName = tvGold.CheckedItems(i).Text
                    End Select

                    Dim printerInfo As New TCPrint.TCPrintHelper.PrinterInfo

                    printerInfo.PrinterName = My.Settings.ReportPrinter

                    Dim printHelper As New TCPrint.TCPrintHelper

                    printHelper.Preview = chkPreview.Checked
                    printHelper.Copies = 1
                    printHelper.Layout = TCPrint.TCPrintHelper.PaperLayout.Portrait
                    printHelper.PrintDetails = chkDetails.Checked
                    printHelper.ReportLoginInfo = loginInfo
                    printHelper.ReportPath = strReportPath
                    printHelper.WindowProperties = winProps
                    printHelper.Printer = printerInfo
                    ' Export shows its own confirmation after every report, so checking several
                    ' reports gives one message each.
                    If chkExport.Checked = True Then
                        printHelper.ExportReport(False, overrideLabels, overrideValues)
                        MessageBox.Show("Export Complete!", "Success!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else : printHelper.PrintReport(False, overrideLabels, overrideValues)
                    End If
                Next

                ' The cursor goes back to normal only after all checked reports have been handled.
                Me.Cursor = Cursors.Default
            Else : MessageBox.Show("You have not specified a report printer." & vbNewLine & vbNewLine & "Please specify your report printer under Tools | Setup | Devices", "Invalid Printer Specified", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' If the failure happens before the first name is assigned, the name is empty; in
            ' later iterations it can still hold the previous report's name. An exception stops
            ' the remaining checked reports.
            ex.HelpLink = "Report Name -- " & strReportName
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub ctlPrintReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Removing the charts tab means its name can never be the selected tab in the print
            ' handler.
            If Not FCSecurity.CheckUserAccess(34359738368L) Then TabControl1.TabPages.Remove(tbCharts)

            Dim printHelper As New TCPrint.TCPrintHelper
            Dim reports() As String = {}
            Dim salesReports() As String = {}
            Dim charts() As String = {}
            Dim goldReports() As String = {}
            Dim loanReports() As String = {}

            ' Each list is filled only from its own folder, and these folders mirror the paths the
            ' print handler rebuilds.
            reports = printHelper.EnumerateReports(mdlMain.ApplicationPath & "\Reports")
            salesReports = printHelper.EnumerateReports(mdlMain.ApplicationPath & "\Reports\Sales")
            charts = printHelper.EnumerateReports(mdlMain.ApplicationPath & "\Charts")
            goldReports = printHelper.EnumerateReports(mdlMain.ApplicationPath & "\Reports\Gold")
            loanReports = printHelper.EnumerateReports(mdlMain.ApplicationPath & "\Reports\Loans")

            Dim usrSecurity As New ZaldaLia.UserSecurity(mdlMain.DataObject)

            usrSecurity.UserName = mdlMain.UserSecurity.UserName
            ' When the current user name is found, the full record is loaded by UID so its Reports
            ' list is available; otherwise the search object itself is used.
            Dim users() As ZaldaLia.UserSecurity = usrSecurity.Find
            If users.Length > 0 Then usrSecurity = usrSecurity.GetUser(users(0).UID)

            Dim reportName As String = ""
            For i As Integer = 0 To reports.Length - 1
                ' Only the text after the last backslash is kept and proper-cased, e.g.
                ' "...\Reports\daily totals" becomes "Daily Totals".
                reportName = StrConv(reports(i).Substring(reports(i).LastIndexOf("\") + 1), VbStrConv.ProperCase)
                ' Reports acts as an exclusion list: a name is shown unless ",Name," appears in
                ' it, and an empty list shows everything. For example, with ",Daily Totals," that
                ' report is hidden.
                If usrSecurity.Reports.Contains("," & reportName & ",") = False Or usrSecurity.Reports = "" Then
                    tvReports.Items.Add(reportName)
                End If
            Next

            For i As Integer = 0 To salesReports.Length - 1
                reportName = StrConv(salesReports(i).Substring(salesReports(i).LastIndexOf("\") + 1), VbStrConv.ProperCase)
                If usrSecurity.Reports.Contains("," & reportName & ",") = False Or usrSecurity.Reports = "" Then
                    tvSales.Items.Add(reportName)
                End If
            Next

            For i As Integer = 0 To charts.Length - 1
                reportName = StrConv(charts(i).Substring(charts(i).LastIndexOf("\") + 1), VbStrConv.ProperCase)
                If usrSecurity.Reports.Contains("," & reportName & ",") = False Or usrSecurity.Reports = "" Then
                    tvCharts.Items.Add(reportName)
                End If
            Next

            For i As Integer = 0 To goldReports.Length - 1
                reportName = StrConv(goldReports(i).Substring(goldReports(i).LastIndexOf("\") + 1), VbStrConv.ProperCase)
                If usrSecurity.Reports.Contains("," & reportName & ",") = False Or usrSecurity.Reports = "" Then
                    tvGold.Items.Add(reportName)
                End If
            Next

            For i As Integer = 0 To loanReports.Length - 1
                reportName = StrConv(loanReports(i).Substring(loanReports(i).LastIndexOf("\") + 1), VbStrConv.ProperCase)
                If usrSecurity.Reports.Contains("," & reportName & ",") = False Or usrSecurity.Reports = "" Then
                    tvLoans.Items.Add(reportName)
                End If
            Next

            ' Administrators and supervisors may choose any teller, including "ALL"; other users
            ' only get their own name.
            If mdlMain.UserSecurity.UserType = ZaldaLia.UserSecurity.UserTypes.Administrator Or mdlMain.UserSecurity.UserType = ZaldaLia.UserSecurity.UserTypes.Supervisor Then
                cboTeller.Items.Add("ALL")
                Dim allUsers() As ZaldaLia.UserSecurity = mdlMain.UserSecurity.GetUsers
                If allUsers.Count > 0 Then
                    For i As Integer = 0 To allUsers.Length - 1
                        cboTeller.Items.Add(allUsers(i).UserName)
                    Next
                End If
            Else : cboTeller.Items.Add(mdlMain.UserSecurity.UserName)
            End If
            ' Index 0 is always filled, so the default is "ALL" for administrators and supervisors
            ' and the user's own name for everyone else.
            cboTeller.SelectedIndex = 0

            Dim txt As String

            If mdlMain.UserSecurity.UserType = ZaldaLia.UserSecurity.UserTypes.Administrator Or mdlMain.UserSecurity.UserType = ZaldaLia.UserSecurity.UserTypes.Supervisor Then
                cboStore.Items.Add("ALL")
                Dim stores() As ZaldaLia.Location = mdlMain.StoreLocation.GetLocations
                If stores.Count > 0 Then
                    For i As Integer = 0 To stores.Length - 1
                        If stores(i).StoreNumber <> "" Then
                            ' 255 spaces push the "©UID" tail far past the visible name, while the
                            ' print handler still finds it after the last "©".
                            txt = "(" & stores(i).StoreNumber.ToUpper & ") " & stores(i).CompanyName.ToUpper & Space(255) & "©" & stores(i).UID
                        Else : txt = stores(i).CompanyName.ToUpper & Space(255) & "©" & stores(i).UID
                        End If
                        cboStore.Items.Add(txt)
                    Next
                End If
            Else
                ' Users who are not administrators or supervisors get only their current store,
                ' built in the same format.
                If mdlMain.StoreLocation.StoreNumber <> "" Then
                    txt = "(" & mdlMain.StoreLocation.StoreNumber.ToUpper & ") " & mdlMain.StoreLocation.CompanyName.ToUpper & Space(255) & "©" & mdlMain.StoreLocation.UID
                Else : txt = mdlMain.StoreLocation.CompanyName.ToUpper & Space(255) & "©" & mdlMain.StoreLocation.UID
                End If
                cboStore.Items.Add(txt)
            End If

            cboStore.SelectedIndex = 0

            ' In the Lite version the store and teller pickers are disabled, so the index-0
            ' defaults set above are always used.
            If mdlMain.MelvaLorVersion = MelvaLorVersions.Lite Then
                LockSystemFeatures()
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMain.LogError(ex)
        End Try
    End Sub

    Private Sub LockSystemFeatures()
        Label3.Enabled = False
        cboStore.Enabled = False
        Label4.Enabled = False
        cboTeller.Enabled = False
    End Sub

    Private Sub chkPreview_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPreview.CheckedChanged
        ' Checking preview clears export; clearing it in turn raises the export handler, but that
        ' handler does nothing because export is now unchecked.
        If chkPreview.Checked = True Then chkExport.Checked = False
    End Sub

    Private Sub chkExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExport.CheckedChanged
        ' This mirrors the preview handler, so at most one of the two boxes is checked at a time.
        If chkExport.Checked = True Then chkPreview.Checked = False
    End Sub

End Class
