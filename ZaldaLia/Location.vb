Imports PeldaLin
''' <summary>
''' One row of the Location table. The database methods need the helper passed to New(DataObject).
''' Instances that the Get methods return carry the same helper, so they can be saved or deleted
''' directly.
''' </summary>
<Serializable()> Public Class Location
    Inherits TCLocationBase.TCLocationBaseHelper

    ''' <summary>
    ''' Every database call in this class goes through this field for both the connection string and
    ''' the execution. New(DataObject) is the only place that assigns it, so an instance keeps the
    ''' helper it was built with for its whole life.
    ''' </summary>
    Dim data As PeldaLin.PeldaLinHelper
    ''' <summary>
    ''' These fields hold nothing but memory. AddNew, Update and the Get methods never write or read
    ''' ComputerID, CurrentVersion or DaysLeft.
    ''' </summary>
    Dim intDrawerCount As Integer = 0, strComputerID As String = "", lngBumpCode As Long = 0, strRegCode As String = "DEMO", strAccountNumber As String = "", _
        strFEIN As String = "", strSEIN As String = "", _
        strPermitNo As String = "", eBusinessType As BusinessTypes, strDBA As String = "", strBankRoutingNo As String = "", strBankAcctNo As String = "", _
        strBankName As String = "", strBankAddress As String = "", strBankCity As String = "", strBankState As String = "", strBankZip As String = "", _
        bUseCheckGuard As Integer = 0, strServiceURL As String = "", strServiceUserName As String = "", strServicePassword As String = "", _
        strCurrentVersion As String = "", lngDaysLeft As Long = 0, _
        bUseCheck21 As Integer = 0, strCheck21URL As String = "", strCheck21UserName As String = "", strCheck21Password As String = "", strReceiptNote As String = "", bIsCorporate As Boolean = False, strRentalCode As String = ""
    ''' <summary>
    ''' With no initializer this starts at 0, so a new location is written with DummyMode 0 unless
    ''' it is set.
    ''' </summary>
    Dim bDummyMode As Integer
    ''' <summary>
    ''' It is declared without an initializer, so a new instance starts at Cached, the member with
    ''' value 0. AddNew writes 0 to CheckGuardMode unless the property is set first.
    ''' </summary>
    Dim eCheckGuardMode As CheckGuardModes
    ''' <summary>
    ''' The setter stores whatever member it is given. Internet, OnlineMode, Online_Serial and
    ''' WebSite all equal RealTime, so setting any of them cannot be told apart from setting
    ''' RealTime once the value reaches the field.
    ''' </summary>
    Public Property CheckGuardMode() As CheckGuardModes
        Get
            Return eCheckGuardMode
        End Get
        Set(ByVal Value As CheckGuardModes)
            eCheckGuardMode = Value
        End Set
    End Property
    ''' <summary>
    ''' This is a Boolean view over an Integer field. The Get methods assign the UseCheckGuard
    ''' column value straight into the setter, so that value is converted to Boolean on the way in.
    ''' </summary>
    Public Property UseCheckGuard() As Boolean
        Get
            ' Any nonzero stored value reads back as True, whether it is 1 from the table or -1
            ' from the setter.
            UseCheckGuard = bUseCheckGuard
        End Get
        Set(ByVal Value As Boolean)
            ' The conversion turns True into -1 and False into 0. AddNew and Update put that
            ' number unquoted into the UseCheckGuard column, so a row saved through this property
            ' holds -1 when the option is on.
            bUseCheckGuard = Value
        End Set
    End Property
    ''' <summary>
    ''' ServiceURL, ServiceUserName and ServicePassword map to columns of the same names. AddNew and
    ''' Update write each one as quoted text after passing it through rq, and the Get methods assign
    ''' the column values back.
    ''' </summary>
    Public Property ServiceURL() As String
        Get
            ServiceURL = strServiceURL
        End Get
        Set(ByVal Value As String)
            strServiceURL = Value
        End Set
    End Property
    Public Property ServiceUserName() As String
        Get
            ServiceUserName = strServiceUserName
        End Get
        Set(ByVal Value As String)
            strServiceUserName = Value
        End Set
    End Property
    ''' <summary>
    ''' The value is kept as given and written to the ServicePassword column as text. Apart from the
    ''' rq call on write, nothing in this class transforms it on the way in or out.
    ''' </summary>
    Public Property ServicePassword() As String
        Get
            ServicePassword = strServicePassword
        End Get
        Set(ByVal Value As String)
            strServicePassword = Value
        End Set
    End Property
    ''' <summary>
    ''' AddNew and Update write this to DrawerCount as a bare number with no quotes, so it must stay
    ''' numeric for the generated SQL to stay well formed.
    ''' </summary>
    Public Property DrawerCount() As Integer
        Get
            DrawerCount = intDrawerCount
        End Get
        Set(ByVal Value As Integer)
            intDrawerCount = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing in this class persists this value. An instance returned by the Get methods therefore
    ''' always starts with the empty-string initializer here.
    ''' </summary>
    Public Property ComputerID() As String
        Get
            ComputerID = strComputerID
        End Get
        Set(ByVal Value As String)
            strComputerID = Value
        End Set
    End Property
    ''' <summary>
    ''' This is held as a Long in memory. AddNew and Update write it unquoted to the BumpCode
    ''' column, and every Get method loads it from that column.
    ''' </summary>
    Public Property BumpCode() As Long
        Get
            BumpCode = lngBumpCode
        End Get
        Set(ByVal Value As Long)
            lngBumpCode = Value
        End Set
    End Property
    ''' <summary>
    ''' A fresh object reports DEMO from the field initializer, and the Get methods replace it with
    ''' the RegCode column. Only Update sends it back, so a value set before AddNew stays in memory
    ''' only.
    ''' </summary>
    Public Property RegistrationCode() As String
        Get
            RegistrationCode = strRegCode
        End Get
        Set(ByVal Value As String)
            strRegCode = Value
        End Set
    End Property
    ''' <summary>
    ''' The value is stored in and loaded from the AccountNumber column by AddNew, Update and all
    ''' three Get methods.
    ''' </summary>
    Public Property AccountNumber() As String
        Get
            AccountNumber = strAccountNumber
        End Get
        Set(ByVal Value As String)
            strAccountNumber = Value
        End Set
    End Property
    ''' <summary>
    ''' This maps to the EIN column, not to a column named FEIN. If either name changes, the SQL in
    ''' AddNew, Update and the three Get methods must change together.
    ''' </summary>
    Public Property FEIN() As String
        Get
            FEIN = strFEIN
        End Get
        Set(ByVal Value As String)
            strFEIN = Value
        End Set
    End Property
    ''' <summary>
    ''' This maps to the SEIN column. The getter and setter use the field strSEIN despite the
    ''' lowercase s in the property name.
    ''' </summary>
    Public Property sEIN() As String
        Get
            sEIN = strSEIN
        End Get
        Set(ByVal Value As String)
            strSEIN = Value
        End Set
    End Property
    ''' <summary>
    ''' This maps to the PermitNo column in every statement of this class.
    ''' </summary>
    Public Property PermitNumber() As String
        Get
            PermitNumber = strPermitNo
        End Get
        Set(ByVal Value As String)
            strPermitNo = Value
        End Set
    End Property
    ''' <summary>
    ''' The Get methods assign the numeric BusinessType column directly with no range check. A
    ''' stored number outside 0 to 3 is therefore kept as an unnamed enum value.
    ''' </summary>
    Public Property BusinessType() As BusinessTypes
        Get
            BusinessType = eBusinessType
        End Get
        Set(ByVal Value As BusinessTypes)
            eBusinessType = Value
        End Set
    End Property
    Public Property DBA() As String
        Get
            DBA = strDBA
        End Get
        Set(ByVal Value As String)
            strDBA = Value
        End Set
    End Property
    ''' <summary>
    ''' This maps to the RoutingNo column.
    ''' </summary>
    Public Property BankRoutingNo() As String
        Get
            BankRoutingNo = strBankRoutingNo
        End Get
        Set(ByVal Value As String)
            strBankRoutingNo = Value
        End Set
    End Property
    ''' <summary>
    ''' This maps to the AcctNo column.
    ''' </summary>
    Public Property BankAcctNo() As String
        Get
            BankAcctNo = strBankAcctNo
        End Get
        Set(ByVal Value As String)
            strBankAcctNo = Value
        End Set
    End Property
    ''' <summary>
    ''' BankName, BankAddress, BankCity, BankState and BankZip each map to a column of the same
    ''' name. AddNew and Update write them as quoted text.
    ''' </summary>
    Public Property BankName() As String
        Get
            BankName = strBankName
        End Get
        Set(ByVal Value As String)
            strBankName = Value
        End Set
    End Property
    Public Property BankAddress() As String
        Get
            BankAddress = strBankAddress
        End Get
        Set(ByVal Value As String)
            strBankAddress = Value
        End Set
    End Property
    Public Property BankCity() As String
        Get
            BankCity = strBankCity
        End Get
        Set(ByVal Value As String)
            strBankCity = Value
        End Set
    End Property
    Public Property BankState() As String
        Get
            BankState = strBankState
        End Get
        Set(ByVal Value As String)
            strBankState = Value
        End Set
    End Property
    Public Property BankZip() As String
        Get
            BankZip = strBankZip
        End Get
        Set(ByVal Value As String)
            strBankZip = Value
        End Set
    End Property
    Public Property CurrentVersion() As String
        Get
            CurrentVersion = strCurrentVersion
        End Get
        Set(ByVal Value As String)
            strCurrentVersion = Value
        End Set
    End Property
    Public Property DaysLeft() As Long
        Get
            DaysLeft = lngDaysLeft
        End Get
        Set(ByVal Value As Long)
            lngDaysLeft = Value
        End Set
    End Property
    ''' <summary>
    ''' The property name is plural, but the field and the column are the singular ReceiptNote.
    ''' </summary>
    Public Property ReceiptNotes() As String
        Get
            ReceiptNotes = strReceiptNote
        End Get
        Set(ByVal Value As String)
            strReceiptNote = Value
        End Set
    End Property
    ''' <summary>
    ''' This is an Integer, unlike UseCheckGuard. Whatever number is set is written to UseCheck21
    ''' unchanged.
    ''' </summary>
    Public Property UseCheck21() As Integer
        Get
            UseCheck21 = bUseCheck21
        End Get
        Set(ByVal Value As Integer)
            bUseCheck21 = Value
        End Set
    End Property
    ''' <summary>
    ''' Check21URL, Check21UserName and Check21Password map to same-named columns. They follow the
    ''' same quoted-text write path as the CheckGuard service settings.
    ''' </summary>
    Public Property Check21URL() As String
        Get
            Check21URL = strCheck21URL
        End Get
        Set(ByVal Value As String)
            strCheck21URL = Value
        End Set
    End Property
    Public Property Check21UserName() As String
        Get
            Check21UserName = strCheck21UserName
        End Get
        Set(ByVal Value As String)
            strCheck21UserName = Value
        End Set
    End Property
    Public Property Check21Password() As String
        Get
            Check21Password = strCheck21Password
        End Get
        Set(ByVal Value As String)
            strCheck21Password = Value
        End Set
    End Property
    ''' <summary>
    ''' The value is written unquoted to DummyMode and loaded from that column. Any Integer is
    ''' accepted, with no limit to 0 or 1.
    ''' </summary>
    Public Property DummyMode() As Integer
        Get
            DummyMode = bDummyMode
        End Get
        Set(ByVal Value As Integer)
            bDummyMode = Value
        End Set
    End Property
    ''' <summary>
    ''' True is saved as 1 because AddNew and Update write Math.Abs(CInt(bIsCorporate)). CInt(True)
    ''' is -1 and Math.Abs(-1) is 1, while False gives Math.Abs(0) = 0. That 1 is what
    ''' GetCorporateLocation filters on.
    ''' </summary>
    Public Property IsCorporate() As Boolean
        Get
            Return bIsCorporate
        End Get
        Set(ByVal value As Boolean)
            bIsCorporate = value
        End Set
    End Property
    ''' <summary>
    ''' This maps to the RentalCode column and, like the other text fields, is quoted after rq.
    ''' </summary>
    Public Property RentalCode() As String
        Get
            Return strRentalCode
        End Get
        Set(ByVal value As String)
            strRentalCode = value
        End Set
    End Property
    ''' <summary>
    ''' Only true when a row has this exact LocationID.
    ''' </summary>
    Public Function LocationExists(ByVal LocationID As String) As Boolean
        ' Both catch clauses rethrow the caught exception. A database error therefore reaches the
        ' caller instead of turning into False.
        Try
            Dim ds As DataSet, strSQL As String
            ' The argument is passed through rq and wrapped in single quotes, so the key is
            ' compared as text.
            strSQL = "SELECT * FROM Location WHERE LocationID = '" & rq(LocationID) & "'"
            ' data must have been set through New(DataObject). On an instance built with the
            ' parameterless constructor, this line dereferences Nothing and raises a
            ' NullReferenceException.
            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)
            ' Only the row count is used, even though every column is fetched. Two rows with the
            ' same key still give True.
            If ds.Tables(0).Rows.Count > 0 Then Return True Else Return False
        Catch ex As Exception When Err.Number <> 5
            Throw ex
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Inserts this object as a new row under a freshly generated GUID key. Any UID already set is
    ''' ignored.
    ''' </summary>
    Public Sub AddNew()
        Dim strSQL As String
        Dim Id As String
        Try
            ' The key is the standard 36-character hyphenated GUID text, which holds only hex
            ' digits and hyphens, so it is quoted without rq.
            Id = Guid.NewGuid.ToString
            ' RegCode is not in this column list, so a new row gets no registration code from this
            ' object. Only Update writes RegCode.
            strSQL = "INSERT INTO Location (LocationID,CompanyName,Address,City,State,Zip,Phone1,Phone2,Owner1,Owner2,UseCheckGuard,ServiceURL,ServiceUserName,ServicePassword,UseCheck21,Check21URL,Check21UserName,Check21Password,StoreNumber,DrawerCount,BumpCode,Email,DBA,EIN,RoutingNo,AcctNo,DummyMode,BankName,BankAddress,BankCity,BankState,BankZip,CheckGuardMode,SEIN,PermitNo,BusinessType,ReceiptNote,Corporate,AccountNumber,RentalCode) VALUES(" & _
                    "'" & Id & "','" & rq(CompanyName) & "','" & rq(Address1) & "','" & rq(City) & "','" & rq(State) & "','" & rq(ZipCode) & "','" & rq(Phone) & "','" & rq(Fax) & "','" & rq(Owner1) & "','" & rq(Owner2) & "'," & _
                    bUseCheckGuard & ",'" & rq(strServiceURL) & "','" & rq(strServiceUserName) & "','" & rq(strServicePassword) & "'," & _
                    bUseCheck21 & ",'" & rq(strCheck21URL) & "','" & rq(strCheck21UserName) & "','" & rq(strCheck21Password) & "','" & rq(StoreNumber) & "'," & intDrawerCount & "," & lngBumpCode & ",'" & rq(Email) & "','" & rq(strDBA) & "','" & rq(strFEIN) & "','" & _
                     rq(strBankRoutingNo) & "','" & rq(strBankAcctNo) & "'," & _
                     bDummyMode & ",'" & rq(strBankName) & "','" & rq(strBankAddress) & "','" & rq(strBankCity) & "','" & rq(strBankState) & "','" & rq(strBankZip) & "', " & eCheckGuardMode & ", '" & rq(strSEIN) & "','" & rq(strPermitNo) & "'," & eBusinessType & _
                     ",'" & rq(strReceiptNote) & "', " & Math.Abs(CInt(bIsCorporate)) & ",'" & rq(strAccountNumber) & "','" & rq(strRentalCode) & "')"
            ' The column list and the VALUES list above are matched by position only, so a new
            ' column must be added at the same place in both. DrawerCount, BumpCode, DummyMode,
            ' CheckGuardMode and BusinessType go in unquoted, and the enums are concatenated as
            ' their numbers, so RealTime becomes 1.
            data.ExecuteNonQuery(data.GetConnectionString, strSQL)
            ' UID is assigned only after the insert returns. A failed insert leaves UID as it was.
            UID = Id
            ' SaveExtras runs only once the insert has returned and UID holds the new key. If it
            ' throws, the inserted row stays in the table and the exception still reaches the
            ' caller.
            SaveExtras()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites every persisted column of the row whose LocationID equals UID.
    ''' </summary>
    Public Sub Update()
        Dim strSQL As String, ds As DataSet
        Try
            ' This looks up the current UID first. The UPDATE text below is built only when this
            ' lookup finds a row.
            strSQL = "SELECT * FROM Location WHERE LocationID = '" & rq(UID) & "'"
            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)
            ' When no row has this UID, strSQL is still the SELECT, so the statement run below
            ' writes nothing. Update never inserts a row.
            If ds.Tables(0).Rows.Count > 0 Then
                ' Unlike AddNew, this SET clause includes RegCode, so the DEMO default or a loaded
                ' registration code is written here. IsCorporate goes through the same
                ' Math.Abs(CInt()) step and becomes 1 or 0.
                strSQL = "UPDATE Location SET CompanyName = '" & rq(CompanyName) & "', Address = '" & rq(Address1) & _
                            "', City = '" & rq(City) & "', State = '" & rq(State) & _
                            "', Zip = '" & rq(ZipCode) & "', Phone1='" & rq(Phone) & "', Phone2='" & rq(Fax) & _
                            "', Owner1='" & rq(Owner1) & "', Owner2='" & rq(Owner2) & "', UseCheckGuard = " & bUseCheckGuard & _
                            ", ServiceURL='" & rq(strServiceURL) & "', ServiceUserName='" & rq(strServiceUserName) & "', ServicePassword='" & rq(strServicePassword) & _
                            "', UseCheck21 = " & bUseCheck21 & ", Check21URL='" & rq(strCheck21URL) & "', Check21UserName='" & rq(strCheck21UserName) & "', Check21Password='" & rq(strCheck21Password) & _
                            "', StoreNumber='" & rq(StoreNumber) & "', DrawerCount=" & intDrawerCount & ", BumpCode=" & lngBumpCode & ", RegCode='" & rq(strRegCode) & "', Email='" & rq(Email) & _
                            "', DBA='" & rq(strDBA) & "', EIN='" & rq(strFEIN) & "', RoutingNo='" & rq(strBankRoutingNo) & "', AcctNo='" & rq(strBankAcctNo) & _
                            "', DummyMode=" & bDummyMode & ",BankName='" & rq(strBankName) & "',BankAddress='" & rq(strBankAddress) & _
                            "',BankCity='" & rq(strBankCity) & "',BankState='" & rq(strBankState) & "',BankZip='" & rq(strBankZip) & "',CheckGuardMode=" & eCheckGuardMode & _
                            ",SEIN='" & rq(strSEIN) & "',PermitNo='" & rq(strPermitNo) & "',BusinessType=" & eBusinessType & _
                            ",ReceiptNote='" & rq(strReceiptNote) & "', Corporate = " & Math.Abs(CInt(bIsCorporate)) & ", AccountNumber = '" & rq(strAccountNumber) & "', RentalCode = '" & rq(strRentalCode) & "' WHERE LocationID = '" & rq(UID) & "'"

            End If
            ' Runs outside the If, so it executes in both cases.
            data.ExecuteNonQuery(data.GetConnectionString, strSQL)
            ' SaveExtras is called whether or not a row matched, but only after the statement
            ' above has returned without error.
            SaveExtras()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Removes only the row keyed by UID. Before AddNew or a load, UID has not been set by this
    ''' class.
    ''' </summary>
    Public Sub Delete()
        Try
            ' Only the Location row is removed, and SaveExtras and ReadExtras are not involved.
            ' The affected-row count is ignored, so a key with no row ends the same way as a
            ' successful delete.
            Dim strSQL As String = "DELETE FROM Location WHERE LocationID = '" & rq(UID) & "'"
            data.ExecuteNonQuery(data.GetConnectionString, strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns every location, oldest DateCreated first. When the table is empty it returns
    ''' Nothing, not an empty array, so callers must check for Nothing before using Length.
    ''' </summary>
    Public Function GetLocations() As Location()
        Try
            Dim ds As DataSet, strSQL As String
            ' AddNew does not supply DateCreated, so this order depends on whatever the table
            ' stores in that column.
            strSQL = "SELECT * FROM Location ORDER BY DateCreated"
            Dim i As Integer = 0
            ' Locs stays Nothing unless the query returns rows, and the Else branch below returns
            ' Nothing as well.
            Dim Locs() As Location = Nothing
            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                ' Sized to the row count, so index i matches row i.
                ReDim Locs(ds.Tables(0).Rows.Count - 1)
                ' For example, with three rows, ReDim Locs(2) above gives indices 0 to 2, and this
                ' loop runs i = 0, 1, 2, filling each slot once.
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    ' Each element shares this object's data helper.
                    Locs(i) = New Location(data)
                    ' The row values are assigned without a DBNull check. A NULL in any of these
                    ' columns cannot convert to the property type and raises an exception that
                    ' reaches the caller.
                    Locs(i).UID = ds.Tables(0).Rows(i)("LocationID")
                    ' The assignments below are repeated line for line in GetLocation and
                    ' GetCorporateLocation. A column added to the table has to be mapped in all
                    ' three places, as well as in AddNew and Update.
                    Locs(i).StoreNumber = ds.Tables(0).Rows(i)("StoreNumber")
                    Locs(i).CompanyName = ds.Tables(0).Rows(i)("CompanyName")
                    ' Address1 is loaded from the column named Address.
                    Locs(i).Address1 = ds.Tables(0).Rows(i)("Address")
                    Locs(i).City = ds.Tables(0).Rows(i)("City")
                    Locs(i).State = ds.Tables(0).Rows(i)("State")
                    Locs(i).ZipCode = ds.Tables(0).Rows(i)("Zip")
                    ' Phone comes from Phone1 and Fax from Phone2, matching how AddNew and Update
                    ' write them.
                    Locs(i).Phone = ds.Tables(0).Rows(i)("Phone1")
                    Locs(i).Fax = ds.Tables(0).Rows(i)("Phone2")
                    Locs(i).Owner1 = ds.Tables(0).Rows(i)("Owner1")
                    Locs(i).Owner2 = ds.Tables(0).Rows(i)("Owner2")
                    Locs(i).Email = ds.Tables(0).Rows(i)("Email")
                    Locs(i).DBA = ds.Tables(0).Rows(i)("DBA")
                    ' FEIN reads the EIN column, and sEIN on the next line reads SEIN.
                    Locs(i).FEIN = ds.Tables(0).Rows(i)("EIN")
                    Locs(i).sEIN = ds.Tables(0).Rows(i)("SEIN")
                    Locs(i).PermitNumber = ds.Tables(0).Rows(i)("PermitNo")
                    ' The stored number becomes the enum value directly, so a stored 2 loads as
                    ' Corporation.
                    Locs(i).BusinessType = ds.Tables(0).Rows(i)("BusinessType")
                    Locs(i).BankRoutingNo = ds.Tables(0).Rows(i)("RoutingNo")
                    Locs(i).BankAcctNo = ds.Tables(0).Rows(i)("AcctNo")
                    ' The column value goes through the Boolean setter, so both 1 and -1 come back
                    ' as True. A later Update then writes -1.
                    Locs(i).UseCheckGuard = ds.Tables(0).Rows(i)("UseCheckGuard")
                    Locs(i).ServiceURL = ds.Tables(0).Rows(i)("ServiceURL")
                    Locs(i).ServiceUserName = ds.Tables(0).Rows(i)("ServiceUserName")
                    Locs(i).ServicePassword = ds.Tables(0).Rows(i)("ServicePassword")
                    ' Only a stored value equal to "True" maps to RealTime. Any other value,
                    ' including a NULL compared this way, gives Cached.
                    If ds.Tables(0).Rows(i)("CheckGuardMode") = "True" Then Locs(i).CheckGuardMode = CheckGuardModes.RealTime Else Locs(i).CheckGuardMode = CheckGuardModes.Cached
                    ' The value is stored into an Integer as is, with no mapping to 0 or 1.
                    Locs(i).UseCheck21 = ds.Tables(0).Rows(i)("UseCheck21")
                    Locs(i).Check21URL = ds.Tables(0).Rows(i)("Check21URL")
                    Locs(i).Check21UserName = ds.Tables(0).Rows(i)("Check21UserName")
                    Locs(i).Check21Password = ds.Tables(0).Rows(i)("Check21Password")
                    ' DrawerCount and, on the next line, BumpCode are converted from the column
                    ' values to Integer and Long.
                    Locs(i).DrawerCount = ds.Tables(0).Rows(i)("DrawerCount")
                    Locs(i).BumpCode = ds.Tables(0).Rows(i)("BumpCode")
                    ' This overwrites the DEMO default with whatever RegCode holds in the row.
                    Locs(i).RegistrationCode = ds.Tables(0).Rows(i)("RegCode")
                    Locs(i).AccountNumber = ds.Tables(0).Rows(i)("AccountNumber")
                    ' DummyMode is loaded as an Integer with no range check.
                    Locs(i).DummyMode = ds.Tables(0).Rows(i)("DummyMode")
                    Locs(i).BankName = ds.Tables(0).Rows(i)("BankName")
                    Locs(i).BankAddress = ds.Tables(0).Rows(i)("BankAddress")
                    Locs(i).BankCity = ds.Tables(0).Rows(i)("BankCity")
                    Locs(i).BankState = ds.Tables(0).Rows(i)("BankState")
                    Locs(i).BankZip = ds.Tables(0).Rows(i)("BankZip")
                    ' ReceiptNotes reads the singular ReceiptNote column.
                    Locs(i).ReceiptNotes = ds.Tables(0).Rows(i)("ReceiptNote")
                    ' Corporate is stored as 1 or 0 and converts to True or False here.
                    Locs(i).IsCorporate = ds.Tables(0).Rows(i)("Corporate")
                    Locs(i).RentalCode = ds.Tables(0).Rows(i)("RentalCode")
                    ' ReadExtras is called last, after every fixed column is set, and it receives
                    ' the whole DataRow.
                    Locs(i).ReadExtras(ds.Tables(0).Rows(i))
                Next
                ' The array is returned only when at least one row exists. Its elements are
                ' separate objects that share only the data helper.
                Return Locs
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Rows(0) is taken, so LocationID is expected to match at most one row. Returns Nothing when
    ''' it matches none.
    ''' </summary>
    Public Function GetLocation(ByVal UID As String) As Location
        Try
            Dim ds As DataSet, strSQL As String
            ' Inside this function the UID parameter hides the UID property. The query therefore
            ' uses the argument, and the instance it is called on is left unchanged.
            strSQL = "SELECT * FROM Location WHERE LocationID = '" & rq(UID) & "'"
            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                ' The result is a separate object carrying the same helper. The caller's own
                ' instance receives no values from the row.
                Dim l As New Location(data)
                ' This uses the same column-to-property mapping as GetLocations, taken from the
                ' first row only.
                l.UID = ds.Tables(0).Rows(0)("LocationID")
                l.StoreNumber = ds.Tables(0).Rows(0)("StoreNumber")
                l.CompanyName = ds.Tables(0).Rows(0)("CompanyName")
                l.Address1 = ds.Tables(0).Rows(0)("Address")
                l.City = ds.Tables(0).Rows(0)("City")
                l.State = ds.Tables(0).Rows(0)("State")
                l.ZipCode = ds.Tables(0).Rows(0)("Zip")
                l.Phone = ds.Tables(0).Rows(0)("Phone1")
                l.Fax = ds.Tables(0).Rows(0)("Phone2")
                l.Owner1 = ds.Tables(0).Rows(0)("Owner1")
                l.Owner2 = ds.Tables(0).Rows(0)("Owner2")
                l.Email = ds.Tables(0).Rows(0)("Email")
                l.DBA = ds.Tables(0).Rows(0)("DBA")
                l.FEIN = ds.Tables(0).Rows(0)("EIN")
                l.sEIN = ds.Tables(0).Rows(0)("SEIN")
                l.PermitNumber = ds.Tables(0).Rows(0)("PermitNo")
                l.BusinessType = ds.Tables(0).Rows(0)("BusinessType")
                l.BankRoutingNo = ds.Tables(0).Rows(0)("RoutingNo")
                l.BankAcctNo = ds.Tables(0).Rows(0)("AcctNo")
                l.UseCheckGuard = ds.Tables(0).Rows(0)("UseCheckGuard")
                l.ServiceURL = ds.Tables(0).Rows(0)("ServiceURL")
                l.ServiceUserName = ds.Tables(0).Rows(0)("ServiceUserName")
                l.ServicePassword = ds.Tables(0).Rows(0)("ServicePassword")
                ' This applies the same "True" comparison as GetLocations to choose between
                ' RealTime and Cached.
                If ds.Tables(0).Rows(0)("CheckGuardMode") = "True" Then l.CheckGuardMode = CheckGuardModes.RealTime Else l.CheckGuardMode = CheckGuardModes.Cached
                l.UseCheck21 = ds.Tables(0).Rows(0)("UseCheck21")
                l.Check21URL = ds.Tables(0).Rows(0)("Check21URL")
                l.Check21UserName = ds.Tables(0).Rows(0)("Check21UserName")
                l.Check21Password = ds.Tables(0).Rows(0)("Check21Password")
                l.DrawerCount = ds.Tables(0).Rows(0)("DrawerCount")
                l.BumpCode = ds.Tables(0).Rows(0)("BumpCode")
                l.RegistrationCode = ds.Tables(0).Rows(0)("RegCode")
                l.AccountNumber = ds.Tables(0).Rows(0)("AccountNumber")
                l.DummyMode = ds.Tables(0).Rows(0)("DummyMode")
                l.BankName = ds.Tables(0).Rows(0)("BankName")
                l.BankAddress = ds.Tables(0).Rows(0)("BankAddress")
                l.BankCity = ds.Tables(0).Rows(0)("BankCity")
                l.BankState = ds.Tables(0).Rows(0)("BankState")
                l.BankZip = ds.Tables(0).Rows(0)("BankZip")
                l.ReceiptNotes = ds.Tables(0).Rows(0)("ReceiptNote")
                l.IsCorporate = ds.Tables(0).Rows(0)("Corporate")
                l.RentalCode = ds.Tables(0).Rows(0)("RentalCode")
                ' ReadExtras receives the first row only.
                l.ReadExtras(ds.Tables(0).Rows(0))
                Return l
            Else
                ' A key with no row yields Nothing, so callers must test the result before use.
                ' LocationExists answers the same question without building an object.
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns the first row with Corporate = 1, or Nothing when there is none. With several
    ''' corporate rows and no ORDER BY, which one comes back is not fixed by this query.
    ''' </summary>
    Public Function GetCorporateLocation() As Location
        Try
            Dim ds As DataSet, strSQL As String
            ' This matches the 1 that AddNew and Update write when IsCorporate is True. A row
            ' saved with False holds 0 and is never returned here.
            strSQL = "SELECT * FROM Location WHERE Corporate = 1"
            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)
            ' Only the first returned row is used; any further corporate rows are ignored.
            If ds.Tables(0).Rows.Count > 0 Then
                ' The result is built the same way as in GetLocation, so it can be saved or
                ' deleted through its own UID and helper.
                Dim l As New Location(data)
                l.UID = ds.Tables(0).Rows(0)("LocationID")
                l.StoreNumber = ds.Tables(0).Rows(0)("StoreNumber")
                l.CompanyName = ds.Tables(0).Rows(0)("CompanyName")
                l.Address1 = ds.Tables(0).Rows(0)("Address")
                l.City = ds.Tables(0).Rows(0)("City")
                l.State = ds.Tables(0).Rows(0)("State")
                l.ZipCode = ds.Tables(0).Rows(0)("Zip")
                l.Phone = ds.Tables(0).Rows(0)("Phone1")
                l.Fax = ds.Tables(0).Rows(0)("Phone2")
                l.Owner1 = ds.Tables(0).Rows(0)("Owner1")
                l.Owner2 = ds.Tables(0).Rows(0)("Owner2")
                l.Email = ds.Tables(0).Rows(0)("Email")
                l.DBA = ds.Tables(0).Rows(0)("DBA")
                l.FEIN = ds.Tables(0).Rows(0)("EIN")
                l.sEIN = ds.Tables(0).Rows(0)("SEIN")
                l.PermitNumber = ds.Tables(0).Rows(0)("PermitNo")
                l.BusinessType = ds.Tables(0).Rows(0)("BusinessType")
                l.BankRoutingNo = ds.Tables(0).Rows(0)("RoutingNo")
                l.BankAcctNo = ds.Tables(0).Rows(0)("AcctNo")
                l.UseCheckGuard = ds.Tables(0).Rows(0)("UseCheckGuard")
                l.ServiceURL = ds.Tables(0).Rows(0)("ServiceURL")
                l.ServiceUserName = ds.Tables(0).Rows(0)("ServiceUserName")
                l.ServicePassword = ds.Tables(0).Rows(0)("ServicePassword")
                If ds.Tables(0).Rows(0)("CheckGuardMode") = "True" Then l.CheckGuardMode = CheckGuardModes.RealTime Else l.CheckGuardMode = CheckGuardModes.Cached
                l.UseCheck21 = ds.Tables(0).Rows(0)("UseCheck21")
                l.Check21URL = ds.Tables(0).Rows(0)("Check21URL")
                l.Check21UserName = ds.Tables(0).Rows(0)("Check21UserName")
                l.Check21Password = ds.Tables(0).Rows(0)("Check21Password")
                l.DrawerCount = ds.Tables(0).Rows(0)("DrawerCount")
                l.BumpCode = ds.Tables(0).Rows(0)("BumpCode")
                l.RegistrationCode = ds.Tables(0).Rows(0)("RegCode")
                l.AccountNumber = ds.Tables(0).Rows(0)("AccountNumber")
                l.DummyMode = ds.Tables(0).Rows(0)("DummyMode")
                l.BankName = ds.Tables(0).Rows(0)("BankName")
                l.BankAddress = ds.Tables(0).Rows(0)("BankAddress")
                l.BankCity = ds.Tables(0).Rows(0)("BankCity")
                l.BankState = ds.Tables(0).Rows(0)("BankState")
                l.BankZip = ds.Tables(0).Rows(0)("BankZip")
                l.ReceiptNotes = ds.Tables(0).Rows(0)("ReceiptNote")
                l.IsCorporate = ds.Tables(0).Rows(0)("Corporate")
                l.RentalCode = ds.Tables(0).Rows(0)("RentalCode")
                ' ReadExtras again receives only the first row.
                l.ReadExtras(ds.Tables(0).Rows(0))
                Return l
            Else
                ' Nothing is returned when no row has Corporate = 1.
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' data stays Nothing here, so the database methods on this instance cannot run. The Get
    ''' methods build their results with the other constructor.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The reference is stored without a check. Passing Nothing leaves the instance in the same
    ''' state as the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        data = DataObject
    End Sub
    ''' <summary>
    ''' These numbers are written directly to the BusinessType column.
    ''' </summary>
    Public Enum BusinessTypes
        ''' <summary>
        ''' Value 0 is also the default of an unset field. A new instance that never sets
        ''' BusinessType therefore writes 0 and loads back as SoleProprietor.
        ''' </summary>
        SoleProprietor = 0
        Partnership = 1
        Corporation = 2
        Other = 3
    End Enum
    ''' <summary>
    ''' The number is written to CheckGuardMode. Reading it back goes through the "True" comparison
    ''' in the Get methods, not through these numbers.
    ''' </summary>
    Public Enum CheckGuardModes
        Cached = 0
        RealTime = 1
        ''' <summary>
        ''' These four names are aliases equal to 1, so the enum has only two distinct values and
        ''' every alias is saved as 1.
        ''' </summary>
        Internet = RealTime
        OnlineMode = RealTime
        Online_Serial = RealTime
        WebSite = RealTime
    End Enum
End Class
