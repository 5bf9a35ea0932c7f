Imports Xunit
Imports CheckGuardAPI.CheckGuard1

''' <summary>
''' The web-service jobs through the program's own proxies and calling code, against the stand-in
''' of stubs/webservices (started by its start.sh). MELVALOR_WS_URL overrides the stand-in's address.
''' </summary>
Public Class WebServiceTests

    ''' <summary>
    ''' MELVALOR_WS_URL gives the services' base address when set; otherwise the default local
    ''' address is used.
    ''' </summary>
    Private Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("MELVALOR_WS_URL"), "http://127.0.0.1:18733/")

    Private Shared Function CheckGuard() As CheckGuard
        ' Builds a CheckGuard proxy pointed at the base address's CheckGuard page.
        Return New CheckGuard With {.Url = BaseUrl & "checkguard.asmx"}
    End Function

    <Fact>
    Public Sub OFACFlagsANameOnTheWatchListAndNotOneThatIsNot()
        Dim service As New MelvaLor.CheckGuard1.CheckGuard With {.Url = BaseUrl & "checkguard.asmx"}
        Dim store As New Location With {.UID = "STORE1"}
        ' The quick check must return True for a name on the watch list and False for one that is
        ' not.
        Assert.True(service.CheckOFACQuick("Boris", "Listedman", store))
        Assert.False(service.CheckOFACQuick("Jane", "Sample", store))
    End Sub

    <Fact>
    Public Sub ARentalRenewalIsRefused()
        ' The store is built with no data object, so only its identifiers reach the expiration
        ' request.
        MelvaLor.mdlMain.StoreLocation = New ZaldaLia.Location(Nothing) With {.UID = "STORE1", .AccountNumber = "A1"}
        MelvaLor.mdlMain.CorporateLocation = MelvaLor.mdlMain.StoreLocation
        ' A refused renewal shows as an expiration date before today.
        Assert.True(MelvaLor.mdlMain.GetExpirationDate() < Today)
    End Sub

    <Fact>
    Public Sub ACheckFromACustomerWithReturnedChecksFailsVerification()
        Dim store As New ZaldaLia.Location With {.ServiceURL = BaseUrl & "checkguard.asmx", .Phone = "(555) 010-0000", .Fax = ""}
        ' The check record is blank; only the customer's name decides the result here.
        Dim results = New CheckGuardAPI.CheckGuardAPI().VerifyCheck(store, New ZaldaLia.CheckRecord(Nothing), "John", "Bouncer")
        Assert.Equal(TCProcessor.TCProcessorHelper.StatusCodes.Failed, results.Status)
        Assert.Contains("returned", results.ErrorMessage)
    End Sub

    <Fact>
    Public Sub ACompanyWhoseNameHoldsAnApostropheIsAcceptedByCheckGuard()
        Dim request As New TCProcessor.TCProcessorHelper With {.URL = BaseUrl & "checkguard.asmx", .UserName = "STORE1", .FilePath = IO.Path.GetTempFileName, .CompanyName = "Joe's Diner",
            .CheckDetails = New TCProcessor.TCProcessorHelper.Check With {.RoutingNumber = "011000015", .AccountNumber = "12345678"}}
        ' A company name with an apostrophe must save with Success, and the file at FilePath must
        ' no longer exist afterwards.
        Assert.Equal(TCProcessor.TCProcessorHelper.StatusCodes.Success, request.ProcessSaveCompany(True).Status)
        Assert.False(IO.File.Exists(request.FilePath))
        ' A reply that can't be written is returned as an error.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString)
        ' A folder named Results.xml stands where the reply file would go, so writing the reply
        ' fails and the call must return Error.
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "Results.xml"))
        request.FilePath = IO.Path.Combine(folder, "aba.xml")
        Assert.Equal(TCProcessor.TCProcessorHelper.StatusCodes.Error, request.ProcessSaveCompany(True).Status)
    End Sub

    <Fact>
    Public Sub AnIDIsCheckedAgainstTheRecordOfItsSSN()
        Dim id As New IDInformation With {.FirstName = "Mary", .LastName = "Sampleton", .SSN = "999-00-0001",
                                          .Address = "12 Maple Ave", .ZipCode = "00001", .Phone = "(555) 010-9999"}
        Dim results = CheckGuard().VerifyID(New Location With {.UID = "STORE1"}, id)
        ' Error code "0" comes with a match on name and address but not on phone.
        Assert.Equal("0", results.ErrorCode)
        Assert.Equal("Match", results.PrimaryResult)
        Assert.Equal("Match", results.AddressVerificationResult)
        Assert.Equal("No match", results.PhoneVerificationResult)
    End Sub

    <Fact>
    Public Sub AnErrorReportIsAccepted()
        Dim service As New BridaTix.ErrService.ErrService With {.Url = BaseUrl & "ErrService.asmx"}
        ' No result is checked: the test passes if the call throws no exception.
        service.NewReportError3("STORE1", "A1", "MelvaLor", "1.0", Now, "Test error", "Linux", False, False, "")
    End Sub

End Class
