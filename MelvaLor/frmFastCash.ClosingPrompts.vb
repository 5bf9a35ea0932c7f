' Runs the closing sequence of the main form. Unless an earlier error has set the system-shutdown
' flag, it clears the current transaction and then shows a fixed series of prompts: cancel an ABA
' import that is still running, print outstanding CTR reports, close the signed-out drawer and
' print its report, and back up data. Any prompt answered Cancel (or No, for the import) resets
' bShuttingDown, sets e.Cancel and returns, so no later step runs. DisableShutdownPrompts skips
' every prompt but not the card reader stop or the theme save that follow.
#Region "Imports"
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.DotNetBar.Controls

Imports GX.Data
Imports TelvoMex.BarcodeType
Imports TCPrint
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
#End Region

Partial Public Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region " Private Declarations "
    ''' <summary>
    ''' Declared WithEvents so methods of this class can handle the helper's events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents Backup As TCBackup.TCBackupHelper
#End Region

    ''' <summary>
    ''' The steps must stay in this order, because each cancel path exits at once. Any exception
    ''' jumps to the Catch, which skips the remaining prompts and the theme save and leaves e.Cancel
    ''' as it was.
    ''' </summary>
    Private Sub frmMelvaLor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' When the error flag is set, the whole body is skipped, including StopReader and
            ' SaveTheme, and the form closes with no prompts.
            If Not bSystemShutDownOnError Then
                ' The transaction is cleared before any prompt. A later Cancel keeps the form
                ' open, but the transaction is already gone.
                ClearTransaction()
                bShuttingDown = True

                If Not DisableShutdownPrompts Then
                    If ImportingABA Then
                        ' Button2 (No) is the default, so pressing Enter keeps the application
                        ' open. DialogResult and MsgBoxResult use the same numeric values for Yes,
                        ' No and Cancel, so comparing them works.
                        Dim bResult As MsgBoxResult = MessageBox.Show("You are currently importing the ABA bank list." & Constants.vbCrLf & Constants.vbCrLf & "Are you sure you wish to cancel the import and close MelvaLor?", "Cancel ABA Import?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                        If bResult = MsgBoxResult.No Then
                            bShuttingDown = False
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                End If

                ''*Print outstanding CTR reports
                If Not DisableShutdownPrompts Then
                    If SystemOptions.CTRReminder Then
                        Dim data As New PeldaLin.PeldaLinHelper
                        Dim ds As DataSet
                        Dim CTRAmount As Double = SystemOptions.CTRMinimumAmount
                        Dim sResult As String
                        '*See if we have already reminded them since last day of business
                        sResult = GetUserConfig("LastCTRPrint", DateAdd(DateInterval.Day, -1, Today.Date))
                        If IsDate(sResult) Then
                            ' The reminder runs only when no successful CTR export has been
                            ' recorded for today.
                            If CDate(sResult).Date <> Today.Date Then
                                '*Attempt to get list of customers who would show up on the CTR report
                                data.LoginInfo = GetDataLogin()
                                ' Finds customers whose check totals for today, across
                                ' transactions not in status 99, reach the CTR minimum. For
                                ' example, with a minimum of 10000, a customer with checks of 6000
                                ' and 4500 sums to 10500 and is returned. The dates are formatted
                                ' with the invariant culture, so the SQL literal is the same under
                                ' every locale.
                                ds = data.ExecuteDataset(data.GetConnectionString, "SELECT Transactions.CustomerID FROM Transactions INNER JOIN " & _
                                    "Checks ON Transactions.CheckID = Checks.CheckID WHERE (Transactions.CurrentStatus <> 99 AND Transactions.TransDate " & _
                                    "BETWEEN '" & Today.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & " 00:00:00' AND '" & Today.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & " 23:59:59') GROUP BY Transactions.CustomerID HAVING (SUM(" & _
                                    "Checks.TotalAmount) >= " & CTRAmount & ")")
                                ' Any one qualifying customer is enough to show the prompt.
                                If ds.Tables(0).Rows.Count > 0 Then
                                    Dim bPrintResult As MsgBoxResult = MessageBox.Show(TranslateText("You have CTR reports that should be printed before closing for the day.") & vbCrLf & vbCrLf & TranslateText("Would you like to print these now?"), TranslateText("Unprinted CTR Reports"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                    If bPrintResult = MsgBoxResult.Yes Then
                                        PrintCTRReports(Today, CTRAmount)
                                        ' Today is recorded only when the electronic report
                                        ' succeeds. Printing alone, or answering No, leaves the
                                        ' reminder active for the next close.
                                        If CreateElectronicCTRReport(Today, Today) Then
                                            SaveUserConfig("LastCTRPrint", Today.Date)
                                        End If
                                    ElseIf bPrintResult = MsgBoxResult.Cancel Then
                                        bShuttingDown = False
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ''*Close drawer if it is signed out before shutting down
                If Not DisableShutdownPrompts Then
                    ' An empty DrawerID means no drawer is signed out, so this step is skipped. It
                    ' also runs only for users with Manage_Classes access.
                    If DrawerID <> "" Then
                        If CheckUserAccess(UserRole.eUserRole.Manage_Classes) Then
                            Dim bResult As MsgBoxResult = MessageBox.Show(TranslateText("Would you like to close your drawer for today?"), TranslateText("Close Drawer"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                            If bResult = MsgBoxResult.Yes Then
                                ' The drawer is closed before the report is offered. Only Yes on
                                ' the second prompt is acted on.
                                CloseDrawer(DrawerID)

                                bResult = MessageBox.Show(TranslateText("Would you like to print your drawer report now?"), TranslateText("Print Drawer Report"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                                If bResult = MsgBoxResult.Yes Then
                                    Dim pr As New TCPrintHelper
                                    Dim print As TCPrintHelper.PrinterInfo
                                    Dim crLogin As TCPrintHelper.LoginInfo
                                    ' Both arrays have four elements (indices 0 to 3). Each
                                    ' parameter name is paired with the value at the same index.
                                    Dim crParams(3) As String
                                    Dim crValues(3) As String
                                    print.PrinterName = My.Settings.ReportPrinter
                                    '*Set it back to the old crystal reports login information
                                    crLogin.ServerName = Server
                                    crLogin.DatabaseName = Database
                                    crLogin.UserName = UserName
                                    crLogin.Password = Password
                                    crLogin.DatabaseType = DatabaseVersion
                                    crLogin.ServerPort = DatabasePort
                                    crLogin.UseDSN = UseDSN
                                    crLogin.ConnectionString = ConnectionString
                                    crParams(0) = "StartDate"
                                    ' CDate throws if txtSince does not hold a date. That sends
                                    ' control to the Catch after the drawer has already been
                                    ' closed.
                                    crValues(0) = CDate(txtSince.Text).ToShortDateString
                                    crParams(1) = "EndDate"
                                    ' Appending 11:59:59 PM makes the range cover the whole day
                                    ' shown in txtSince.
                                    crValues(1) = CDate(txtSince.Text).ToShortDateString + " 11:59:59 PM"
                                    crParams(2) = "Store"
                                    crValues(2) = StoreLocation.UID
                                    crParams(3) = "Teller"
                                    crValues(3) = UserSecurity.UserName
                                    pr.Preview = True
                                    pr.ReportPath = Path.Combine(ApplicationPath, "Reports\Drawer Report.rpt")
                                    pr.ReportLoginInfo = crLogin
                                    ' Limits the report to the drawer that was just closed.
                                    pr.SelectionFormula = "{Drawer.UID} = '" & DrawerID & "'"
                                    pr.Printer = print
                                    pr.PrintReport(True, crParams, crValues)
                                End If
                            ElseIf bResult = MsgBoxResult.Cancel Then
                                bShuttingDown = False
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If
                End If

                If Not DisableShutdownPrompts Then
                    If PromptForBackup Then
                        ' A reminder interval of zero turns the backup prompt off.
                        If SystemOptions.BackupReminderDays > 0 Then
                            ' Requires both the Backup_Files role and system access 1.
                            If CheckUserAccess(UserRole.eUserRole.Backup_Files) And CheckSystemAccess(1) Then
                                Dim sLastBackup As String = GetUserConfig("LastBackup")
                                If IsDate(sLastBackup) Then
                                    ' For example, a last backup three days ago with
                                    ' BackupReminderDays of 3 gives DateDiff = 3, which meets the
                                    ' threshold, so the prompt is shown.
                                    If DateDiff(DateInterval.Day, CDate(sLastBackup), Today) >= SystemOptions.BackupReminderDays Then
                                        Dim bResult As MsgBoxResult = MessageBox.Show(TranslateText("Would you like to backup your data now?"), TranslateText("Backup Data"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                        If bResult = MsgBoxResult.Yes Then
                                            BackupData()
                                            ' Clearing the flag stops a second prompt if this
                                            ' close is later cancelled and the user closes again
                                            ' in the same session.
                                            PromptForBackup = False
                                        ElseIf bResult = MsgBoxResult.Cancel Then
                                            bShuttingDown = False
                                            e.Cancel = True
                                            Exit Sub
                                        End If
                                    End If
                                Else
                                    ' With no valid last-backup date recorded, the prompt is shown
                                    ' whatever the reminder interval is.
                                    Dim bResult As MsgBoxResult = MessageBox.Show(TranslateText("Would you like to backup your data now?"), TranslateText("Backup Data"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                    If bResult = MsgBoxResult.Yes Then
                                        BackupData()
                                        PromptForBackup = False
                                    ElseIf bResult = MsgBoxResult.Cancel Then
                                        bShuttingDown = False
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ''*Turn off card reader
                StopReader()

                If CheckSystemAccess(256) Then
                End If

                ''*Save theme form has been using
                SaveTheme(Me)
            End If
        Catch ex As Exception
            ' Stops the reader here too, because an exception may have been raised before the
            ' normal StopReader call was reached.
            StopReader()
            LogError(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Reformats the store's company name inside its own error handler, so failures are logged
    ''' rather than raised.
    ''' </summary>
    Private Sub InvokeWB()
        Try
            Dim sCompanyName As String = StoreLocation.CompanyName.Replace(" ", "_")
            ' The replacements run in this order, so the spaces that come from "#" are not turned
            ' into underscores. For example, "Main St #2" becomes "Main_St_ 2".
            sCompanyName = sCompanyName.Replace("#", " ")
        Catch ex As Exception
            LogError(ex)

        End Try
    End Sub

End Class
