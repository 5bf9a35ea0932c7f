' Fills the two summary panels of the cash form (checks and sales) with today's figures, and shuts
' down devices and threads when the form closes. SetUserStats queries the database once per figure
' with an ExecuteScalar call through a PeldaLin helper. Admins see totals for the whole store;
' other users see check totals for their own user name only. Blank results are then replaced with
' zero or today's date, and the drawer balance is copied to both panels. When the form closes, it
' stops background threads, releases the fingerprint, check and serial devices, and ends the
' application.
Imports System.Net.Mail
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Drawing
Imports DevComponents.DotNetBar.Controls

Partial Public Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Vars"
    ''' <summary>
    ''' Declared WithEvents so the form can handle events raised by the fingerprint component; the
    ''' close handler stops it and sets it to Nothing.
    ''' </summary>
    Private WithEvents TCFingerprint As TCFingerprint.TCFingerprint
    ''' <summary>
    ''' Declared WithEvents so the form can handle events from the tips window; the close handler
    ''' closes it unconditionally.
    ''' </summary>
    Public WithEvents TCTips As TCTips.TCTips

#End Region
#Region "Functions"
    ''' <summary>
    ''' Sets the store and user text boxes on both panels, then the check count, amount, fee,
    ''' first-transaction time and the sales invoice count and total for today. Each figure is a
    ''' separate query run on a new connection string from the helper. Any exception stops the
    ''' remaining steps, and fields already set keep their new values.
    ''' </summary>
    Public Sub SetUserStats(UserName As String)
        Try

            Dim sSQL As String
            ' The invariant culture keeps the date digits as yyyyMMdd whatever the machine's
            ' regional settings are, so the literal built from it in every query below reads the
            ' same way.
            Dim sToday As String = Now().Date.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
            Dim PeldaLinHelper As New PeldaLin.PeldaLinHelper()
            ' The helper needs login details before GetConnectionString can build a connection for
            ' the queries below.
            PeldaLinHelper.LoginInfo = GetDataLogin()

            txtStore.Text = StoreLocation.StoreNumber
            txtSalesStore.Text = StoreLocation.StoreNumber

            txtYouAre.Text = UserName
            txtSalesYouAre.Text = UserName
            'Current Day Going

            'To show total transactions for cashier today


            If UserSecurity.UserType = ZaldaLia.UserSecurity.UserTypes.Admin Then
                ' When transactions reset after a deposit, only rows with Printed = 1 are counted.
                ' Rows that aren't printed yet are left out of the count, amount and fee until
                ' they are printed.
                If (Not SystemOptions.ResetTransactionsAfterDeposit) Then
                    ' The day window is built as text from a culture-independent yyyyMMdd date plus
                    ' fixed 24-hour times, and SQL Server parses it. For example, March 5, 2024 gives
                    ' '20240305 00:00:00' to '20240305 23:59:59', which covers the whole day
                    ' to the second.
                    sSQL = "SELECT COUNT(*) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Transactions.CurrentStatus <> 99 AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                Else
                    sSQL = "SELECT COUNT(*) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Printed = 1 AND Transactions.CurrentStatus <> 99 AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                End If
                ' COUNT(*) always returns a number, which ConvertToNumeric formats for display.
                txtTotalTrans.Text = ConvertToNumeric(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)

                'To show total amount for cashier today
                If (Not SystemOptions.ResetTransactionsAfterDeposit) Then
                    sSQL = "SELECT SUM(Checks.TransAmount) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Transactions.CurrentStatus <> 99 AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                Else
                    sSQL = "SELECT SUM(Checks.TransAmount) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Printed = 1 AND Transactions.CurrentStatus <> 99 AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                End If
                ' SUM returns NULL when no rows match, so the converted text may be empty; the
                ' fallbacks after both branches turn an empty box into a zero currency value.
                txtTotaling.Text = ConvertCurrencyHelper(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)

                'To show total fee for cashier today
                If (Not SystemOptions.ResetTransactionsAfterDeposit) Then
                    sSQL = "SELECT SUM(Checks.TransFee) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Transactions.CurrentStatus <> 99 AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                Else
                    sSQL = "SELECT SUM(Checks.TransFee) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Printed = 1 AND Transactions.CurrentStatus <> 99 AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                End If
                txtFees.Text = ConvertCurrencyHelper(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)

                'To show whats its date ( day)
                sSQL = "SELECT TOP 1 Transactions.TransDate FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Transactions.CurrentStatus <> 99 AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59' ORDER BY Transactions.TransDate"
                ' The raw date value's ToString is shown with no formatting; when no row matches,
                ' the box is left for the fallback that puts in today's date.
                txtSince.Text = PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString


                ' Invoice figures are never filtered by user or by Printed, so both branches show
                ' store-wide sales for the day.
                sSQL = "SELECT COUNT(*) FROM Invoices WHERE LocationID = '" & StoreLocation.UID & "' AND Status <> 99 AND SaleDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                txtSalesTotalTrans.Text = ConvertToNumeric(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)
                sSQL = "SELECT SUM(Total) FROM Invoices WHERE LocationID = '" & StoreLocation.UID & "' AND Status <> 99 AND SaleDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                txtSalesTotaling.Text = ConvertCurrencyHelper(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)


            Else

                ' Doubling each single quote lets a name such as O'Neil be written inside a quoted
                ' SQL literal as O''Neil without ending the string early.
                Dim SafeUserName As String = Replace(UserName, "'", "''")

                'To show total transactions for cashier today
                If (Not SystemOptions.ResetTransactionsAfterDeposit) Then
                    ' Same shape as the admin query, plus a match on the signed-in user's name, so
                    ' only this cashier's transactions are counted.
                    sSQL = "SELECT COUNT(*) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Transactions.CurrentStatus <> 99 AND Transactions.UserName = '" & SafeUserName & "' AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                Else
                    sSQL = "SELECT COUNT(*) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Printed = 1 AND Transactions.CurrentStatus <> 99 AND Transactions.UserName = '" & SafeUserName & "' AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                End If
                txtTotalTrans.Text = ConvertToNumeric(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)

                'To show total amount for cashier today
                If (Not SystemOptions.ResetTransactionsAfterDeposit) Then
                    sSQL = "SELECT SUM(Checks.TransAmount) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Transactions.CurrentStatus <> 99 AND Transactions.UserName = '" & SafeUserName & "' AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                Else
                    sSQL = "SELECT SUM(Checks.TransAmount) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Printed = 1 AND Transactions.CurrentStatus <> 99 AND Transactions.UserName = '" & SafeUserName & "' AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                End If
                txtTotaling.Text = ConvertCurrencyHelper(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)

                'To show total fee for cashier today
                If (Not SystemOptions.ResetTransactionsAfterDeposit) Then
                    sSQL = "SELECT SUM(Checks.TransFee) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Transactions.CurrentStatus <> 99 AND Transactions.UserName = '" & SafeUserName & "' AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                Else
                    sSQL = "SELECT SUM(Checks.TransFee) FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Printed = 1 AND Transactions.CurrentStatus <> 99 AND Transactions.UserName = '" & SafeUserName & "' AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                End If
                txtFees.Text = ConvertCurrencyHelper(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)

                'To show whats its date ( day)
                sSQL = "SELECT TOP 1 Transactions.TransDate FROM Transactions INNER JOIN Checks ON Checks.CheckID = Transactions.CheckID WHERE Transactions.LocationID = '" & StoreLocation.UID & "' AND Transactions.CurrentStatus <> 99 AND Transactions.UserName = '" & SafeUserName & "' AND Transactions.TransDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59' ORDER BY Transactions.TransDate"
                txtSince.Text = PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString

                ' Repeats the admin branch's invoice queries exactly, so a cashier sees the
                ' store's whole sales total rather than a per-user figure.
                sSQL = "SELECT COUNT(*) FROM Invoices WHERE LocationID = '" & StoreLocation.UID & "' AND Status <> 99 AND SaleDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                txtSalesTotalTrans.Text = ConvertToNumeric(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)
                sSQL = "SELECT SUM(Total) FROM Invoices WHERE LocationID = '" & StoreLocation.UID & "' AND Status <> 99 AND SaleDate BETWEEN '" & sToday & " 00:00:00' AND '" & sToday & " 23:59:59'"
                txtSalesTotaling.Text = ConvertCurrencyHelper(PeldaLinHelper.ExecuteScalar(PeldaLinHelper.GetConnectionString(), sSQL).ToString)
            End If
            ' Fallbacks run after both branches: empty count boxes become "0", and empty money
            ' boxes become zero formatted as currency in the current culture.
            If txtTotalTrans.Text = "" Then txtTotalTrans.Text = "0"
            If txtSalesTotalTrans.Text = "" Then txtSalesTotalTrans.Text = "0"

            If txtTotaling.Text = "" Then txtTotaling.Text = 0.0.ToString("C2")
            If txtSalesTotaling.Text = "" Then txtSalesTotaling.Text = 0.0.ToString("C2")

            If txtFees.Text = "" Then txtFees.Text = 0.0.ToString("C2")
            ' With no transaction today, the first-transaction box shows today's date instead of
            ' staying blank.
            If txtSince.Text = "" Then txtSince.Text = Now().Date.ToShortDateString
            If txtSalesTotalTrans.Text = "" Then txtSalesTotalTrans.Text = "0"
            If txtSalesTotaling.Text = "" Then txtSalesTotaling.Text = "0"
            ' txtSalesSince is never filled by a query here, so it only gets a value through this
            ' fallback or from elsewhere.
            If txtSalesSince.Text = "" Then txtSalesSince.Text = Now().Date.ToShortDateString

            ' The sales panel copies the formatted text from the check panel, so both always show
            ' the same drawer balance.
            txtDrawerBalance.Text = ConvertCurrencyHelper(GetDrawerBalance())
            txtSalesDrawerBalance.Text = txtDrawerBalance.Text

        Catch ex As Exception
            ' The error is logged and not rethrown, so a failed query leaves the panels partly
            ' updated without stopping the caller.
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Close Form"
    ''' <summary>
    ''' Records this form as the active one each time it gets focus.
    ''' </summary>
    Private Sub frmMelvaLor_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ActiveCtrl = Me
    End Sub
    ''' <summary>
    ''' Tears down threads, hardware and serial ports, then ends the application. The order is:
    ''' threads first, then devices, then ports, then exit.
    ''' </summary>
    Private Sub frmMelvaLor_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Each cleanup step still runs when an earlier one raises an error, for example when a
        ' thread or port reference is Nothing. The handler therefore always reaches the exit
        ' calls.
        On Error Resume Next

        ' Background threads are aborted so they can't keep the process alive after the form
        ' closes.
        If thdABA.IsAlive Then thdABA.Abort()

        If LoginThread.IsAlive Then LoginThread.Abort()

        If UpdateThrd.IsAlive Then UpdateThrd.Abort()

        TCTips.Close()

        ' The fingerprint component is shut down only for the DigitalPersona provider. Identify
        ' and capture are stopped before Close, and the reference is then cleared.
        If mdlMain.BioProvider = BioProvider.DigitalPersona Then
            If Not IsNothing(TCFingerprint) Then
                TCFingerprint.StopIdentify()
                TCFingerprint.StopCapture()
                TCFingerprint.Close()
                TCFingerprint = Nothing
            End If
        End If

        If Not IsNothing(ChkReader) Then
            ChkReader.CloseScanner()
            ChkReader = Nothing
        End If


        ' Each port is closed and cleared only if it is open; a port that is closed keeps its
        ' reference.
        If RS232.IsOpen Then
            RS232.Close()
            RS232 = Nothing
        End If
        If BarCodeRS232.IsOpen Then
            BarCodeRS232.Close()
            BarCodeRS232 = Nothing
        End If
        If RFIDRS232.IsOpen Then
            RFIDRS232.Close()
            RFIDRS232 = Nothing
        End If

        ' The closing message must be sent before Close, because the display is written through
        ' this port.
        If POSDisplayRS232.IsOpen Then
            SendDataToPOSDisplay(" Register Closed ", " www.melvalor.com ")
            POSDisplayRS232.Close()
            POSDisplayRS232 = Nothing
        End If

        ' ExitThread ends the message loop on this thread, and Application.Exit then closes every
        ' remaining form and message loop.
        Application.ExitThread()
        Application.Exit()

    End Sub
#End Region

End Class
