''' <summary>
''' Module-wide state and helpers for screening customers and maintaining the database. ValidateOFAC
''' and VerifyID read the public connection flags, SystemOptions and StoreLocation, so these must be
''' set before either is called. ParseIDResults turns an XML identity-check reply into an IDResults
''' structure through a DataSet. GetToday reads the current date from the database using the
''' expression held in dateSelector, and ClearDatabase empties every user table except a fixed
''' keep-list. Every routine except VerifyID logs a failure and returns a fallback value instead of
''' throwing.
''' </summary>
Module mdlMain


#Region " Public Declarations "

#End Region

#Region " Public Variables "
    ''' <summary>
    ''' Read by VerifyID, which uses its UseCheckGuard flag and passes it to the CheckGuard ID call;
    ''' it must be assigned before VerifyID runs, or the member access throws.
    ''' </summary>
    Public StoreLocation As ZaldaLia.Location
    ''' <summary>
    ''' ValidateOFAC reads DisableOFAC from this; because VB's And evaluates every operand, a
    ''' Nothing value here throws even when offline, and the catch turns that into
    ''' OFACResults.Error.
    ''' </summary>
    Public SystemOptions As ZaldaLia.SystemOptions
    Public Database As String
    ''' <summary>
    ''' Both flags gate ValidateOFAC: the OFAC check only runs when connected and not working
    ''' offline.
    ''' </summary>
    Public InetConnected As Boolean
    Public WorkingOffline As Boolean

#End Region

#Region " Global Constants "

