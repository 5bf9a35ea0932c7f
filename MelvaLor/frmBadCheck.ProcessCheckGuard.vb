Partial Class frmBadCheck

    ''' <summary>
    ''' Reports a returned check to the check service (CheckGuard): the request is written to
    ''' sFilePath and, when RunXMLPost is set, posted to the store's service address.
    ''' </summary>
    Private Function ProcessCheckGuard(ByVal sFilePath As String, ByVal oTransaction As ZaldaLia.Transaction, ByVal oCustomer As ZaldaLia.Customer, _
                                       ByVal oCheck As ZaldaLia.Check, ByVal oBank As ZaldaLia.Bank, ByVal oCustBank As ZaldaLia.CustomerBanks, _
                                       ByVal oCompany As ZaldaLia.Company, ByVal sNote As String, ByVal RunXMLPost As Boolean) As TCProcessor.TCProcessorHelper.Results
        Dim proc As New TCProcessor.TCProcessorHelper
        Dim chk As New TCProcessor.TCProcessorHelper.Check
        Try
            ' With CheckGuard off for the store or no service address, an empty Results comes back
            ' and nothing is written or posted.
            If Not StoreLocation.UseCheckGuard Or StoreLocation.ServiceURL = "" Then Return New TCProcessor.TCProcessorHelper.Results
            proc.URL = StoreLocation.ServiceURL
            proc.UserName = StoreLocation.ServiceUserName
            proc.Password = StoreLocation.ServicePassword
            proc.StoreID = StoreLocation.UID
            proc.FilePath = sFilePath
            chk.RoutingNumber = oBank.RoutingNo
            chk.AccountNumber = oCustBank.AccountNumber
            chk.CheckNumber = oCheck.CheckNo.ToString
            chk.RawMICR = oCheck.RawMICR
            ' Each side's image is attached only when that picture is present; otherwise the
            ' check's image field isn't set.
            If Not IsNothing(picImage1) Then chk.CheckImageS1 = picImage1
            If Not IsNothing(picImage2) Then chk.CheckImageS2 = picImage2
            proc.CheckDetails = chk
            proc.CustomerFirst = oCustomer.FirstName
            proc.CustomerLast = oCustomer.LastName
            proc.CustomerIDType = oCustomer.IDType
            proc.CustomerIDNo = oCustomer.IDNumber
            proc.Address = oCustomer.Address1
            proc.City = oCustomer.City
            proc.State = oCustomer.State
            proc.Zip = oCustomer.ZipCode
            proc.CompanyName = oCompany.CompanyName
            proc.BankName = oBank.BankName
            proc.Amount = oCheck.TransAmount
            ' The transaction's status is sent as its number, not its name.
            proc.CurrentStatus = CInt(oTransaction.CurrentStatus)
            proc.CheckDate = oTransaction.TransDate
            ' DateEntered is when this report is made, while CheckDate is the original
            ' transaction's date.
            proc.DateEntered = Now
            proc.Note = sNote
            proc.CheckID = oCheck.UID
            Return proc.ProcessCheckGuard(RunXMLPost)
        Catch ex As Exception
            ' Any exception while filling in or processing the request is logged and gives the
            ' same empty Results as the disabled case.
            LogError(ex)
            Return New TCProcessor.TCProcessorHelper.Results
        End Try
    End Function

End Class
