Imports Xunit

Public Class TCReaderTests

    <Fact>
    Public Sub ParsesAMICRLine()
        ' The string holds, in order, the routing number between the two T characters, the account
        ' number, the check number after U, and the amount between $ signs; the ten amount digits
        ' 0000012345 come back as 123.45, so the amount is read in cents.
        Dim info = New TCReader.TCReader().ParseMICRString("T011000015T12345678U1001$0000012345$")
        Assert.Equal(TCReader.ReadStatus.GoodRead, info.ReadStatus)
        Assert.Equal("011000015", info.RoutingNumber)
        Assert.Equal("12345678", info.AccountNumber)
        Assert.Equal("1001", info.CheckNumber)
        Assert.Equal(123.45, info.CheckAmount)
        ' The check number is cut out where it stands, so the same digits inside the account stay.
        info = New TCReader.TCReader().ParseMICRString("T011000015T9910017777U1001$0000012345$")
        Assert.Equal("9910017777", info.AccountNumber)
    End Sub

    <Fact>
    Public Sub AnUnreadableMICRCharacterIsABadRead()
        ' A ? in place of one routing digit is enough to make the whole read BadRead, though the
        ' rest of the line is well formed.
        Assert.Equal(TCReader.ReadStatus.BadRead, New TCReader.TCReader().ParseMICRString("T0110?0015T12345678U1001").ReadStatus)
    End Sub

    <Fact>
    Public Sub ALineWithNoCheckNumberIsAMoneyOrder()
        ' With no U and no amount the line has no check number field, so the account is reported
        ' as MONEYORDER and the check number is the last ten of the twelve digits after the second
        ' T: 3456789012 from 123456789012.
        Dim info = New TCReader.TCReader().ParseMICRString("T011000015T123456789012")
        Assert.Equal("MONEYORDER", info.AccountNumber)
        Assert.Equal("3456789012", info.CheckNumber)
    End Sub

    <Fact>
    Public Sub ParsesADriversLicenceSwipe()
        ' Three tracks are joined into one swipe, each opened by % or ; and closed by ?; the third
        ' track's 787011234 comes back as the ZIP 78701-1234 and its M as Male.
        Dim swipe = "%TXAUSTIN^DOE$JOHN$Q^100 MAIN ST^?" & ";6360151234567=2104197301159?" & "%!!787011234" & Space(18) & "M600?"
        Dim info = New TCReader.TCReader().ParseMAGString(swipe)
        Assert.Equal(TCReader.ReadStatus.GoodRead, info.ReadStatus)
        Assert.Equal(3, info.TracksRead)
        Assert.Equal("TX", info.State)
        Assert.Equal("AUSTIN", info.City)
        Assert.Equal("DOE", info.LastName)
        Assert.Equal("JOHN", info.FirstName)
        Assert.Equal("100 MAIN ST", info.Address)
        Assert.Equal(New Date(1973, 1, 15), info.BirthDay)
        Assert.Equal("78701-1234", info.ZipCode)
        Assert.Equal(TCReader.Sexes.Male, info.Sex)
    End Sub

End Class

Public Class NortaViaTests

    <Fact>
    Public Sub TripleDESRoundTripsText()
        ' TripleDES takes a 24-byte key and an 8-byte IV, which is why these two strings have 24
        ' and 8 characters.
        Dim key = Text.Encoding.ASCII.GetBytes("0123456789ABCDEFGHIJKLMN")
        Dim iv = Text.Encoding.ASCII.GetBytes("ABCDEFGH")
        Dim crypt As New NortaVia.NortaViaHelper(key, iv)
        Dim secret = crypt.Encrypt3DES("Expire 12/31/2026")
        Assert.NotEqual("Expire 12/31/2026", secret)
        Assert.Equal("Expire 12/31/2026", crypt.Decrypt3DES(secret))
        ' Decrypting with a different key gives Nothing instead of throwing.
        Assert.Null(New NortaVia.NortaViaHelper(Text.Encoding.ASCII.GetBytes("NMLKJIHGFEDCBA9876543210"), iv).Decrypt3DES(secret))
    End Sub

End Class

Public Class BridaTixTests

    <Fact>
    Public Sub WritesAnErrorToTheLogFile()
        Dim file = IO.Path.GetTempFileName()
        Call New BridaTix.BridaTixHelper().WriteTextLogEntry(file, "MelvaLor", "1.2", "Drawer failed", 0, EventLogEntryType.Error, "", "disk full")
        Dim text = IO.File.ReadAllText(file)
        ' The file is deleted before the asserts, so a failing assert leaves no temporary file
        ' behind.
        IO.File.Delete(file)
        Assert.Contains("] Drawer failed (v1.2) {", text)
        Assert.Contains("Extra Message: disk full", text)
    End Sub

End Class
