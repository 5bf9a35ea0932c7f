' Holds connection settings and runs SQL for callers, including COM clients. LoginInfo and
' DataBaseType decide how GetConnectionString builds a connection string, which TestConnection and
' GetUserTables pass on to the execute methods. ExecuteDataset and ExecuteScalar build their
' objects through NewConnection and NewCommand, while ExecuteReader and ExecuteCommand always use
' SqlClient. CommandTimeOut is shared state that ExecuteDataset, ExecuteReader and ExecuteCommand
' copy onto their commands. Failures differ by method: TestConnection records them in
' LastDataError, ExecuteReader returns Nothing, and the other methods let the exception reach the
' caller.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices

''' <summary>
''' The fixed Guid gives COM clients a stable class identity, and AutoDual exposes a dual interface,
''' so callers can bind early or late.
''' </summary>
<Guid("358E593B-27C2-484f-937E-CA9FAAEB6A4D"), ClassInterface(ClassInterfaceType.AutoDual)> _
Public Class PeldaLinHelper
    ''' <summary>
    ''' eLoginInfo is a structure, so callers must assign a whole value to LoginInfo. Changing a
    ''' field on the copy that the getter returns never reaches this field.
    ''' </summary>
    Private enumLoginInfo As eLoginInfo
    Public Property LoginInfo() As eLoginInfo
        Get
            Return enumLoginInfo
        End Get
        Set(ByVal value As eLoginInfo)
            enumLoginInfo = value
        End Set
    End Property
    ''' <summary>
    ''' Codes 1 to 8 are stored in the settings (DatabaseVersion) and must keep their values.
    ''' </summary>
    Public Enum eDataBaseType
        SQL2K = 1
        ''' <summary>
        ''' This is an alias for SQL2K, so it shares code 1 and matches the same Case in
        ''' GetConnectionString.
        ''' </summary>
        SQL2000 = SQL2K
        SQL2005 = 2
        MSACCESS = 3
        ORACLE = 4
        MYSQL = 5
        ACCESS2K7 = 6
        SQL2008 = 7
        ''' <summary>
        ''' This is an alias for SQL2008, so it shares code 7.
        ''' </summary>
        SQLServer = SQL2008
        SQLITE = 8
        SQLExpress = 9
        SqlServer2005Express = 10
        SqlServer2008Express = 11
        Sybase = 12
    End Enum
    Public Enum SortDirections
        Ascending = 1
        Descending = 2
    End Enum
    Public Structure eLoginInfo
        Public Server, Database, UserName, Password As String
        Public UseTrustedConnection As Boolean
        ''' <summary>
        ''' Zero is the structure's default and not a defined code. With zero, GetConnectionString
        ''' falls back to the class-level DataBaseType.
        ''' </summary>
        Public DatabaseType As eDataBaseType
        ''' <summary>
        ''' Only the ODBC string uses this, and only when it is greater than zero.
        ''' </summary>
        Public ServerPort As Integer
        ''' <summary>With UseDSN the helper opens an ODBC connection on ConnectionString.</summary>
        Public ConnectionString As String
        Public UseDSN As Boolean
    End Structure
    Public Property DataBaseType() As eDataBaseType
        Get
            ' The value is stored as an Integer, so any number set here converts back, even one
            ' that no member defines.
            Return CType(intDataBaseType, eDataBaseType)
        End Get
        Set(ByVal value As eDataBaseType)
            intDataBaseType = CInt(value)
        End Set
    End Property
    Public Property CommandTimeOut() As Integer
        Get
            Return intCommandTimeOut
        End Get
        Set(ByVal value As Integer)
            intCommandTimeOut = value
        End Set
    End Property

    Public Function TestConnection() As Boolean
        ' connect to SQLServer, verifying the connection string and input parameters

        Dim cnSQLServerEntData As DbConnection
        Dim sqlconnstr As String = GetConnectionString()
        ' With pooling off, Open creates a real new connection, so a pooled one cannot hide bad
        ' settings. The keyword is added only when the connection does not go through ODBC.
        If Not IsOdbc() Then sqlconnstr = sqlconnstr + ";pooling=false"
        cnSQLServerEntData = NewConnection(sqlconnstr)

        Try

            cnSQLServerEntData.Open()
            cnSQLServerEntData.Close()
            cnSQLServerEntData.Dispose()
            Return True

        Catch e As Exception
            LastDataError = New DataError(e)
            If cnSQLServerEntData.State = ConnectionState.Open Then
                cnSQLServerEntData.Close()
                cnSQLServerEntData.Dispose()
            End If
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Passing StartRecord 0 with MaxRecords 0 makes Fill load every row into a table named
    ''' "Default".
    ''' </summary>
    Public Function ExecuteDataset(ByVal connstr As String, ByVal sql As String) As DataSet
        Return ExecuteDataset(connstr, sql, "DefaultDataSetName", 0, 0, "Default")
    End Function
    ''' <summary>
    ''' StartRecord is a zero-based row index and MaxRecords counts rows. For example, 20 and 10
    ''' load rows 21 to 30.
    ''' </summary>
    Public Function ExecuteDataset(ByVal connstr As String, ByVal sql As String, ByVal StartRecord As Integer, ByVal MaxRecords As Integer) As DataSet
        Return ExecuteDataset(connstr, sql, "DefaultDataSetName", StartRecord, MaxRecords, "Default")
    End Function
    Public Function ExecuteDataset(ByVal connstr As String, ByVal sql As String, ByVal DataSetName As String) As DataSet
        Return ExecuteDataset(connstr, sql, DataSetName, 0, 0, "Default")
    End Function
    Public Function ExecuteDataset(ByVal connstr As String, ByVal sql As String, ByVal DataSetName As String, ByVal StartRecord As Integer, ByVal MaxRecords As Integer, ByVal SourceTable As String) As DataSet
        Dim cn As DbConnection = NewConnection(connstr)
        cn.Open()
        ' Nothing means no parameters are passed when the command is built.
        Dim da As DbDataAdapter = NewAdapter(NewCommand(sql, cn, Nothing))
        Dim ds As New DataSet(DataSetName)
        da.SelectCommand.CommandTimeout = intCommandTimeOut
        Try
            da.Fill(ds, StartRecord, MaxRecords, SourceTable)
            da.Dispose()
            cn.Close()
            ' A DataSet holds no link to the connection, so the caller can use it after the
            ' connection closes.
            Return ds
        Catch e As Exception
            da.Dispose()
            cn.Close()
            cn.Dispose()
            Throw e
        End Try
    End Function


    ''' <summary>
    ''' CommandBehavior.CloseConnection ties the connection to the reader, so the caller must close
    ''' the reader to release the connection. Any failure returns Nothing and is not recorded in
    ''' LastDataError.
    ''' </summary>
    Public Function ExecuteReader(ByVal connstr As String, ByVal sql As String) As SqlDataReader
        Dim cn As New SqlConnection(connstr)
        Dim cmd As SqlCommand = Nothing

        Try
            cn.Open()
            cmd = New SqlCommand(sql, cn)
            cmd.CommandTimeout = intCommandTimeOut
            Dim r As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            cmd.Dispose()
            Return r
        Catch
            If cmd IsNot Nothing Then cmd.Dispose()
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Dispose()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns False instead of throwing; the error is then in LastDataError.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal connstr As String, ByVal sql As String) As Boolean
        ' An empty array means the command gets no parameters.
        Return ExecuteNonQuery(connstr, sql, New Object() {})
    End Function

    Public Function ExecuteScalar(ByVal connstr As String, ByVal sql As String) As Object
        Return ExecuteScalar(connstr, sql, New Object() {})
    End Function

    Public Function ExecuteScalar(ByVal connstr As String, ByVal sql As String, ByVal Parameters() As Object) As Object
        Dim cn As DbConnection = NewConnection(connstr)
        cn.Open()
        Dim cmd As DbCommand = NewCommand(sql, cn, Parameters)
        Dim tmpObj As Object = cmd.ExecuteScalar
        cmd.Dispose()
        cn.Close()
        cn.Dispose()
        ' A query with no rows gives Nothing, which becomes "". A NULL in the first cell arrives
        ' as DBNull.Value instead and is passed through unchanged.
        If tmpObj Is Nothing Then tmpObj = ""
        Return tmpObj
    End Function

    ''' <summary>
    ''' The method treats sql as the name of a stored procedure and returns that procedure's RETURN
    ''' value, always through SqlClient, whatever DataBaseType is set.
    ''' </summary>
    Public Function ExecuteCommand(ByVal connstr As String, ByVal sql As String) As Object
        Dim cn As New SqlConnection(connstr)
        cn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText = sql
        cmd.CommandType = Data.CommandType.StoredProcedure
        cmd.CommandTimeout = intCommandTimeOut

        Dim cp As SqlParameter

        ' The ReturnValue parameter is filled only after ExecuteNonQuery runs, so the procedure's
        ' result is read from it afterwards.
        cp = cmd.Parameters.Add("@Return", SqlDbType.Int)
        cp.Direction = ParameterDirection.ReturnValue

        cmd.ExecuteNonQuery()
        Return cmd.Parameters("@Return").Value
    End Function

    Public Function GetConnectionString() As String
        ' Only the SQL Server types build a string. MSACCESS and any other value return an empty
        ' string; the ODBC route returns ConnectionString, or else names the data source Server.
        If IsOdbc() Then
            ' A non-empty ConnectionString overrides every other field.
            If LoginInfo.ConnectionString <> "" Then Return LoginInfo.ConnectionString
            ' For example, Server "Sales" with port 0 gives
            ' "DSN=Sales;Database=...;UID=...;PWD=...", while port 1500 adds ";Port=1500".
            Return "DSN=" & LoginInfo.Server & ";Database=" & LoginInfo.Database & ";UID=" & LoginInfo.UserName & ";PWD=" & LoginInfo.Password & If(LoginInfo.ServerPort > 0, ";Port=" & LoginInfo.ServerPort, "")
        End If
        ' A non-zero LoginInfo.DatabaseType wins. For example, zero there with DataBaseType set to
        ' SQL2005 selects the "Data Source" form.
        Select Case If(LoginInfo.DatabaseType <> 0, LoginInfo.DatabaseType, DataBaseType)
            ' Trusted_Connection is written as "True" or "False" by converting the Boolean to a
            ' string.
            Case eDataBaseType.SQL2K
                ' For MS SQL 2000
                Return "server=" & LoginInfo.Server & "; User ID=" & LoginInfo.UserName & "; Password=" & LoginInfo.Password & "; database=" & LoginInfo.Database & "; Trusted_Connection=" & LoginInfo.UseTrustedConnection
            Case eDataBaseType.SQL2005, eDataBaseType.SQL2008, eDataBaseType.SQLExpress, eDataBaseType.SqlServer2005Express, eDataBaseType.SqlServer2008Express, eDataBaseType.Sybase
                'for SQL2005
                Return "Data Source=" & LoginInfo.Server & ";Initial Catalog=" & LoginInfo.Database & ";User ID=" & LoginInfo.UserName & ";Password=" & LoginInfo.Password & "; Trusted_Connection = " & LoginInfo.UseTrustedConnection

            Case eDataBaseType.MSACCESS


        End Select
        Return ""
    End Function

    ' placeholder key: supply the real 24-byte key
    Public ReadOnly key() As Byte = New Byte(23) {}
    Public ReadOnly iv() As Byte = {8, 7, 6, 5, 4, 3, 2, 1}

    ''' <summary>
    ''' The query reads sysobjects for user tables (xtype 'U') and leaves out dtproperties, so it
    ''' expects a SQL Server catalog.
    ''' </summary>
    Public Function GetUserTables() As String()
        Try
            Dim m_ds As DataSet
            Dim tblCount As Long
            Dim strSQL As String = "SELECT * FROM sysobjects WHERE xtype = 'U' and name <> 'dtproperties'"
            ' Starting with an empty array means a database with no user tables returns a
            ' zero-length array, not Nothing.
            Dim strResult() As String = New String() {}
            m_ds = ExecuteDataset(GetConnectionString(), strSQL)
            For tblCount = 0 To m_ds.Tables(0).Rows.Count - 1
                ' The array grows by one element per row and keeps the names collected so far.
                ReDim Preserve strResult(tblCount)
                strResult(tblCount) = CType(m_ds.Tables(0).Rows(tblCount).Item("name"), String)
            Next
            Return strResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' SQL2K (code 1) applies when neither the property nor LoginInfo.DatabaseType has been set.
    ''' </summary>
    Private intDataBaseType As Integer = eDataBaseType.SQL2K
    ''' <summary>
    ''' The value is in seconds, so commands wait 100 seconds before timing out unless
    ''' CommandTimeOut is changed.
    ''' </summary>
    Private intCommandTimeOut As Integer = 100
End Class
