''' <summary>
''' Parses raw text from a check reader or a magnetic card stripe, typed or pasted into txtProcess,
''' and shows the extracted fields in txtResults. The check handler splits off the amount, the
''' routing number (the span between 'T' markers) and the check number, in that order. Each later
''' step works on the text left over after earlier pieces are cut out, and the leftover becomes the
''' account number. CheckDigit and RemoveInvalidChars then validate and clean the numbers. The card
''' handler splits the text at '?' into up to three tracks and reads fixed-width or
''' '^'/'$'/'='-delimited fields from each.
''' </summary>
Public Class frmTestMICR

    ''' <summary>
    ''' Each step shortens strCheck in place, so the order amount, trim, routing, check number,
    ''' account must be kept. Any failure along the way, such as a missing marker, is caught and its
    ''' exception text is shown in place of the result.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        Dim strCheck As String
        Dim intCheckType As Integer
        Dim strAccountNumber As String
        Dim strAmount As String
        Dim strCheckNumber As String
        Dim strRoutingNumber As String
        Dim strTemp As String

        Try

            strCheck = txtProcess.Text

            ' Empty input throws here, and the Catch reports it. A leading "U" marks type 1 and
            ' anything else marks type 2, which only the number swap further down uses.
            Select Case strCheck.Substring(0, 1)
                Case "U"

                    intCheckType = 1
                Case Else
                    intCheckType = 2
            End Select
            '***********************************
            '** Determine Amount of the Check **
            '***********************************

            If strCheck.Contains(CurrencySymbol) Then
                ' The amount is the text between the first and second CurrencySymbol, with a
                ' decimal point put before its last two characters, e.g. "0000012345" becomes
                ' "00000123.45".
                strAmount = strCheck.Substring(strCheck.IndexOf(CurrencySymbol) + 1)
                strAmount = strAmount.Substring(0, strAmount.IndexOf(CurrencySymbol))
                strAmount = strAmount.Substring(0, strAmount.Length - 2) & "." & strAmount.Substring(strAmount.Length - 2, 2)
                ' When only one CurrencySymbol is present, IndexOf returns -1 on the previous
                ' lines and Substring throws. Text after the first symbol is dropped from the
                ' check string.
                strCheck = strCheck.Substring(0, strCheck.IndexOf(CurrencySymbol))
            Else
                strAmount = "0"
            End If


            '***************************************
            '** Trim the end of the check strings **
            '***************************************
            strCheck = strCheck.Trim()

            '*******************************************************************
            '** Get the Routing Number as ABA standard is first on the right  **
            '** or last on the left.  This removes TTT from the account number**
            '*******************************************************************
            strRoutingNumber = strCheck.Substring(strCheck.IndexOf("T"))
            ' This keeps everything from the first to the last 'T', both included. E.g. "U1234U
            ' T011000015T 5678901U" gives "T011000015T". No 'T' at all makes Substring(-1) throw.
            strRoutingNumber = strRoutingNumber.Substring(0, strRoutingNumber.LastIndexOf("T") + 1)
            ' Replace removes every copy of the routing text, so for the example the rest is
            ' "U1234U  5678901U".
            strCheck = strCheck.Replace(strRoutingNumber, "")

            ' 'A' takes over as the field delimiter whenever one appears anywhere in the remaining
            ' text.
            Dim strMarker As String = "U"
            If strCheck.Contains("A") Then
                strMarker = "A"
            End If

            '******************************************
            '** Get the Count of the U's in the check,
            '** this is used to find the check number
            '** Cleanup can then be done
            '******************************************
            Dim intUCount As Integer = 0
            Dim strTemp2 As String
            Dim intCounter As Integer = 1
            ' The count is used only by the third branch below, where three or more 'U's push the
            ' choice to the later branches.
            For intCounter = 0 To strCheck.Length - 1
                If strCheck.Substring(intCounter, 1) = "U" Then
                    intUCount = intUCount + 1
                End If
            Next

            strTemp = ""
            Dim intCheckStart As Integer = 0

            '*********************************************************
            '** Grab the Check Number first because if you have one **
            '** it is easier to find                                **
            '*********************************************************
            If strCheck.IndexOf(strMarker) = strCheck.Length - 1 And strCheck.Contains("-") Then
                strTemp = strCheck.Substring(0, strCheck.IndexOf("-"))
            ElseIf strCheck.IndexOf(strMarker) = strCheck.Length - 1 And strCheck.Contains(" ") Then
                strTemp = strCheck.Substring(0, strCheck.IndexOf(" "))
                '*****************************************************
                '** checked to see if we are at the end of the check**
                '** then checked to see if we are in ucount form    **
                '*****************************************************
            ElseIf strCheck.Substring(strCheck.Length - 1) = "U" And intUCount < 3 Then
                strTemp = strCheck.Substring(0, strCheck.IndexOf(strMarker) + 1)
            ElseIf strCheck.Substring(1, 1) = "U" Then
                intCheckStart = strCheck.LastIndexOf(strMarker) + 1
                strTemp = strCheck.Substring(intCheckStart)
            Else
                ' For "U1234U  5678901U" (three 'U's, second character '1') this branch applies,
                ' so intCheckStart is 1 and strTemp is "1234U  5678901U".
                intCheckStart = strCheck.IndexOf(strMarker) + 1
                strTemp = strCheck.Substring(intCheckStart)
            End If
            '*****************************************************
            '** check to see if the extra U's are messing things **
            '** up by checking for two in a row                 **
            '*****************************************************
            If strTemp.Contains(strMarker) Then
                ' The text is cut after the next marker, so the example becomes "1234U". Without
                ' this, the account digits after it would join the check number.
                strTemp = strTemp.Substring(0, strTemp.IndexOf(strMarker) + 1)
            ElseIf strTemp.Contains(vbCr) Then
                ' With no marker left, the text is kept through its last carriage return.
                strTemp = strTemp.Substring(0, strTemp.LastIndexOf(ControlChars.Cr) + 1)
            End If

            strCheckNumber = strTemp

            If strCheckNumber <> "" Then
                ' The check number is cut out where it was taken, so a copy of the same digits
                ' inside the account field is kept.
                strCheck = strCheck.Remove(intCheckStart, strCheckNumber.Length)
            End If

            ' The account field is whatever is left; in the example that is "U  5678901U".
            strAccountNumber = strCheck

            '**********************************************
            '** Cleanup the Routing Numbers and the Account
            '** Numbers
            '**********************************************
            If Not strRoutingNumber.Contains("?") And Not strAccountNumber.Contains("?") And Not strCheckNumber.Contains("?") Then

                ' Cleanup, amount parsing and the money-order rules run only when none of the
                ' three fields holds a '?'. Otherwise the raw texts and the unparsed amount are
                ' shown.
                strRoutingNumber = RemoveInvalidChars(strRoutingNumber)

                ' For this one routing value, the account text is cut before its last space and
                ' also loses the character just before that space. With no space, the length
                ' becomes -2 and Substring throws.
                If strRoutingNumber = "000000518" Then
                    strAccountNumber = strAccountNumber.Substring(0, strAccountNumber.LastIndexOf(" ") - 1)
                    strAccountNumber = RemoveInvalidChars(strAccountNumber)
                Else
                    strAccountNumber = RemoveInvalidChars(strAccountNumber)
                End If

                strCheckNumber = RemoveInvalidChars(strCheckNumber)
                ' The parsed value is stored back as text, so leading zeros drop: "00000123.45"
                ' shows as "123.45". Non-numeric amount text throws.
                strAmount = Convert.ToDouble(strAmount, System.Globalization.CultureInfo.InvariantCulture)

                '**************************************
                '** Account and Check Number Reversed**
                '** and needs to be safely changed   **
                '**************************************
                If intCheckType = 2 And strCheckNumber.Length > strAccountNumber.Length Then
                    ' Only for type 2, a check number longer than the account number is taken as a
                    ' sign the two were read the wrong way round.
                    strTemp2 = strAccountNumber
                    strAccountNumber = strCheckNumber
                    strCheckNumber = strTemp2
                End If

                ' For the example, the digits 011000015 pass CheckDigit, the account "5678901" has
                ' 7 digits and the check number "1234" has 4, so this block is skipped. When it
                ' does run but both fields are non-empty, nothing changes.
                If Not CheckDigit(strRoutingNumber) Or strAccountNumber.Length < 5 Or strCheckNumber.Length < 2 Then
                    If strCheckNumber = "" Then
                        strCheckNumber = strAccountNumber

                        ' At most the last 10 digits are kept as the check number.
                        If strCheckNumber.Length > 10 Then
                            strCheckNumber = strCheckNumber.Substring(strCheckNumber.Length - 10)
                        End If

                        '***************************************
                        '** Money Orders have no Account Number
                        '***************************************
                        strAccountNumber = "MONEYORDER"

                    ElseIf strAccountNumber = "" Then
                        If strCheckNumber.Length > 10 Then
                            strCheckNumber = strCheckNumber.Substring(strCheckNumber.Length - 10)
                        End If

                        '***************************************
                        '** Money Orders have no Account Number
                        '***************************************
                        strAccountNumber = "MONEYORDER"
                    End If
                End If

            End If

            ' A check-type value is always added, but Routing, Account and Check hold raw text
            ' when the '?' rule above skipped cleanup.
            strCheck = "Routing Number: " & strRoutingNumber & ControlChars.NewLine
            strCheck += "Account Number: " & strAccountNumber & ControlChars.NewLine
            strCheck += "Check Number: " & strCheckNumber & ControlChars.NewLine
            strCheck += "Amount: " & strAmount & ControlChars.NewLine
            strCheck += "Check Type: " & intCheckType

        Catch ex As Exception
            ' The full exception text replaces the whole result, so no partial fields are shown.
            strCheck = ex.ToString
        End Try

        txtResults.Text = strCheck

    End Sub

    ''' <summary>
    ''' Counts how many characters of str equal lookfor. An empty string gives 0.
    ''' </summary>
    Private Function CharCount(ByVal str As String, ByVal lookfor As Char) As Integer
        Dim intCount As Integer = 0
        Dim intCounter As Integer = 1

        For intCounter = 0 To str.Length - 1
            If str.Substring(intCounter, 1) = lookfor Then
                intCount += 1
            End If
        Next

        Return intCount
    End Function


    ''' <summary>
    ''' Maps 1 to "A", 2 to "B" and so on (26 gives "Z"). 0 gives the two-character text "00" rather
    ''' than a letter.
    ''' </summary>
    Private Function ConvertNumberToLetter(ByVal intNumber As Integer) As String
        If intNumber = 0 Then
            Return "00"
        Else
            Return Chr(65 + intNumber - 1)
        End If
    End Function

    ''' <summary>
    ''' Positions 0-8 are weighted 3,7,1,3,7,1,3,7,1. Any characters past the ninth are only checked
    ''' for being digits. E.g. "011000015" gives 0+7+1+0+0+0+0+7+5 = 20, and 20 Mod 10 = 0, so it is
    ''' True.
    ''' </summary>
    Public Function CheckDigit(ByVal strRoutingNumber As String) As Boolean
        Dim intCounter As Integer
        Dim intTotal As Long

        Try
            intTotal = 0
            intCounter = 0

            '*********************************************************
            '** Validate each digit as per the routing number rules **
            '*********************************************************
            For intCounter = 1 To strRoutingNumber.Length
                '****************************************
                '** If not numeric , routing # is invalid
                '****************************************
                If Not IsNumeric(strRoutingNumber.Substring(intCounter - 1, 1)) Then
                    ' One non-digit anywhere makes the whole number invalid.
                    Return False
                End If

                '*********************************************************
                '** Obtain the total check value by multiplying each    **
                '** significant digit by its assigned weight (3,7,1,...) **
                '*********************************************************
                Select Case intCounter - 1
                    Case 0, 3, 6
                        intTotal += CLng(strRoutingNumber.Substring(intCounter - 1, 1)) * 3
                    Case 1, 4, 7
                        intTotal += CLng(strRoutingNumber.Substring(intCounter - 1, 1)) * 7
                    Case 2, 5, 8

                        intTotal += CLng(strRoutingNumber.Substring(intCounter - 1, 1)) * 1
                End Select
            Next

            '******************************************************************
            '** If the result of the modulus 10 is zero, then the routing   **
            '** number is valid (checks and balances add up to correct)     **
            '******************************************************************
            If intTotal Mod 10 = 0 And intTotal <> 0 Then
                ' An empty string or all zeros gives a total of 0, which is rejected even though 0
                ' Mod 10 is 0.
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            '*******************************************
            '** Throws error if anything is wrong with it
            '*******************************************
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Characters are kept one by one when IsNumeric accepts them, e.g. "T011-000015T" becomes
    ''' "011000015". The result is "" when no digit is present.
    ''' </summary>
    Private Function RemoveInvalidChars(ByVal strString As String) As String
        Dim intCounter As Integer = 0
        Dim strReconstructedString As String = ""

        '************************************************************
        '** Obtain only the digits from the routing or account numbers
        '** removing any spaces, dashes, etc.
        '************************************************************
        For intCounter = 0 To strString.Length - 1
            If IsNumeric(strString.Substring(intCounter, 1)) Then
                strReconstructedString = (strReconstructedString + strString.Substring(intCounter, 1))
            End If
        Next

        Return strReconstructedString
    End Function

    ''' <summary>
    ''' Splits the text at each '?' into a local array; nothing is returned or stored.
    ''' </summary>
    Private Sub ProcessAAMVA(ByVal MAG As String)
        Dim strMAG As String = MAG

        Dim strMyArray() As String
        strMyArray = strMAG.Split("?"c)
    End Sub

    ''' <summary>
    ''' The text is taken as up to three '?'-terminated tracks: a name/address track, then the
    ''' ID/date track, then the ZIP/sex/height track. Each track is parsed only if present, and
    ''' intTracksRead counts how many were non-empty.
    ''' </summary>
    Private Sub btnProcessMAG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessMAG.Click
        ' Any failing statement is skipped and the handler moves on, so a field whose parse fails
        ' keeps its earlier value, usually "".
        On Error Resume Next
        Dim MAG As String = txtProcess.Text

        ' The first track is everything before the first '?'.
        Dim strName As String = MAG.Substring(0, MAG.IndexOf("?"))
        Dim strDateOfBirth As String = ""
        Dim strIDTrack As String = ""

        '****************************************************
        '** Tracks Read keep track of how many tracks were
        '** read.  AAMVA state licenses have 3 tracks, don't
        '** know how to make it recognize when it reads the
        '** wrong track first.
        '****************************************************
        Dim intTracksRead As Integer = 0

        ' The first track and its '?' are dropped, so the next track now starts the text.
        MAG = MAG.Substring(MAG.IndexOf("?") + 1)

        '*************************************************
        '** Pad all of the strings to their maximum valid
        '** sizes.
        '*************************************************
        If strName <> "" Then strName = strName.PadRight(82)

        strDateOfBirth = ""

        If MAG.Contains("?") Then
            strDateOfBirth = MAG.Substring(0, MAG.IndexOf("?"))
            MAG = MAG.Substring(MAG.IndexOf("?") + 1)
            ' Padding to fixed widths (82, 40, 82) keeps the fixed-length Substring calls below
            ' from running past the end of a short track.
            strDateOfBirth = strDateOfBirth.PadRight(40)
        End If

        ' Carriage returns are removed after padding, so a track can end up shorter than its
        ' padded width.
        strDateOfBirth = strDateOfBirth.Replace(vbCr, "")

        strIDTrack = ""

        If MAG.Contains("?") Then
            strIDTrack = MAG.Substring(0, MAG.IndexOf("?"))
            MAG = MAG.Substring(MAG.IndexOf("?") + 1)
            strIDTrack = strIDTrack.PadRight(82)
        End If

        strIDTrack = strIDTrack.Replace(vbCr, "")
        '*******************************
        '** Parse the relevant data out
        '*******************************

        Dim intLengthCounter As Integer = 0
        Dim strFirstName As String = ""
        Dim strMiddleName As String = ""
        Dim strLastName As String = ""
        Dim strAddress As String = ""
        Dim strCity As String = ""
        Dim strState As String = ""
        Dim strZipCode As String = ""
        Dim strInfo As String
        If strName <> "" Then
            intTracksRead += 1
            '*******************
            '** Remove the DL
            '*******************
            strName = strName.Substring(1)

            ' The first character has already been dropped, so the next two characters are the
            ' state; '^' and '$' are stripped from them.
            strState = strName.Substring(0, 2)
            strName = strName.Substring(strState.Length)

            strState = strState.Replace("^", "")
            strState = strState.Replace("$", "")

            ' The city is at most 13 characters and ends before the first '^' after position 0.
            ' E.g. "SPRINGFIELD^D" keeps "SPRINGFIELD". The '^' stays at the front of the rest of
            ' the track.
            strCity = strName.Substring(0, 13)

            If strCity.IndexOf("^", 1) = -1 Then
                intLengthCounter = 0
            ElseIf Not strCity.Length > 13 Then
                intLengthCounter = 13 - strCity.IndexOf("^", 1)
            End If

            strCity = strCity.Substring(0, strCity.Length - intLengthCounter)
            strName = strName.Substring(strCity.Length)
            strCity = strCity.Replace("^", "")
            strCity = strCity.Replace("$", "")

            '**********************************************************
            '** This is one of the few times the marker byte isn't used
            '** Brute forcing the length of the field
            '**********************************************************

            strInfo = strName.Substring(0, 35)
            ' Searching from index 1 skips the '^' left from the city, so the field ends at the
            ' next '^'. E.g. "^DOE$JOHN$Q^123$MAIN ST^..." keeps "^DOE$JOHN$Q".
            intLengthCounter = 35 - strInfo.IndexOf("^", 1)
            strInfo = strInfo.Substring(0, strInfo.Length - intLengthCounter)
            strName = strName.Substring(strInfo.Length)

            strInfo = strInfo.Replace("^", "")
            Dim strNameArray() As String = strInfo.Split("$"c)

            ' The name is split at '$' as last, first and optional middle: "DOE$JOHN$Q" gives DOE,
            ' JOHN and Q. With no '$', index 1 fails and the first name stays "".
            strLastName = strNameArray(0)
            strFirstName = strNameArray(1)
            If strNameArray.GetUpperBound(0) > 1 Then
                strMiddleName = strNameArray(2)
            End If

            ' Whatever follows the name is the address. '^' is removed and '$' becomes a space, so
            ' "123$MAIN ST^" plus padding becomes "123 MAIN ST".
            strAddress = strName
            strAddress = strAddress.Replace("^", "")
            strAddress = strAddress.Replace("$", " ")
            strAddress = strAddress.Trim()

        End If

        Dim strIDNumber As String = ""
        Dim strExpirationDate As String = ""
        Dim strBirthDate As String = ""
        If strDateOfBirth <> "" Then
            intTracksRead += 1
            '*****************
            '** Remove the DA
            '*****************
            strDateOfBirth = strDateOfBirth.Substring(7)

            ' After dropping 7 characters, the first 14 hold the ID. Its first two characters also
            ' serve as a prefix, which ConvertNumberToLetter turns into a letter when numeric,
            ' e.g. "01" becomes "A".
            strIDNumber = strDateOfBirth.Substring(0, 14)

            Dim strDABDay As String = strDateOfBirth.Substring(0, 2)

            If IsNumeric(strDABDay) Then
                strDABDay = ConvertNumberToLetter(strDABDay)
            End If

            ' The ID ends before the first '=' after position 0. With no '=', the length check is
            ' negative and the 14 characters stay.
            intLengthCounter = 14 - strIDNumber.IndexOf("=", 1)
            If Not (strIDNumber.Length - intLengthCounter < 0) Then
                strIDNumber = strIDNumber.Substring(0, strIDNumber.Length - intLengthCounter)
            End If

            strIDNumber = strIDNumber.Substring(2)
            ' The date text restarts at the '=' after the ID. E.g. "011234567=251219900115" gives
            ' ID "A1234567" and, once '=' is removed, dates "251219900115".
            strDateOfBirth = strDateOfBirth.Substring(strIDNumber.Length + 2)

            strIDNumber = strIDNumber.Replace("^", "")
            strIDNumber = strIDNumber.Replace("$", "")
            strDateOfBirth = strDateOfBirth.Replace("=", "")

            strIDNumber = (strDABDay & strIDNumber).Trim()

            ' The first four date characters are the expiration field, and the rest moves on to
            ' the birth date.
            Dim strExpirationField As String = strDateOfBirth.Substring(0, 4)
            intLengthCounter = 4 - strExpirationField.IndexOf("^", 1)
            strDateOfBirth = strDateOfBirth.Substring(strExpirationField.Length)

            strExpirationField = strExpirationField.Replace("^", "")
            strExpirationField = strExpirationField.Replace("$", "")
            strExpirationField = strExpirationField.Replace("=", "")

            Dim strYear As String = strExpirationField.Substring(2)
            Dim strMonth As String = strExpirationField.Substring(0, 2)

            ' The parse text is characters 2-3, "1", then characters 0-1, so "2512" becomes
            ' "12/1/25". It is read under the current culture, and text that is not a date falls
            ' back to "1/1/9999".
            If IsDate(strYear & "/" & "1" & "/" & strMonth) Then
                strExpirationDate = Convert.ToDateTime(strYear & "/" & "1" & "/" & strMonth)
            Else
                strExpirationDate = "1/1/9999"
            End If

            ' Characters 0-3 are the year, 4-5 the month and 6-7 the day. "19900115" is tried as
            ' "01/15/1990", and the result is stored as text.
            strBirthDate = strDateOfBirth.Substring(0, 8)
            Dim strYear2 As String = strDateOfBirth.Substring(0, 4)
            Dim strMonth2 As String = strDateOfBirth.Substring(4, 2)
            Dim strDay As String = strDateOfBirth.Substring(6, 2)

            ' This uses chars 4-5 as the month, with chars 6-7 and the first four chars of the
            ' remaining date text.
            If IsDate(strMonth2 & "/" & strDay & "/" & strYear2) Then
                strBirthDate = Convert.ToDateTime(strMonth2 & "/" & strDay & "/" & strYear2)
            Else
                strBirthDate = Convert.ToDateTime("1/1/9999")
            End If

        End If

        Dim strSex As String = ""
        Dim Heigth As String = ""
        If strIDTrack <> "" Then
            intTracksRead += 1
            '*******************
            '** Remove the DAQ
            '*******************
            strIDTrack = strIDTrack.Substring(3)

            ' After the first three characters are dropped, ZIP is characters 0-4 plus '-' and
            ' characters 5-8, e.g. "123456789" gives "12345-6789".
            strZipCode = strIDTrack.Substring(0, 11)

            strZipCode = strZipCode.Substring(0, 5)
            strZipCode = strZipCode & "-" & strIDTrack.Substring(5, 4)


            ' Character 27 is the sex code. 'M' and 'F' are spelled out, and any other character
            ' is shown as it is.
            strSex = strIDTrack.Substring(27, 1)
            If strSex = "M" Then
                strSex = "Male"
            ElseIf strSex = "F" Then
                strSex = "Female"
            End If

            ' Height is the three characters right after the sex code.
            Heigth = strIDTrack.Substring(28, 3)

        End If

        ' Fields from tracks that were absent or failed to parse show as empty, and the track
        ' count shows how many tracks had text.
        strInfo = "First Name: " & strFirstName & vbCrLf
        strInfo = strInfo & "Middle Name: " & strMiddleName & vbCrLf
        strInfo = strInfo & "Last Name: " & strLastName & vbCrLf
        strInfo = strInfo & "Address: " & strAddress & vbCrLf
        strInfo = strInfo & "City: " & strCity & vbCrLf
        strInfo = strInfo & "State: " & strState & vbCrLf
        strInfo = strInfo & "Zip Code: " & strZipCode & vbCrLf
        strInfo = strInfo & "BirthDay: " & strBirthDate & vbCrLf
        strInfo = strInfo & "ExpirationDate: " & strExpirationDate & vbCrLf
        strInfo = strInfo & "Heigth: " & Heigth & vbCrLf
        strInfo = strInfo & "Sex: " & strSex & vbCrLf
        strInfo = strInfo & "IDNumber: " & strIDNumber & vbCrLf
        strInfo = strInfo & "Tracks Read: " & intTracksRead & vbCrLf

        txtResults.Text = strInfo
    End Sub

End Class
