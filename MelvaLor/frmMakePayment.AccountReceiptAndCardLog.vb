Imports System.IO
Imports System.Drawing.Printing

Partial Public Class frmMakePayment
    Inherits System.Windows.Forms.Form

    ''' <summary>The store's account with CyviNia, as the payment service knows it: account, product and store.</summary>
    Private Function GetCyviNiaCustomerAccount() As TCInHouse.CustomerAccount
        ' Turns the store's location record into what the payment flow sends out: an account
        ' object for the payment service, a plain-text receipt for the receipt printer, and one
        ' log line per declined card. The receipt and log helpers catch and log their own errors,
        ' so a printer or file failure never reaches the payment code that calls them.
        Dim account As New TCInHouse.CustomerAccount
        account.AccountNumber = StoreLocation.AccountNumber
        account.ProductID = StoreLocation.UID
        account.StoreNumber = StoreLocation.StoreNumber
        account.CompanyName = StoreLocation.CompanyName
        account.Address1 = StoreLocation.Address1
        account.Address2 = StoreLocation.Address2
        account.City = StoreLocation.City
        account.State = StoreLocation.State
        account.ZipCode = StoreLocation.ZipCode
        account.Phone = StoreLocation.Phone
        account.Phone1 = StoreLocation.Phone
        account.Fax = StoreLocation.Fax
        account.Owner1 = StoreLocation.Owner1
        account.Owner2 = StoreLocation.Owner2
        account.Email = StoreLocation.Email
        account.CurrentVersion = CurrentVersion.ToString
        Return account
    End Function

    ''' <summary>Prints the payment receipt on the receipt printer: the store, then one "key: value" line per pair.</summary>
    Private Sub PrintTCReceipt(ByVal Keys() As String, ByVal Values() As String)
        Try
            Dim lines As New List(Of String)
            lines.Add("CyviNia")
            lines.Add(StoreLocation.CompanyName)
            lines.Add(StoreLocation.AccountNumber)
            lines.Add("")
            ' Values must hold at least as many entries as Keys; a shorter array throws here, the
            ' catch logs it, and nothing is printed.
            For i As Integer = 0 To Keys.Length - 1
                lines.Add(Keys(i) & ": " & Values(i))
            Next
            Using doc As New PrintDocument
                ' With no receipt printer configured, the document prints to the system default
                ' printer.
                If My.Settings.ReceiptPrinter <> "" Then doc.PrinterSettings.PrinterName = My.Settings.ReceiptPrinter
                AddHandler doc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                              Using f As New Font("Arial", 9)
                                                  ' Each line starts at the top margin and moves down
                                                  ' by the font height; HasMorePages is never set, so
                                                  ' only one page prints.
                                                  Dim y As Single = e.MarginBounds.Top
                                                  For Each line As String In lines
                                                      e.Graphics.DrawString(line, f, Brushes.Black, e.MarginBounds.Left, y)
                                                      y += f.GetHeight(e.Graphics)
                                                  Next
                                              End Using
                                          End Sub
                doc.Print()
            End Using
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Keeps a declined card (type, last four digits, the processor's reason) in BadCreditCards.log in the data folder.</summary>
    Private Sub LogBadCreditCard(ByVal Reason As String)
        Try
            ' The stored card number takes precedence over the typed one, and dashes are removed
            ' before masking.
            Dim number As String = If(ActualCCNumber <> "", ActualCCNumber, txtNewCCNumber.Text).Replace("-", "").Trim
            ' For example, "4111-1111-1111-1111" is logged as "****1111"; four or fewer digits are
            ' kept whole.
            If number.Length > 4 Then number = number.Substring(number.Length - 4)
            File.AppendAllText(Path.Combine(CommonDataPath, "BadCreditCards.log"), _
                               Now.ToString & vbTab & StoreLocation.AccountNumber & vbTab & cboNewCCCardType.Text & vbTab & "****" & number & vbTab & Reason & vbNewLine)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