#End Region

    ''' <summary>
    ''' SQL expression appended to "SELECT " by GetToday(IncludeTime); it must be a valid expression
    ''' for the current database type, otherwise the query fails and GetToday falls back to the
    ''' local date.
    ''' </summary>
    Public dateSelector As String

#Region "OFAC Validation"

    ''' <summary>
    ''' Returns Passed when no match is found or when a user with override permission accepts the
    ''' match. It returns Failed when the user declines or lacks that permission. It returns Error
    ''' when the check is disabled or offline, when fetching details throws, or when anything else
    ''' throws.
    ''' </summary>
    Public Function ValidateOFAC(ByVal frmParent As Form, ByVal CustomerFirst As String, ByVal CustomerLast As String) As OFACResults

        Try

            ' And evaluates all three operands, so SystemOptions is read even when not connected.
            If InetConnected And Not WorkingOffline And Not SystemOptions.DisableOFAC Then
                Dim chkGuard As New CheckGuard1.CheckGuard
                Dim OFACData() As CheckGuardAPI.CheckGuard1.sOFACData = Nothing
                Dim OFACValidate As Boolean = False
                Dim loc As CheckGuardAPI.CheckGuard1.Location
                Dim msgresult As MsgBoxResult

                loc = GetStoreInfo()

                ' Timeout is set before either CheckGuard call so that it applies to both the
                ' quick check and the detail lookup.
                chkGuard.Timeout = 10000
                ' The quick check only answers whether a possible match exists; full match records
                ' are fetched later, and only if the user asks to see them.
                OFACValidate = chkGuard.CheckOFACQuick(CustomerFirst, CustomerLast, loc)

                If OFACValidate Then
                    Dim FormOFAC As frmOFACResults
                    ' MessageBox.Show returns a DialogResult, and comparing it with
                    ' MsgBoxResult.Yes works because both enums give Yes and No the same numeric
                    ' values.
                    msgresult = MessageBox.Show("WARNING:" & vbCrLf & vbCrLf & "A possible match has been made on the OFAC watchlist." & vbCrLf & vbCrLf & "Would you like to see the details?", "OFAC Match", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    If msgresult = MsgBoxResult.Yes Then
                        Try
                            ' A failure fetching details returns Error at once, so the override
                            ' prompt below is never reached in that case.
                            OFACData = chkGuard.CheckOFACNew(CustomerFirst, CustomerLast, loc)
                        Catch ex As Exception
                            Return OFACResults.Error
                        End Try

                        ' When the detail call returns Nothing, no results form is shown, but the
                        ' pass/fail decision below still runs.
                        If Not IsNothing(OFACData) Then
                            FormOFAC = New frmOFACResults
                            FormOFAC.SetOFACData(OFACData)
                            FormOFAC.ShowDialog(frmParent)
                        End If
                    End If
                    ' Whether or not details were viewed, a match always ends here. Users with the
                    ' override permission may continue, and their default button is No; everyone
                    ' else is told and gets Failed.
                    If FCSecurity.CheckUserAccess(NortaVia.ePermissions.MoneyServicesOFACOverride) Then
                        msgresult = MessageBox.Show("This customer failed the OFAC validation" & vbCrLf & TranslateText("Would you like to continue anyway") & "?", "OFAC Validation Failure", MessageBoxButtons.YesNo, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button2)
                        ' Answering Yes falls through to the Passed return below, so an overridden
                        ' match is reported the same way as a clean check.
                        If msgresult = MsgBoxResult.No Then Return OFACResults.Failed
                    Else
                        MessageBox.Show("This customer failed the OFAC validation", "OFAC Validation Failure", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        Return OFACResults.Failed
                    End If
                End If

                Return OFACResults.Passed
            Else
                ' A disabled or unreachable check is reported as Error rather than Passed, so
                ' callers can tell it apart from a real pass.
                Return OFACResults.Error
            End If
        Catch ex As Exception
            LogError(Nothing, ex, ex.Message, "MelvaLor Error", True, True, False)
            Return OFACResults.Error
        End Try
    End Function

    ''' <summary>
    ''' The first branch runs when both ID verification access and StoreLocation.UseCheckGuard are
    ''' on, and returns the CheckGuard API verdict. The second opens the verification web page and
    ''' returns True. The third returns True for users holding both MoneyServices and AddCustomer.
    ''' If no branch applies, the function ends without a Return and yields False, the Boolean
    ''' default.
    ''' </summary>
    Public Function VerifyID(ByVal owner As Form, ByVal IDInfo As CheckGuardAPI.CheckGuard1.IDInformation) As Boolean
        Try
            If FCSecurity.CheckSystemAccess(NortaVia.eSystemOptions.UseIDVerification) And StoreLocation.UseCheckGuard Then
                Dim chkguard As New CheckGuardAPI.CheckGuardAPI
                Return chkguard.VerifyID(StoreLocation, IDInfo)
            End If
            ' This is reached only when the first condition was false, so it holds whenever ID
            ' verification access is on without CheckGuard, or CheckGuard is off for the store.
            If FCSecurity.CheckSystemAccess(NortaVia.eSystemOptions.UseIDVerification) Or Not StoreLocation.UseCheckGuard Then
                LaunchBrowser("http://www.idverify.example/MoneyServices/IDVerificationServices.aspx")
                Return True
            End If
            If FCSecurity.CheckUserAccess(NortaVia.ePermissions.MoneyServices) And FCSecurity.CheckUserAccess(NortaVia.ePermissions.AddCustomer) Then
                Return True
            End If
        Catch ex As Exception
            ' Unlike the other routines here, exceptions are passed on to the caller rather than
            ' logged.
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Returns Nothing when any required section is absent or malformed. The General,
    ''' AuthenticationScoreSet, CheckPoint, DriverLicenseDetail and LevelOne tables must exist, and
    ''' their first rows must be present. Sections that are absent leave their arrays empty rather
    ''' than Nothing.
    ''' </summary>
    Public Function ParseIDResults(ByVal xmlResults As String) As CheckGuardAPI.CheckGuard1.IDResults

        Try
            Dim objXMLdoc As New Xml.XmlDocument
            Dim Results As New CheckGuardAPI.CheckGuard1.IDResults
            ' The arrays start as zero-length so that callers receive empty arrays, not Nothing,
            ' when the reply has no such section.
            Dim SSN() As CheckGuardAPI.CheckGuard1.SSNDetail = {}
            Dim SSNIssueDate As New CheckGuardAPI.CheckGuard1.SSNIssue
            Dim SSNVal As New CheckGuardAPI.CheckGuard1.SSNValidation
            Dim PrevAdd() As CheckGuardAPI.CheckGuard1.PreviousAddresses = {}
            Dim DLInfo As New CheckGuardAPI.CheckGuard1.DLDetail
            Dim Questions() As CheckGuardAPI.CheckGuard1.Questions = {}
            Dim Answers() As CheckGuardAPI.CheckGuard1.Answers = {}

            ' Clearing the resolver stops the parser from fetching external entities or DTDs that
            ' the reply may reference.
            objXMLdoc.XmlResolver = Nothing
            objXMLdoc.LoadXml(xmlResults)

            Dim tmpAnswers As New IO.StringReader(xmlResults)
            Dim ds As New Data.DataSet
            Dim xmlReader As New Xml.XmlTextReader(tmpAnswers)
            xmlReader.XmlResolver = Nothing
            ' ReadXml infers one table per repeated or nested element, named after the element,
            ' which is why the code below looks sections up by element name.
            ds.ReadXml(xmlReader)

            ' Columns arrive as Object and are converted implicitly to the field types; a DBNull
            ' or non-numeric text in a numeric field throws InvalidCast and ends in the Nothing
            ' return.
            Results.ErrorCode = ds.Tables("General").Rows(0)("ErrorCode")
            Results.ReferenceNo = ds.Tables("General").Rows(0)("Cust_Ref_Num")
            Results.TransactionID = ds.Tables("General").Rows(0)("TransactionID")
            Results.AuthScore = ds.Tables("AuthenticationScoreSet").Rows(0)("AuthenticationScore")

            Results.CheckPointScore = ds.Tables("CheckPoint").Rows(0)("CheckpointScore")
            Results.PrimaryResult = ds.Tables("CheckPoint").Rows(0)("PrimaryResult")
            Results.PrimaryResultMessage = ds.Tables("CheckPoint").Rows(0)("PrimaryResultMessage")
            Results.AddressVerificationResult = ds.Tables("CheckPoint").Rows(0)("AddressVerificationResult")
            Results.AddressVerificationResultMessage = ds.Tables("CheckPoint").Rows(0)("AddressVerificationResultMessage")
            Results.AddressUnitMismatchResult = ds.Tables("CheckPoint").Rows(0)("AddressUnitMismatchResult")
            Results.AddressUnitMismatchResultMessage = ds.Tables("CheckPoint").Rows(0)("AddressUnitMismatchResultMessage")
            Results.PhoneVerificationResult = ds.Tables("CheckPoint").Rows(0)("PhoneVerificationResult")
            Results.PhoneVerificationResultMessage = ds.Tables("CheckPoint").Rows(0)("PhoneVerificationResultMessage")
            Results.PhoneUnitMismatchResult = ds.Tables("CheckPoint").Rows(0)("PhoneUnitMismatchResult")
            Results.PhoneUnitMismatchResultMessage = ds.Tables("CheckPoint").Rows(0)("PhoneUnitMismatchResultMessage")
            Results.AddressTypeResult = ds.Tables("CheckPoint").Rows(0)("AddressTypeResult")
            Results.AddressTypeResultMessage = ds.Tables("CheckPoint").Rows(0)("AddressTypeResultMessage")
            Results.AddressHighRiskResult = ds.Tables("CheckPoint").Rows(0)("AddressHighRiskResult")
            Results.AddressHighRiskResultMessage = ds.Tables("CheckPoint").Rows(0)("AddressHighRiskResultMessage")
            Results.PhoneHighRiskResult = ds.Tables("CheckPoint").Rows(0)("PhoneHighRiskResult")
            Results.PhoneHighRiskResultMessage = ds.Tables("CheckPoint").Rows(0)("PhoneHighRiskResultMessage")
            Results.SocialSecurityNumberResult = ds.Tables("CheckPoint").Rows(0)("SocialSecurityNumberResult")
            Results.SocialSecurityNumberResultMessage = ds.Tables("CheckPoint").Rows(0)("SocialSecurityNumberResultMessage")
            Results.AddressVerificationResidentialMatches = ds.Tables("CheckPoint").Rows(0)("AddressVerificationResidentialMatches")
            Results.AddressVerificationBusinessMatches = ds.Tables("CheckPoint").Rows(0)("AddressVerificationBusinessMatches")
            Results.PhoneVerificationResidentialMatches = ds.Tables("CheckPoint").Rows(0)("PhoneVerificationResidentialMatches")
            Results.PhoneVerificationBusinessMatches = ds.Tables("CheckPoint").Rows(0)("PhoneVerificationBusinessMatches")
            Results.COAResultCode = ds.Tables("CheckPoint").Rows(0)("COAResultCode")
            Results.NumResidentialAddressDetailRecords = ds.Tables("CheckPoint").Rows(0)("NumResidentialAddressDetailRecords")
            Results.NumBusinessAddressDetailRecords = ds.Tables("CheckPoint").Rows(0)("NumBusinessAddressDetailRecords")
            Results.NumAddressHighRiskDescriptionRecords = ds.Tables("CheckPoint").Rows(0)("NumAddressHighRiskDescriptionRecords")
            Results.NumAddressHighRiskDetailRecords = ds.Tables("CheckPoint").Rows(0)("NumAddressHighRiskDetailRecords")
            Results.NumResidentialPhoneDetailRecords = ds.Tables("CheckPoint").Rows(0)("NumResidentialPhoneDetailRecords")
            Results.NumBusinessPhoneDetailRecords = ds.Tables("CheckPoint").Rows(0)("NumBusinessPhoneDetailRecords")
            Results.NumPhoneHighRiskDetailRecords = ds.Tables("CheckPoint").Rows(0)("NumPhoneHighRiskDetailRecords")
            Results.NumPhoneHighRiskDescriptionRecords = ds.Tables("CheckPoint").Rows(0)("NumPhoneHighRiskDescriptionRecords")
            Results.NumSSNDetailRecords = ds.Tables("CheckPoint").Rows(0)("NumSSNDetailRecords")
            Results.NumCOARecords = ds.Tables("CheckPoint").Rows(0)("NumCOARecords")
            Results.NumCOADescriptionRecords = ds.Tables("CheckPoint").Rows(0)("NumCOADescriptionRecords")
            Results.DLResultCode = ds.Tables("CheckPoint").Rows(0)("DLResultCode")
            Results.DLResultMessage = ds.Tables("CheckPoint").Rows(0)("DLResultMessage")

            ' SSNValidation and SSNIssueDate are optional, and when absent their structures are
            ' stored with default field values.
            If Not IsNothing(ds.Tables("SSNValidation")) Then
                SSNVal.IssueState = ds.Tables("SSNValidation").Rows(0)("SSNIssueState")
                SSNVal.DeceasedFlag = ds.Tables("SSNValidation").Rows(0)("SSNDeceased")
                SSNVal.Format = ds.Tables("SSNValidation").Rows(0)("SSNFormat")
            End If

            If Not IsNothing(ds.Tables("SSNIssueDate")) Then
                SSNIssueDate.StartRange = ds.Tables("SSNIssueDate").Rows(0)("SSNIssueStartRange")
                SSNIssueDate.EndRange = ds.Tables("SSNIssueDate").Rows(0)("SSNIssueEndRange")
                SSNIssueDate.ResultCode = ds.Tables("SSNIssueDate").Rows(0)("SSNIssueResultCode")
            End If

            Results.SSNValidation = SSNVal
            Results.SSNIssue = SSNIssueDate

            ' No Nothing check is made here, so a reply without a DriverLicenseDetail element
            ' throws; an empty table just leaves DLInfo at its defaults.
            If ds.Tables("DriverLicenseDetail").Rows.Count > 0 Then
                DLInfo.FirstName = ds.Tables("DriverLicenseDetail").Rows(0)("DLFirstName")
                DLInfo.LastName = ds.Tables("DriverLicenseDetail").Rows(0)("DLSurname")
                DLInfo.Initial = ds.Tables("DriverLicenseDetail").Rows(0)("DLMiddleInitial")
                DLInfo.Address = ds.Tables("DriverLicenseDetail").Rows(0)("DLAddress")
                DLInfo.City = ds.Tables("DriverLicenseDetail").Rows(0)("DLCity")
                DLInfo.State = ds.Tables("DriverLicenseDetail").Rows(0)("DLState")
                DLInfo.ZipCode = ds.Tables("DriverLicenseDetail").Rows(0)("DLZipCode")
                DLInfo.ZipPlus4 = ds.Tables("DriverLicenseDetail").Rows(0)("DLZip4")
            End If

            Results.DLDetails = DLInfo

            ' The presence of the Previous_Address wrapper is tested, but rows are read from the
            ' nested Previous_Address_Set table, one array entry per row.
            If Not IsNothing(ds.Tables("Previous_Address")) Then
                If ds.Tables("Previous_Address_Set").Rows.Count > 0 Then
                    ' ReDim takes the upper bound, so 3 rows give PrevAdd(2), with indices 0
                    ' through 2.
                    ReDim PrevAdd(ds.Tables("Previous_Address_Set").Rows.Count - 1)
                    For i As Integer = 0 To ds.Tables("Previous_Address_Set").Rows.Count - 1
                        PrevAdd(i) = New CheckGuardAPI.CheckGuard1.PreviousAddresses
                        PrevAdd(i).Address = ds.Tables("Previous_Address_Set").Rows(i)("PA_Address")
                        PrevAdd(i).City = ds.Tables("Previous_Address_Set").Rows(i)("PA_City")
                        PrevAdd(i).State = ds.Tables("Previous_Address_Set").Rows(i)("PA_State")
                        PrevAdd(i).ZipCode = ds.Tables("Previous_Address_Set").Rows(i)("PA_ZipCode")
                        PrevAdd(i).ZipPlus4 = ds.Tables("Previous_Address_Set").Rows(i)("PA_ZipPlus4")
                        PrevAdd(i).ReportedDate = ds.Tables("Previous_Address_Set").Rows(i)("PA_Report_Date")
                        PrevAdd(i).LastUpdated = ds.Tables("Previous_Address_Set").Rows(i)("PA_Update_Date")
                    Next
                End If
            End If

            Results.PreviousAddresses = PrevAdd

            ' The same wrapper-then-set pattern applies as for previous addresses: SSN_Detail is
            ' tested and SSN_Detail_Set rows are copied.
            If Not IsNothing(ds.Tables("SSN_Detail")) Then
                If ds.Tables("SSN_Detail_Set").Rows.Count > 0 Then
                    ReDim SSN(ds.Tables("SSN_Detail_Set").Rows.Count - 1)
                    For ii As Integer = 0 To ds.Tables("SSN_Detail_Set").Rows.Count - 1
                        SSN(ii) = New CheckGuardAPI.CheckGuard1.SSNDetail
                        SSN(ii).LastName = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_Surname")
                        SSN(ii).FirstName = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_First_Name")
                        SSN(ii).Initial = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_Initial")
                        SSN(ii).Address = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_Address")
                        SSN(ii).City = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_City")
                        SSN(ii).State = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_State")
                        SSN(ii).ZipCode = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_ZipCode")
                        SSN(ii).ZipPlus4 = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_ZipPlus4")
                        SSN(ii).ReportedDate = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_ReportedDate")
                        SSN(ii).ModifiedDate = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_LastTouchedDate")
                        SSN(ii).AreaCode = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_Area_Code")
                        SSN(ii).Phone = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_Phone_Number")
                        SSN(ii).BirthMonth = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_MonthOfBirth")
                        SSN(ii).BirthDay = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_DayOfBirth")
                        SSN(ii).BirthYear = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_YearOfBirth")
                        SSN(ii).DOBMatch = ds.Tables("SSN_Detail_Set").Rows(ii)("SSN_DateOfBirthMatch")

                    Next

                End If
            End If

            Results.SSNDetails = SSN

            Results.Level1ModelScore = ds.Tables("LevelOne").Rows(0)("ModelScore")
            Results.Level1ModelIndicator = ds.Tables("LevelOne").Rows(0)("ModelIndicator")

            ' If the Question table exists but has no rows, ReDim Questions(-1) yields a
            ' zero-length array and the loop does not run.
            If Not IsNothing(ds.Tables("Question")) Then
                ReDim Questions(ds.Tables("Question").Rows.Count - 1)
                For y As Integer = 0 To ds.Tables("Question").Rows.Count - 1
                    Questions(y) = New CheckGuardAPI.CheckGuard1.Questions
                    Questions(y).Question = ds.Tables("Question").Rows(y)("Question")
                    Dim z As Integer = 0
                    ' A new ten-element array is created for each question, so no two questions
                    ' share one Answers array.
                    ReDim Answers(9)
                    ' Each question receives rows 0 to 9 of the Answer table, so that table needs
                    ' at least ten rows; with fewer, the indexer throws and the method returns
                    ' Nothing.
                    For z = 0 To 9
                        Answers(z) = New CheckGuardAPI.CheckGuard1.Answers
                        Answers(z).AnswerNumber = ds.Tables("Answer").Rows(z)("AnswerNumber")
                        Answers(z).Answer = ds.Tables("Answer").Rows(z)("Answer")
                        Answers(z).IsCorrect = ds.Tables("Answer").Rows(z)("IsCorrect")
                    Next
                    Questions(y).Answers = Answers
                Next
            End If

            Results.SecurityQuestions = Questions

            Return Results
        Catch ex As Exception
            LogError(ex)
            Return Nothing
        End Try

    End Function

