' Builds a fixed-width text filing for a date range and writes it to disk. Each day is queried for
' customer/company pairs whose check totals reach a threshold. Each pair's transactions are loaded
' and summed, then written as a 3A main record and a 4A subject record. After the loop, if any day
' matched, 1A, 2A and 2B header records are built from the store location and placed first. The
' 9A, 9B and 9Z trailers, built from counters kept during the loop, go last. Every field goes
' through a PrepareText overload, which reduces characters with ConvertToAlphaNumeric and pads or
' cuts to an exact width, so each record lines up by position.
Imports PeldaLin
Imports ZaldaLia
Imports TCLocationBase
Imports System.IO
Imports System.Windows.Forms

#Region "Classes"
''' <summary>
''' Keeps the data helper and store location given to the constructor, and uses them to turn a date
''' range into one output file. Records built without a caught conversion error come to 1050
''' characters before the line break, whatever their type.
''' </summary>
Public Class CTR
#Region "Properties"
    ''' <summary>
    ''' Runs every query and is passed into each Transaction, Customer and Company object. It is set
    ''' only by the constructor.
    ''' </summary>
    Private data As PeldaLinHelper
    ''' <summary>
    ''' Built once per instance from the machine-wide common application data folder, a fixed
    ''' subfolder and the running application's product name. Output goes to its BSAFilings
    ''' subfolder, and because the field is public a caller can repoint it before calling
    ''' CreateElectronicCTR.
    ''' </summary>
    Public CommonDataPath As String = Path.Combine(
       Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
       "CyviNia", Application.ProductName)
    ''' <summary>
    ''' Supplies every header field plus the contact name and phone in each 3A record. It is first
    ''' used only once a matching pair or the header is reached.
    ''' </summary>
    Private StoreLocation As ZaldaLia.Location
#End Region

#Region "Internal Methods"
    ''' <summary>
    ''' Walks each day from StartDate to EndDate, keeping customer/company pairs whose summed check
    ''' totals that day are at least CTRMinimumAmount. It writes the file and shows a message, then
    ''' returns True whether or not any data matched. Any exception is rethrown to the caller. The
    ''' method runs on the UI thread and pumps messages as it goes.
    ''' </summary>
    Public Function CreateElectronicCTR(ByVal CTRMinimumAmount As Double, ByVal StartDate As Date, ByVal EndDate As Date) As Boolean
        Try
            Dim DV As DataSet
            Dim SQL As String
            Dim CTRThreshold As Double
            Dim FileContents As String = ""
            Dim FileHeader As String = ""
            Dim FileTrailer As String = ""
            Dim FileHeaderDate As String = ""
            Dim FileTrailerDate As String = ""
            Dim FromDate As Date
            Dim ToDate As Date

            ' Type2BRecordCount, Type1ARecordCount and Type2ARecordCount start at 1 and are
            ' written into the trailers as the count of each single header record.
            Dim Type2BRecordCount As Integer = 1
            Dim Total34ARecords As Integer = 0
            Dim TotalType2ARecords As Integer = 0
            Dim Total34BRecords As Integer = 0
            Dim TotalTypeE34B As Integer = 0

            Dim Type1ARecordCount As Integer = 1
            Dim Type2ARecordCount As Integer = 1
            Dim LineCount As Integer = 0
            Dim TotalTypeE34 As Integer = 0
            Dim TotalType2BRecords As Integer = 0
            Dim TotalType2ZRecords As Integer = 0

            ' One-letter ID type codes, chosen separately for the business branch and the consumer
            ' branch.
            Dim CheckOneIDType As Char
            Dim CheckTwoIDType As Char
            ' Reset to 0 on each day with matches and raised by one for each pair that has
            ' transactions. It serves as the five-digit sequence in both the 3A and 4A records, so
            ' numbering restarts each day: two pairs on one day are 00001 and 00002, and the first
            ' pair of the next day is 00001 again.
            Dim CountOfTransactions As Integer
            Dim TotalCashAmount As Double
            Dim TotalCashIn As Double
            Dim TotalCashOut As Double
            Dim TotalCashNonCash As Double
            Dim TotalForeignAmount As Double
            Dim TransactionCount As Integer
            Dim CheckDate As Date

            Dim CurrentUID As Integer = 0
            SQL = ""
            CTRThreshold = CTRMinimumAmount
            FileContents = ""
            FileHeaderDate = ""
            FileTrailerDate = ""
            FromDate = StartDate
            ToDate = EndDate
            Type2BRecordCount = 1
            Total34ARecords = 0
            TotalType2ARecords = 0
            Total34BRecords = 0
            TotalTypeE34B = 0
            Type1ARecordCount = 1
            Type2ARecordCount = 1
            LineCount = 0
            TotalTypeE34 = 0
            TotalType2BRecords = 0
            TotalType2ZRecords = 0

            'Get everything over the threshold for each day in the given range
            Dim dtRunDate As Date = FromDate
            ' The comparison includes any time part, so start and end values at midnight cover
            ' both ends inclusively; the first to the third of a month runs three days.
            Do While dtRunDate <= ToDate
                ' Lets the form repaint and handle input during the long per-day loop.
                Application.DoEvents()

                ' Groups the day's transactions, excluding those with status 99, by customer and
                ' company joined with a slash, and keeps groups whose summed check TotalAmount
                ' meets the threshold. With a threshold of 10000, checks of 6000 and 5000 for one
                ' pair sum to 11000 and are kept, while a single 9000 check is not. The time
                ' bounds run from midnight to 11:59:59 PM.
                SQL = "SELECT Transactions.CustomerID + '/' + Transactions.CompanyID AS UID FROM Transactions INNER JOIN Checks ON Transactions.CheckID = Checks.CheckID INNER JOIN Company ON Transactions.CompanyID = Company.CompanyID WHERE (Transactions.CurrentStatus <> 99 AND Transactions.TransDate BETWEEN '" & dtRunDate & " 12:00:00 AM' AND '" & dtRunDate & " 11:59:59 PM') GROUP BY Transactions.CustomerID + '/' + Transactions.CompanyID HAVING (SUM(Checks.TotalAmount) >= " & CTRThreshold & ")"
                ' Table 0 of the result holds one UID row per qualifying pair.
                DV = data.ExecuteDataset(data.GetConnectionString, SQL)
                If DV.Tables(0).Rows.Count > 0 Then
                    ' The header date is set on the first day with any match, and the trailer date
                    ' is overwritten on every such day. Together they give the first and last
                    ' active days for the 1A header. An empty header date after the loop means
                    ' nothing matched, and no file is written.
                    If FileHeaderDate = "" Then
                        FileHeaderDate = dtRunDate.Date
                    End If
                    FileTrailerDate = dtRunDate.Date
                    ' These are per-day totals, cleared before the day's pairs are processed.
                    CountOfTransactions = 0
                    TotalCashAmount = 0
                    TotalForeignAmount = 0
                    For CurrentUID = 0 To DV.Tables(0).Rows.Count - 1
                        Application.DoEvents()
                        Dim oTransaction As New Transaction(data)
                        Dim oCustomer As New Customer(data)
                        Dim TransSet() As Transaction

                        ' Splits the UID at its slashes: "123/45" gives customer "123" and company
                        ' "45". A UID with no slash makes Substring throw, and the Catch rethrows
                        ' it.
                        Dim sUID As String = DV.Tables(0).Rows(CurrentUID).Item("UID").ToString
                        Dim sCID As String = sUID.Substring(0, sUID.IndexOf("/"))
                        Dim sCpnyID As String = sUID.Substring(sUID.LastIndexOf("/") + 1)

                        ' The lookup takes the customer, the company from the UID and the day set here.
                        oTransaction.Customer = oCustomer.GetCustomer(sCID)
                        ' A fresh Company object loads the company named in the UID.
                        oTransaction.Company = New Company(data).GetCompanyNoImages(sCpnyID)
                        oTransaction.TransDate = dtRunDate
                        ' An empty result skips the pair entirely. No counter changes and no
                        ' record is written.
                        TransSet = oTransaction.FindNoImages

                        If TransSet.Length > 0 Then
                            CountOfTransactions += 1
                            TransactionCount = 0
                            TotalCashIn = 0
                            TotalCashOut = 0
                            TotalCashNonCash = 0
                            ' Sums every transaction for the pair: TransAmount goes into cash in,
                            ' TotalAmount into cash out and TransFee into TotalCashNonCash.
                            ' TransactionCount decides whether the 3A record is flagged as
                            ' aggregated.
                            For y As Integer = 0 To TransSet.GetUpperBound(0)
                                TransactionCount += 1
                                TotalCashIn += TransSet(y).Check.TransAmount
                                TotalCashOut += TransSet(y).Check.TotalAmount
                                TotalCashNonCash += TransSet(y).Check.TransFee
                                CheckDate = TransSet(y).Check.CheckDate
                            Next
                            ' Rounds to whole units, with halves going away from zero, so 10250.50
                            ' becomes 10251 and 10250.49 becomes 10250. Without this, the decimal
                            ' point would reach PrepareText and be turned into a space inside the
                            ' zero-filled amount field.
                            TotalCashIn = Math.Round(TotalCashIn, 0, MidpointRounding.AwayFromZero)
                            TotalCashOut = Math.Round(TotalCashOut, 0, MidpointRounding.AwayFromZero)
                            TotalCashAmount += TotalCashIn
                            TotalForeignAmount += TotalCashOut

                            'Increment record counters
                            Total34ARecords += 1
                            LineCount += 1

                            'START GENERATION OF SECTION C/D RECORDS
                            'Start main record
                            FileContents += PrepareText("3A", 2)
                            ' The integer becomes a string and is zero-filled on the left: 3
                            ' becomes "00003".
                            FileContents += PrepareText(CountOfTransactions, 5, "0", HorizontalAlignment.Right)
                            FileContents += PrepareText("A", 1) 'Initial filing for period covered
                            FileContents += PrepareText("0", 14, "0", HorizontalAlignment.Right) 'BSA ID
                            ' The date of the first transaction's check, written as month, day and
                            ' four-digit year with no separators, in eight characters.
                            FileContents += PrepareText(TransSet(0).Check.CheckDate.ToString("MMddyyyy"), 8)
                            ' "E" is padded with spaces to five characters when the pair has more
                            ' than one transaction. Otherwise the field is five blanks.
                            If TransactionCount > 1 Then
                                FileContents += PrepareText("E", 5) 'Aggregated
                            Else
                                FileContents += PrepareText("", 5) 'TransmissionReferenceNumber
                            End If
                            'Total Cash In
                            FileContents += PrepareText(TotalCashIn, 15, "0", HorizontalAlignment.Right)
                            FileContents += PrepareText("", 15) 'Amount in currency 1
                            FileContents += PrepareText("", 15) 'Amount in currency 2
                            FileContents += PrepareText("", 15) 'Amount in currency 3
                            'Total Cash In (Duplicate)
                            FileContents += PrepareText(TotalCashIn, 15, "0", HorizontalAlignment.Right)
                            FileContents += PrepareText("", 15) 'Amount in foreign currency 1
                            FileContents += PrepareText("", 15) 'Amount in foreign currency 2
                            FileContents += PrepareText("", 15) 'Amount in foreign currency 3
                            FileContents += PrepareText("", 15) 'Total Parnters/Benf residing outside of us
                            FileContents += PrepareText("", 15) 'Total Customer/Subject residing in foreign cc
                            FileContents += PrepareText("", 50) 'Foreign cc
                            FileContents += PrepareText("", 15) 'countryabbrptben
                            'Total Cash Out
                            FileContents += PrepareText(TotalCashOut, 15, "0", HorizontalAlignment.Right)
                            FileContents += PrepareText("", 15) 'Amount in currency 1
                            FileContents += PrepareText("", 15) 'Amount in currency 2
                            FileContents += PrepareText("", 15) 'Amount in currency 3
                            'Total Cash Out (Duplicate)
                            FileContents += PrepareText(TotalCashOut, 15, "0", HorizontalAlignment.Right)
                            FileContents += PrepareText("", 15) 'Amount in foreign currency 1
                            FileContents += PrepareText("", 15) 'Amount in foreign currency 2
                            FileContents += PrepareText("", 15) 'Amount in foreign currency 3
                            FileContents += PrepareText("", 15) 'Total Parnters/Benf residing outside of us
                            FileContents += PrepareText("", 15) 'Total Customer/Subject residing in foreign cc
                            FileContents += PrepareText("", 15)
                            FileContents += PrepareText("", 50) 'Foreign cc
                            FileContents += PrepareText("", 15) 'countryabbrptben
                            ' PrepareText turns punctuation into spaces and drops hyphens, so a
                            ' phone of "(555) 123-4567" is written as " 555  1234567" here. The
                            ' headers instead use ConvertAlphaToNumeric, which gives digits only.
                            FileContents += PrepareText(StoreLocation.Owner1, 55, " ", HorizontalAlignment.Left) 'TooManyCustName
                            FileContents += PrepareText(StoreLocation.Phone, 16) 'TooManyCustPhoneNumber
                            FileContents += PrepareText("", 6) 'TooManyCustPhoneEXT
                            ' The run date stands as the signature date.
                            FileContents += PrepareText(Today.ToString("MMddyyyy"), 8) 'FormSignatureDate
                            FileContents += PrepareText("", 475) 'Filler
                            FileContents += PrepareText("", 10) 'EndOfRecord
                            FileContents += vbNewLine
                            'End main record

                            'Increment record counters
                            TotalType2ARecords += 1
                            ' TotalType2ARecords and TotalTypeE34 also rise once per pair and feed
                            ' the trailers.
                            TotalTypeE34 += 1

                            'Start C/D header record
                            FileContents += PrepareText("4A", 2)
                            FileContents += PrepareText(CountOfTransactions, 5, "0", HorizontalAlignment.Right)
                            FileContents += PrepareText("A", 1)
                            If CountOfTransactions > 1 Then
                                FileContents += PrepareText("X", 1)
                            Else
                                FileContents += PrepareText("A", 1)
                            End If
                            ' Business customers get section C, with address, phone, DOB and ID
                            ' taken from the Company and the name from the customer's FirstName.
                            ' Consumers get section D, filled entirely from the Customer. A type
                            ' matching neither case adds no section fields, leaving the record at
                            ' 218 characters.
                            Select Case TransSet(0).Customer.CustomerType
                                Case Customer.CustomerTypes.Business
                                    '------SECTION C START------
                                    FileContents += PrepareText(TransSet(0).Customer.FirstName, 150) 'NonIndName
                                    FileContents += PrepareText("X", 1) 'NonIndNameUnknownInd
                                    FileContents += PrepareText("", 1) 'NIFamilyLastUnknownInd
                                    FileContents += PrepareText("", 35) 'NIFamilyFirstName
                                    FileContents += PrepareText("X", 1) 'NIFamilyFirstUnknownInd
                                    FileContents += PrepareText("", 35) 'NIFamilyMiddleName
                                    FileContents += PrepareText("", 35) 'NIFamilySuffix
                                    FileContents += PrepareText("", 1) 'GenderInd
                                    FileContents += PrepareText("", 150) 'TradingName
                                    FileContents += PrepareText("", 30) 'OccupationNAICS
                                    FileContents += PrepareText("", 6) 'DOBLocation
                                    FileContents += PrepareText(TransSet(0).Company.Address1, 100) 'Address
                                    ' Each address part is followed by a one-character unknown
                                    ' flag: "X" when the part is blank after trimming, otherwise a
                                    ' space.
                                    If TransSet(0).Company.Address1.Trim = "" Then
                                        FileContents += PrepareText("X", 1)
                                    Else
                                        FileContents += PrepareText("", 1)
                                    End If
                                    FileContents += PrepareText(TransSet(0).Company.City, 50) 'City
                                    If TransSet(0).Company.City.Trim = "" Then
                                        FileContents += PrepareText("X", 1)
                                    Else
                                        FileContents += PrepareText("", 1)
                                    End If
                                    FileContents += PrepareText(TransSet(0).Company.State, 3) 'StateCodeUSOrROW
                                    If TransSet(0).Company.State.Trim = "" Then
                                        FileContents += PrepareText("X", 1)
                                    Else
                                        FileContents += PrepareText("", 1)
                                    End If
                                    FileContents += PrepareText(TransSet(0).Company.ZipCode, 9) 'Zip
                                    If TransSet(0).Company.ZipCode.Trim = "" Then
                                        FileContents += PrepareText("X", 1)
                                    Else
                                        FileContents += PrepareText("", 1)
                                    End If
                                    FileContents += PrepareText("US", 2) 'Country
                                    FileContents += PrepareText("", 1) 'CountryUnknown
                                    ' The TIN keeps only ASCII letters and digits, so "12-34 5"
                                    ' becomes "12345". When nothing is left, the unknown flag is
                                    ' "X". The type letter is "A" in this branch either way.
                                    FileContents += PrepareText(RemoveNonAlphaNumericChars(TransSet(0).Customer.SSN), 25)
                                    If RemoveNonAlphaNumericChars(TransSet(0).Customer.SSN) = "" Then
                                        FileContents += PrepareText("X", 1) 'TINUnknown
                                        FileContents += PrepareText("A", 1) 'TINtype
                                    Else
                                        FileContents += PrepareText("", 1) 'TINUnknown
                                        FileContents += PrepareText("A", 1) 'TINtype
                                    End If
                                    ' A value that IsDate accepts is reformatted as eight
                                    ' characters. Anything else leaves eight blanks and sets the
                                    ' unknown flag.
                                    If IsDate(TransSet(0).Company.DOB) Then
                                        FileContents += PrepareText(CDate(TransSet(0).Company.DOB).ToString("MMddyyyy"), 8) 'DateOfBirth
                                        FileContents += PrepareText("", 1) 'DOBUnknown
                                    Else
                                        FileContents += PrepareText("", 8) 'DateOfBirth
                                        FileContents += PrepareText("X", 1) 'DOBUnknown
                                    End If
                                    FileContents += PrepareText(TransSet(0).Company.Phone, 16) 'PHoneNumberOne
                                    FileContents += PrepareText("", 6) 'PhoneEXTOne
                                    FileContents += PrepareText("", 50) 'ERCNumber
                                    ' Maps the ID description to a code, with unmatched text
                                    ' falling to "A". The consumer branch falls back to "B". Only
                                    ' a "Z" code writes the description into the 50-character text
                                    ' field: "Other" writes "Other", while "Passport" gives "C"
                                    ' and a blank text field.
                                    CheckOneIDType = "B" 'IDType
                                    Select Case TransSet(0).Company.IDType
                                        Case "Drivers License"
                                            CheckOneIDType = "B"
                                        Case "State ID Card"
                                            CheckOneIDType = "B"
                                        Case "Account Number"
                                            CheckOneIDType = "Z"
                                        Case "Passport"
                                            CheckOneIDType = "C"
                                        Case "Resident Alien Card"
                                            CheckOneIDType = "D"
                                        Case "Other"
                                            CheckOneIDType = "Z"
                                        Case Else
                                            CheckOneIDType = "A"
                                    End Select
                                    FileContents += PrepareText(CheckOneIDType, 1)
                                    If CheckOneIDType = "Z" Then FileContents += PrepareText(TransSet(0).Company.IDType, 50) Else FileContents += PrepareText("", 50)
                                    'IDIssuer (state abbreviation)
                                    Dim strState As String = TransSet(0).Company.IssuedBy
                                    ' An IssuedBy value with a space keeps the first two letters
                                    ' of its last word, upper-cased: "State of Texas" becomes
                                    ' "TE". A shorter last word is kept whole, and a trailing
                                    ' space leaves it blank. A value without a space is used as
                                    ' it stands, cut to 3 characters.
                                    If strState.Contains(" ") Then
                                        strState = strState.Substring(strState.LastIndexOf(" ") + 1)
                                        strState = Left(strState, 2).ToUpper
                                    End If
                                    FileContents += PrepareText(strState, 3)
                                    FileContents += PrepareText("US", 2)
                                    ' The ID number is cut to 24 characters after punctuation
                                    ' becomes spaces and hyphens are dropped.
                                    FileContents += PrepareText(TransSet(0).Company.IDNumber, 24)
                                    ' The same rounded totals as in the 3A record, zero-filled to
                                    ' 15 characters.
                                    FileContents += PrepareText(TotalCashIn, 15, "0", HorizontalAlignment.Right) 'AmountOfUSCurrencyIn
                                    FileContents += PrepareText(TotalCashOut, 15, "0", HorizontalAlignment.Right) 'AmountOfUSCurrencyOut
                                    '------SECTION C END------
                                Case Customer.CustomerTypes.Consumer
                                    '------SECTION D START------
                                    FileContents += PrepareText(TransSet(0).Customer.LastName, 150)
                                    FileContents += PrepareText("", 1)
                                    FileContents += PrepareText("", 1)
                                    FileContents += PrepareText(TransSet(0).Customer.FirstName, 35)
                                    FileContents += PrepareText("", 1)
                                    FileContents += PrepareText("", 35)
                                    FileContents += PrepareText("", 35)
                                    ' Male gives "A", female gives "B", and any other value gives
                                    ' "C".
                                    If TransSet(0).Customer.Sex = Customer.Sexes.Male Then
                                        FileContents += PrepareText("A", 1)
                                    Else
                                        If TransSet(0).Customer.Sex = Customer.Sexes.Female Then
                                            FileContents += PrepareText("B", 1)
                                        Else
                                            FileContents += PrepareText("C", 1)
                                        End If
                                    End If
                                    FileContents += PrepareText("", 150)
                                    FileContents += PrepareText("", 30)
                                    FileContents += PrepareText("", 6)
                                    'address
                                    FileContents += PrepareText(TransSet(0).Customer.Address1, 100)
                                    ' This branch uses the Visual Basic Trim function, which
                                    ' treats Nothing as an empty string, to decide the unknown
                                    ' flag.
                                    If Trim(TransSet(0).Customer.Address1) = "" Then
                                        FileContents += PrepareText("X", 1)
                                    Else
                                        FileContents += PrepareText("", 1)
                                    End If

                                    FileContents += PrepareText(TransSet(0).Customer.City, 50)
                                    If Trim(TransSet(0).Customer.City) = "" Then
                                        FileContents += PrepareText("X", 1)
                                    Else
                                        FileContents += PrepareText("", 1)
                                    End If
                                    FileContents += PrepareText(TransSet(0).Customer.State, 3)
                                    If Trim(TransSet(0).Customer.State) = "" Then
                                        FileContents += PrepareText("X", 1)
                                    Else
                                        FileContents += PrepareText("", 1)
                                    End If
                                    FileContents += PrepareText(TransSet(0).Customer.ZipCode, 9) 'Zip
                                    If Trim(TransSet(0).Customer.ZipCode) = "" Then
                                        FileContents += PrepareText("X", 1)
                                    Else
                                        FileContents += PrepareText("", 1)
                                    End If
                                    FileContents += PrepareText("US", 2) 'Country
                                    FileContents += PrepareText("", 1) 'CountryUnknown
                                    FileContents += PrepareText(RemoveNonAlphaNumericChars(TransSet(0).Customer.SSN), 25) 'TIN
                                    ' The same TIN rule as the business branch, except that the
                                    ' type letter is always "B".
                                    If RemoveNonAlphaNumericChars(TransSet(0).Customer.SSN) = "" Then
                                        FileContents += PrepareText("X", 1)
                                        FileContents += PrepareText("B", 1)
                                    Else
                                        FileContents += PrepareText("", 1)
                                        FileContents += PrepareText("B", 1)
                                    End If
                                    If IsDate(TransSet(0).Customer.DOB) = True Then
                                        FileContents += PrepareText(CDate(TransSet(0).Customer.DOB).ToString("MMddyyyy"), 8)
                                        FileContents += PrepareText("", 1)
                                    Else
                                        FileContents += PrepareText("", 8)
                                        FileContents += PrepareText("X", 1)
                                    End If
                                    'Phone
                                    FileContents += PrepareText(TransSet(0).Customer.HomePhone, 16)
                                    FileContents += PrepareText("", 6)
                                    FileContents += PrepareText("", 50) 'ERCNumber
                                    ' The same mapping as the business branch, except that
                                    ' unmatched text falls back to "B" here.
                                    CheckTwoIDType = "B" 'IDType
                                    Select Case TransSet(0).Customer.IDType
                                        Case "Drivers License"
                                            CheckTwoIDType = "B"
                                        Case "State ID Card"
                                            CheckTwoIDType = "B"
                                        Case "Account Number"
                                            CheckTwoIDType = "Z"
                                        Case "Passport"
                                            CheckTwoIDType = "C"
                                        Case "Resident Alien Card"
                                            CheckTwoIDType = "D"
                                        Case "Other"
                                            CheckTwoIDType = "Z"
                                        Case Else
                                            CheckTwoIDType = "B"
                                    End Select
                                    FileContents += PrepareText(CheckTwoIDType, 1)
                                    If CheckTwoIDType = "Z" Then FileContents += PrepareText(TransSet(0).Customer.IDType, 50) Else FileContents += PrepareText("", 50)
                                    'IDIssuer (state abbreviation)
                                    Dim strState As String = TransSet(0).Customer.IssuedBy
                                    ' Same rule as the business branch: the last word's first two
                                    ' letters, upper-cased.
                                    If strState.Contains(" ") Then
                                        strState = strState.Substring(strState.LastIndexOf(" ") + 1)
                                        strState = Left(strState, 2).ToUpper
                                    End If
                                    FileContents += PrepareText(strState, 3)
                                    FileContents += PrepareText("US", 2)
                                    FileContents += PrepareText(TransSet(0).Customer.IDNumber, 24)


                                    FileContents += PrepareText(TotalCashIn, 15, "0", HorizontalAlignment.Right) 'AmountOfUSCurrencyIn
                                    FileContents += PrepareText(TotalCashOut, 15, "0", HorizontalAlignment.Right) 'AmountOfUSCurrencyOut
                                    '------SECTION D END------
                            End Select
                            ' Both branches end with 199 blank description characters and a
                            ' 10-character blank end marker, which brings either section to the
                            ' full record width.
                            FileContents += PrepareText("", 199) 'ForeignDescriptionText
                            FileContents += PrepareText("", 10) 'EndOfRecord
                            FileContents += vbNewLine
                        End If
                    Next
                Else
                    'No transactions.
                End If
                ' AddDays keeps any time part, so each step lands on the same clock time the next
                ' day.
                dtRunDate = dtRunDate.AddDays(1)
            Loop
            'Output

            If FileHeaderDate <> "" Then
                ' The 1A record is built from the store location. Phone and TIN go through
                ' ConvertAlphaToNumeric so that only digits remain, and "(555) 123-4567" becomes
                ' "5551234567".
                FileHeader = PrepareText("1A", 2) 'RecordType
                FileHeader += PrepareText(StoreLocation.CompanyName, 150) 'FinConnectUsers or Store we write for
                FileHeader += PrepareText(StoreLocation.Address1, 100) 'FinConnectUserssAddress
                FileHeader += PrepareText(StoreLocation.City, 50) 'FinConnectUserssCity
                FileHeader += PrepareText(StoreLocation.State, 3) 'FinConnectUserssState
                FileHeader += PrepareText(StoreLocation.ZipCode, 9) 'FinConnectUserssZIPCODe
                FileHeader += PrepareText("US", 2) 'FinConnectCountry
                FileHeader += PrepareText(ConvertAlphaToNumeric(StoreLocation.Phone), 16) 'FinConnectPhoneNumber
                FileHeader += PrepareText(StoreLocation.Owner1, 150) 'FinConnectContactName
                FileHeader += PrepareText(ConvertAlphaToNumeric(StoreLocation.FinCENTIN), 25) 'FinCEnctTIN
                ' The dates were stored as strings and are parsed back with CDate, so the round
                ' trip relies on the current culture's date format.
                FileHeader += PrepareText(CDate(FileHeaderDate).ToString("MMddyyyy"), 8) 'FileActivityStartDate
                FileHeader += PrepareText(CDate(FileTrailerDate).ToString("MMddyyyy"), 8) 'FileActivityEndDate
                FileHeader += PrepareText(StoreLocation.FinCENTCC, 8)
                FileHeader += PrepareText("", 3) 'FileCreationNumber
                FileHeader += PrepareText("", 502) 'Filler
                FileHeader += PrepareText("", 4) 'ReporterTimeZone
                FileHeader += PrepareText("", 10) 'EndOfRecord
                FileHeader += vbNewLine
                ' "D" is padded to "D " in the two-character filer type field.
                FileHeader += PrepareText("2A", 2) 'Record Type
                FileHeader += PrepareText("D", 2) 'BSA Filer Type
                FileHeader += PrepareText(StoreLocation.CompanyName, 150) 'FinConnectUsers or Store we write for
                FileHeader += PrepareText(StoreLocation.Address1, 100) 'FinConnectUserssAddress
                FileHeader += PrepareText(StoreLocation.City, 50) 'FinConnectUserssCity
                FileHeader += PrepareText(StoreLocation.State, 3) 'FinConnectUserssState
                FileHeader += PrepareText(StoreLocation.ZipCode, 9) 'FinConnectUserssZIPCODe
                FileHeader += PrepareText(ConvertAlphaToNumeric(StoreLocation.FEIN), 25) 'FEIN
                FileHeader += PrepareText(StoreLocation.FinCENTCC, 8) 'FinCENTCC
                FileHeader += PrepareText("", 691) 'Filler
                FileHeader += PrepareText("", 10) 'EndOfRecord
                FileHeader += vbNewLine
                ' StoreNumber is zero-filled to ten characters, so "42" becomes "0000000042". Here
                ' the FEIN is cut to 9 characters, while the 2A record gives it 25.
                FileHeader += PrepareText("2B", 2) 'Record Type
                FileHeader += PrepareText(StoreLocation.StoreNumber, 10, "0", HorizontalAlignment.Right) 'InternalControlNumber
                FileHeader += PrepareText("D", 2) 'BSA Filer Type ("C"= Casino, "D"=MSb)
                FileHeader += PrepareText(StoreLocation.CompanyName, 150) 'companyname
                FileHeader += PrepareText("", 150) 'trading Name
                FileHeader += PrepareText(ConvertAlphaToNumeric(StoreLocation.FEIN), 9) 'fein or fingCENTInTIN
                FileHeader += PrepareText(StoreLocation.Address1, 100) 'StoreAddress
                FileHeader += PrepareText(StoreLocation.City, 50) 'StoreCity
                FileHeader += PrepareText(StoreLocation.State, 3) 'Store State
                FileHeader += PrepareText(StoreLocation.ZipCode, 9) 'Store ZIP
                FileHeader += PrepareText("C", 1) 'Country Code Store
                FileHeader += PrepareText("", 50) 'CountryName
                FileHeader += PrepareText("", 1) 'NAICSCodeUnknown
                FileHeader += PrepareText("", 50) 'NAICSCode
                FileHeader += PrepareText("", 1) 'TypeUnknown
                FileHeader += PrepareText("", 10) 'Type
                FileHeader += PrepareText("", 442) 'Filler
                FileHeader += PrepareText("", 10) 'EndOfRecord
                FileHeader += vbNewLine

                FileTrailer = ""
                ' Each count is zero-filled to seven digits. The filler "0" goes through the
                ' space-padding overload, so the result is one zero followed by 1009 spaces.
                FileTrailer += PrepareText("9A", 2) 'Record Type
                FileTrailer += PrepareText(Total34ARecords, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(TotalType2ARecords, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(Total34BRecords, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(TotalTypeE34B, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText("0", 1010) 'Filler
                FileTrailer += PrepareText("0", 10) 'EndOfRecord
                FileTrailer += vbNewLine
                ' The leading 1 matches the single 2B record written above.
                FileTrailer += PrepareText("9B", 2) 'Record Type
                FileTrailer += PrepareText(Type2BRecordCount, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(Total34ARecords, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(TotalType2ARecords, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(Total34BRecords, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(TotalTypeE34B, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText("0", 1003) 'Filler
                FileTrailer += PrepareText("0", 10) 'EndOfRecord
                FileTrailer += vbNewLine

                ' With three pairs written, the counts read 0000001, 0000001, 0000003, 0000003,
                ' 0000000 and 0000000.
                FileTrailer += PrepareText("9Z", 2) 'Record Type
                FileTrailer += PrepareText(Type1ARecordCount, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(Type2ARecordCount, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(LineCount, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(TotalTypeE34, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(TotalType2BRecords, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText(TotalType2ZRecords, 7, "0", HorizontalAlignment.Right) 'Record Description
                FileTrailer += PrepareText("", 996) 'filler
                FileTrailer += PrepareText("", 10) 'EndOfRecord
                FileTrailer += vbNewLine
                ' The records are assembled as headers, then the per-pair records, then the
                ' trailers.
                FileContents = FileHeader & FileContents & FileTrailer

                ' The name combines "BCTRST.", the date and the time with a twelve-hour hour, then
                ' the company name. The name has its spaces removed, punctuation turned into
                ' spaces and letters upper-cased, so "Main St.Cash" becomes "MAINST CASH".
                Dim FileName As String = "BCTRST." & Today.ToString("yyyyMMdd") & Now.ToString("hhmmss") & "." & ConvertToAlphaNumeric(StoreLocation.CompanyName.Replace(" ", "")).ToUpper
                Dim OutPath As String = Path.Combine(CommonDataPath, "BSAFilings")
                ' CreateDirectory also creates any missing parent folders.
                If Directory.Exists(OutPath) = False Then
                    Directory.CreateDirectory(OutPath)
                End If
                Dim OutFileName As String = Path.Combine(OutPath, FileName)
                If File.Exists(OutFileName) = True Then
                    File.Delete(OutFileName)
                End If
                ' Every PrepareText field has been reduced to ASCII letters, digits and spaces, so
                ' the file content is plain ASCII with a line break after each record.
                Dim sw As StreamWriter = File.CreateText(OutFileName)
                sw.Write(FileContents)
                sw.Close()
                ' Opens the output folder in Explorer, but only on Windows NT platforms.
                Dim ProcessToLaunch As New Process()
                ProcessToLaunch.StartInfo = New ProcessStartInfo("explorer.exe", Path.GetDirectoryName(OutFileName))
                If Environment.OSVersion.Platform = PlatformID.Win32NT Then ProcessToLaunch.Start()
                MessageBox.Show("Number of forms processed: " & LineCount & ".", "Export Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("No records match the necessary criteria to fulfill the requirements of this report", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Blank input returns the full width in spaces. Otherwise the text is reduced with
    ''' ConvertToAlphaNumeric, cut to the width and padded on the right with spaces: "AB-C" at width
    ''' 5 becomes "ABC  ". Any exception returns an empty string.
    ''' </summary>
    Private Function PrepareText(ByVal Input As String, ByVal Padding As Integer) As String
        Try
            If Input = "" Then
                Return Space(Padding)
            End If
            Input = ConvertToAlphaNumeric(Input)
            If Input.Length > Padding Then
                Input = Input.Substring(0, Padding)
            End If
            Return Input.PadRight(Padding)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Works like the two-argument overload but pads with PaddingChar. Empty input still yields
    ''' spaces and not PaddingChar.
    ''' </summary>
    Private Function PrepareText(ByVal Input As String, ByVal Padding As Integer, ByVal PaddingChar As Char) As String
        Try
            If Input = "" Then
                Return Space(Padding)
            End If
            Input = ConvertToAlphaNumeric(Input)
            If Input.Length > Padding Then
                Input = Input.Substring(0, Padding)
            End If
            Return Input.PadRight(Padding, PaddingChar)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Right alignment pads on the left, which gives zero-filled numbers, and Left pads on the
    ''' right. Empty input yields spaces whatever the PaddingChar, while numbers arrive as text such
    ''' as "0" and are always filled. Numeric arguments reach this String parameter through implicit
    ''' conversion, so 3 arrives as "3".
    ''' </summary>
    Private Function PrepareText(ByVal Input As String, ByVal Padding As Integer, ByVal PaddingChar As Char, ByVal Justify As HorizontalAlignment) As String
        Try
            If Input = "" Then
                Return Space(Padding)
            End If
            Input = ConvertToAlphaNumeric(Input)
            If Input.Length > Padding Then
                Input = Input.Substring(0, Padding)
            End If
            Select Case Justify
                Case HorizontalAlignment.Right
                    Return Input.PadLeft(Padding, PaddingChar)
                Case HorizontalAlignment.Left
                    Return Input.PadRight(Padding, PaddingChar)
            End Select
        Catch ex As Exception
            Return ""
        End Try

    End Function


    ''' <summary>
    ''' Any character IsNumeric accepts is kept, leading zeros included. A string with no digits
    ''' makes CLng throw, which returns 0.
    ''' </summary>
    Private Function ConvertAlphaToNumeric(ByVal Input As String) As String
        ' The format string of zeros, as wide as the digit string, restores leading zeros that
        ' CLng drops: "0123" becomes 123, which formats back to "0123". A digit string too large
        ' for a Long also throws.
        Try
            Dim j As String = ""
            Dim i As Integer = 0
            For i = 0 To Input.Length - 1
                If IsNumeric(Input.Substring(i, 1)) Then
                    j += Input.Substring(i, 1)
                End If
            Next
            Return CLng(j).ToString(New String("0"c, j.Length))
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Keeps ASCII digits (48 to 57), upper-case letters (65 to 90) and lower-case letters (97 to
    ''' 122), drops hyphens (45) and turns every other character into a space. "A.B-C 1" therefore
    ''' becomes "A BC 1", and the output is shorter than the input only by the number of hyphens.
    ''' </summary>
    Private Function ConvertToAlphaNumeric(ByVal Input As String) As String
        Try
            Dim j As String = ""
            Dim i As Integer = 0
            For i = 0 To Input.Length - 1
                Dim k As Integer = Asc(Input.Substring(i, 1))
                If k >= 48 AndAlso k <= 57 Then
                    j += Input.Substring(i, 1)
                ElseIf k >= 65 AndAlso k <= 90 Then
                    j += Input.Substring(i, 1)
                ElseIf k >= 97 AndAlso k <= 122 Then
                    j += Input.Substring(i, 1)
                ElseIf k = 45 Then
                    j += ""
                Else
                    j += " "
                End If
            Next
            Return j
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Keeps only ASCII letters and digits and drops everything else without adding spaces. The
    ''' empty result decides the TIN unknown flag.
    ''' </summary>
    Private Function RemoveNonAlphaNumericChars(ByVal strString As String) As String
        Dim i As Integer = 0
        Dim j As String = ""
        For i = 0 To strString.Length - 1
            Dim p As Integer = Asc(strString.Substring(i, 1))
            If p >= 48 AndAlso p <= 57 Then
                j += strString.Substring(i, 1)
            ElseIf p >= 65 AndAlso p <= 90 Then
                j += strString.Substring(i, 1)
            ElseIf p >= 97 AndAlso p <= 122 Then
                j += strString.Substring(i, 1)
            End If
        Next
        Return j
    End Function
#End Region

#Region "Class Contructors"
    ''' <summary>
    ''' Both arguments are stored without checks and are used on the first day with matches or when
    ''' the header is built.
    ''' </summary>
    Public Sub New(ByVal dataObject As PeldaLinHelper, ByVal sl As ZaldaLia.Location)
        data = dataObject
        StoreLocation = sl
    End Sub
#End Region
End Class
#End Region
