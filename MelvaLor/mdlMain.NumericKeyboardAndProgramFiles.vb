' Builds an on-screen numeric keypad, wraps creation of an electronic CTR filing, and produces a
' comma-separated inventory of the program's executables, DLLs and report files found under
' ApplicationPath. GetProgramData calls the date and version helpers for each file. Each helper
' catches its own errors and returns a fallback value, so one unreadable file does not stop the
' listing. ApplicationPath must be set before GetProgramData runs; if it is unset or cannot be
' searched, the result is an empty array.
Imports TCUpdate
Imports System.ServiceProcess
Imports ZaldaLia.Utilities.TC
Imports TCInvoiceBase
Imports TCRemoteAppBase
Imports CustomEventArgs
Imports TCBSAEFiling

Partial Module mdlMain

    ''' <summary>
    ''' Root directory that GetProgramData searches, including every subdirectory.
    ''' </summary>
    Public ApplicationPath As String

    ''' <summary>
    ''' Returns a keyboard holding one linear layout of six rows: operators, three rows of digits
    ''' with editing keys, the zero row, and a navigation row.
    ''' </summary>
    Public Function CreateNumericKeyboard() As DevComponents.DotNetBar.Keyboard.Keyboard
        Dim Kb As New DevComponents.DotNetBar.Keyboard.Keyboard

        Dim LL As New DevComponents.DotNetBar.Keyboard.LinearKeyboardLayout
        With LL
            .AddKey("/")
            .AddKey("*")
            .AddKey("-")
            ' Plus gets the braced send text {+}, the escaped form in SendKeys notation, where a
            ' bare + would mean Shift.
            .AddKey("+", "{+}")
            .AddLine()

            .AddKey("7")
            .AddKey("8")
            .AddKey("9")
            .AddKey("Backspace", "{BACKSPACE}")
            .AddLine()

            .AddKey("4")
            .AddKey("5")
            .AddKey("6")
            .AddKey("Del", "{DEL}")
            .AddLine()

            .AddKey("1")
            .AddKey("2")
            .AddKey("3")
            .AddKey("Tab", "{TAB}", "", 10, 21)
            .AddLine()

            .AddKey("0")
            ' The 00 key types two zeros with a single press.
            .AddKey("00")
            .AddKey(".")
            .AddLine()

            ' The last row needs no AddLine, because nothing follows it.
            .AddKey("Home", "{HOME}")
            .AddKey("End", "{END}")
            .AddKey("<", "{LEFT}")
            .AddKey(">", "{RIGHT}")

        End With

        Kb.Layouts.Add(LL)

        Return Kb
    End Function

    Delegate Sub CatchBarCodeRead(ByVal BarInfo As TCReader.BarCodeInfo)
    Delegate Sub CatchMAGRead(ByVal MagInfo As TCReader.MagInfo)
    Delegate Sub CatchSerialRead(ByVal ChkInfo As TCReader.CheckInfo)
    Delegate Sub CatchFingerprintRead(ByVal Result As String)
    Delegate Sub CatchRFIDRead(ByVal RFID As String)
    Delegate Sub ResetOfflineModeDelegate(ByVal IsConnected As Boolean)

#Region " CTR Electronic Filings "
    ''' <summary>
    ''' Passes through the filing object's success flag. Only amounts at or above the configured CTR
    ''' minimum within the date range are considered.
    ''' </summary>
    Public Function CreateElectronicCTRReport(ByVal StartDate As Date, ByVal EndDate As Date) As Boolean
        Dim ctr As New TCBSAEFiling.CTR(DataObject, StoreLocation)

        If ctr.CreateElectronicCTR(SystemOptions.CTRMinimumAmount, StartDate, EndDate) = True Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region " Transaction Filing Code "
    Public Function GetProgramData() As String()
        Try
            Dim ApplicationFiles() As String = System.IO.Directory.GetFiles(ApplicationPath, "*.exe", IO.SearchOption.AllDirectories)
            Dim DLLFiles() As String = System.IO.Directory.GetFiles(ApplicationPath, "*.dll", IO.SearchOption.AllDirectories)
            Dim ReportFiles() As String = System.IO.Directory.GetFiles(ApplicationPath, "*.rpt", IO.SearchOption.AllDirectories)

            Dim CurrentLine As String = ""
            ' If a search finds no files, Length - 1 is -1, which gives an empty array, and the
            ' loops below run zero times.
            Dim ApplicationInfo(ApplicationFiles.Length - 1) As String
            Dim DLLInfo(DLLFiles.Length - 1) As String
            Dim ReportInfo(ReportFiles.Length - 1) As String
            ' The upper bound is the file count plus 3, so the array has room for the four header
            ' lines plus every file. For example, 2 exe, 3 dll and 1 rpt give an upper bound of 9,
            ' which is 10 slots, filled exactly below.
            Dim ReturnInfo(ApplicationInfo.Length + DLLFiles.Length + ReportFiles.Length + 3) As String

            Dim CurrentPath As String
            Dim CreateDate As Date
            Dim ModifyDate As Date
            Dim VersionNumber As String

            For cnt As Integer = 0 To ApplicationFiles.GetUpperBound(0)

                CurrentPath = ApplicationFiles(cnt)
                CreateDate = GetFileCreateDate(ApplicationFiles(cnt))
                ModifyDate = GetFileModifyDate(ApplicationFiles(cnt))
                VersionNumber = GetFileVersion(ApplicationFiles(cnt))

                ' Each line is path, created, modified, version. The dates are converted to text
                ' in the current culture's default format.
                CurrentLine = CurrentPath & "," & CreateDate & "," & ModifyDate & "," & VersionNumber
                ApplicationInfo(cnt) = CurrentLine
            Next

            For cnt As Integer = 0 To DLLFiles.GetUpperBound(0)

                CurrentPath = DLLFiles(cnt)
                CreateDate = GetFileCreateDate(DLLFiles(cnt))
                ModifyDate = GetFileModifyDate(DLLFiles(cnt))
                VersionNumber = GetFileVersion(DLLFiles(cnt))

                CurrentLine = CurrentPath & "," & CreateDate & "," & ModifyDate & "," & VersionNumber
                DLLInfo(cnt) = CurrentLine
            Next

            For cnt As Integer = 0 To ReportFiles.GetUpperBound(0)

                CurrentPath = ReportFiles(cnt)
                CreateDate = GetFileCreateDate(ReportFiles(cnt))
                ModifyDate = GetFileModifyDate(ReportFiles(cnt))
                ' Report files are not asked for a version; their column is filled with N/A.
                VersionNumber = "N/A"

                CurrentLine = CurrentPath & "," & CreateDate & "," & ModifyDate & "," & VersionNumber
                ReportInfo(cnt) = CurrentLine
            Next

            ' Points at the last slot written. Later writes increment it before storing, so the
            ' section headers and file lines stay contiguous.
            Dim ReturnArrayPointer As Integer = 0
            ReturnInfo(ReturnArrayPointer) = "File,Created,Modified,Version"
            ReturnArrayPointer += 1
            ReturnInfo(ReturnArrayPointer) = "[Application Files]"

            For cnt As Integer = 0 To ApplicationInfo.GetUpperBound(0)
                ReturnArrayPointer += 1
                ReturnInfo(ReturnArrayPointer) = ApplicationInfo(cnt)
            Next
            ReturnArrayPointer += 1
            ReturnInfo(ReturnArrayPointer) = "[DLL Files]"

            For cnt As Integer = 0 To DLLInfo.GetUpperBound(0)
                ReturnArrayPointer += 1
                ReturnInfo(ReturnArrayPointer) = DLLInfo(cnt)
            Next
            ReturnArrayPointer += 1
            ReturnInfo(ReturnArrayPointer) = "[Report Files]"

            For cnt As Integer = 0 To ReportInfo.GetUpperBound(0)
                ReturnArrayPointer += 1
                ReturnInfo(ReturnArrayPointer) = ReportInfo(cnt)
            Next

            Return ReturnInfo
        Catch ex As Exception
            ' Any failure, such as a missing directory or denied access, yields a zero-length
            ' array instead of a partial listing.
            Dim empty(-1) As String
            Return empty
        End Try
    End Function

    Public Function GetFileVersion(ByVal filePath As String) As String
        Try
            Dim Info As System.Diagnostics.FileVersionInfo
            Info = System.Diagnostics.FileVersionInfo.GetVersionInfo(filePath)

            ' Commas become dots so the version cannot add extra CSV columns. A file with no
            ' version information has no FileVersion, so Replace fails and the caller gets an
            ' empty string.
            Return Info.FileVersion.Replace(",", ".")
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function GetFileCreateDate(ByVal filePath As String) As Date
        Try
            Return IO.File.GetCreationTime(filePath)
        Catch ex As Exception
            ' A fixed fallback date marks files whose creation time could not be read.
            Return #1/1/1900#
        End Try
    End Function

    Public Function GetFileModifyDate(ByVal filePath As String) As Date
        Try
            Return IO.File.GetLastWriteTime(filePath)
        Catch ex As Exception
            Return #1/1/1900#
        End Try
    End Function

    ''' <summary>
    ''' A zero result may mean either an empty file or a failed lookup.
    ''' </summary>
    Public Function GetFileSize(ByVal filePath As String) As Long
        Try
            Dim info As New IO.FileInfo(filePath)
            Return info.Length
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns a boxed Boolean. The comparison is strict:
    ''' 1/1/1754 itself gives False, as does Nothing or any text IsDate cannot parse.
    ''' </summary>
    Public Function IsValidDate(ByVal dateValue As Object)
        If IsDate(dateValue) = True Then
            If CDate(dateValue) > #1/1/1754# Then
                Return True
            End If
        End If

        Return False
    End Function
#End Region
End Module
