Imports TCProcessor

''' <summary>
''' Sends cashed checks to the Check21 image-deposit service named on the store's location
''' (Check21URL, user name and password), through TCProcessor's Check21 request.
''' </summary>
Public Class Check21
    ''' <summary>
    ''' Sends the checks of the transactions as one batch; its ID is the result's TransactionID.
    ''' Nothing is sent unless every check passes the rules: a readable MICR line, both sides
    ''' imaged and an amount above zero. In test mode each request is built but not sent. Any
    ''' failure gives the status Failed and the reason in ErrorMessage.
    ''' </summary>
    Public Function ProcessCheck21(ByVal Location As ZaldaLia.Location, ByVal Transactions() As ZaldaLia.Transaction, ByVal TestMode As Boolean) As TCProcessorHelper.Results
        Dim result As New TCProcessorHelper.Results
        result.TransactionID = Guid.NewGuid.ToString
        Dim reader As New TCReader.TCReader
        Dim micr(Transactions.Length - 1) As TCReader.CheckInfo
        Dim errors As New List(Of String)
        For i As Integer = 0 To Transactions.Length - 1
            Dim chk As ZaldaLia.Check = Transactions(i).Check
            micr(i) = reader.ParseMICRString(If(chk.RawMICR, ""))
            If micr(i).ReadStatus <> TCReader.ReadStatus.GoodRead Then errors.Add("Check " & chk.CheckNo & ": the MICR line cannot be read")
            If chk.CheckImageS1 Is Nothing OrElse chk.CheckImageS2 Is Nothing Then errors.Add("Check " & chk.CheckNo & ": both sides of the check must be imaged")
            If chk.TransAmount <= 0 Then errors.Add("Check " & chk.CheckNo & ": the amount must be more than zero")
        Next
        If errors.Count > 0 Then Return Failed(result, String.Join(vbCrLf, errors.ToArray))

        For i As Integer = 0 To Transactions.Length - 1
            Dim chk As ZaldaLia.Check = Transactions(i).Check
            Dim request As New TCProcessorHelper
            request.URL = Location.Check21URL
            request.UserName = Location.Check21UserName
            request.Password = Location.Check21Password
            request.TenderType = TCProcessorHelper.TenderTypes.Check21
            request.PaymentType = TCProcessorHelper.PaymentTypes.Debit
            request.RequestCommand = TCProcessorHelper.RequestCommands.Payment
            request.TransactionID = result.TransactionID
            request.Amount = chk.TransAmount
            If Transactions(i).Customer IsNot Nothing Then request.CustomerName = Transactions(i).Customer.FirstName & " " & Transactions(i).Customer.LastName
            Dim details As New TCProcessorHelper.Check
            details.RoutingNumber = micr(i).RoutingNumber
            details.AccountNumber = micr(i).AccountNumber
            details.CheckNumber = micr(i).CheckNumber
            details.AccountType = TCProcessorHelper.AccountTypes.Checking
            details.Verification = TCProcessorHelper.VerificationTypes.No
            details.Authorization = TCProcessorHelper.AuthorizationTypes.Batch
            details.SECCode = TCProcessorHelper.SECCodes.C21
            details.RawMICR = chk.RawMICR
            details.CheckImageS1 = chk.CheckImageS1
            details.CheckImageS2 = chk.CheckImageS2
            request.CheckDetails = details
            Dim reply As TCProcessorHelper.Results = If(TestMode, request.ProcessCheck21(False), request.SendTransactions())
            If reply.Status <> TCProcessorHelper.StatusCodes.Success Then
                Return Failed(result, "Check " & chk.CheckNo & ": " & reply.ErrorMessage)
            End If
        Next
        result.Status = TCProcessorHelper.StatusCodes.Success
        Return result
    End Function

    Private Shared Function Failed(ByVal result As TCProcessorHelper.Results, ByVal message As String) As TCProcessorHelper.Results
        result.Status = TCProcessorHelper.StatusCodes.Failed
        result.ErrorMessage = message
        Return result
    End Function
End Class
