Imports System.IO
Imports FileGrabber.FileGrabber
Imports DevComponents.DotNetBar
Imports System.Reflection
Imports TCLicense.TCLicenseHelper
Imports System.Management
Imports System.ServiceProcess
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports TCProductBase.TCProductBaseHelper
Imports System.Data.SqlClient
Imports TCVideo.TCVideoHelper
Imports TCInvoiceBase.TCInvoiceBaseHelper
Imports ZaldaLia
Imports System.Web.Services.Protocols
Imports CustomProgressBar.ProgressBar
Imports TCRecordsExport
Imports DevComponents.DotNetBar.Controls
Imports TCFingerprint.TCFingerprintHelper
Imports TelvoMex.TelvoMexHelper
Imports TCCheck21.TCCheck21Helper
Imports PeldaLin.PeldaLinHelper
Imports TCLocation = ZaldaLia.Location

Partial Module mdlMain

    'Data object

    'Current store location

    Public Function Unformat(ByVal strString) As Double
        Try
            'Ensure the data is valid
            If IsNothing(strString) Then
                Return 0.0#
            End If
            'Remove any currency symbol
            strString = Replace(strString.ToString, CurrencySymbol, "")
            'Ensure the data is valid
            If IsNothing(strString) Then
                Return 0.0#
            End If
            'Remove any percentage symbol
            strString = Replace(strString.ToString, "%", "")
            'Convert and return value
            Return CDec(strString)
        Catch ex As Exception
            'Return default value
            Return 0.0#
        End Try
    End Function

    Public Function ConvertCurrencyHelper(ByVal strValue As String) As String
        Try
            'Declare variables
            Dim dblPrice As Double
            'Convert to decimal value
            dblPrice = CDbl(strValue)
            'Return formatted string
            Return dblPrice.ToString("C2")
        Catch ex As Exception
            'Default
            Return 0.ToString("C2")
        End Try
    End Function

    Public Function GetMillisecondsFromMinutes(ByVal Minutes As Double) As Double
        Try
            Return (1000 * (60 * Minutes))
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    Public Function CheckDNCList(ByVal MatchText As String, ByVal MatchType As ZaldaLia.DNCList.Types) As Boolean
        Try
            'Declare variables
            Dim dncl As ZaldaLia.DNCList
            Dim dncls As ZaldaLia.DNCList()
            Dim strType As String = ""
            Dim mResult As MsgBoxResult

            'Create the dnc list object
            dncl = New DNCList(DataObject)
            'Set the match criteria
            dncl.MatchText = MatchText
            dncl.MatchType = MatchType
            'Search for a match
            dncls = dncl.Find
            'Check if a match has been found
            If dncls.Count > 0 Then
                'Check the match type
                Select Case dncls(0).MatchType
                    Case ZaldaLia.DNCList.Types.Customer
                        strType = "Customer"
                    Case ZaldaLia.DNCList.Types.Company
                        strType = "Company"
                    Case ZaldaLia.DNCList.Types.Bank
                        strType = "Bank"
                End Select
                'Check what action we should take
                If dncls(0).Prevent = True Then
                    'Must prevent matches
                    MessageBox.Show("A matching " & strType & " was found in the DO NOT CASH list" & vbNewLine & _
                                    "You are unable to accept this check", "DNC Match Found", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    'Return that a match has been found to stop further processing
                    Return True
                ElseIf dncls(0).Warn Then
                    'Warn of a match
                    mResult = MessageBox.Show("A matching " & strType & " was found in the DO NOT CASH list" & vbNewLine & _
                                              "Are you sure you wish to accept this check", "DNC Match Found", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    'Return mResult according to user response
                    If mResult = MsgBoxResult.Yes Then
                        'User has deemed it safe to continue
                        Return False
                    Else
                        'Return that a match has been found to stop further processing
                        Return True
                    End If
                Else
                    'Ignore
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
            'Unable to check the list, so stop further processing
            Return True
        End Try
    End Function

    Public Function ConvertToAlphaNumeric(ByVal Input As String) As String
        Try
            'Declare variables
            Dim strOutput As String
            Dim intUnicode As Integer
            Dim i As Integer
            Dim strChar As String

            strOutput = ""
            For i = 0 To Input.Length - 1
                'Get the unicode character code
                strChar = Input.Substring(i, 1)
                intUnicode = Asc(strChar)
                'Check if this character is valid
                If intUnicode >= 48 AndAlso intUnicode <= 57 Then
                    'Numeric
                    'Allow character
                    strOutput = strOutput & Input.Substring(i, 1)
                ElseIf intUnicode >= 65 AndAlso intUnicode <= 90 Then
                    'Alphabetical - Uppercase
                    'Allow character
                    strOutput = strOutput & Input.Substring(i, 1)
                ElseIf intUnicode >= 97 AndAlso intUnicode <= 122 Then
                    'Alphabetical - Lowercase
                    'Allow character
                    strOutput = strOutput & Input.Substring(i, 1)
                Else
                    'Invalid
                    'Check if this is a hyphen
                    If intUnicode = 45 Then
                        'A hyphen
                        strOutput = strOutput & ""
                    Else
                        'Replace with a space
                        strOutput = strOutput & " "
                    End If
                End If
            Next
            'Return result
            Return strOutput
        Catch ex As Exception
            LogError(ex)
            Return ""
        End Try
    End Function

    Public Function ConvertToYesNo(ByVal input As Boolean) As String
        If input = True Then
            Return "Yes"
        Else
            Return "No"
        End If
    End Function

    Public Function ConvertAlphaToNumeric(ByVal Input As String) As Long
        Try
            'Declare variables
            Dim i As Integer
            Dim strOutput As String = ""

            'Search for valid characters
            For i = 0 To Input.Length - 1
                'Check if character is valid
                If IsNumeric(Input.Substring(i, 1)) Then strOutput = strOutput & Input.Substring(i, 1)
            Next
            'Return result
            Return CLng(strOutput)
        Catch ex As Exception
            'Default
            Return 0
        End Try
    End Function

    Public Function ConvertToNumeric(ByVal Input As String) As Integer
        Try
            'Return result
            Return CInt(Input)
        Catch ex As Exception
            'Default
            Return 0
        End Try
    End Function

    Public Function ConvertToChar(ByVal Input As String) As Char
        Try
            'Return result
            Return Chr(CInt(Input))
        Catch ex As Exception
            'Default
            Return Nothing
        End Try
    End Function

    Public Function GetTotalAmountForCustomer(ByVal Customer As ZaldaLia.Customer)
        Try
            'Get data
            Return GetTotalAmountForCustomer(Customer, GetToday)
        Catch ex As Exception
            'Pass exception on
            Throw ex
        End Try
    End Function

    Public Function GetTotalAmountForCustomer(ByVal Customer As ZaldaLia.Customer, ByVal SelectedDate As Date)
        Try
            'Declare variables
            Dim dblAmount As Double = 0.0#
            Dim trans As ZaldaLia.Transaction
            Dim transs As ZaldaLia.Transaction()
            Dim i As Integer

            'Create transaction object
            trans = New ZaldaLia.Transaction(DataObject)
            trans.Customer = Customer
            trans.TransDate = SelectedDate
            transs = trans.Find
            'Check if any transactions exist
            If Not IsNothing(transs) Then
                'Loop through each transaction
                For i = 0 To transs.Length - 1
                    'Add the transaction to the total amount
                    dblAmount += transs(i).Check.TransAmount
                Next
            End If
            'Return data
            Return dblAmount
        Catch ex As Exception
            'Pass data on
            Throw ex
        End Try
    End Function

    Public Function GetFirstLocation() As String
        Try
            'Declare variables
            Dim loc As ZaldaLia.Location
            Dim locs As ZaldaLia.Location()

            loc = New ZaldaLia.Location(DataObject)
            locs = loc.GetLocations
            If locs.Count > 0 Then
                Return locs(0).UID
            Else
                Return ""
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
        'Default
        Return ""
    End Function

    Public Function GetCurrentLocation() As String
        Try
            'Declare variables
            Dim loc As ZaldaLia.Location
            Dim locs As ZaldaLia.Location()
            Dim i As Integer

            'Create a new location object
            loc = New ZaldaLia.Location(DataObject)
            'Get the list of valid locations
            locs = loc.GetLocations
            'Check if any records found
            If locs.Count > 0 Then
                'Loop through the list of locations
                For i = 0 To locs.Length - 1
                    'Check if this is the location we are after
                    If locs(i).UID = My.Settings.CurrentLocation Then
                        'Return the result
                        Return locs(i).UID
                    End If
                Next
            Else
                'No records found
                Return "" 'No location
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
        'Default
        Return ""
    End Function

    Public Function GetCorporateLocation() As String
        Try
            'Declare variables
            Dim curloc As ZaldaLia.Location

            curloc = New ZaldaLia.Location(DataObject)
            curloc = curloc.GetCorporateLocation
            'Check if a corporate location exists
            If Not IsNothing(curloc) Then
                'Return the result
                Return curloc.UID
            Else
                'No corporate location
                Return "" 'No location
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
        'Default
        Return ""
    End Function

    Public Sub UpdateLatestData()
        Try
            'Declare variables
            Dim dao As PeldaLin.PeldaLinHelper
            Dim olist As ZaldaLia.OtherChargesList
            Dim olists As ZaldaLia.OtherChargesList()

            'Create new data access object
            dao = New PeldaLin.PeldaLinHelper

            'Set login info
            dao.LoginInfo = GetDataLogin()

            'Check if we should put in defaults
            If FCSecurity.CheckSystemAccess(NortaVia.FCSecurity.eCustomerServiceFunctions.ViewMasterCardInfo) = True Then
                'Add default other charges list for mastercard purchases and reload
                'Create a new object for the list of valid charges
                olist = New ZaldaLia.OtherChargesList(dao)
                olist.ItemName = "MASTERCARD PURCHASE"
                olists = olist.Find
                'Check if mastercard purchase default exists
                If olists.Length = 0 Then
                    'Add default record
                    olist.ItemName = "MASTERCARD PURCHASE"
                    olist.ItemDescription = "Prepaid MasterCard Purchase"
                    olist.DefaultPrice = 15
                    olist.AddNew()
                End If

                'Create a new object for the list of valid charges
                olist = New ZaldaLia.OtherChargesList(dao)
                olists = Nothing
                olist.ItemName = "MASTERCARD LOAD"
                olists = olist.Find
                'Check if mastercard load default exists
                If olists.Length = 0 Then
                    'Add default record
                    olist.ItemName = "MASTERCARD LOAD"
                    olist.ItemDescription = "Money Loaded on MasterCard"
                    olist.DefaultPrice = 0.0#
                    olist.AddNew()
                End If
            End If

            'Update the records
            dao.ExecuteNonQuery(dao.GetConnectionString, "UPDATE CustBanks SET MakerID = CompanyID WHERE MakerID = ''")
            dao.ExecuteNonQuery(dao.GetConnectionString, "UPDATE Checks SET LocationID = '" & Replace(StoreLocation.UID, "'", "''") & "' WHERE LocationID = ''")
            dao.ExecuteNonQuery(dao.GetConnectionString, "UPDATE Transactions SET LocationID = '" & Replace(StoreLocation.UID, "'", "''") & "' WHERE LocationID = ''")
            dao.ExecuteNonQuery(dao.GetConnectionString, "UPDATE Drawers SET LocationID = '" & Replace(StoreLocation.UID, "'", "''") & "' WHERE LocationID = ''")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Function ExportCustomers(ByVal ExportPath As String, ByVal pb As DevComponents.DotNetBar.Controls.ProgressBarX) As Boolean
        Try
            Return ExportCustomers(ExportPath, pb, 100)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    Public Function ExportCustomers(ByVal ExportPath As String, ByVal pb As DevComponents.DotNetBar.Controls.ProgressBarX, ByVal TopN As Integer) As Boolean
        Try
            Return ExportCustomers(ExportPath, pb, TopN, "")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    Public Function ExportCustomers(ByVal ExportPath As String, ByVal pb As DevComponents.DotNetBar.Controls.ProgressBarX, ByVal TopN As Integer, ByVal Criteria As String) As Boolean
        Try
            'Declare variables
            Dim re As TCRecordsExport.TCRecordsExport
            Dim cust As ZaldaLia.Customer
            Dim custbank As ZaldaLia.CustomerBanks
            Dim custbanks As ZaldaLia.CustomerBanks()
            Dim b As ZaldaLia.Bank
            Dim c As ZaldaLia.Company
            Dim m As ZaldaLia.Company
            Dim strCriteria1 As String
            Dim strCriteria2 As String
            Dim strQuery As String
            Dim customers As DataSet
            Dim totalrows As Integer
            Dim currentrow As Integer
            Dim i As Integer
            Dim data As TCRecordsExport.TCRecordsExport.XMLData
            Dim strTable As String
            Dim j As Integer
            Dim intCustomerCount As Integer

            re = New TCRecordsExport.TCRecordsExport
            intCustomerCount = 0
            Dim strCustomers(-1) As String
            Dim strCustBanks(-1) As String
            Dim strCompanys(-1) As String
            Dim strBanks(-1) As String
            Dim strMakers(-1) As String
            strQuery = ""
            If Criteria = "" Then
                strQuery = "SELECT TOP " & TopN & " CustomerID FROM Customers"
            Else
                strQuery = "SELECT TOP " & TopN & " CustomerID FROM Customers WHERE " & Criteria
            End If
            customers = DataObject.ExecuteDataset(DataObject.GetConnectionString, strQuery) 'Get all customers
            totalrows = customers.Tables(0).Rows.Count 'Get the number of records in the dataset
            currentrow = 0
            If totalrows > 0 Then
                If Not IsNothing(pb) Then pb.Maximum = totalrows
                If Not IsNothing(pb) Then pb.Visible = True
            End If
            For i = 0 To customers.Tables(0).Rows.Count - 1
                currentrow += 1
                If Not IsNothing(pb) Then
                    System.Windows.Forms.Application.DoEvents()
                    If currentrow <= pb.Maximum Then pb.Value = currentrow
                    pb.TextVisible = True
                    pb.Text = "Exporting record " & currentrow & " of " & totalrows
                    pb.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                End If
                cust = New ZaldaLia.Customer(DataObject)
                cust = cust.GetCustomer(customers.Tables(0).Rows(i).Item(0))
                If Not IsNothing(cust) Then
                    ReDim Preserve strCustomers(strCustomers.Length)
                    strCustomers(strCustomers.Length - 1) = cust.UID
                    custbank = New ZaldaLia.CustomerBanks(DataObject)
                    custbank.CustomerID = cust.UID
                    custbanks = custbank.Find
                    For j = 0 To custbanks.GetUpperBound(0)
                        ReDim Preserve strCustBanks(strCustBanks.Length)
                        strCustBanks(strCustBanks.Length - 1) = custbanks(j).UID
                        c = New ZaldaLia.Company(DataObject)
                        b = New ZaldaLia.Bank(DataObject)
                        m = New ZaldaLia.Company(DataObject)
                        c = c.GetCompany(custbanks(j).CompanyID)
                        b = b.GetBank(custbanks(j).BankID)
                        m = m.GetCompany(custbanks(j).MakerID)
                        If Not IsNothing(c) Then
                            ReDim Preserve strCompanys(strCompanys.Length)
                            strCompanys(strCompanys.Length - 1) = c.UID
                        End If
                        If Not IsNothing(b) Then
                            ReDim Preserve strBanks(strBanks.Length)
                            strBanks(strBanks.Length - 1) = b.UID
                        End If
                        If Not IsNothing(m) Then
                            ReDim Preserve strMakers(strMakers.Length)
                            strMakers(strMakers.Length - 1) = m.UID
                        End If
                    Next
                End If
            Next i
            For i = 1 To 5
                strTable = ""
                strCriteria1 = ""
                strCriteria2 = ""
                Select Case i
                    Case 1
                        strCriteria2 = "Customers"
                        strTable = "Customers"
                        'Ok we've got the list of customers, so lets build the criteria string
                        For j = 0 To strCustomers.GetUpperBound(0)
                            If j = 0 Then strCriteria1 = strCriteria1 & "CustomerID = '" & Replace(strCustomers(j), "'", "''") & "'" Else strCriteria1 = strCriteria1 & " OR CustomerID = '" & Replace(strCustomers(j), "'", "''") & "'"
                        Next j
                    Case 2
                        strCriteria2 = "CustBanks"
                        strTable = "CustBanks"
                        'Ok we've got the list of customers, so lets build the criteria string
                        For j = 0 To strCustBanks.GetUpperBound(0)
                            If j = 0 Then strCriteria1 = strCriteria1 & "UID = '" & Replace(strCustBanks(j), "'", "''") & "'" Else strCriteria1 = strCriteria1 & " OR UID = '" & Replace(strCustBanks(j), "'", "''") & "'"
                        Next j
                    Case 3
                        strCriteria2 = "Company"
                        strTable = "Company"
                        'Ok we've got the list of customers, so lets build the criteria string
                        For j = 0 To strCompanys.GetUpperBound(0)
                            If j = 0 Then strCriteria1 = strCriteria1 & "CompanyID = '" & Replace(strCompanys(j), "'", "''") & "'" Else strCriteria1 = strCriteria1 & " OR CompanyID = '" & Replace(strCompanys(j), "'", "''") & "'"
                        Next j
                    Case 4
                        strCriteria2 = "Bank"
                        strTable = "Banks"
                        'Ok we've got the list of customers, so lets build the criteria string
                        For j = 0 To strBanks.GetUpperBound(0)
                            If j = 0 Then strCriteria1 = strCriteria1 & "BankID = '" & Replace(strBanks(j), "'", "''") & "'" Else strCriteria1 = strCriteria1 & " OR BankID = '" & Replace(strBanks(j), "'", "''") & "'"
                        Next j
                    Case 5
                        strCriteria2 = "Maker"
                        strTable = "Company"
                        'Ok we've got the list of customers, so lets build the criteria string
                        For j = 0 To strMakers.GetUpperBound(0)
                            If j = 0 Then strCriteria1 = strCriteria1 & "CompanyID = '" & Replace(strMakers(j), "'", "''") & "'" Else strCriteria1 = strCriteria1 & " OR CompanyID = '" & Replace(strMakers(j), "'", "''") & "'"
                        Next j
                End Select

                strCriteria2 = Path.Combine(ExportPath, "export_" & strCriteria2 & ".xml")
                re.Exporter = TCRecordsExport.TCRecordsExport.Exporters.eXML
                re.ExportPath = strCriteria2
                data = New TCRecordsExport.TCRecordsExport.XMLData

                Application.DoEvents()
                If strCriteria1 <> "" Then
                    customers = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT * FROM " & strTable & " WHERE " & strCriteria1)
                    data.XMLData = customers
                    data.FilePath = re.ExportPath
                    data.TableName = strTable
                    re.AddData(data)
                End If

            Next i
            re.WriteData()
            If Not IsNothing(pb) Then pb.Text = "Export Complete"
            Return True
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try

    End Function

End Module
