Imports System.IO

''' <summary>
''' Backs the database up as one XML file a table (with its schema) in DestinationPath, and
''' imports such files back. The program packs the files into a .tcb archive (TCCompression) and
''' unpacks one before Import. A BAK backup is a copy of the database files, made by the program;
''' here only its old folders are removed.
''' </summary>
Public Class TCBackupHelper
    Private data As PeldaLin.PeldaLinHelper

    Public Event OnCancel()
    Public Event OnStart(ByVal TotalTables As Integer, ByVal TotalRecords As Integer)
    Public Event OnTableChange(ByVal TableName As String, ByVal TotalRecords As Integer)
    Public Event OnProgress(ByVal CurrentRecord As Integer, ByVal OverallProgress As Integer)
    Public Event OnError(ByVal ex As Exception)

    ''' <summary>The values of the BackupType setting: "0" XML, "1" a copy of the database files.</summary>
    Public Enum BackupTypes
        XML = 0
        BAK = 1
    End Enum

    Public Property BackupType As BackupTypes
    Public Property DestinationPath As String = ""
    ''' <summary>Rows read a query; 0 reads each table at once.</summary>
    Public Property MaxRowsPerQuery As Integer
    ''' <summary>Days a dated backup folder is kept by RemoveOldBackups; 0 keeps all.</summary>
    Public Property RemoveOldBackupsAfter As Integer
    ''' <summary>Set to stop a running backup or import; it is also set when one fails.</summary>
    Public Property CancelBackup As Boolean

    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        data = DataObject
    End Sub

    ''' <summary>
    ''' Writes every user table to DestinationPath\&lt;table&gt;.xml. Skip names "[Table]" to leave
    ''' out or "[Table].[Column]" to drop; a table named in InOnly keeps only the columns listed
    ''' there. An error is reported through OnError and ends the backup as cancelled.
    ''' </summary>
    Public Sub Backup(ByVal Skip As String(), ByVal InOnly As String())
        Try
            CancelBackup = False
            Directory.CreateDirectory(DestinationPath)
            Dim tables As New List(Of String)
            For Each t As String In data.GetUserTables
                If Array.IndexOf(Skip, "[" & t & "]") < 0 Then tables.Add(t)
            Next
            Dim counts As New Dictionary(Of String, Integer)
            Dim total As Integer = 0
            For Each t As String In tables
                counts(t) = CInt(data.ExecuteScalar(data.GetConnectionString, "SELECT COUNT(*) FROM [" & t & "]"))
                total += counts(t)
            Next
            RaiseEvent OnStart(tables.Count, total)

            Dim overall As Integer = 0
            For Each t As String In tables
                RaiseEvent OnTableChange(t, counts(t))
                Dim table As DataTable = ReadTable(t)
                table.TableName = t
                KeepColumns(table, Skip, InOnly)
                For i As Integer = 1 To table.Rows.Count
                    If CancelBackup Then
                        RaiseEvent OnCancel()
                        Return
                    End If
                    overall += 1
                    RaiseEvent OnProgress(Math.Min(i, counts(t)), Math.Min(overall, total))
                Next
                table.WriteXml(Path.Combine(DestinationPath, t & ".xml"), XmlWriteMode.WriteSchema)
            Next
        Catch ex As Exception
            CancelBackup = True
            RaiseEvent OnError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads back the table files of a backup in a folder: a row whose first column matches a row
    ''' of the table replaces that row's backed-up columns, any other row is added. An error is
    ''' reported through OnError and ends the import as cancelled.
    ''' </summary>
    Public Sub Import(ByVal SourcePath As String)
        Try
            CancelBackup = False
            Dim tables As New List(Of DataTable)
            Dim total As Integer = 0
            For Each f As String In Directory.GetFiles(SourcePath, "*.xml")
                Dim table As New DataTable
                table.ReadXml(f)
                tables.Add(table)
                total += table.Rows.Count
            Next
            RaiseEvent OnStart(tables.Count, total)

            Dim overall As Integer = 0
            For Each table As DataTable In tables
                RaiseEvent OnTableChange(table.TableName, table.Rows.Count)
                For i As Integer = 0 To table.Rows.Count - 1
                    If CancelBackup Then
                        RaiseEvent OnCancel()
                        Return
                    End If
                    ImportRow(table, table.Rows(i))
                    overall += 1
                    RaiseEvent OnProgress(i + 1, overall)
                Next
            Next
        Catch ex As Exception
            CancelBackup = True
            RaiseEvent OnError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the folders in DestinationPath named by a date (MMddyyyy) more than
    ''' RemoveOldBackupsAfter days ago.
    ''' </summary>
    Public Sub RemoveOldBackups()
        If RemoveOldBackupsAfter <= 0 OrElse Not Directory.Exists(DestinationPath) Then Return
        For Each folder As String In Directory.GetDirectories(DestinationPath)
            Dim day As Date
            If Date.TryParseExact(Path.GetFileName(folder), "MMddyyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, day) _
               AndAlso day < Today.AddDays(-RemoveOldBackupsAfter) Then
                Directory.Delete(folder, True)
            End If
        Next
    End Sub

    Private Function ReadTable(ByVal TableName As String) As DataTable
        Dim sql As String = "SELECT * FROM [" & TableName & "]"
        If MaxRowsPerQuery <= 0 Then Return data.ExecuteDataset(data.GetConnectionString, sql).Tables(0)
        Dim table As DataTable = Nothing
        Dim start As Integer = 0
        Do
            Dim part As DataTable = data.ExecuteDataset(data.GetConnectionString, sql, start, MaxRowsPerQuery).Tables(0)
            If table Is Nothing Then table = part.Clone
            table.Merge(part)
            start += MaxRowsPerQuery
            If part.Rows.Count < MaxRowsPerQuery Then Return table
        Loop
    End Function

    Private Shared Sub KeepColumns(ByVal table As DataTable, ByVal Skip As String(), ByVal InOnly As String())
        Dim only As New List(Of String)
        For Each entry As String In InOnly
            If entry.ToLower.StartsWith("[" & table.TableName.ToLower & "].") Then only.Add(entry.ToLower)
        Next
        For i As Integer = table.Columns.Count - 1 To 0 Step -1
            Dim name As String = "[" & table.TableName & "].[" & table.Columns(i).ColumnName & "]"
            If Array.Exists(Skip, Function(s) s.ToLower = name.ToLower) OrElse (only.Count > 0 AndAlso Not only.Contains(name.ToLower)) Then
                table.Columns.RemoveAt(i)
            End If
        Next
    End Sub

    Private Sub ImportRow(ByVal table As DataTable, ByVal row As DataRow)
        Dim values(table.Columns.Count - 1) As Object
        Dim names(table.Columns.Count - 1) As String
        For c As Integer = 0 To table.Columns.Count - 1
            values(c) = row(c)
            names(c) = "[" & table.Columns(c).ColumnName & "]"
        Next
        Dim sql As String
        Dim found As Object = data.ExecuteScalar(data.GetConnectionString, "SELECT COUNT(*) FROM [" & table.TableName & "] WHERE " & names(0) & " = @p0", New Object() {values(0)})
        If CInt(found) > 0 Then
            If names.Length = 1 Then Return
            Dim sets As New List(Of String)
            For c As Integer = 1 To names.Length - 1
                sets.Add(names(c) & " = @p" & c)
            Next
            sql = "UPDATE [" & table.TableName & "] SET " & String.Join(", ", sets.ToArray) & " WHERE " & names(0) & " = @p0"
        Else
            Dim marks As New List(Of String)
            For c As Integer = 0 To names.Length - 1
                marks.Add("@p" & c)
            Next
            sql = "INSERT INTO [" & table.TableName & "] (" & String.Join(", ", names) & ") VALUES (" & String.Join(", ", marks.ToArray) & ")"
        End If
        If Not data.ExecuteNonQuery(data.GetConnectionString, sql, values) Then Throw data.LastDataError.GetException
    End Sub
End Class
