Imports System.Drawing
Imports System.IO
Imports PeldaLin

''' <summary>
''' The row work shared by the business classes: every value goes to the database as a parameter
''' (@p0, @p1, ... of PeldaLinHelper), and a statement that fails throws the helper's error.
''' </summary>
Friend Module Records

    ''' <summary>
    ''' Inserts a row under a new GUID key and returns the key.
    ''' </summary>
    Friend Function InsertRow(ByVal data As PeldaLinHelper, ByVal Table As String, ByVal KeyColumn As String, ByVal Columns() As String, ByVal Values() As Object) As String
        Dim key As String = Guid.NewGuid.ToString
        Dim names(Columns.Length - 1) As String
        For i As Integer = 0 To Columns.Length - 1
            names(i) = "@p" & (i + 1)
        Next
        Dim args As New List(Of Object)
        args.Add(key)
        args.AddRange(Values)
        Run(data, "INSERT INTO " & Table & " (" & KeyColumn & ", " & String.Join(", ", Columns) & ") VALUES(@p0, " & String.Join(", ", names) & ")", args.ToArray)
        Return key
    End Function

    Friend Sub UpdateRow(ByVal data As PeldaLinHelper, ByVal Table As String, ByVal KeyColumn As String, ByVal Key As String, ByVal Columns() As String, ByVal Values() As Object)
        Dim sets(Columns.Length - 1) As String
        For i As Integer = 0 To Columns.Length - 1
            sets(i) = Columns(i) & " = @p" & (i + 1)
        Next
        Dim args As New List(Of Object)
        args.Add(Key)
        args.AddRange(Values)
        Run(data, "UPDATE " & Table & " SET " & String.Join(", ", sets) & " WHERE " & KeyColumn & " = @p0", args.ToArray)
    End Sub

    ''' <summary>
    ''' MakePermanent removes the row; otherwise it stays with Active = 0, as Customer.Delete does.
    ''' </summary>
    Friend Sub DeleteRow(ByVal data As PeldaLinHelper, ByVal Table As String, ByVal KeyColumn As String, ByVal Key As String, ByVal MakePermanent As Boolean)
        If MakePermanent Then
            Run(data, "DELETE FROM " & Table & " WHERE " & KeyColumn & " = @p0", New Object() {Key})
        Else
            Run(data, "UPDATE " & Table & " SET Active = 0 WHERE " & KeyColumn & " = @p0", New Object() {Key})
        End If
    End Sub

    Friend Sub Run(ByVal data As PeldaLinHelper, ByVal SQL As String, ByVal Values() As Object)
        If Not data.ExecuteNonQuery(data.GetConnectionString, SQL, Values) Then Throw data.LastDataError.GetException
    End Sub

    Friend Function Rows(ByVal data As PeldaLinHelper, ByVal SQL As String, ByVal Values() As Object) As DataRowCollection
        Return data.ExecuteDataset(data.GetConnectionString, SQL, Values).Tables(0).Rows
    End Function

    ''' <summary>
    ''' Query by example: each non-empty value is matched as the start of its column (LIKE 'x%'),
    ''' as BuildSQLStatement does. MaxRecords 0 returns every row.
    ''' </summary>
    Friend Function FindRows(ByVal data As PeldaLinHelper, ByVal Table As String, ByVal Columns() As String, ByVal Values() As String, ByVal Extra As String, ByVal OrderBy As String, ByVal MaxRecords As Integer) As DataRowCollection
        Dim where As New List(Of String)
        Dim args As New List(Of Object)
        For i As Integer = 0 To Columns.Length - 1
            If Values(i) <> "" Then
                where.Add(Columns(i) & " LIKE @p" & args.Count)
                args.Add(Values(i) & "%")
            End If
        Next
        If Extra <> "" Then where.Add(Extra)
        Dim sql As String = "SELECT " & If(MaxRecords > 0, "TOP " & MaxRecords & " ", "") & "* FROM " & Table
        If where.Count > 0 Then sql &= " WHERE " & String.Join(" AND ", where)
        If OrderBy <> "" Then sql &= " ORDER BY " & OrderBy
        Return Rows(data, sql, args.ToArray)
    End Function

    Friend Function Text(ByVal row As DataRow, ByVal Column As String) As String
        If IsDBNull(row(Column)) Then Return ""
        Return row(Column).ToString
    End Function

    Friend Function Bytes(ByVal row As DataRow, ByVal Column As String) As Byte()
        If IsDBNull(row(Column)) Then Return New Byte() {}
        Return CType(row(Column), Byte())
    End Function

    Friend Function ImageBytes(ByVal Value As Image) As Byte()
        If IsNothing(Value) Then Return New Byte() {}
        Using stream As New MemoryStream
            Value.Save(stream, Imaging.ImageFormat.Jpeg)
            Return stream.ToArray
        End Using
    End Function

    ''' <summary>
    ''' Nothing for an empty or unreadable picture.
    ''' </summary>
    Friend Function ToImage(ByVal Data() As Byte) As Image
        If IsNothing(Data) OrElse Data.Length = 0 Then Return Nothing
        Try
            Return Image.FromStream(New MemoryStream(Data))
        Catch
            Return Nothing
        End Try
    End Function

End Module
