Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing
Imports System.IO
Imports System.Runtime.InteropServices
Imports PeldaLin

<Serializable(), _
ClassInterface(ClassInterfaceType.AutoDual), _
Guid("B33509A1-08C9-4fa9-BCAE-ED8D5BE54040") _
> _
Public Class Customer

    ''' <summary>
    ''' Several names share one value: Consumer, Customer and Client equal Individual (1); Business,
    ''' Company, Officer and Other equal Corporate (2). Only Store has its own value, 3. Only the
    ''' number is stored, so a value read back cannot show which alias was used, and ToString on it
    ''' may give any of the names that share that number.
    ''' </summary>
    Public Enum CustomerTypes
        Individual = 1
        Corporate = 2
        Consumer = Individual
        Business = Corporate
        Customer = Individual
        Client = Individual
        Company = Corporate
        Officer = Corporate
        Store = 3
        Other = Corporate
    End Enum

    ''' <summary>
    ''' The data helper passed to the constructor. Every query in this class runs through it, and
    ''' each Customer built by Find or GetCustomer gets this same helper.
    ''' </summary>
    Private data As PeldaLinHelper

    ''' <summary>
    ''' The row key (CustomerID). It is set only by AddNew after its insert succeeds, or when Find
    ''' or GetCustomer loads a row. Update, HasBadChecks, the image writers and SaveDetails all find
    ''' the row through this value.
    ''' </summary>
    Private strUID As String
    Private strBankID As String
    Private strCompanyID As String
    Private strFirstName As String
    Private strMiddleInit As String
    Private strLastName As String
    Private strAddress1 As String
    Private strAddress2 As String
    Private strCity As String
    Private strState As String
    Private strZipCode As String
    Private strHomePhone As String
    Private strWorkPhone As String
    Private strSSN As String
    Private strIDNo As String
    Private strIssuedBy As String
    Private strIDType As String
    Private strFeeTable As String
    ''' <summary>
    ''' The date of birth, kept as text. AddNew and Update write an empty or unset value as NULL.
    ''' Only strings that IsDate accepts reach this field through the DOB setter.
    ''' </summary>
    Private dtDOB As String
    Private intSex As Int32
    Private bActive As Boolean
    ''' <summary>
    ''' Starts as Individual (1), so a new customer whose type is never set is inserted with 1.
    ''' </summary>
    Private intCustomerType As Integer = CustomerTypes.Individual
    ''' <summary>
    ''' Holds whatever integer DummyMode is given. AddNew inserts it, but the statement Update
    ''' builds has no DummyMode column, so later changes are not written there.
    ''' </summary>
    Private bDummyMode As Int32

    Private binPicture As Image
    ''' <summary>
    ''' The JPEG bytes that AddPicture writes to the Picture column and that the Picture getter
    ''' decodes. While this is Nothing, saving leaves the column alone. An empty array, as
    ''' DeleteCustomerPicture sets, is written as empty bytes and decodes to Nothing. binImgArray1
    ''' and binImgArray2 follow the same rule for AddImage1 and AddImage2.
    ''' </summary>
    Private binPicArray() As Byte

    Private binImage1 As Image
    Private binImgArray1() As Byte

    Private binImage2 As Image
    Private binImgArray2() As Byte

    Public Enum Direction As Integer
        Ascending = 1
        Descending = 2
        DirUp = Ascending
        DirDown = Descending
    End Enum

    Public Enum Sexes As Integer
        None = 0
        Male = 1
        Female = 2
    End Enum

    ''' <summary>
    ''' Read-only, so callers cannot choose the key. It comes from AddNew's new GUID or from a
    ''' loaded row.
    ''' </summary>
    ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property

    Property BankID() As String
        Get
            Return strBankID
        End Get
        Set(ByVal Value As String)
            strBankID = Value
        End Set
    End Property

    Property CompanyID() As String
        Get
            Return strCompanyID
        End Get
        Set(ByVal Value As String)
            strCompanyID = Value
        End Set
    End Property

    Property FirstName() As String
        Get
            Return strFirstName
        End Get
        Set(ByVal Value As String)
            strFirstName = Value
        End Set
    End Property

    Property MiddleInitial() As String
        Get
            Return strMiddleInit
        End Get
        Set(ByVal Value As String)
            strMiddleInit = Value
        End Set
    End Property

    Property LastName() As String
        Get
            Return strLastName
        End Get
        Set(ByVal Value As String)
            strLastName = Value
        End Set
    End Property

    Property Address1() As String
        Get
            Return strAddress1
        End Get
        Set(ByVal Value As String)
            strAddress1 = Value
        End Set
    End Property

    Property Address2() As String
        Get
            Return strAddress2
        End Get
        Set(ByVal Value As String)
            strAddress2 = Value
        End Set
    End Property

    Property City() As String
        Get
            Return strCity
        End Get
        Set(ByVal Value As String)
            strCity = Value
        End Set
    End Property

    Property State() As String
        Get
            Return strState
        End Get
        Set(ByVal Value As String)
            strState = Value
        End Set
    End Property

    Property ZipCode() As String
        Get
            Return strZipCode
        End Get
        Set(ByVal Value As String)
            strZipCode = Value
        End Set
    End Property

    Property HomePhone() As String
        Get
            Return strHomePhone
        End Get
        Set(ByVal Value As String)
            strHomePhone = Value
        End Set
    End Property

    Property WorkPhone() As String
        Get
            Return strWorkPhone
        End Get
        Set(ByVal Value As String)
            strWorkPhone = Value
        End Set
    End Property

    Property IDNumber() As String
        Get
            Return strIDNo
        End Get
        Set(ByVal Value As String)
            strIDNo = Value
        End Set
    End Property

    Property IDType() As String
        Get
            Return strIDType
        End Get
        Set(ByVal Value As String)
            strIDType = Value
        End Set
    End Property

    Property IssuedBy() As String
        Get
            Return strIssuedBy
        End Get
        Set(ByVal Value As String)
            strIssuedBy = Value
        End Set
    End Property

    Property FeeTable() As String
        Get
            Return strFeeTable
        End Get
        Set(ByVal Value As String)
            strFeeTable = Value
        End Set
    End Property

    Property SSN() As String
        Get
            Return strSSN
        End Get
        Set(ByVal Value As String)
            strSSN = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps only text that IsDate can parse under the current culture. Anything else,
    ''' e.g. "not a date", sets the field to "", which is saved as NULL. The getter returns the text
    ''' as it was given, not a normalised date.
    ''' </summary>
    Property DOB() As String
        Get
            Return dtDOB
        End Get
        Set(ByVal Value As String)
            If IsDate(Value) Then
                dtDOB = Value
            Else
                dtDOB = ""
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as a plain integer. The setter does not check that the value is None, Male or Female,
    ''' and the getter casts back whatever number is held.
    ''' </summary>
    Property Sex() As Sexes
        Get
            Return CType(intSex, Sexes)
        End Get
        Set(ByVal Value As Sexes)
            intSex = Value
        End Set
    End Property

    Property CustomerType() As CustomerTypes
        Get
            Return CType(intCustomerType, CustomerTypes)
        End Get
        Set(ByVal Value As CustomerTypes)
            intCustomerType = Value
        End Set
    End Property

    ''' <summary>
    ''' There is no setter. The flag changes only when a row is loaded or when UnDelete runs. Delete
    ''' changes the database but not this flag on the object passed to it.
    ''' </summary>
    ReadOnly Property Active() As Boolean
        Get
            Return bActive
        End Get
    End Property

    ''' <summary>
    ''' Each read decodes binPicArray again through GetPicture. It returns a new Image, or Nothing
    ''' when no bytes are held or the bytes are not an image. Setting Nothing keeps the current
    ''' bytes, so removing a picture needs DeleteCustomerPicture.
    ''' </summary>
    Property Picture() As Image
        Get
            Try
                Return GetPicture(binPicArray)
            Catch ex As Exception
                Throw ex
            End Try
        End Get
        Set(ByVal Value As Image)
            Try
                If Not IsNothing(Value) Then
                    Dim CurrentConverter As New MemoryStream

                    ' The image is re-encoded as JPEG whatever its source format, so a PNG set
                    ' here comes back as a JPEG. The bytes reach the database only on the next
                    ' AddNew or Update.
                    Value.Save(CurrentConverter, Imaging.ImageFormat.Jpeg)
                    binPicArray = CurrentConverter.ToArray()
                    binPicture = Value

                    CurrentConverter.Flush()
                    CurrentConverter.Close()
                End If
            Catch ex As Exception
                Throw ex
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Works like Picture, over binImgArray1 and the AddImage1 column. Setting Nothing leaves the
    ''' held bytes unchanged.
    ''' </summary>
    Property AdditionalImage1() As Image
        Get
            Try
                Return GetPicture(binImgArray1)
            Catch ex As Exception
                Throw ex
            End Try
        End Get
        Set(ByVal Value As Image)
            If Not IsNothing(Value) Then
                Try
                    Dim CurrentConverter As New MemoryStream

                    Value.Save(CurrentConverter, Imaging.ImageFormat.Jpeg)
                    binImgArray1 = CurrentConverter.ToArray()
                    binImage1 = Value

                    CurrentConverter.Flush()
                    CurrentConverter.Close()
                Catch ex As Exception
                    Throw ex
                End Try
            End If
        End Set
    End Property

    ''' <summary>
    ''' Works like Picture, over binImgArray2 and the AddImage2 column.
    ''' </summary>
    Property AdditionalImage2() As Image
        Get
            Try
                Return GetPicture(binImgArray2)
            Catch ex As Exception
                Throw ex
            End Try
        End Get
        Set(ByVal Value As Image)
            If Not IsNothing(Value) Then
                Try
                    Dim CurrentConverter As New MemoryStream

                    Value.Save(CurrentConverter, Imaging.ImageFormat.Jpeg)
                    binImgArray2 = CurrentConverter.ToArray()
                    binImage2 = Value

                    CurrentConverter.Flush()
                    CurrentConverter.Close()
                Catch ex As Exception
                    Throw ex
                End Try
            End If
        End Set
    End Property

    Property DummyMode() As Integer
        Get
            Return bDummyMode
        End Get
        Set(ByVal Value As Integer)
            bDummyMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Inserts the core columns under a new key. Then it writes the three images and the detail
    ''' columns with separate statements that locate the row by UID. If a later step throws, the
    ''' inserted row keeps only what the earlier steps wrote.
    ''' </summary>
    Public Sub AddNew()
        Dim SQL As String

        Try
            ' A fresh GUID string becomes the CustomerID, so the key is chosen here and not by the
            ' database.
            Dim customerUID As String = Guid.NewGuid.ToString
            SQL = "INSERT INTO Customers (CustomerID, CompanyID, BankID, CustomerFirst, CustomerMI, CustomerLast, CustomerAddress1, CustomerAddress2, CustomerCity, CustomerState, CustomerZipCode, CustomerPhone, CustomerWork, SSN, IDNo, IDType, DOB, Sex, CustomerType, DummyMode, IssuedBy, FeeTable)"
            ' The two statements differ only in DOB. It is quoted text when a date is held, and
            ' the literal NULL when dtDOB is empty or Nothing, because VB compares Nothing as
            ' equal to "". SqlText doubles quotes, e.g. O'Brien becomes O''Brien.
            If dtDOB <> "" Then
                SQL += " VALUES('" & customerUID & "','" & SqlText(strCompanyID) & "','" & SqlText(strBankID) & "','" & rq(strFirstName) & "','" & rq(strMiddleInit) & "','" & rq(strLastName) & "','" & rq(strAddress1) & "','" & rq(strAddress2) & "','" & rq(strCity) & "','" & rq(strState) & "','" & SqlText(strZipCode) & "','" & SqlText(strHomePhone) & "','" & SqlText(strWorkPhone) & "', '" & SqlText(strSSN) & "', '" & SqlText(strIDNo) & "', '" & SqlText(strIDType) & "', '" & SqlText(dtDOB) & "'," & intSex & "," & intCustomerType & "," & bDummyMode & ",'" & SqlText(strIssuedBy) & "', '" & SqlText(strFeeTable) & "')"
            Else
                SQL += " VALUES('" & customerUID & "','" & SqlText(strCompanyID) & "','" & SqlText(strBankID) & "','" & rq(strFirstName) & "','" & rq(strMiddleInit) & "','" & rq(strLastName) & "','" & rq(strAddress1) & "','" & rq(strAddress2) & "','" & rq(strCity) & "','" & rq(strState) & "','" & SqlText(strZipCode) & "','" & SqlText(strHomePhone) & "','" & SqlText(strWorkPhone) & "', '" & SqlText(strSSN) & "', '" & SqlText(strIDNo) & "', '" & SqlText(strIDType) & "',NULL," & intSex & "," & intCustomerType & "," & bDummyMode & ",'" & SqlText(strIssuedBy) & "', '" & SqlText(strFeeTable) & "')"
            End If

            data.ExecuteNonQuery(data.GetConnectionString(), SQL)
            ' Assigned only after the insert returns, and before the steps below, because each of
            ' them finds the row through UID.
            strUID = customerUID

            ' Each image writer skips its column while its byte array is Nothing, so a new
            ' customer with no images does not write those columns here.
            AddPicture()
            AddImage()
            AddImage2()
            SaveDetails()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the core columns of the row keyed by strUID and leaves Active and DummyMode as
    ''' stored. It then writes images and details the same way AddNew does.
    ''' </summary>
    Public Sub Update()
        Dim SQL As String

        Try
            SQL = ""

            If dtDOB <> "" Then
                SQL = "UPDATE Customers SET CompanyID = '" & SqlText(strCompanyID) & "', BankID = '" & SqlText(strBankID) & "', CustomerFirst = '" & rq(strFirstName) & "', CustomerMI = '" & rq(strMiddleInit) & "', CustomerLast = '" & rq(strLastName) & "', CustomerAddress1 = '" & rq(strAddress1) & "', CustomerAddress2 = '" & rq(strAddress2) & "', CustomerCity = '" & rq(strCity) & "', CustomerState = '" & rq(strState) & "', CustomerZipCode = '" & SqlText(strZipCode) & "', CustomerPhone = '" & SqlText(strHomePhone) & "', CustomerWork = '" & SqlText(strWorkPhone) & "', IDNo = '" & SqlText(strIDNo) & "', SSN = '" & SqlText(strSSN) & "', IDType = '" & SqlText(strIDType) & "', DOB = '" & SqlText(dtDOB) & "', Sex = " & intSex & ", CustomerType = " & intCustomerType & ", IssuedBy = '" & SqlText(strIssuedBy) & "', FeeTable = '" & SqlText(strFeeTable) & "' WHERE CustomerID = '" & SqlText(strUID) & "'"
            Else
                SQL = "UPDATE Customers SET CompanyID = '" & SqlText(strCompanyID) & "', BankID = '" & SqlText(strBankID) & "', CustomerFirst = '" & rq(strFirstName) & "', CustomerMI = '" & rq(strMiddleInit) & "', CustomerLast = '" & rq(strLastName) & "', CustomerAddress1 = '" & rq(strAddress1) & "', CustomerAddress2 = '" & rq(strAddress2) & "', CustomerCity = '" & rq(strCity) & "', CustomerState = '" & rq(strState) & "', CustomerZipCode = '" & SqlText(strZipCode) & "', CustomerPhone = '" & SqlText(strHomePhone) & "', CustomerWork = '" & SqlText(strWorkPhone) & "', IDNo = '" & SqlText(strIDNo) & "', SSN = '" & SqlText(strSSN) & "', IDType = '" & SqlText(strIDType) & "', DOB = NULL, Sex = " & intSex & ", CustomerType = " & intCustomerType & ", IssuedBy = '" & SqlText(strIssuedBy) & "', FeeTable = '" & SqlText(strFeeTable) & "' WHERE CustomerID = '" & SqlText(strUID) & "'"
            End If
            data.ExecuteNonQuery(data.GetConnectionString(), SQL)

            ' A customer loaded by FindNoImages or GetCustomerNoImages holds Nothing byte arrays,
            ' so its stored images are not overwritten here.
            AddPicture()
            AddImage()
            AddImage2()
            SaveDetails()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The filter comes from this instance's own fields, not from parameters, so a Customer with a
    ''' few fields set works as a search template. The chain of overloads fills in defaults: no
    ''' ordering, ascending, active customers only, at most 100 rows, and images included.
    ''' </summary>
    Public Function Find() As Customer()
        Return Find("", Direction.Ascending)
    End Function

    Public Function Find(ByVal OrderBy As String) As Customer()
        Return Find(OrderBy, Direction.Ascending)
    End Function

    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction) As Customer()
        Return Find(OrderBy, Direction, False)
    End Function

    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction, ByVal IncludeInactive As Boolean) As Customer()
        Return Find(OrderBy, Direction, IncludeInactive, 100)
    End Function

    ''' <summary>
    ''' At most MaxRecords customers; 0 returns them all.
    ''' </summary>
    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction, ByVal IncludeInactive As Boolean, ByVal MaxRecords As Integer) As Customer()
        ' This public overload always loads images. The NoImages methods reach the same private
        ' Find with WithImages set to False.
        Return Find(OrderBy, Direction, IncludeInactive, MaxRecords, True)
    End Function

    Private Function Find(ByVal OrderBy As String, ByVal Direction As Direction, ByVal IncludeInactive As Boolean, ByVal MaxRecords As Integer, ByVal WithImages As Boolean) As Customer()
        Dim SQL As String
        Dim args As New List(Of Object)
        Dim objReturnDataset As DataSet
        Dim objReturnCustomers() As Customer
        Dim Counter As Integer

        Try
            SQL = ""
            ' Each fragment added here is taken to end in " AND ", like the RFID fragment below.
            ' The trailing AND is cut off once the SELECT is assembled.
            SQL += BuildSQLStatement("CustomerFirst", strFirstName, DataType.oString)
            SQL += BuildSQLStatement("CustomerMI", strMiddleInit, DataType.oString)
            SQL += BuildSQLStatement("CustomerLast", strLastName, DataType.oString)
            SQL += BuildSQLStatement("CustomerAddress1", strAddress1, DataType.oString)
            SQL += BuildSQLStatement("CustomerAddress2", strAddress2, DataType.oString)
            SQL += BuildSQLStatement("CustomerCity", strCity, DataType.oString)
            SQL += BuildSQLStatement("CustomerState", strState, DataType.oString)
            SQL += BuildSQLStatement("CustomerZipCode", strZipCode, DataType.oString)
            SQL += BuildSQLStatement("CustomerPhone", strHomePhone, DataType.oString)
            SQL += BuildSQLStatement("CustomerWork", strWorkPhone, DataType.oString)
            SQL += BuildSQLStatement("IDNo", strIDNo, DataType.oString)
            SQL += BuildSQLStatement("IDType", strIDType, DataType.oString)
            SQL += BuildSQLStatement("SSN", strSSN, DataType.oString)
            SQL += BuildSQLStatement("IssuedBy", strIssuedBy, DataType.oString)
            SQL += BuildSQLStatement("FeeTable", strFeeTable, DataType.oString)
            ' RFID is matched exactly through @p0. It is the only entry in args, so its
            ' placeholder name must match its index if other parameters are added before it.
            If RFID <> "" Then
                SQL += "RFID = @p0 AND "
                args.Add(RFID)
            End If
            ' Unless IncludeInactive is set, only rows with Active = 1 are returned, which hides
            ' customers that Delete marked inactive.
            If Not IncludeInactive Then SQL += BuildSQLStatement("Active", CStr(1), DataType.oNumber)
            ' A MaxRecords of 0 or less adds no TOP and returns every match. A value of 100 gives
            ' "SELECT TOP 100 ...".
            Dim top As String = If(MaxRecords > 0, "TOP " & MaxRecords & " ", "")
            ' When there are no conditions at all, no WHERE is added and every row is selected, up
            ' to TOP.
            If Not SQL = "" Then
                SQL = "SELECT " & top & SelectColumns(WithImages) & " FROM Customers WHERE " & SQL
            Else
                SQL = "SELECT " & top & SelectColumns(WithImages) & " FROM Customers " & SQL
            End If

            ' Removes the trailing " AND". For example, "... WHERE RFID = @p0 AND " is cut one
            ' character before the last AND, which gives "... WHERE RFID = @p0" and drops the
            ' space before AND as well.
            If SQL.IndexOf("AND") <> -1 Then SQL = SQL.Substring(0, SQL.LastIndexOf("AND") - 1)
            ' The direction is added once, after the last column. "CustomerLast, CustomerFirst"
            ' with Descending gives "ORDER BY [CustomerLast], [CustomerFirst] DESC", and SQL
            ' applies DESC to CustomerFirst only. A Direction value other than the two listed adds
            ' no ORDER BY.
            If OrderBy <> "" Then
                Select Case Direction
                    Case Direction.Ascending
                        SQL = SQL & " ORDER BY " & QuoteOrderBy(OrderBy) & " ASC"
                    Case Direction.Descending
                        SQL = SQL & " ORDER BY " & QuoteOrderBy(OrderBy) & " DESC"
                End Select
            End If

            ' args is sent with the statement so the helper can bind @p0. With no RFID filter, the
            ' array is empty.
            objReturnDataset = data.ExecuteDataset(data.GetConnectionString(), SQL, args.ToArray)
            ' With zero rows this ReDims to an upper bound of -1, so callers get an empty array,
            ' not Nothing.
            ReDim objReturnCustomers(objReturnDataset.Tables(0).Rows.Count - 1)
            For Counter = 0 To objReturnDataset.Tables(0).Rows.Count - 1
                ' Each result is a new object that shares this instance's helper, so it can be
                ' saved or queried directly.
                objReturnCustomers(Counter) = New Customer(data)
                objReturnCustomers(Counter).strUID = objReturnDataset.Tables(0).Rows(Counter)("CustomerID")
                objReturnCustomers(Counter).FirstName = objReturnDataset.Tables(0).Rows(Counter)("CustomerFirst")
                objReturnCustomers(Counter).MiddleInitial = objReturnDataset.Tables(0).Rows(Counter)("CustomerMI")
                objReturnCustomers(Counter).LastName = objReturnDataset.Tables(0).Rows(Counter)("CustomerLast")
                objReturnCustomers(Counter).Address1 = objReturnDataset.Tables(0).Rows(Counter)("CustomerAddress1")
                objReturnCustomers(Counter).Address2 = objReturnDataset.Tables(0).Rows(Counter)("CustomerAddress2")
                objReturnCustomers(Counter).City = objReturnDataset.Tables(0).Rows(Counter)("CustomerCity")
                objReturnCustomers(Counter).State = objReturnDataset.Tables(0).Rows(Counter)("CustomerState")
                objReturnCustomers(Counter).ZipCode = objReturnDataset.Tables(0).Rows(Counter)("CustomerZipCode")
                objReturnCustomers(Counter).HomePhone = objReturnDataset.Tables(0).Rows(Counter)("CustomerPhone")
                objReturnCustomers(Counter).WorkPhone = objReturnDataset.Tables(0).Rows(Counter)("CustomerWork")
                objReturnCustomers(Counter).IDNumber = objReturnDataset.Tables(0).Rows(Counter)("IDNo")
                objReturnCustomers(Counter).IDType = objReturnDataset.Tables(0).Rows(Counter)("IDType")
                objReturnCustomers(Counter).IssuedBy = objReturnDataset.Tables(0).Rows(Counter)("IssuedBy")
                ' A NULL DOB leaves the field Nothing, which AddNew and Update treat as no date.
                ' Any other value passes through the DOB setter, so it is turned into text and
                ' kept only if IsDate accepts it.
                If Not IsDBNull(objReturnDataset.Tables(0).Rows(Counter)("DOB")) Then objReturnCustomers(Counter).DOB = objReturnDataset.Tables(0).Rows(Counter)("DOB")
                objReturnCustomers(Counter).Sex = objReturnDataset.Tables(0).Rows(Counter)("Sex")
                objReturnCustomers(Counter).SSN = objReturnDataset.Tables(0).Rows(Counter)("SSN")
                objReturnCustomers(Counter).FeeTable = objReturnDataset.Tables(0).Rows(Counter)("FeeTable")
                objReturnCustomers(Counter).bActive = (objReturnDataset.Tables(0).Rows(Counter)("Active"))
                ' SelectColumns includes these three columns only in image mode. Without images
                ' the arrays stay Nothing.
                If WithImages Then
                    objReturnCustomers(Counter).binPicArray = CType(objReturnDataset.Tables(0).Rows(Counter)("Picture"), Byte())
                    objReturnCustomers(Counter).binImgArray1 = CType(objReturnDataset.Tables(0).Rows(Counter)("AddImage1"), Byte())
                    objReturnCustomers(Counter).binImgArray2 = CType(objReturnDataset.Tables(0).Rows(Counter)("AddImage2"), Byte())
                End If
                objReturnCustomers(Counter).CustomerType = objReturnDataset.Tables(0).Rows(Counter)("CustomerType")
                ' bActive was already assigned from the raw column above; this Convert.ToBoolean
                ' assignment is the value that remains.
                objReturnCustomers(Counter).bActive = Convert.ToBoolean(objReturnDataset.Tables(0).Rows(Counter)("Active"))
                ' LoadDetails reads the detail columns, which SelectColumns lists in both modes.
                objReturnCustomers(Counter).LoadDetails(objReturnDataset.Tables(0).Rows(Counter))
            Next
            Return objReturnCustomers

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Loads images and turns a missing row into an ApplicationException, while the NoImages
    ''' variant returns Nothing instead. The function name is used as the result variable.
    ''' </summary>
    Public Function GetCustomer(ByVal strUID As String) As Customer
        GetCustomer = GetCustomer(strUID, True)
        If IsNothing(GetCustomer) Then Throw New ApplicationException("Customer does not exist!")
    End Function

    ''' <summary>
    ''' Nothing when no customer has this UID.
    ''' </summary>
    Private Function GetCustomer(ByVal strUID As String, ByVal WithImages As Boolean) As Customer
        Dim objReturnDataset As DataSet
        Dim objReturnCustomer As Customer
        Dim SQL As String

        Try
            objReturnCustomer = New Customer(data)

            '--1) Obtain values and populate properties
            SQL = "SELECT " & SelectColumns(WithImages) & " FROM Customers WHERE CustomerID = '" & SqlText(strUID) & "'"
            objReturnDataset = data.ExecuteDataset(data.GetConnectionString(), SQL)
            ' Zero rows return Nothing. Otherwise only row 0 is read.
            If objReturnDataset.Tables(0).Rows.Count = 0 Then
                Return Nothing
            Else
                ' ToString turns a NULL column into "", so these text fields come back empty
                ' instead of failing.
                objReturnCustomer.strUID = objReturnDataset.Tables(0).Rows(0)("CustomerID").ToString
                objReturnCustomer.BankID = objReturnDataset.Tables(0).Rows(0)("BankID").ToString
                objReturnCustomer.CompanyID = objReturnDataset.Tables(0).Rows(0)("CompanyID").ToString
                objReturnCustomer.FirstName = objReturnDataset.Tables(0).Rows(0)("CustomerFirst").ToString
                objReturnCustomer.MiddleInitial = objReturnDataset.Tables(0).Rows(0)("CustomerMI").ToString
                objReturnCustomer.LastName = objReturnDataset.Tables(0).Rows(0)("CustomerLast").ToString
                objReturnCustomer.Address1 = objReturnDataset.Tables(0).Rows(0)("CustomerAddress1").ToString
                objReturnCustomer.Address2 = objReturnDataset.Tables(0).Rows(0)("CustomerAddress2").ToString
                objReturnCustomer.City = objReturnDataset.Tables(0).Rows(0)("CustomerCity").ToString
                objReturnCustomer.State = objReturnDataset.Tables(0).Rows(0)("CustomerState").ToString
                objReturnCustomer.ZipCode = objReturnDataset.Tables(0).Rows(0)("CustomerZipCode").ToString
                objReturnCustomer.HomePhone = objReturnDataset.Tables(0).Rows(0)("CustomerPhone").ToString
                objReturnCustomer.WorkPhone = objReturnDataset.Tables(0).Rows(0)("CustomerWork").ToString
                objReturnCustomer.IDNumber = objReturnDataset.Tables(0).Rows(0)("IDNo")
                objReturnCustomer.IDType = objReturnDataset.Tables(0).Rows(0)("IDType")
                objReturnCustomer.IssuedBy = objReturnDataset.Tables(0).Rows(0)("IssuedBy")
                If Not IsDBNull(objReturnDataset.Tables(0).Rows(0)("DOB")) Then objReturnCustomer.DOB = objReturnDataset.Tables(0).Rows(0)("DOB")
                objReturnCustomer.Sex = objReturnDataset.Tables(0).Rows(0)("Sex")
                objReturnCustomer.SSN = objReturnDataset.Tables(0).Rows(0)("SSN")
                objReturnCustomer.FeeTable = objReturnDataset.Tables(0).Rows(0)("FeeTable")
                objReturnCustomer.bActive = (objReturnDataset.Tables(0).Rows(0)("Active"))
                ' Only in image mode are these columns in the SELECT list.
                If WithImages Then
                    objReturnCustomer.binPicArray = CType(objReturnDataset.Tables(0).Rows(0)("Picture"), Byte())
                    objReturnCustomer.binImgArray1 = CType(objReturnDataset.Tables(0).Rows(0)("AddImage1"), Byte())
                    objReturnCustomer.binImgArray2 = CType(objReturnDataset.Tables(0).Rows(0)("AddImage2"), Byte())
                End If
                objReturnCustomer.CustomerType = objReturnDataset.Tables(0).Rows(0)("CustomerType")
                objReturnCustomer.bActive = Convert.ToBoolean(objReturnDataset.Tables(0).Rows(0)("Active"))
                objReturnCustomer.LoadDetails(objReturnDataset.Tables(0).Rows(0))
            End If

            Return objReturnCustomer

            'CATCH ERROR IF IT OCCURED
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Defaults to a soft delete.
    ''' </summary>
    Public Sub Delete(ByVal Customer As Customer)
        Delete(Customer, False)
    End Sub

    ''' <summary>
    ''' Works on the UID of the customer passed in, not on this instance. A soft delete sets Active
    ''' = 0, which hides the row from Find unless IncludeInactive is set, and UnDelete reverses it.
    ''' MakePermanent removes the row.
    ''' </summary>
    Public Sub Delete(ByVal Customer As Customer, ByVal MakePermanent As Boolean)
        Try
            Dim SQL As String = ""

            If MakePermanent Then
                SQL = "DELETE FROM Customers WHERE CustomerID = '" & SqlText(Customer.UID) & "'"
            Else
                SQL = "UPDATE Customers SET Active = 0 WHERE CustomerID = '" & SqlText(Customer.UID) & "'"
            End If

            data.ExecuteNonQuery(data.GetConnectionString(), SQL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Every Customer must be built with the helper, because each of its queries goes through data.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        data = DataObject
    End Sub

    ''' <summary>
    ''' Checks for bad check as Transaction status
    ''' </summary>
    ''' <returns>
    ''' Returns false if no bad checks were found.
    ''' </returns>
    Public Function HasBadChecks() As Boolean
        Dim ds As DataSet

        ' TOP 1 is enough, since only whether a row exists matters. The query uses this instance's
        ' UID, so the customer must be loaded or added first.
        Dim sql As String = "SELECT TOP 1 * FROM Transactions " & _
                            "WHERE CustomerID = '" & SqlText(strUID) & "' " & _
                            "AND CurrentStatus = 5"


        ds = data.ExecuteDataset(data.GetConnectionString(), sql)

        ' True when at least one of this customer's transactions has CurrentStatus 5.
        If ds.Tables(0).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

#Region " Additional Methods "

    Private Sub AddPicture()
        Try
            ' Nothing skips the update, but an empty array is still written.
            If Not IsNothing(binPicArray) Then
                If Not data.ExecuteNonQuery(data.GetConnectionString(), "UPDATE Customers SET Picture = @p0 WHERE CustomerID = @p1", New Object() {binPicArray, UID}) Then Throw data.LastDataError.GetException
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Works like AddPicture, for binImgArray1 and the AddImage1 column.
    ''' </summary>
    Private Sub AddImage()
        Try
            If Not IsNothing(binImgArray1) Then
                If Not data.ExecuteNonQuery(data.GetConnectionString(), "UPDATE Customers SET AddImage1 = @p0 WHERE CustomerID = @p1", New Object() {binImgArray1, UID}) Then Throw data.LastDataError.GetException
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Works like AddPicture, for binImgArray2 and the AddImage2 column.
    ''' </summary>
    Private Sub AddImage2()
        Try
            If Not IsNothing(binImgArray2) Then
                If Not data.ExecuteNonQuery(data.GetConnectionString(), "UPDATE Customers SET AddImage2 = @p0 WHERE CustomerID = @p1", New Object() {binImgArray2, UID}) Then Throw data.LastDataError.GetException
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Copies the bytes into a stream, rewinds it and decodes; any failure returns Nothing. A
    ''' Nothing array fails at PictureData.Length and an empty one fails in Image.FromStream, so
    ''' both give Nothing. The stream stays open, because an Image made by FromStream needs its
    ''' stream while the image is in use.
    ''' </summary>
    Private Function GetPicture(ByVal PictureData() As Byte) As Image
        Dim currentConverter As New MemoryStream
        Try
            currentConverter.Write(PictureData, 0, PictureData.Length)
            ' Rewinds after writing; otherwise FromStream would start reading at the end of the
            ' data.
            currentConverter.Position = 0
            Return Image.FromStream(currentConverter)
        Catch
            Return Nothing
        End Try
    End Function

    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Splits on commas, trims each name, strips leading [ and trailing ], then quotes it again
    ''' with QuoteIdentifier, which brackets the name and doubles any ] inside. For example, "
    ''' [CustomerLast] ,CustomerFirst" becomes "[CustomerLast], [CustomerFirst]".
    ''' </summary>
    Private Function QuoteOrderBy(ByVal OrderBy As String) As String
        Dim builder As New SqlCommandBuilder
        Dim columns() As String = OrderBy.Split(","c)
        For i As Integer = 0 To columns.Length - 1
            ' Everything between two commas is quoted as one name, so OrderBy must hold column
            ' names only: "CustomerLast DESC" would become the single identifier [CustomerLast
            ' DESC].
            columns(i) = builder.QuoteIdentifier(columns(i).Trim().TrimStart("["c).TrimEnd("]"c))
        Next
        Return String.Join(", ", columns)
    End Function

#End Region

End Class
