''' <summary>
''' Parses raw strings from a card and check reader into typed records. ParseMAGString splits
''' magnetic-stripe text into up to three '?'-terminated tracks and reads fixed-width fields from
''' each into MagInfo. ParseMICRString breaks a check's MICR line into amount, routing, check and
''' account numbers in CheckInfo. It relies on CheckDigit to validate the routing number and on
''' RemoveInvalidChars to keep digits, while ParseMAGString uses ConvertNumberToLetter for a numeric
''' ID prefix. Fields are cut by fixed offsets and delimiters, so malformed input usually surfaces
''' as an exception that both parsers rethrow, and the class keeps no state between calls.
''' </summary>
Public Structure CheckInfo
    ''' <summary>
    ''' A new structure starts at IncompleteRead (value 0); ParseMICRString sets BadRead first and
    ''' raises it to GoodRead only when its checks pass.
    ''' </summary>
    Public ReadStatus As ReadStatus

    Public RoutingNumber As String
    Public AccountNumber As String
    Public CheckNumber As String
    ''' <summary>
    ''' Parsed from the digits between the two '$' marks, the last two taken as cents; 0 when no '$'
    ''' is present.
    ''' </summary>
    Public CheckAmount As Double
    ''' <summary>
    ''' Holds the whole input, kept even when the read is rejected.
    ''' </summary>
    Public RawMICR As String
    Public CheckImageS1 As System.Drawing.Image
    Public CheckImageS2 As System.Drawing.Image
End Structure
Public Structure MagInfo
    Public ReadStatus As ReadStatus
    ''' <summary>
    ''' Counts the non-empty tracks, from 0 to 3.
    ''' </summary>
    Public TracksRead As Integer
    Public RawMAG As String
    Public FirstName As String
    Public LastName As String
    Public MiddleName As String
    Public Address As String
    Public City As String
    Public State As String
    Public ZipCode As String

    Public IDNumber As String
    ''' <summary>
    ''' Set to 1/1/9999 when the track's digits do not form a valid date; BirthDay uses the same
    ''' fallback.
    ''' </summary>
    Public ExpirationDate As DateTime
    Public BirthDay As DateTime
    ''' <summary>
    ''' The raw three-character field from track three, not converted.
    ''' </summary>
    Public Heigth As String
    ''' <summary>
    ''' Stays 0, matching neither Sexes value, when track three is absent or its sex character is
    ''' not numeric, 'M' or 'F'.
    ''' </summary>
    Public Sex As Sexes
