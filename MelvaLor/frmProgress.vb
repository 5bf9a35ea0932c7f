' Runs one database backup when the progress form opens and reports its progress through the
' backup helper's events. Load starts a half-second timer, and the first tick stops it and calls
' BackupData, so the work runs once on the UI thread after the form is displayed. BackupData reads
' the backup type from settings. XML mode exports selected data into a dated temp folder, zips it
' and copies the archive to the backup path. BAK mode takes the database offline, detaches it,
' copies its physical files and reattaches it. While Backup.Backup runs, the handlers update two
' progress bars and the cancel button, and every path ends by closing the form.
Imports TCBackup
Imports TCBackup.TCBackupHelper
Imports PeldaLin
Imports PeldaLin.PeldaLinHelper
Imports TCCompression
Imports System.Data.SqlClient
Imports System.IO

Public Class frmProgress

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below follow whichever instance is currently
    ''' assigned, and each reassignment in BackupData rewires them to the new helper.
    ''' </summary>
    Private WithEvents Backup As TCBackupHelper
    ''' <summary>
    ''' A Windows Forms timer, so its Tick runs on the UI thread and may touch controls directly.
    ''' </summary>
    Private WithEvents tmrBackup As New Timer

    Private Sub frmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The delay lets the form paint before BackupData blocks the UI thread.
        tmrBackup.Interval = 500
        tmrBackup.Enabled = True
    End Sub

#Region "Backup Functionality"
    ''' <summary>
    ''' The same dated folder name, for example an eight-digit month-day-year string, is used for
    ''' the temp folder, the archive name and the subfolder under the backup path.
    ''' </summary>
    Private Sub BackupData()
        Try
            ' Pumps pending messages once so the freshly shown form finishes drawing before the
            ' long work begins.
            Application.DoEvents()

            'Create new instance and set events
            Backup = New TCBackupHelper(DataObject)

            'Now, see if our backup path even exists...
            If Directory.Exists(ReplaceGenericVars(My.Settings.BackupPath)) = True Then

                ' Restored at the end of the method, and separately on each early Exit Sub in the
                ' BAK branch, because those exits skip that reset.
                Me.Cursor = Cursors.WaitCursor

                'Create a new DataHelper
                Dim data As New PeldaLin.PeldaLinHelper

                'Set the destination path
                Dim DestinationPath As String = ""

                'Create temp directroy name
                Dim TempDir As String = GetToday().ToString("MMddyyyy")

                'Re-assign data object for backups
                data.LoginInfo = GetDataLogin()
                ' Replaces the helper created above with one bound to the freshly built login, so
                ' the progress handlers now listen to this instance.
                Backup = New TCBackupHelper(data)

                'Determine where we should be backing up data...
                DestinationPath = ReplaceGenericVars(My.Settings.BackupPath)

                '---
                Backup.BackupType = CType(My.Settings.BackupType, TCBackupHelper.BackupTypes)

                'Should we be backing up into XML files?
                If Backup.BackupType = TCBackupHelper.BackupTypes.XML Then

                    ' XML output is staged under TempPath rather than written straight to the
                    ' backup path, and is only copied there after compression.
                    Backup.DestinationPath = Path.Combine(TempPath, TempDir)

                    'Remove backups that are older than X days
                    Backup.RemoveOldBackupsAfter = 10

                    'Specify the options to remove from the query 
                    Dim Skip As String() = {}

                    'Select specific options we want
                    Dim InOnly As String() = {"[Location].[LocationID]",
                                                "[Location].[RegKey]",
                                                "[Location].[RegCode]",
                                                "[Location].[RentalCode]",
                                                "[Location].[AddParams]"}

                    'Test this for NTL clients
                    If data.LoginInfo.DatabaseType = eDataBaseType.SQL2005 Or data.LoginInfo.DatabaseType = eDataBaseType.SQL2008 Then
                        ' SQL2005 and SQL2008 get a MaxRowsPerQuery of 0, and every other database
                        ' type gets 500.
                        Backup.MaxRowsPerQuery = 0
                    Else
                        Backup.MaxRowsPerQuery = 500
                    End If

                    'Start the backup
                    Backup.Backup(Skip, InOnly)

                    'After this is done, compress all of the files
                    If Not Backup.CancelBackup Then

                        ' Cancellation only affects Backup.Backup, so the button is disabled
                        ' before compression starts.
                        btnCancel.Enabled = False

                        Dim frm As New frmWait
                        frm.Label1.Text = "Compressing Backup Files... Please Wait..."
                        frm.Text = "Compressing Backup Files"
                        frm.Show()
                        frm.Refresh()
                        frm.Cursor = Cursors.AppStarting

                        Dim zip As New TCCompressionHelper

                        Try
                            'Create the archive
                            zip.ArchiveName = TempDir & ".tcb"
                            ' The archive is written into the same temp folder that holds the XML
                            ' files it packs.
                            zip.DestinationPath = Path.Combine(TempPath, TempDir)

                            'Create out backup file
                            zip.AddMultipleFilesToArchive(Path.Combine(TempPath, TempDir), "*.xml")

                            'Now, cleanup the XML files
                            zip.DeleteOriginalFiles = True

                            'Start compressing
                            zip.Compress()

                        Finally
                            ' Runs even if compression throws, so the wait form never stays open;
                            ' the exception still reaches the outer handler.
                            frm.Cursor = Cursors.Default
                            frm.Close()
                        End Try

                        'Now that everything has been created and compressed, move the archive to the new location
                        Try
                            'Set the correct destination path
                            DestinationPath = Path.Combine(DestinationPath, TempDir)

                            ' AllDialogs shows the standard copy progress and error dialogs.
                            ' ThrowException turns a user cancel into an exception, which skips
                            ' the cleanup and the LastBackup save and is logged by the outer
                            ' handler.
                            FileIO.FileSystem.CopyFile(Path.Combine(zip.DestinationPath, zip.ArchiveName),
                                                            Path.Combine(DestinationPath, zip.ArchiveName),
                                                            FileIO.UIOption.AllDialogs,
                                                            FileIO.UICancelOption.ThrowException)

                            File.Delete(Path.Combine(zip.DestinationPath, zip.ArchiveName))
                            ' Directory.Delete without the recursive flag throws if anything
                            ' remains in the folder, so this relies on the compressor having
                            ' removed the XML files.
                            Directory.Delete(zip.DestinationPath)

                        Catch ex As Exception
                            Throw ex
                        End Try
                        ' Reached only when compression, copy and cleanup all completed without
                        ' throwing.
                        SaveUserConfig("LastBackup", Today)
                    End If

                    'Should we be backing up into BAK files?
                ElseIf Backup.BackupType = TCBackupHelper.BackupTypes.BAK _
                    And (data.LoginInfo.DatabaseType = eDataBaseType.SQL2005 _
                         Or data.LoginInfo.DatabaseType = eDataBaseType.SQL2000 _
                         Or data.LoginInfo.DatabaseType = eDataBaseType.SQLExpress) Then

                    ' BAK files go directly under the backup path, with no temp staging, and old
                    ' backups there are pruned by a three-day setting before the new copy is made.
                    Backup.DestinationPath = DestinationPath
                    Backup.RemoveOldBackupsAfter = 3
                    Backup.RemoveOldBackups()

                    ''Begin the backup of the databases
                    Try
                        'Get new data helper
                        data = New PeldaLin.PeldaLinHelper
                        ' A fresh helper is used for the file-list queries, separate from the one
                        ' handed to Backup.
                        data.LoginInfo = GetDataLogin()
                        'Set the local ColumnName to filename column name
                        Dim FileNameColumn As String = ""
                        'Declare DataSet
                        Dim ds As DataSet
                        'Declare LastBackupDate
                        Dim LastBackupDate As DateTime
                        'Get latest backup date
                        ds = data.ExecuteDataset(data.GetConnectionString, _
                                                 "SELECT " & dateSelector & "")
                        'Set LastBackupDate
                        LastBackupDate = CDate(ds.Tables(0).Rows(0).Item(0).ToString)
                        'Set the file name column
                        If data.LoginInfo.DatabaseType = eDataBaseType.SQLExpress Then
                            ' SQL Express lists its files in sys.database_files under
                            ' physical_name, while the other accepted types use sysfiles and its
                            ' filename column.
                            ds = data.ExecuteDataset(data.GetConnectionString, _
                                                    "SELECT * FROM [sys].[database_files]")
                            FileNameColumn = "physical_name"
                        Else
                            ds = data.ExecuteDataset(data.GetConnectionString, _
                                                     "SELECT * FROM sysfiles")
                            FileNameColumn = "filename"
                        End If

                        'Collect the database files
                        Dim databasePath As String() = {}
                        Dim i As Integer
                        ' Grows the array one slot per row. Zero rows leave it empty, and each
                        ' path is trimmed to strip padding from fixed-width name columns.
                        For i = 0 To ds.Tables(0).Rows.Count - 1
                            ReDim Preserve databasePath(i)
                            databasePath(i) = ds.Tables(0).Rows(i).Item(FileNameColumn).ToString.Trim
                        Next

                        Dim masterData As New PeldaLin.PeldaLinHelper

                        ' Builds a second login with the same server and credentials but pointed
                        ' at master, because the target database cannot be taken offline or
                        ' detached over a connection to itself.
                        Dim DBInfo As New PeldaLin.PeldaLinHelper.eLoginInfo
                        DBInfo.Server = data.LoginInfo.Server
                        DBInfo.Database = "master"
                        DBInfo.UserName = data.LoginInfo.UserName
                        DBInfo.Password = data.LoginInfo.Password
                        DBInfo.DatabaseType = data.LoginInfo.DatabaseType
                        DBInfo.UseTrustedConnection = data.LoginInfo.UseTrustedConnection
                        masterData.LoginInfo = DBInfo
                        masterData.CommandTimeOut = 240

                        Dim Result As Boolean = True

                        ' ROLLBACK IMMEDIATE disconnects other sessions and rolls back their open
                        ' transactions instead of waiting for them. SqlName brackets the name so
                        ' it is accepted as an identifier.
                        Result = masterData.ExecuteNonQuery(masterData.GetConnectionString, "ALTER DATABASE " & SqlName(data.LoginInfo.Database) & " SET OFFLINE WITH ROLLBACK IMMEDIATE")
                        If Result = False Then Throw masterData.LastDataError.GetException

                        Try
                            'Detach the DB
                            Result = masterData.ExecuteNonQuery(masterData.GetConnectionString, "Exec master.dbo.sp_detach_db @dbname='" & SqlLiteral(data.LoginInfo.Database) & "', @skipchecks='true'")
                            If Result = False Then Throw masterData.LastDataError.GetException
                        Catch ex As Exception
                            ' A failed detach leaves the database attached but offline, so it is
                            ' set online again here. Each failure path after the detach reattaches
                            ' it before leaving, passing only the first listed file.
                            masterData.ExecuteNonQuery(masterData.GetConnectionString, "ALTER DATABASE " & SqlName(data.LoginInfo.Database) & " SET ONLINE")
                            Me.Cursor = Cursors.Default
                            LogError(ex)
                            Me.Close()
                            Exit Sub
                        End Try

                        'Begin actual file backup
                        Dim BakPath As String = Path.Combine(DestinationPath, TempDir)

                        Try
                            ' Dir with vbDirectory returns an empty string when the folder is
                            ' missing, so the folder is created only when needed.
                            If BakPath = "" Or Dir(BakPath, vbDirectory) = "" Then
                                Directory.CreateDirectory(BakPath)
                            End If
                        Catch ex As Exception

                            ' The cursor reset and Close are repeated here because Exit Sub
                            ' bypasses the tail of the method.
                            masterData.ExecuteNonQuery(masterData.GetConnectionString, "Exec master.dbo.sp_attach_db @filename1='" & SqlLiteral(databasePath(0)) & "', @dbName='" & SqlLiteral(data.LoginInfo.Database) & "'")
                            Me.Cursor = Cursors.Default
                            LogError(ex)
                            Me.Close()
                            Exit Sub

                        End Try

                        'Getting source and destination paths
                        Try
                            For i = 0 To databasePath.GetUpperBound(0)
                                ' Each file keeps its original name inside the dated folder, so
                                ' the copies can later be matched to their logical files.
                                FileIO.FileSystem.CopyFile(databasePath(i), Path.Combine(BakPath, Path.GetFileName(databasePath(i))), FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)
                            Next
                        Catch ex As Exception

                            masterData.ExecuteNonQuery(masterData.GetConnectionString, "Exec master.dbo.sp_attach_db @filename1='" & SqlLiteral(databasePath(0)) & "', @dbName='" & SqlLiteral(data.LoginInfo.Database) & "'")
                            Me.Cursor = Cursors.Default
                            LogError(ex)
                            Me.Close()
                            Exit Sub

                        End Try
                        'Attach database after file backup
                        Result = masterData.ExecuteNonQuery(masterData.GetConnectionString, "Exec master.dbo.sp_attach_db @filename1='" & SqlLiteral(databasePath(0)) & "', @dbName='" & SqlLiteral(data.LoginInfo.Database) & "'")
                        ' A failed reattach throws to the handler just below, which logs it and
                        ' leaves LastBackup unchanged.
                        If Result = False Then Throw masterData.LastDataError.GetException
                        SaveUserConfig("LastBackup", Today)
                    Catch ex As Exception
                        LogError(ex)
                    End Try
                End If
            Else
                ' No backup is attempted in this case; the message is shown and the form then
                ' closes like every other path.
                MessageBox.Show(TranslateText("The backup path specified does not currently exist.") & vbNewLine & vbNewLine & _
                                TranslateText("If you are using an external drive for your backups, please ensure that it is inserted first and then try again."), _
                                TranslateText("Backup Path Does Not Exist"), _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Any failure from either branch ends here, and the form still closes below.
            LogError(ex)
        End Try

        Me.Cursor = Cursors.Default

        Me.Close()
    End Sub

    'Escapes a value for use inside a quoted SQL string
    Private Shared Function SqlLiteral(ByVal value As String) As String
        ' Doubles single quotes so the value can sit inside a quoted literal; for example, Sales'2
        ' becomes Sales''2. Nothing becomes an empty string.
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    'Quotes a value for use as a SQL identifier
    Private Shared Function SqlName(ByVal value As String) As String
        ' Wraps the value in brackets and doubles any closing bracket; for example, a]b becomes
        ' [a]]b]. Nothing returns an empty string with no brackets.
        If value Is Nothing Then Return ""
        Return "[" & value.Replace("]", "]]") & "]"
    End Function

    Private Sub Backup_OnCancel() Handles Backup.OnCancel
        btnCancel.Enabled = False
    End Sub

    Private Sub Backup_OnStart(ByVal TotalTables As Integer, ByVal TotalRecords As Integer) Handles Backup.OnStart
        Me.Text = "MelvaLor Backup Progress" & Space(255)

        'TO TRANSLATOR: Use different formatting to shorten or lengthen the line
        Label2.Text = "Overall Progress"

        'Set the max for the second progressbar
        p2.Maximum = TotalRecords
        ' Cancelling is allowed only after the helper reports that the export has started.
        btnCancel.Enabled = True
    End Sub

    Private Sub Backup_OnTableChange(ByVal TableName As String, ByVal TotalRecords As Integer) Handles Backup.OnTableChange
        Label1.Text = "Backing Up: " & TableName
        ' Value is reset before Maximum is lowered, so Value never sits above the new Maximum for
        ' the next table.
        p1.Value = 0
        p1.Maximum = TotalRecords
    End Sub

    Private Sub Backup_OnProgress(ByVal CurrentRecord As Integer, ByVal OverallProgress As Integer) Handles Backup.OnProgress
        'Set the values
        p1.Value = CurrentRecord
        p2.Value = OverallProgress

        ' The "#,#" format adds group separators; for example, 1234567 becomes 1,234,567.
        p1.Text = "Record " & CurrentRecord.ToString("#,#") & " of " & p1.Maximum.ToString("#,#")
        p2.Text = "Record " & OverallProgress.ToString("#,#") & " of " & p2.Maximum.ToString("#,#")
    End Sub

    Private Sub Backup_OnError(ByVal ex As Exception) Handles Backup.OnError
        LogError(ex)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' MessageBox returns a DialogResult, and its Yes has the same underlying value as
        ' MsgBoxResult.Yes, so the cast comparison holds.
        Dim Result As MsgBoxResult = CType(MessageBox.Show("Are you sure you want to cancel the backup?", "Cancel Backup?", MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)

        If Result = Microsoft.VisualBasic.MsgBoxResult.Yes Then
            ' Only sets the flag, which the helper observes; BackupData also checks it after
            ' Backup.Backup returns to skip compression and copying.
            Backup.CancelBackup = True
        End If
    End Sub

    Private Sub tmrBackup_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrBackup.Tick
        ' Disabled before the call so the timer cannot tick again while the backup pumps messages,
        ' which makes the backup run exactly once.
        tmrBackup.Enabled = False
        BackupData()
    End Sub
#End Region

End Class
