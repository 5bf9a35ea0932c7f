' Reports application events in two ways: locally, by appending formatted lines to the Windows
' event log or a text file, and remotely, by handing report data to the ErrService web service on
' a background thread. Each public send method copies its arguments into one of the private
' structures, starts a new thread with it, and returns at once, so callers get no result or error
' from the remote call. Each worker thread builds its own ErrService proxy, sets its Url from the
' data, makes one call and then aborts itself. OS_Version and GetRegistryValue supply the
' environment details attached to local log lines and to error reports.
Imports System.Drawing
Imports System.Threading

Public Class BridaTixHelper

    ''' <summary>
    ''' Carries one error report to its worker thread and is used by both SendErrorToHost and
    ''' SendMICRErrorToHost, each filling only the fields its own service call reads. Being a
    ''' structure, it is copied when boxed for Thread.Start, so the worker gets a snapshot of the
    ''' values.
    ''' </summary>
    Private Structure TransferData
        Public URL As String
        Public UID As String
        Public AccountNumber As String
        Public Product As String
        Public Version As String
        Public TimeDate As DateTime
        Public Message As String
        Public exMessage As String

        Public OSVersion As String
        Public UACEnabled As Boolean
        Public IsAdmin As Boolean

        Public CheckImageS1 As Image
    End Structure

    ''' <summary>
    ''' Payload for SendMICRThread; SendMICRToHost fills every field except OSVersion, which
    ''' SendMICRThread does not pass on.
    ''' </summary>
    Private Structure TransferMICRData
        Public URL As String
        Public UID As String
        Public AccountNumber As String
        Public Product As String
        Public Version As String
        Public TimeDate As DateTime
        Public Message As String

        Public OSVersion As String
    End Structure

    ''' <summary>
    ''' Payload for SendMSRThread; State goes to LogMSR alongside the common fields, and OSVersion
    ''' is not filled or read here.
    ''' </summary>
    Private Structure TransferMSRData
        Public URL As String
        Public UID As String
        Public AccountNumber As String
        Public Product As String
        Public Version As String
        Public TimeDate As DateTime
        Public Message As String
        Public State As String
        Public OSVersion As String
    End Structure

    ''' <summary>
    ''' Each field holds only the most recently started worker of its kind; starting another one
    ''' replaces the reference without waiting for or stopping the earlier thread.
    ''' </summary>
    Private ErrorThread As Thread
    Private MSRThread As Thread
    Private MICRThread As Thread

    ''' <summary>
    ''' The shorter overloads supply defaults and forward to the full one: event ID 0, Information
    ''' type, and the application title as the event source.
    ''' </summary>
    Public Overloads Sub WriteEventLogEntry(ByVal ApplicationTitle As String, ByVal ApplicationVersion As String, ByVal Message As String)
        WriteEventLogEntry(ApplicationTitle, ApplicationVersion, Message, 0)
    End Sub
    Public Overloads Sub WriteEventLogEntry(ByVal ApplicationTitle As String, ByVal ApplicationVersion As String, ByVal Message As String, ByVal EventID As Integer)
        WriteEventLogEntry(ApplicationTitle, ApplicationVersion, Message, EventID, EventLogEntryType.Information, ApplicationTitle)
    End Sub
    ''' <summary>
    ''' The version tag is appended before writing, so Message "Started" with version "1.2" is
    ''' logged as "Started (v1.2) ", trailing space included.
    ''' </summary>
    Public Overloads Sub WriteEventLogEntry(ByVal ApplicationTitle As String, ByVal ApplicationVersion As String, ByVal Message As String, ByVal EventID As Integer, ByVal EventType As EventLogEntryType, ByVal Source As String)
        Dim oEventLog As New System.Diagnostics.EventLog()
        oEventLog.Source = Source

        Message += " (v" & ApplicationVersion & ") "

        oEventLog.WriteEntry(Message, EventType, EventID)
    End Sub

    ''' <summary>
    ''' The overload chain fills in event ID 0, Information type, an empty source and an empty extra
    ''' message before reaching the eight-argument version, which does the writing.
    ''' </summary>
    Public Overloads Sub WriteTextLogEntry(ByVal FileName As String, ByVal ApplicationTitle As String, ByVal ApplicationVersion As String, ByVal Message As String)
        WriteTextLogEntry(FileName, ApplicationTitle, ApplicationVersion, Message, 0)
    End Sub
    Public Overloads Sub WriteTextLogEntry(ByVal FileName As String, ByVal ApplicationTitle As String, ByVal ApplicationVersion As String, ByVal Message As String, ByVal EventID As Integer)
        WriteTextLogEntry(FileName, ApplicationTitle, ApplicationVersion, Message, EventID, EventLogEntryType.Information)
    End Sub
    Public Overloads Sub WriteTextLogEntry(ByVal FileName As String, ByVal ApplicationTitle As String, ByVal ApplicationVersion As String, ByVal Message As String, ByVal EventID As Integer, ByVal EventType As EventLogEntryType)
        WriteTextLogEntry(FileName, ApplicationTitle, ApplicationVersion, Message, EventID, EventType, "")
    End Sub
    Public Overloads Sub WriteTextLogEntry(ByVal FileName As String, ByVal ApplicationTitle As String, ByVal ApplicationVersion As String, ByVal Message As String, ByVal EventID As Integer, ByVal EventType As EventLogEntryType, ByVal Source As String)
        WriteTextLogEntry(FileName, ApplicationTitle, ApplicationVersion, Message, EventID, EventLogEntryType.Information, Source, "")
    End Sub

    Public Overloads Sub WriteTextLogEntry(ByVal FileName As String, ByVal ApplicationTitle As String, ByVal ApplicationVersion As String, ByVal Message As String, ByVal EventID As Integer, ByVal EventType As EventLogEntryType, ByVal Source As String, ByVal exMessage As String)
        ' AppendText creates the file when it is missing and appends otherwise; the writer is
        ' closed before SetFilePermissionToAll is called on the same path.
        Dim f As IO.StreamWriter = IO.File.AppendText(FileName)

        ' In Visual Basic a Nothing string compares equal to "", so a missing extra message also
        ' takes this branch and adds no Extra Message line.
        If exMessage = "" Then

            Message += " (v" & ApplicationVersion & ") {" & OS_Version() & ": " & System.Environment.OSVersion.Version.ToString & "}"
        Else
            Message += " (v" & ApplicationVersion & ") {" & OS_Version() & ": " & System.Environment.OSVersion.Version.ToString & "}" & vbCrLf & "Extra Message: " & exMessage

        End If


        Message += vbCrLf

        ' On an NT 6.1 system with version 1.2 and message "Saved", the line reads "[date time]
        ' Saved (v1.2) {Microsoft Windows 7: " followed by the full version number and "}". The
        ' vbCrLf added above plus WriteLine's own line end leave a blank line after each entry.
        ' Today and TimeOfDay are formatted with the current culture.
        f.WriteLine("[" & Today & " " & TimeOfDay & "] " & Message)
        f.Close()

        SetFilePermissionToAll(FileName)
    End Sub

    ''' <summary>
    ''' Fills a TransferData from the arguments plus the OS description, administrator membership
    ''' and the EnableLUA policy value, then returns once the worker has started; the service call
    ''' happens later on that thread.
    ''' </summary>
    Public Sub SendErrorToHost(ByVal URL As String, ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As DateTime, ByVal Message As String, ByVal exMessage As String)
        Try
            Dim td As TransferData
            td.URL = URL
            td.UID = UID
            td.AccountNumber = AccountNumber
            td.Product = Product
            td.Version = Version
            td.TimeDate = TimeDate
            td.Message = Message
            td.exMessage = exMessage

            ' These three lookups run in order inside one Try, so if one throws, it and the fields
            ' after it keep their defaults (Nothing or False) and the report is still sent.
            Try
                td.OSVersion = OS_Version() + ": " + System.Environment.OSVersion.Version.ToString
                td.IsAdmin = My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)
                ' GetRegistryValue returns a string, which is converted to Boolean on assignment:
                ' "1" gives True and the "0" fallback gives False; a string that cannot convert
                ' throws and is caught here.
                td.UACEnabled = GetRegistryValue("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Policies\\System", "EnableLUA", 0)
            Catch
                'Don't want to stop if there is an issue with this. Eat errors.
            End Try

            ' ErrorThread is shared with SendMICRErrorToHost and holds only the most recently
            ' started thread; the worker aborts itself through Thread.CurrentThread.
            ErrorThread = New Thread(New ParameterizedThreadStart(AddressOf SendErrorThread))
            ErrorThread.Start(td)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Builds a fresh service proxy for each report, points it at the caller's URL, and ends this
    ''' worker once the call returns.
    ''' </summary>
    Private Sub SendErrorThread(ByVal data As Object)
        Try
            Dim td As TransferData

            ' Unboxes the copy passed to Thread.Start; the conversion throws if the argument is
            ' not a TransferData.
            td = data

            Dim ep As New ErrService.ErrService
            ep.Url = td.URL
            ' NewReportError3 receives the extra message and all three environment values; its
            ' outcome is not reported back to the caller of SendErrorToHost.
            ep.NewReportError3(td.UID, td.AccountNumber, td.Product, td.Version, td.TimeDate, td.Message, td.OSVersion, td.UACEnabled, td.IsAdmin, td.exMessage)
            ep.Dispose()

            ' The thread ends through Abort after a successful call as well as in the Catch.
            Thread.CurrentThread.Abort()
        Catch ex As Exception
            Thread.CurrentThread.Abort()
            Throw ex

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as SendErrorToHost, but exMessage is left unset and the image travels in
    ''' CheckImageS1 to be encoded on the worker thread; the thread is also stored in ErrorThread.
    ''' </summary>
    Public Sub SendMICRErrorToHost(ByVal URL As String, ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As DateTime, ByVal Message As String, ByVal CheckImageS1 As Image)
        Try
            Dim td As TransferData
            td.URL = URL
            td.UID = UID
            td.AccountNumber = AccountNumber
            td.Product = Product
            td.Version = Version
            td.TimeDate = TimeDate
            td.Message = Message
            td.CheckImageS1 = CheckImageS1

            Try
                td.OSVersion = OS_Version() + ": " + System.Environment.OSVersion.Version.ToString
                td.IsAdmin = My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator)
                td.UACEnabled = GetRegistryValue("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Policies\\System", "EnableLUA", 0)
            Catch

            End Try

            ErrorThread = New Thread(New ParameterizedThreadStart(AddressOf SendMICRErrorThread))
            ErrorThread.Start(td)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Converts the optional image to JPEG bytes, then calls ReportMICRError with the same
    ''' environment fields an error report carries.
    ''' </summary>
    Private Sub SendMICRErrorThread(ByVal data As Object)
        Try
            Dim td As TransferData
            Dim ImageArray As Byte()

            td = data

            Dim ep As New ErrService.ErrService

            ' ReDim to -1 makes a zero-length array, so when no image is given the service
            ' receives an empty array rather than Nothing.
            ReDim ImageArray(-1)

            If Not IsNothing(td.CheckImageS1) Then
                Dim MS As IO.MemoryStream = New IO.MemoryStream
                ' The Image is a reference type, so the structure copy still points at the
                ' caller's object; it is encoded here on the worker thread and must still be
                ' usable when this line runs.
                td.CheckImageS1.Save(MS, System.Drawing.Imaging.ImageFormat.Jpeg)
                ImageArray = MS.ToArray
            End If

            ep.Url = td.URL
            ep.ReportMICRError(td.UID, td.AccountNumber, td.Product, td.Version, td.TimeDate, td.Message, td.OSVersion, td.UACEnabled, td.IsAdmin, ImageArray)
            ep.Dispose()

            Thread.CurrentThread.Abort()
        Catch ex As Exception
            Thread.CurrentThread.Abort()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sends an MSR log entry with its State string on a new thread; unlike the error paths it
    ''' gathers no OS, administrator or UAC details.
    ''' </summary>
    Public Sub SendMSRToHost(ByVal URL As String, _
                             ByVal UID As String, _
                             ByVal AccountNumber As String, _
                             ByVal Product As String, _
                             ByVal Version As String, _
                             ByVal TimeDate As DateTime, _
                             ByVal Message As String, _
                             ByVal State As String)
        Try
            Dim td As TransferMSRData
            td.URL = URL
            td.UID = UID
            td.AccountNumber = AccountNumber
            td.Product = Product
            td.Version = Version
            td.TimeDate = TimeDate
            td.Message = Message
            td.State = State

            MSRThread = New Thread(New ParameterizedThreadStart(AddressOf SendMSRThread))
            MSRThread.Start(td)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sends a MICR log entry on a new thread with only the identity, time and message values, with
    ''' no image and no environment details.
    ''' </summary>
    Public Sub SendMICRToHost(ByVal URL As String, _
                              ByVal UID As String, _
                              ByVal AccountNumber As String, _
                              ByVal Product As String, _
                              ByVal Version As String, _
                              ByVal TimeDate As DateTime, _
                              ByVal Message As String)
        Try
            Dim td As TransferMICRData
            td.URL = URL
            td.UID = UID
            td.AccountNumber = AccountNumber
            td.Product = Product
            td.Version = Version
            td.TimeDate = TimeDate
            td.Message = Message

            MICRThread = New Thread(New ParameterizedThreadStart(AddressOf SendMICRThread))
            MICRThread.Start(td)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Calls LogMICR once on a proxy built for this entry, then ends the thread the same way as the
    ''' other workers.
    ''' </summary>
    Private Sub SendMICRThread(ByVal data As Object)
        Try
            Dim td As TransferMICRData

            td = data

            Dim ep As New ErrService.ErrService
            ep.Url = td.URL
            ep.LogMICR(td.UID, td.AccountNumber, td.Product, td.Version, td.TimeDate, td.Message)
            ep.Dispose()

            Thread.CurrentThread.Abort()
        Catch ex As Exception
            Thread.CurrentThread.Abort()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors SendMICRThread for LogMSR, adding the State value as the last argument.
    ''' </summary>
    Private Sub SendMSRThread(ByVal data As Object)
        Try
            Dim td As TransferMSRData

            td = data

            Dim ep As New ErrService.ErrService
            ep.Url = td.URL
            ep.LogMSR(td.UID, td.AccountNumber, td.Product, td.Version, td.TimeDate, td.Message, td.State)
            ep.Dispose()

            Thread.CurrentThread.Abort()
        Catch ex As Exception
            Thread.CurrentThread.Abort()
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Maps Environment.OSVersion to a display name by platform, then by major and minor version.
    ''' Example: Win32NT 6.1 gives "Microsoft Windows 7", while 6.2 or any major above 7 gives
    ''' "Unknown Windows Version". Any other platform, or a Win32Windows minor other than 0, 10 or
    ''' 90, leaves the result empty.
    ''' </summary>
    Private Function OS_Version() As String
        'This function will get the Operating System version

        OS_Version = ""

        With Environment.OSVersion
            Select Case .Platform
                Case PlatformID.Win32Windows
                    Select Case .Version.Minor
                        Case 0      'Windows 95
                            OS_Version = "Microsoft Windows 95"

                        Case 10
                            ' Only build 2222 of minor version 10 is reported as Second Edition;
                            ' any other build falls to plain Windows 98.
                            If .Version.Build = 2222 Then
                                OS_Version = "Microsoft Windows 98 Second Edition"
                            Else
                                OS_Version = "Microsoft Windows 98"
                            End If
                        Case 90
                            OS_Version = "Microsoft Windows ME"
                    End Select
                Case PlatformID.Win32NT: 'Windows 2.000 uses major version 5, minor 0. 
                    Select Case .Version.Major
                        Case 3
                            OS_Version = "Microsoft Windows NT 3.51"

                        Case 4
                            OS_Version = "Microsoft Windows NT 4.0"

                        Case 5
                            If .Version.Minor = 0 Then
                                OS_Version = "Microsoft Windows 2000"
                            ElseIf .Version.Minor = 1 Then
                                OS_Version = "Microsoft Windows XP"
                            ElseIf .Version.Minor = 2 Then
                                OS_Version = "Microsoft Windows Server 2003"
                            Else
                                OS_Version = "Unknown Windows Version"
                            End If
                        Case 6
                            If .Version.Minor = 0 Then
                                OS_Version = "Microsoft Windows Vista"
                            ElseIf .Version.Minor = 1 Then
                                OS_Version = "Microsoft Windows 7"
                            Else
                                OS_Version = "Unknown Windows Version"
                            End If
                        Case 7
                            OS_Version = "Microsoft Windows 7"

                        Case Else
                            OS_Version = "Unknown Windows Version"

                    End Select
            End Select
        End With
    End Function

    ''' <summary>
    ''' Opens the HKEY_LOCAL_MACHINE subkey read-only and returns the value as a string. If the
    ''' subkey is missing, OpenSubKey returns Nothing and the GetValue call throws, so DefaultValue
    ''' is returned. A missing value under an existing key yields Nothing instead of the default.
    ''' </summary>
    Private Function GetRegistryValue(ByVal MyKey As String, ByVal MySetting As String, ByVal DefaultValue As String) As String
        Try
            Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(MyKey, False)
                GetRegistryValue = CStr(key.GetValue(MySetting))
            End Using
        Catch ex As Exception
            GetRegistryValue = DefaultValue
        End Try
    End Function

    ''' <summary>
    ''' Called after every text log write with the log file path.
    ''' </summary>
    Private Sub SetFilePermissionToAll(ByVal FileName As String)
    End Sub

End Class