End Structure
''' <summary>
''' Numbering starts at 1, so the default 0 of an unset Sex field differs from both values.
''' </summary>
Public Enum Sexes
    Male = 1
    Female = 2
End Enum
''' <summary>
''' The later members are aliases sharing the value of IncompleteRead or GoodRead, so comparing
''' against an alias gives the same result as comparing against its base member.
''' </summary>
Public Enum ReadStatus
    IncompleteRead
    GoodRead
    BadRead
    Incomplete = IncompleteRead
    Missing = IncompleteRead
    Success = GoodRead
    Successful = GoodRead
    Valid = GoodRead
    Matched = GoodRead
    Completed = GoodRead
End Enum


Public Class TCReader
    ''' <summary>
    ''' Splits the input at each '?' into tracks one to three and parses each present track by fixed
    ''' offsets. Tracks are padded to 82, 40 and 82 characters so the fixed-width Substring calls do
    ''' not run past short data. Input with no '?' makes the first Substring throw, and since every
    ''' exception is rethrown, a returned structure always carries GoodRead.
    ''' </summary>
    Public Function ParseMAGString(ByVal strMAG As String) As MagInfo
        Dim returnStructure As New MagInfo
        returnStructure.ReadStatus = ReadStatus.BadRead
        returnStructure.RawMAG = strMAG

        Dim intPad As Integer

        Dim trkOne As String
        Dim trkTwo As String
        Dim trkThree As String

        Dim customer_address As String

        Try
            trkOne = strMAG.Substring(0, strMAG.IndexOf("?"))
            strMAG = strMAG.Substring(strMAG.IndexOf("?") + 1)
            ' Only a non-empty track one is padded, so the empty test below still works; carriage
            ' returns are not stripped from this track.
            If trkOne <> "" Then trkOne = trkOne.PadRight(82)
            trkTwo = ""
            If strMAG.Contains("?") Then
                trkTwo = strMAG.Substring(0, strMAG.IndexOf("?"))
                strMAG = strMAG.Substring(strMAG.IndexOf("?") + 1)
                trkTwo = trkTwo.PadRight(40)
            End If
            trkTwo = trkTwo.Replace(vbCr, "")

            trkThree = ""
            If strMAG.Contains("?") Then
                trkThree = strMAG.Substring(0, strMAG.IndexOf("?"))
                strMAG = strMAG.Substring(strMAG.IndexOf("?") + 1)
                trkThree = trkThree.PadRight(82)
            End If
            trkThree = trkThree.Replace(vbCr, "")

            If trkOne <> "" Then
                returnStructure.TracksRead = returnStructure.TracksRead + 1

                ' Drops the track's leading character before the fixed fields.
                trkOne = trkOne.Substring(1)

                Dim state As String
                state = trkOne.Substring(0, 2)
                trkOne = trkOne.Substring(state.Length)
                state = state.Replace("^", "")
                state = state.Replace("$", "")
                returnStructure.State = state

                Dim City As String
                City = trkOne.Substring(0, 13)

                ' The search skips index 0. Example: a '^' at index 9 gives intPad 4, so City
                ' keeps nine characters and trkOne advances to start at that '^'; with no '^',
                ' intPad is 0 and all 13 characters are kept.
                If City.IndexOf("^", 1) = -1 Then
                    intPad = 0
                ElseIf City.Length <= 13 Then
                    intPad = 13 - (City.IndexOf("^", 1))
                End If

                City = City.Substring(0, City.Length - intPad)
                trkOne = trkOne.Substring(City.Length)
                City = City.Replace("^", "")
                City = City.Replace("$", "")
                returnStructure.City = City


                Dim customer_name_tmp As String
                ' The name takes up to 35 characters ending before the next '^', searched from
                ' index 1 because trkOne now begins with the '^' that ended the city. If no '^' is
                ' found, intPad becomes 36 and Substring throws.
                customer_name_tmp = trkOne.Substring(0, 35)
                intPad = 35 - (customer_name_tmp.IndexOf("^", 1))
                customer_name_tmp = customer_name_tmp.Substring(0, customer_name_tmp.Length - intPad)
                trkOne = trkOne.Substring(customer_name_tmp.Length)
                customer_name_tmp = customer_name_tmp.Replace("^", "")
                Dim nameParts() As String
                ' Expects LAST$FIRST$MIDDLE; fewer than two '$' make the index reads below throw.
                nameParts = customer_name_tmp.Split("$"c)

                'Assign PROPERLY....
                returnStructure.LastName = nameParts(0)
                returnStructure.FirstName = nameParts(1)
                returnStructure.MiddleName = nameParts(2)


                ' What remains of the padded track is the address; '$' becomes a space and Trim
                ' removes the padding.
                customer_address = trkOne
                customer_address = customer_address.Replace("^", "")
                customer_address = customer_address.Replace("$", " ")
                customer_address = customer_address.Trim()
                returnStructure.Address = customer_address
            End If

            If trkTwo <> "" Then
                returnStructure.TracksRead = returnStructure.TracksRead + 1

                Dim str_expMonth As String
                Dim str_expYear As String
                Dim str_birthMonth As String
                Dim str_birthYear As String
                Dim str_DayOfMonth As String


                ' Skips the first seven characters of track two before the ID field.
                trkTwo = trkTwo.Substring(7)

                Dim idNumber As String
                idNumber = trkTwo.Substring(0, 14)

                'BM07/03/1973=0000001000=0111
                Dim str_idPrefix As String 'BM - The two digit state code in Letters
                ' Example: a prefix of '02' converts to 2 and then to 'B', so IDNumber starts with
                ' a letter.
                str_idPrefix = trkTwo.Substring(0, 2)
                If IsNumeric(str_idPrefix) Then
                    str_idPrefix = ConvertNumberToLetter(CInt(str_idPrefix))
                End If

                ' Cuts the ID at the first '=' after index 0. Example: an '=' at index 9 gives
                ' intPad 5, keeping nine characters; dropping the two-character prefix leaves
                ' seven, and trkTwo advances by nine to start at that '='. Every '=' is then
                ' removed so the date fields line up.
                intPad = 14 - (idNumber.IndexOf("=", 1))
                idNumber = idNumber.Substring(0, idNumber.Length - intPad)
                idNumber = idNumber.Substring(2)
                trkTwo = trkTwo.Substring(idNumber.Length + 2)
                idNumber = idNumber.Replace("^", "")
                idNumber = idNumber.Replace("$", "")
                trkTwo = trkTwo.Replace("=", "")
                returnStructure.IDNumber = str_idPrefix & idNumber

                Dim ExpCompleteMonth As String
                ExpCompleteMonth = trkTwo.Substring(0, 4)
                intPad = 4 - (ExpCompleteMonth.IndexOf("^", 1))
                trkTwo = trkTwo.Substring(ExpCompleteMonth.Length)
                ExpCompleteMonth = ExpCompleteMonth.Replace("^", "")
                ExpCompleteMonth = ExpCompleteMonth.Replace("$", "")
                ExpCompleteMonth = ExpCompleteMonth.Replace("=", "")

                ' The first two characters become the year and the last two the month, giving a
                ' month/1/year string.
                str_expMonth = ExpCompleteMonth.Substring(2)
                str_expYear = ExpCompleteMonth.Substring(0, 2)
                ' IsDate and Convert.ToDateTime both parse this month-first string under the
                ' current culture.
                If (IsDate(str_expMonth & "/1" & "/" & str_expYear)) Then
                    returnStructure.ExpirationDate = Convert.ToDateTime(str_expMonth & "/1" & "/" & str_expYear)
                Else
                    returnStructure.ExpirationDate = "1/1/9999"
                End If

                Dim DOBCompleteDay As String
                DOBCompleteDay = trkTwo.Substring(0, 8)
                ' The next eight characters are read as a four-digit year, a two-digit month and a
                ' two-digit day.
                str_birthYear = trkTwo.Substring(0, 4)
                str_birthMonth = trkTwo.Substring(4, 2)
                str_DayOfMonth = trkTwo.Substring(6, 2)
                If (IsDate(str_birthMonth & "/" & str_DayOfMonth & "/" & str_birthYear)) Then
                    returnStructure.BirthDay = Convert.ToDateTime(str_birthMonth & "/" & str_DayOfMonth & "/" & str_birthYear)
                Else
                    returnStructure.BirthDay = "1/1/9999"
                End If
            End If

            If trkThree <> "" Then
                returnStructure.TracksRead = returnStructure.TracksRead + 1

                ' Skips three leading characters; the zip code is the first five characters plus
                ' the next four joined by a hyphen, so '123456789' yields '12345-6789'.
                trkThree = trkThree.Substring(3)
                Dim zipCode As String
                zipCode = trkThree.Substring(0, 11)
                zipCode = zipCode.Substring(0, 5)
                zipCode = zipCode & "-" & trkThree.Substring(5, 4)
                returnStructure.ZipCode = zipCode

                Dim str_sexField As String
                str_sexField = trkThree.Substring(27, 1)

                ' A numeric character converts straight to Sexes, so '1' or '2' map to Male or
                ' Female, while other digits give values outside the enum.
                If IsNumeric(str_sexField) Then
                    returnStructure.Sex = str_sexField
                Else
                    If str_sexField = "M" Then
                        returnStructure.Sex = Sexes.Male
                    ElseIf str_sexField = "F" Then
                        returnStructure.Sex = Sexes.Female
                    End If
                End If

                Dim str_heightField As String
                str_heightField = trkThree.Substring(28, 3)
                returnStructure.Heigth = str_heightField
            End If

            ' Reached only when no earlier step threw.
            returnStructure.ReadStatus = ReadStatus.GoodRead
        Catch msg As System.Exception When Not (Err.Number = 5)
            Throw msg
        Catch ex As Exception
            Throw ex
        End Try

        Return returnStructure
    End Function

    ''' <summary>
    ''' Reads a MICR line where the routing number runs between 'T' marks, a 'U' separates the check
    ''' number and '$' brackets the amount. Each piece is removed from strMICR in turn, so what
    ''' remains is the account number.
    ''' </summary>
    Public Function ParseMICRString(ByVal strMICR As String) As CheckInfo
        Dim returnStructure As New CheckInfo

        Dim str_routing As String
        Dim str_account As String
        Dim str_check_num As String
        Dim int_check_start As Integer
        Dim str_amount As String
        returnStructure.ReadStatus = ReadStatus.BadRead
        Try
            returnStructure.RawMICR = strMICR.Substring(0, strMICR.Length)

            ' A '?' in the line rejects the read before any parsing.
            If returnStructure.RawMICR.Contains("?") Then
                returnStructure.ReadStatus = ReadStatus.BadRead
            Else
                'Determine amount (if there is one)
                If strMICR.Contains("$") Then
                    ' Example: '$0000012345$' gives '00000123.45', parsed as 123.45. An amount
                    ' with fewer than two digits makes Substring throw.
                    str_amount = strMICR.Substring(strMICR.IndexOf("$") + 1)
                    str_amount = str_amount.Substring(0, str_amount.IndexOf("$"))
                    str_amount = str_amount.Substring(0, str_amount.Length - 2) & "." & str_amount.Substring(str_amount.Length - 2, 2)
                    strMICR = strMICR.Substring(0, strMICR.IndexOf("$"))
                Else
                    str_amount = "0"
                End If

                'Determine routing number
                str_routing = strMICR.Substring(strMICR.IndexOf("T"))
                str_routing = str_routing.Substring(0, str_routing.LastIndexOf("T") + 1)
                strMICR = strMICR.Replace(str_routing, "")

                'Determine check number (if present)
                str_check_num = ""
                int_check_start = 0
                ' When the first 'U' is the final character, the check number starts at index 0
                ' and ends at the first '-' or, failing that, the first space; otherwise it starts
                ' just after the first 'U'.
                If strMICR.IndexOf("U") = strMICR.Length - 1 And strMICR.Contains("-") Then
                    str_check_num = strMICR.Substring(0, strMICR.IndexOf("-"))
                ElseIf strMICR.IndexOf("U") = strMICR.Length - 1 And strMICR.Contains(" ") Then
                    str_check_num = strMICR.Substring(0, strMICR.IndexOf(" "))
                Else
                    int_check_start = strMICR.IndexOf("U") + 1
                    str_check_num = strMICR.Substring(strMICR.IndexOf("U") + 1)
                End If
                ' Trims the check number through its closing 'U' or last CR so the removal below
                ' takes exactly that span. Example: 'U1001U 12345678U' gives start 1 and '1001U',
                ' leaving 'U 12345678U' as the account, which cleans to '12345678'.
                If str_check_num.Contains("U") Then
                    str_check_num = str_check_num.Substring(0, str_check_num.IndexOf("U") + 1)
                ElseIf str_check_num.Contains(vbCr) Then
                    str_check_num = str_check_num.Substring(0, str_check_num.LastIndexOf(ControlChars.Cr) + 1)
                End If

                If str_check_num <> "" Then strMICR = strMICR.Remove(int_check_start, str_check_num.Length)

                'Determine account number
                str_account = strMICR

                If Not str_routing.Contains("?") And Not str_account.Contains("?") And Not str_check_num.Contains("?") Then
                    returnStructure.RoutingNumber = RemoveInvalidChars(str_routing)
                    returnStructure.AccountNumber = RemoveInvalidChars(str_account)
                    returnStructure.CheckNumber = RemoveInvalidChars(str_check_num)
                    returnStructure.CheckAmount = Convert.ToDouble(str_amount, System.Globalization.CultureInfo.InvariantCulture)

                    ' A failed check digit, an account shorter than five digits or a check number
                    ' shorter than three leads to the money-order fallback, which accepts the read
                    ' only if one of the two numbers is empty.
                    If Not CheckDigit(returnStructure.RoutingNumber) Or returnStructure.AccountNumber.Length < 5 Or returnStructure.CheckNumber.Length < 3 Then
                        If returnStructure.CheckNumber = "" Then
                            'Check for a money order...
                            returnStructure.CheckNumber = returnStructure.AccountNumber

                            ' Keeps only the last ten digits, so a 14-digit account yields its
                            ' final 10.
                            If returnStructure.CheckNumber.Length > 10 Then
                                returnStructure.CheckNumber = returnStructure.CheckNumber.Substring(returnStructure.CheckNumber.Length - 10)
                            End If
                            returnStructure.AccountNumber = "MONEYORDER"
                            returnStructure.ReadStatus = ReadStatus.GoodRead
                        ElseIf returnStructure.AccountNumber = "" Then
                            If returnStructure.CheckNumber.Length > 10 Then
                                returnStructure.CheckNumber = returnStructure.CheckNumber.Substring(returnStructure.CheckNumber.Length - 10)
                            End If
                            returnStructure.AccountNumber = "MONEYORDER"
                            returnStructure.ReadStatus = ReadStatus.GoodRead
                        Else
                            returnStructure.ReadStatus = ReadStatus.BadRead
                        End If
                    Else
                        returnStructure.ReadStatus = ReadStatus.GoodRead
                    End If
                Else
                    returnStructure.ReadStatus = ReadStatus.BadRead
                End If
            End If
        Catch msg As System.Exception When Not (Err.Number = 5)
            Throw msg
        Catch ex As Exception
            Throw ex
        End Try

        Return returnStructure
    End Function
    Private Function ConvertNumberToLetter(ByVal intNumber As Integer) As String
        ' Numbers outside 1 to 26 give characters that are not capital letters; 0 gives '@'.
        Return Chr(65 + intNumber - 1) '1 = A, 2 = B... 
    End Function
    ''' <summary>
    ''' Weights digits 3, 7, 1 repeating across positions 0 to 8 and passes when the sum is a
    ''' multiple of 10. Example: '123456780' sums 3+14+3+12+35+6+21+56+0 = 150, so it returns True.
    ''' Characters past position 8 add nothing, an empty string returns True and any non-numeric
    ''' character returns False.
    ''' </summary>
    Public Function CheckDigit(ByVal strRoutingNumber As String) As Boolean
        Dim x As Integer
        Dim lngCheckDigit As Long

        Try
            lngCheckDigit = 0
            x = 0

            For x = 1 To strRoutingNumber.Length
                If Not IsNumeric(strRoutingNumber.Substring(x - 1, 1)) Then
                    Return False
                End If
                Select Case x - 1
                    Case 0, 3, 6
                        lngCheckDigit = lngCheckDigit + (CLng(strRoutingNumber.Substring(x - 1, 1)) * 3)
                    Case 1, 4, 7
                        lngCheckDigit = lngCheckDigit + (CLng(strRoutingNumber.Substring(x - 1, 1)) * 7)
                    Case 2, 5, 8
                        lngCheckDigit = lngCheckDigit + (CLng(strRoutingNumber.Substring(x - 1, 1)) * 1)
                End Select
            Next

            If lngCheckDigit Mod 10 = 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Builds a string from the characters IsNumeric accepts one at a time, so 'T123456780T'
    ''' becomes '123456780'.
    ''' </summary>
    Private Function RemoveInvalidChars(ByVal strString As String) As String
        Dim x As Integer = 0
        Dim outputString As String = ""

        For x = 0 To strString.Length - 1
            If IsNumeric(strString.Substring(x, 1)) Then outputString = outputString & strString.Substring(x, 1)
        Next

        Return outputString
    End Function
End Class
