Imports System.Data
Imports System.Data.Common
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class PeldaLinHelper

    ''' <summary>
    ''' The error of the last call that failed: ExecuteNonQuery returns False and TestConnection
    ''' returns False, and this tells why.
    ''' </summary>
    Public Property LastDataError As DataError

    ''' <summary>
    ''' Runs a query whose values stand in its text as @p0, @p1, ... and are given, in that order, in
    ''' Parameters.
    ''' </summary>
    Public Function ExecuteDataset(ByVal connstr As String, ByVal sql As String, ByVal Parameters() As Object) As DataSet
        Using cn As DbConnection = NewConnection(connstr), cmd As DbCommand = NewCommand(sql, cn, Parameters)
            Dim ds As New DataSet("DefaultDataSetName")
            Using da As DbDataAdapter = NewAdapter(cmd)
                da.Fill(ds, "Default")
            End Using
            Return ds
        End Using
    End Function

    ''' <summary>
    ''' Runs a statement with values as @p0, @p1, ... (see ExecuteDataset). Returns False instead of
    ''' throwing; the error is then in LastDataError.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal connstr As String, ByVal sql As String, ByVal Parameters() As Object) As Boolean
        Try
            Using cn As DbConnection = NewConnection(connstr)
                cn.Open()
                ' On the ODBC route each statement runs by itself: an engine may create or drop a database only
                ' outside a transaction, which a batch of statements opens.
                For Each statement As String In If(TypeOf cn Is OdbcConnection, Regex.Split(OdbcSql(sql), ";(?=(?:[^']*'[^']*')*[^']*$)"), New String() {sql})
                    If statement.Trim = "" Then Continue For
                    Using cmd As DbCommand = NewCommand(statement, cn, Parameters, TypeOf cn Is OdbcConnection)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Return True
        Catch ex As Exception
            LastDataError = New DataError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The ODBC route is taken with UseDSN, and for the types that the setup reaches through ODBC.
    ''' </summary>
    Private Function IsOdbc() As Boolean
        Select Case LoginInfo.DatabaseType
            Case eDataBaseType.ORACLE, eDataBaseType.MYSQL, eDataBaseType.SQLITE
                Return True
        End Select
        Return LoginInfo.UseDSN
    End Function

    Private Function NewConnection(ByVal connstr As String) As DbConnection
        If IsOdbc() Then Return New OdbcConnection(connstr)
        Return New SqlConnection(connstr)
    End Function

    Private Function NewAdapter(ByVal cmd As DbCommand) As DbDataAdapter
        If TypeOf cmd Is OdbcCommand Then Return New OdbcDataAdapter(CType(cmd, OdbcCommand))
        Return New SqlDataAdapter(CType(cmd, SqlCommand))
    End Function

    ''' <summary>
    ''' On the ODBC route the T-SQL is rewritten for the engine (see OdbcSql; Translated: it already is)
    ''' and @pN become ?, with the values added in the order the placeholders appear.
    ''' </summary>
    Private Function NewCommand(ByVal sql As String, ByVal cn As DbConnection, ByVal Parameters() As Object, Optional ByVal Translated As Boolean = False) As DbCommand
        Dim cmd As DbCommand = cn.CreateCommand()
        cmd.CommandTimeout = intCommandTimeOut
        If Parameters Is Nothing Then Parameters = New Object() {}
        If TypeOf cn Is OdbcConnection Then
            If Not Translated Then sql = OdbcSql(sql)
            For Each m As Match In Regex.Matches(sql, "@p(\d+)\b")
                cmd.Parameters.Add(NewParameter(cmd, "@p" & m.Groups(1).Value, Parameters(CInt(m.Groups(1).Value))))
            Next
            sql = Regex.Replace(sql, "@p\d+\b", "?")
        Else
            For i As Integer = 0 To Parameters.Length - 1
                cmd.Parameters.Add(NewParameter(cmd, "@p" & i, Parameters(i)))
            Next
        End If
        cmd.CommandText = sql
        Return cmd
    End Function

    Private Shared Function NewParameter(ByVal cmd As DbCommand, ByVal name As String, ByVal value As Object) As DbParameter
        Dim p As DbParameter = cmd.CreateParameter()
        p.ParameterName = name
        p.Value = If(value, DBNull.Value)
        If TypeOf value Is Byte() Then p.DbType = DbType.Binary
        Return p
    End Function

    ''' <summary>
    ''' What the ODBC engines need of the program's T-SQL, outside its string literals:
    ''' "SELECT TOP n ..." becomes "SELECT ... LIMIT n", [name] becomes name and db..table becomes
    ''' db.table. SQL Server's commands become the engine's procedures of the same names (SQL Server's
    ''' stand-in, stubs/sqlserver/compat.sql): EXEC name args is CALL name(args), DBCC ... is CALL dbcc('...'),
    ''' RECONFIGURE is CALL reconfigure(), and IF EXISTS(...) DROP DATABASE [x] CREATE DATABASE [x] drops and
    ''' creates the database by its name as two statements.
    ''' </summary>
    Public Shared Function OdbcSql(ByVal sql As String) As String
        sql = Regex.Replace(sql, "('(?:[^']|'')*')|\bEXEC(?:UTE)?\s+(\w+)\s*((?:'(?:[^']|'')*'|[^;'])*)|\bDBCC\s+([^;]*)|\bRECONFIGURE\b|" & _
            "IF\s+EXISTS\s*\((?:'(?:[^']|'')*'|[^)'])*\)\s*DROP\s+DATABASE\s+\[([^\]]*)\]\s*CREATE\s+DATABASE\s+\[([^\]]*)\]", AddressOf EngineCommand, RegexOptions.IgnoreCase)
        Dim parts() As String = Regex.Split(sql, "('(?:[^']|'')*')")
        Dim top As String = ""
        For i As Integer = 0 To parts.Length - 1 Step 2
            parts(i) = Regex.Replace(parts(i), "\[([^\]]*)\]", "$1")
            parts(i) = Regex.Replace(parts(i), "(\w)\.\.(\w)", "$1.$2")
            If i = 0 Then
                Dim m As Match = Regex.Match(parts(i), "^(\s*SELECT\s+)TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
                If m.Success Then
                    top = m.Groups(2).Value
                    parts(i) = m.Groups(1).Value & parts(i).Substring(m.Length)
                End If
            End If
        Next
        sql = String.Join("", parts)
        If top <> "" Then sql = sql.TrimEnd() & " LIMIT " & top
        Return sql
    End Function

    Private Shared Function EngineCommand(ByVal m As Match) As String
        If m.Groups(2).Success Then Return "CALL " & m.Groups(2).Value & "(" & Regex.Replace(m.Groups(3).Value.TrimEnd, "('(?:[^']|'')*')|@(\w+)\s*=", Function(a) If(a.Groups(1).Success, a.Value, a.Groups(2).Value & " =>")) & ")"
        If m.Groups(4).Success Then Return "CALL dbcc('" & m.Groups(4).Value.Trim.Replace("'", "''") & "')"
        If m.Groups(5).Success Then Return "DROP DATABASE IF EXISTS """ & m.Groups(5).Value & """;CREATE DATABASE """ & m.Groups(6).Value & """"
        If m.Groups(1).Success Then Return m.Value
        Return "CALL reconfigure()"
    End Function

End Class

''' <summary>
''' A database error kept by the helper, for callers that test a result instead of catching.
''' </summary>
<Serializable()> Public Class DataError
    Private ex As Exception

    Public ReadOnly Property Message As String
        Get
            Return ex.Message
        End Get
    End Property

    Public Function GetException() As Exception
        Return ex
    End Function

    Public Sub New(ByVal Exception As Exception)
        ex = Exception
    End Sub
End Class

''' <summary>
''' The SQL Server instances that answer on the local network.
''' </summary>
Public Class SqlServer
    Public Class ServerInstance
        Public Property Name As String
    End Class

    Public Shared Function EnumerateServers() As ServerInstance()
        Dim servers As New List(Of ServerInstance)
        For Each row As DataRow In Sql.SqlDataSourceEnumerator.Instance.GetDataSources().Rows
            Dim name As String = row("ServerName").ToString
            If row("InstanceName").ToString <> "" Then name &= "\" & row("InstanceName").ToString
            servers.Add(New ServerInstance With {.Name = name})
        Next
        Return servers.ToArray
    End Function
End Class