#End Region

    ''' <summary>
    ''' If the database lookup throws, the local machine date is returned instead.
    ''' </summary>
    Public Function GetToday() As Date
        Try
            Return GetToday(False)
        Catch ex As Exception
            Return Today
        End Try
    End Function

    ''' <summary>
    ''' Queries the database for the current date and time, strips the time unless IncludeTime is
    ''' True, and falls back to the local date after logging any failure. For example, a database
    ''' value of 14:30 on some day is returned as midnight of that day when IncludeTime is False.
    ''' </summary>
    Public Function GetToday(ByVal IncludeTime As Boolean) As Date
        Dim DBWork As New PeldaLin.PeldaLinHelper
        Dim dsTime As DataSet
        Dim sSQL As String
        Dim dtTime As Date
        Try
            DBWork.LoginInfo = GetDataLogin()
            sSQL = "SELECT " & dateSelector
            dsTime = DBWork.ExecuteDataset(DBWork.GetConnectionString, sSQL)
            ' Only the first column of the first row is used; the value is converted implicitly to
            ' Date.
            dtTime = dsTime.Tables(0).Rows(0)(0)
            If IncludeTime Then
                Return dtTime
            Else
                Return dtTime.Date
            End If
        Catch ex As Exception
            LogError(ex)
            Return Today
        End Try
    End Function

    Public Function ClearDatabase() As Boolean
        Return ClearDatabase(False)
    End Function

    ''' <summary>
    ''' Deletes all rows from each user table, keeping the tables themselves. Tables in the
    ''' keep-list are left untouched, and the location table is cleared only when IncludeLocations
    ''' is True. Returns True on success; on the first failure it logs and returns False, and tables
    ''' after the failing one are not reached.
    ''' </summary>
    Public Function ClearDatabase(ByVal IncludeLocations As Boolean) As Boolean
        Try

            Dim dbComm As New PeldaLin.PeldaLinHelper
            Dim ds As New DataSet
            Dim cnt As Integer
            Dim tmpString As String
            Dim logininfo As PeldaLin.PeldaLinHelper.eLoginInfo
            Dim dbWork2 As PeldaLin.PeldaLinHelper

            dbComm.LoginInfo = GetDataLogin()

            Dim blnDeleteResults As Boolean = False
            ' If the database type matches none of these cases, ds stays an empty DataSet,
            ' ds.Tables(0) throws below, and the method returns False.
            Select Case dbComm.LoginInfo.DatabaseType
                Case PeldaLin.PeldaLinHelper.eDataBaseType.SQLServer, PeldaLin.PeldaLinHelper.eDataBaseType.SQLExpress
                    ds = dbComm.ExecuteDataset(dbComm.GetConnectionString, "select name from sysobjects where type = 'U'")
                Case PeldaLin.PeldaLinHelper.eDataBaseType.Sybase
                    ds = dbComm.ExecuteDataset(dbComm.GetConnectionString, "select name from sysobjects where type = 'U'")
                Case PeldaLin.PeldaLinHelper.eDataBaseType.MySQL
                    ' MySQL lists tables through information_schema, so a second login aimed at
                    ' that schema supplies the connection string. The original database name, with
                    ' single quotes doubled, filters TABLE_SCHEMA.
                    logininfo = dbComm.LoginInfo
                    logininfo.Database = "information_schema"
                    dbWork2 = New PeldaLin.PeldaLinHelper
                    dbWork2.LoginInfo = logininfo
                    ds = dbComm.ExecuteDataset(dbWork2.GetConnectionString, "select TABLE_NAME from TABLES where TABLE_SCHEMA = '" & Replace(dbComm.LoginInfo.Database, "'", "''") & "'")
                Case PeldaLin.PeldaLinHelper.eDataBaseType.SQLite
                    ds = dbComm.ExecuteDataset(dbComm.GetConnectionString, "SELECT name FROM sqlite_master WHERE type='table'")
            End Select
            ' The timeout is set before the deletes so that it applies to every DELETE issued in
            ' the loop.
            dbComm.CommandTimeOut = 0
            For cnt = 0 To ds.Tables(0).Rows.Count - 1
                tmpString = ds.Tables(0).Rows(cnt)(0).ToString
                ' Names are compared in lower case, so the keep-list matches regardless of how
                ' each database reports table case; empty Case branches mean those tables are
                ' skipped.
                Select Case tmpString.ToLower
                    Case "dtproperties"
                    Case "systemoptions"
                    Case "feetable", "fees"
                    Case "dnclist"
                    Case "notices"
                    Case "otherchargeslist"
                    Case "security"
                    Case "banks"
                    Case "products"
                    Case "location"
                        If IncludeLocations Then
                            blnDeleteResults = dbComm.ExecuteNonQuery(dbComm.GetConnectionString, "DELETE FROM " & tmpString)
                            If Not blnDeleteResults Then
                                Throw dbComm.LastDataError.GetException
                            End If
                        End If
                    Case Else
                        ' ExecuteNonQuery reports failure through its Boolean result, and the
                        ' stored error's exception is thrown so the outer catch logs it and
                        ' returns False.
                        blnDeleteResults = dbComm.ExecuteNonQuery(dbComm.GetConnectionString, "DELETE FROM " & tmpString)
                        If Not blnDeleteResults Then
                            Throw dbComm.LastDataError.GetException
                        End If
                End Select
            Next
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try

    End Function

End Module
