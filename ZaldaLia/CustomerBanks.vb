' Maps rows of the CustBanks and DNCList tables to objects and back, building SQL text by hand and
' running it through the PeldaLinHelper that each constructor receives. A caller sets filter
' properties on an instance and calls Find, or calls a Get method, and gets back new instances
' that share the same helper. Those instances are then changed and written back with Update,
' AddNew or Add, or Delete. Text values that callers can set are quoted into the SQL with their
' single quotes doubled. CustomerBanks deletes by clearing its Active flag, while DNCList removes
' the row outright.
Imports PeldaLin

<Serializable()> _
Partial Public Class CustomerBanks

    ''' <summary>
    ''' Database helper handed in by the constructor. Every query in the class runs through it, and
    ''' every object built by Find or GetCustomerBank gets this same instance.
    ''' </summary>
    Private data As PeldaLinHelper


    ''' <summary>
    ''' Row key. It stays empty until AddNew succeeds or the object is loaded by Find or
    ''' GetCustomerBank; Update and Delete use it to pick the row.
    ''' </summary>
    Private strUID As String
    Private strCustomerID As String
    Private strCompanyID As String
    Private strBankID As String
    Private strAcctNo As String
    ''' <summary>
    ''' Starts at 1 (ActiveOnly), so Find filters to active accounts unless BankType is changed
    ''' first or IncludeInactive is True.
    ''' </summary>
    Private intBankType As Integer = BankTypes.ActiveOnly
    Private strMemo As String

    ''' <summary>
    ''' Written as a bare number into the DummyMode column by AddNew; Find and the GetCustomerBank
    ''' methods never read it back.
    ''' </summary>
    Private bDummyMode As Integer

    ''' <summary>
    ''' Local flag only: no query in this class reads or writes it, because the stored active state
    ''' travels through BankType instead.
    ''' </summary>
    Private bActive As Boolean = True

    ''' <summary>
    ''' Values line up with the stored Active column (1 active, 0 inactive). AllBanks has no
    ''' matching Case in Find, so it adds no Active filter; ACH is just another name for 1.
    ''' </summary>
    Public Enum BankTypes As Integer
        AllBanks = -1
        InactiveOnly = 0
        ActiveOnly = 1
        ACH = ActiveOnly
    End Enum

    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property

    Public Property CustomerID() As String
        Get
            Return strCustomerID
        End Get
        Set(ByVal Value As String)
            strCustomerID = Value
        End Set
    End Property

    Public Property CompanyID() As String
        Get
            Return strCompanyID
        End Get
        Set(ByVal Value As String)
            strCompanyID = Value
        End Set
    End Property

    Public Property BankID() As String
        Get
            Return strBankID
        End Get
        Set(ByVal Value As String)
            strBankID = Value
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return strAcctNo
        End Get
        Set(ByVal Value As String)
            strAcctNo = Value
        End Set
    End Property

    Public Property BankType() As BankTypes
        Get
            Return intBankType
        End Get
        Set(ByVal Value As BankTypes)
            intBankType = Value
        End Set
    End Property

    Public Property Memo() As String
        Get
            Return strMemo
        End Get
        Set(ByVal Value As String)
            strMemo = Value
        End Set
    End Property


    Public Property Active() As Boolean
        Get
            Return bActive
        End Get
        Set(ByVal Value As Boolean)
            bActive = Value
        End Set
    End Property

    Public Property DummyMode() As Integer
        Get
            Return bDummyMode
        End Get
        Set(ByVal Value As Integer)
            bDummyMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Same as Find(False): with the default BankType, only active accounts come back.
    ''' </summary>
    Public Function Find() As CustomerBanks()
        Return Find(False)
    End Function

    ''' <summary>
    ''' Builds a WHERE clause from the filter fields, runs it, and turns each result row into a new
    ''' CustomerBanks carrying the same helper.
    ''' </summary>
    Public Function Find(ByVal IncludeInactive As Boolean) As CustomerBanks()

        Dim strSQL As String = ""

        Dim i As Integer


        strSQL &= Main.BuildSQLStatement("CustomerID", strCustomerID, Main.DataType.oString)
        strSQL &= Main.BuildSQLStatement("CompanyID", strCompanyID, Main.DataType.oString)
        strSQL &= Main.BuildSQLStatement("BankID", strBankID, Main.DataType.oString)
        strSQL &= Main.BuildSQLStatement("AcctNo", strAcctNo, Main.DataType.oString, True)

        ' Active filter by BankType. ActiveOnly adds Active = 1 unless IncludeInactive is True.
        ' InactiveOnly always adds Active = 0 and ignores IncludeInactive. AllBanks adds nothing.
        Select Case BankType

            Case BankTypes.ActiveOnly
                If Not IncludeInactive Then strSQL &= Main.BuildSQLStatement("Active", CInt(BankTypes.ActiveOnly), Main.DataType.oNumber)

            Case BankTypes.InactiveOnly
                strSQL &= Main.BuildSQLStatement("Active", CInt(BankTypes.InactiveOnly), Main.DataType.oNumber)

        End Select

        If strSQL <> "" Then
            strSQL = "SELECT * FROM CustBanks WHERE " & strSQL
        Else
            strSQL = "SELECT * FROM CustBanks " & strSQL
        End If

        ' The trimming assumes each fragment ends in " AND". The text is cut at the last AND,
        ' starting one character earlier so the space before it goes too. This runs after the
        ' WHERE prefix is added, which leaves the prefix intact.
        If strSQL.IndexOf("AND") <> -1 Then
            strSQL = strSQL.Substring(0, strSQL.LastIndexOf("AND") - 1)
        End If

        Dim ds As DataSet
        ds = data.ExecuteDataset(data.GetConnectionString, strSQL)

        ' Using Rows.Count - 1 as the upper bound gives a zero-length array when nothing matches,
        ' so callers get an empty array rather than Nothing.
        Dim Banks(ds.Tables(0).Rows.Count - 1) As CustomerBanks
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Banks(i) = New CustomerBanks(data)
            ' CStr raises an error if a column holds DBNull; GetCustomerBank reads these columns
            ' with ToString, which yields an empty string instead.
            Banks(i).strUID = CStr(ds.Tables(0).Rows(i).Item("UID"))
            Banks(i).CustomerID = CStr(ds.Tables(0).Rows(i).Item("CustomerID"))
            Banks(i).CompanyID = CStr(ds.Tables(0).Rows(i).Item("CompanyID"))
            Banks(i).BankID = CStr(ds.Tables(0).Rows(i).Item("BankID"))
            Banks(i).AccountNumber = CStr(ds.Tables(0).Rows(i).Item("AcctNo"))
            ' The stored Active value becomes BankType: 1 reads as ActiveOnly and 0 as
            ' InactiveOnly, so a result reused as a filter keeps that state.
            Banks(i).BankType = CInt(ds.Tables(0).Rows(i).Item("Active"))
            Banks(i).Memo = CStr(ds.Tables(0).Rows(i).Item("Memo"))
            ' The whole row goes to LoadMaker, after the fields above have been filled.
            Banks(i).LoadMaker(ds.Tables(0).Rows(i))
        Next i

        Return Banks

    End Function

    ''' <summary>
    ''' Looks up one account by key and throws ApplicationException when the key is unknown; the
    ''' three-argument overload returns Nothing instead. Rows cleared by Delete still load, because
    ''' Active is not filtered here.
    ''' </summary>
    Public Function GetCustomerBank(ByVal UID As String) As CustomerBanks

        Dim ds As DataSet
        Dim strSQL As String
        Dim Bank As New CustomerBanks(data)
        ' Single quotes in the key are doubled so the value stays inside its literal.
        strSQL = "SELECT * FROM CustBanks WHERE UID = '" & Replace(UID, "'", "''") & "'"
        ds = data.ExecuteDataset(data.GetConnectionString, strSQL)

        If ds.Tables(0).Rows.Count = 0 Then
            Throw New ApplicationException("Customer bank does not exist!")
        End If

        Bank.strUID = ds.Tables(0).Rows(0)("UID").ToString
        Bank.CustomerID = ds.Tables(0).Rows(0)("CustomerID").ToString
        Bank.CompanyID = ds.Tables(0).Rows(0)("CompanyID").ToString
        Bank.BankID = ds.Tables(0).Rows(0)("BankID").ToString
        Bank.AccountNumber = ds.Tables(0).Rows(0)("AcctNo").ToString
        Bank.BankType = CInt(ds.Tables(0).Rows(0)("Active"))
        Bank.Memo = ds.Tables(0).Rows(0)("Memo")
        Bank.LoadMaker(ds.Tables(0).Rows(0))
        Return Bank

    End Function

    ''' <summary>
    ''' Finds a customer's account by routing number and account number. CustBanks is joined to
    ''' Banks on BankID to reach RoutingNo, and to Customers to match the customer. All three values
    ''' must match, only the first row is used, and inactive accounts are not filtered out.
    ''' </summary>
    Public Function GetCustomerBank(ByVal CustomerID As String, ByVal RoutingNumber As String, ByVal AccountNumber As String) As CustomerBanks

        Dim ds As DataSet
        Dim strSQL As String
        Dim Bank As New CustomerBanks(data)

        strSQL = "SELECT * FROM CustBanks " & _
                 "INNER JOIN Banks ON CustBanks.BankID = Banks.BankID " & _
                "INNER JOIN Customers ON Customers.CustomerID = CustBanks.CustomerID WHERE Banks.RoutingNo = '" & _
                Replace(RoutingNumber, "'", "''") & _
                "' AND CustBanks.AcctNo = '" & Replace(AccountNumber, "'", "''") & "' AND Customers.CustomerID = '" & Replace(CustomerID, "'", "''") & "'"

        ds = data.ExecuteDataset(data.GetConnectionString, strSQL)

        ' No match is a normal outcome here and yields Nothing, so callers must test for it.
        If ds.Tables(0).Rows.Count = 0 Then
            Return Nothing
        End If

        Bank.strUID = ds.Tables(0).Rows(0)("UID").ToString
        Bank.CustomerID = ds.Tables(0).Rows(0)("CustomerID").ToString
        Bank.CompanyID = ds.Tables(0).Rows(0)("CompanyID").ToString
        Bank.BankID = ds.Tables(0).Rows(0)("BankID").ToString
        Bank.AccountNumber = ds.Tables(0).Rows(0)("AcctNo").ToString
        Bank.BankType = CInt(ds.Tables(0).Rows(0)("Active"))
        Bank.Memo = ds.Tables(0).Rows(0)("Memo")
        Bank.LoadMaker(ds.Tables(0).Rows(0))
        Return Bank

    End Function

    ''' <summary>
    ''' Inserts the current field values under a freshly generated GUID, then calls SaveMaker. The
    ''' Active column is not part of the insert.
    ''' </summary>
    Public Sub AddNew()

        Try

            Dim strSQL As String
            ' Held in a local so the object keeps no UID if the insert throws; it is copied to the
            ' field only after the INSERT has run.
            Dim strUID As String = Guid.NewGuid.ToString

            ' DummyMode goes in unquoted as a number; every other value is quoted.
            strSQL = "INSERT INTO CustBanks (UID, CustomerID, CompanyID, BankID, AcctNo, DummyMode, Memo) VALUES('" & _
                     strUID & _
                     "','" & Replace(strCustomerID, "'", "''") & _
                     "','" & Replace(strCompanyID, "'", "''") & _
                     "','" & Replace(strBankID, "'", "''") & _
                     "','" & Replace(strAcctNo, "'", "''") & _
                     "'," & bDummyMode & _
                     ",'" & Replace(strMemo, "'", "''") & _
                     "')"

            data.ExecuteNonQuery(data.GetConnectionString, strSQL)

            ' Set before SaveMaker so that SaveMaker runs with the key of the row just inserted.
            Me.strUID = strUID
            SaveMaker()

        Catch ex As Exception When Err.Number <> 5
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Writes only AcctNo, Memo and MakerID; customer, company, bank and active state keep their stored
    ''' values. Needs a UID from AddNew or a lookup.
    ''' </summary>
    Public Sub Update()

        Dim strSQL As String
        strSQL = "UPDATE CustBanks SET " & _
                      "AcctNo = '" & Replace(strAcctNo, "'", "''") & "', " & _
                      "Memo = '" & Replace(strMemo, "'", "''") & "' WHERE " & _
                      "UID = '" & strUID & "'"

        data.ExecuteNonQuery(data.GetConnectionString, strSQL)
        SaveMaker()

    End Sub

    ''' <summary>
    ''' Soft delete: the row stays and only Active drops to 0. It then disappears from Find with the
    ''' default BankType, but still loads through GetCustomerBank or through Find with InactiveOnly
    ''' or AllBanks.
    ''' </summary>
    Public Sub Delete()

        Try

            Dim strSQL As String = "UPDATE CustBanks SET Active = 0 WHERE UID = '" & strUID & "'"

            data.ExecuteNonQuery(data.GetConnectionString, strSQL)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Every instance needs a helper, including ones created only so that Find or GetCustomerBank
    ''' can be called on them.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLinHelper)

        data = DataObject

    End Sub

End Class

''' <summary>
''' One DNCList row: a MatchType from Types, MatchText, and the Warn and Prevent flags. It follows
''' the same pattern as CustomerBanks: set fields, then call Add, Update or Delete, or call Find or
''' GetDNCItem on any instance to load others.
''' </summary>
Public Class DNCList

    Private data As PeldaLinHelper
    Private strUID As String
    ''' <summary>
    ''' Starts at 0, which is none of the Types values; Find passes it to the MatchType filter like
    ''' any value that was set.
    ''' </summary>
    Private intMatchType As Integer
    Private strMatchText As String
    ''' <summary>
    ''' New entries warn but do not prevent until these defaults are changed.
    ''' </summary>
    Private bPrevent As Boolean = False
    Private bWarn As Boolean = True

    ''' <summary>
    ''' Stored as a number in MatchType. The plural names and Business are aliases; for example,
    ''' Banks stores 3, the same as Bank.
    ''' </summary>
    Public Enum Types As Integer
        Customer = 1
        Company = 2
        Bank = 3
        Customers = Customer
        Business = Company
        Banks = Bank
    End Enum

    ''' <summary>
    ''' Any value other than these two makes Find add no ORDER BY at all.
    ''' </summary>
    Public Enum Direction As Integer
        Ascending = 1
        Descending = 2
    End Enum

    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property

    Public Property MatchType() As Types
        Get
            Return intMatchType
        End Get
        Set(ByVal Value As Types)
            intMatchType = Value
        End Set
    End Property

    Public Property MatchText() As String
        Get
            Return strMatchText
        End Get
        Set(ByVal Value As String)
            strMatchText = Value
        End Set
    End Property

    Public Property Warn() As Boolean
        Get
            Return bWarn
        End Get
        Set(ByVal Value As Boolean)
            bWarn = Value
        End Set
    End Property

    Public Property Prevent() As Boolean
        Get
            Return bPrevent
        End Get
        Set(ByVal Value As Boolean)
            bPrevent = Value
        End Set
    End Property

    ''' <summary>
    ''' Inserts a new row under a fresh GUID and stores that GUID in the object only after the
    ''' INSERT has run.
    ''' </summary>
    Public Sub Add()

        Try
            Dim strSQL As String
            Dim strUID As String = Guid.NewGuid.ToString

            strSQL = "INSERT INTO DNCList (UID, MatchType, MatchText, Warn, Prevent)"
            ' Booleans become 0 or 1: CInt(True) is -1 in VB, so Math.Abs turns it into 1, and
            ' False stays 0.
            strSQL &= " VALUES('" & strUID & "'," & intMatchType & ",'" & Replace(strMatchText, "'", "''") & "'," & Math.Abs(CInt(bWarn)) & "," & Math.Abs(CInt(bPrevent)) & ")"

            data.ExecuteNonQuery(data.GetConnectionString, strSQL)

            Me.strUID = strUID

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites all four columns of the row named by UID. An object never added or loaded puts an
    ''' empty UID into the WHERE clause.
    ''' </summary>
    Public Sub Update()

        Dim strSQL As String

        Try
            strSQL = "UPDATE DNCList SET " & _
                    "MatchType = " & intMatchType & ", " & _
                    "MatchText = '" & Replace(strMatchText, "'", "''") & "', " & _
                    "Warn = " & Math.Abs(CInt(bWarn)) & ", " & _
                    "Prevent = " & Math.Abs(CInt(bPrevent)) & " WHERE " & _
                    "UID = '" & strUID & "'"

            data.ExecuteNonQuery(data.GetConnectionString, strSQL)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Removes the row outright, unlike CustomerBanks.Delete, which only clears Active.
    ''' </summary>
    Public Sub Delete()

        Try

            Dim strSQL As String = "DELETE FROM DNCList WHERE UID = '" & strUID & "'"

            data.ExecuteNonQuery(data.GetConnectionString, strSQL)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Filters on MatchType and MatchText only, with no ordering.
    ''' </summary>
    Public Function Find() As DNCList()
        Return Find("", Direction.Ascending)
    End Function

    Public Function Find(ByVal OrderBy As String) As DNCList()
        Return Find(OrderBy, Direction.Ascending)
    End Function

    ''' <summary>
    ''' Unlike CustomerBanks.Find, this trims the trailing AND before the WHERE prefix is added.
    ''' </summary>
    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction) As DNCList()

        Dim strSQL As String
        Dim i As Integer

        Dim ds As DataSet

        Try

            strSQL = ""
            strSQL &= Main.BuildSQLStatement("MatchType", intMatchType, Main.DataType.oNumber)
            strSQL &= Main.BuildSQLStatement("MatchText", strMatchText, Main.DataType.oString)

            If strSQL.IndexOf("AND") <> -1 Then
                strSQL = strSQL.Substring(0, strSQL.LastIndexOf("AND") - 1)
            End If

            If strSQL <> "" Then
                strSQL = "SELECT * FROM DNCList WHERE " & strSQL
            Else
                strSQL = "SELECT * FROM DNCList " & strSQL
            End If

            ' OrderBy goes into the SQL as raw text, so it is checked against the column list
            ' first. Direction is appended once, so it binds only to the last column: "MatchType,
            ' MatchText" with Descending gives ORDER BY MatchType, MatchText DESC, and MatchType
            ' still sorts ascending.
            Select Case OrderBy
                Case Is <> ""

                    ValidateOrderBy(OrderBy)

                    Select Case Direction
                        Case Is = Direction.Ascending
                            strSQL &= " ORDER BY " & OrderBy & " ASC"

                        Case Is = Direction.Descending
                            strSQL &= " ORDER BY " & OrderBy & " DESC"
                    End Select
            End Select


            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)


            ' Returns an empty array, not Nothing, when no row matches.
            Dim Items(ds.Tables(0).Rows.Count - 1) As DNCList
            For i = 0 To ds.Tables(0).Rows.Count - 1
                Items(i) = New DNCList(data)
                Items(i).strUID = ds.Tables(0).Rows(i)("UID").ToString
                Items(i).MatchType = CInt(ds.Tables(0).Rows(i)("MatchType"))
                Items(i).MatchText = ds.Tables(0).Rows(i)("MatchText").ToString
                ' CBool turns any nonzero stored value into True.
                Items(i).Warn = CBool(ds.Tables(0).Rows(i)("Warn"))
                Items(i).Prevent = CBool(ds.Tables(0).Rows(i)("Prevent"))
            Next i

            Return Items


        Catch Ex As Exception
            Throw Ex


        End Try

    End Function

    ''' <summary>
    ''' Accepts a comma-separated list of bare column names, ignoring case and the spaces around
    ''' each name. "matchtext, Warn" passes, while "MatchText DESC" or an empty part between commas
    ''' throws an ArgumentException that names the offending part.
    ''' </summary>
    Private Shared Sub ValidateOrderBy(ByVal OrderBy As String)

        Dim columns() As String = {"UID", "MatchType", "MatchText", "Warn", "Prevent"}

        For Each part As String In OrderBy.Split(","c)
            Dim name As String = part.Trim()
            If Not Array.Exists(columns, Function(c) String.Equals(c, name, StringComparison.OrdinalIgnoreCase)) Then
                Throw New ArgumentException("Unknown sort column: " & name, "OrderBy")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Loads one entry by key and throws ApplicationException when it is missing. The parameter
    ''' hides the field of the same name, so the instance this is called on is left unchanged.
    ''' </summary>
    Public Function GetDNCItem(ByVal strUID As String) As DNCList


        Try

            Dim ds As DataSet
            Dim strSQL As String
            Dim Item As New DNCList(data)

            strSQL = "SELECT * FROM DNCList WHERE UID = '" & Replace(strUID, "'", "''") & "'"

            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)

            If ds.Tables(0).Rows.Count = 0 Then
                Throw New ApplicationException("DNC Item does not exist!")
            End If

            Item.strUID = ds.Tables(0).Rows(0)("UID").ToString
            Item.MatchType = CInt(ds.Tables(0).Rows(0)("MatchType"))
            Item.MatchText = ds.Tables(0).Rows(0)("MatchText").ToString
            Item.Warn = CBool(ds.Tables(0).Rows(0)("Warn"))
            Item.Prevent = CBool(ds.Tables(0).Rows(0)("Prevent"))

            Return Item

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Every instance needs a helper, including ones used only to call Find or GetDNCItem.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLinHelper)

        data = DataObject

    End Sub

End Class
