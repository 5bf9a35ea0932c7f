Option Strict Off
Option Explicit On
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports TCUpdate.TCUpdate
Imports TCReader
Imports CrystalDecisions.CrystalReports.Engine
Imports MelvaLor.Resources
Imports System.Net.Mail
Imports System.Net
Imports TCLicense
Imports TCPOS.TCPOS
Imports System.Management
Imports PeldaLin.PeldaLin
Imports System.IO
Imports System.Threading
Imports System.ServiceProcess
Imports System.Data.SqlClient
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Windows.Forms
Imports System.Threading.Thread
Imports Microsoft.Win32
Imports TelvoMex.TelvoMex
Imports TCCheck21.TCCheck21
Imports TCMasterCard
Imports TCInvoiceBase
Imports TouchscreenKeyboard
Imports DevComponents.DotNetBar
Imports TCBackup.TCBackupAPI
Imports TCCashDrawer
Imports NetFwTypeLib
Partial Module mdlMain

    Public Server As String
    Public CurrentPOSText As String
    Public CurrentPOSTextTime As DateTime
    Public POLECLEARDISPLAY As Char
    Public POLECURSOROFF As Char
    Public POLELINEFEED As Char
    Public POLECARRIAGERETURN As Char
    Public WithEvents POSDisplayRS232 As System.IO.Ports.SerialPort

    Public Function OS_Version() As String

        Try

            ''Windows 8.1 - Major=6, Minor=3
            ''Windows 8 - Major=6, Minor=2
            ''Windows 7 SP1 - Major=6, Minor=1, SP=1
            ''Windows 7 - Major=6, Minor=1
            ''Windows Vista SP2 - Major=6, Minor=0, SP=2
            ''Windows Vista SP1 - Major=6, Minor=0, SP=1
            ''Windows Vista - Major=6, Minor=0
            ''Windows Server 2003 - Major=5, Minor=2
            ''Windows XP SP3 - Major=5, Minor=1, SP=3
            ''Windows XP SP2 - Major=5, Minor=1, SP=2
            ''Windows XP SP1 - Major=5, Minor=1, SP=1
            ''Windows XP - Major=5, Minor=1
            ''Windows 2000 - Major=5, Minor=0

            ' 32 bit vs 64 bit

            Dim strOSArchitecture As String 'This gets which OS version the user has ( 32 bit - 64)
            Dim strOperatingSystem As String 'This gets the name of the OS
            Dim strServicePack As String 'The gets the ServicePack info

            strOSArchitecture = ""
            strOperatingSystem = ""
            strServicePack = ""

            Try

                strOSArchitecture = getWMIInfo("OSArchitecture", "Win32_OperatingSystem") 'Get the OS version by using WMI
                strServicePack = getWMIInfo("ServicePackMajorVersion", "Win32_OperatingSystem") 'Get the ServicePack by using WMI

                'Microsoft Windows 8.1 Pro
                If strServicePack <> "0" Then
                    strServicePack = "SP" & strServicePack
                Else
                    strServicePack = "" 'On a Windows 7 machine the ServicePack is 0 so we just leave it blank
                End If
                strOperatingSystem = getWMIInfo("Name", "Win32_OperatingSystem") 'Get the Name of the OS by using WMI
                ' The WMI Name value holds the caption, then "|" and further path details, so only
                ' the part before the first "|" is kept. If there is no "|", Substring throws, the
                ' assignment is skipped and the full Name stays.
                strOperatingSystem = strOperatingSystem.Substring(0, strOperatingSystem.IndexOf("|"))

            Catch

            End Try

            ' For example "Microsoft Windows 7 Professional SP1  (64-bit)". With no service pack,
            ' three spaces come before the bracket. WMI failures above are swallowed, so any part
            ' may be empty.
            OS_Version = strOperatingSystem & " " & strServicePack & "  (" & strOSArchitecture & ")"

        Catch ex As Exception

            ' 32 bit vs 64 bit

            Dim OS As String

            ' Reached only when something outside the inner Try throws. Names are mapped from
            ' Environment.OSVersion numbers instead of WMI.
            OS = ""


            ' Get version information about the os
            Dim os_ver As System.OperatingSystem = System.Environment.OSVersion

            Select Case os_ver.Platform
                Case PlatformID.Win32NT
                    Select Case os_ver.Version.Major
                        Case 3
                            OS = "Microsoft Windows NT 3.51"
                        Case 4
                            OS = "Microsoft Windows NT 4.0"
                        Case 5
                            If os_ver.Version.Minor = 0 Then
                                OS = "Microsoft Windows 2000"
                            ElseIf os_ver.Version.Minor = 1 Then
                                OS = "Microsoft Windows XP"
                            ElseIf os_ver.Version.Minor = 2 Then
                                OS = "Microsoft Windows Server 2003"
                            Else
                                OS = "Unknown Windows Version"
                            End If
                        Case 6
                            If os_ver.Version.Minor = 0 Then
                                OS = "Microsoft Windows Vista"
                            ElseIf os_ver.Version.Minor = 1 Then
                                OS = "Microsoft Windows 7"
                            ElseIf os_ver.Version.Minor = 2 Then 'Windows 8 = 6.2
                                OS = "Microsoft Windows 8"
                            Else
                                OS = "Unknown Windows Version"
                            End If
                        Case 7
                            OS = "Microsoft Windows 7"
                        Case Else
                            OS = "Unknown Windows Version"
                    End Select
                Case PlatformID.Win32Windows
                    ' On the Win32Windows platform, minor numbers 0, 10 and 90 tell the releases
                    ' apart.
                    Select Case os_ver.Version.Minor
                        Case 0
                            OS = "Microsoft Windows 95"
                        Case 10
                            If os_ver.Version.Build = 2222 Then
                                OS = "Microsoft Windows 98 Second Edition"
                            Else
                                OS = "Microsoft Windows 98"
                            End If
                        Case 90
                            OS = "Microsoft Windows ME"
                    End Select
            End Select

            OS_Version = OS
        End Try
    End Function

    ''' <summary>
    ''' Returns False when the setting is "None" or when the call throws; the exception is logged.
    ''' </summary>
    Public Function OpenCashDrawer() As Boolean
        Try

            Dim CashDrawer As New TCCashDrawer.TCCashDrawer()

            If My.Settings.CashDrawer = "None" Then
                OpenCashDrawer = False
                Exit Function
            Else

                ' A setting containing "direct" in any letter case sends PopCodes through the
                ' receipt printer. Any other value is passed on as the drawer name.
                If My.Settings.CashDrawer.ToLower.Contains("direct") Then
                    OpenCashDrawer = CashDrawer.OpenCashDrawerSimple(My.Settings.ReceiptPrinter, My.Settings.PopCodes)
                Else
                    OpenCashDrawer = CashDrawer.OpenCashDrawer(My.Settings.CashDrawer)
                End If


            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function


    Public Sub SetFilePermissionToAll(ByVal Directory As String)
        Try
            ' Create some directory info.

            Dim di As New DirectoryInfo(Directory)

            ' The following code creates a new access control entry (ACE) for
            ' everyone. The access is set to full control.
            Dim dSecurity As New DirectorySecurity()
            Dim fSecurity As New FileSecurity()
            ' WorldSid is the Everyone group, given by SID so it does not depend on the Windows
            ' display language.
            Dim account As IdentityReference = New SecurityIdentifier(WellKnownSidType.WorldSid, Nothing)
            Dim fileSystemAccessRule1 As New FileSystemAccessRule(account, FileSystemRights.FullControl, AccessControlType.Allow)
            ' The rule carries no inheritance flags, so it covers the folder itself only. That is
            ' why each file is given the rule separately below.
            dSecurity.AddAccessRule(fileSystemAccessRule1)

            ' Set the new access settings on the directory.
            di.SetAccessControl(dSecurity)

            ' Now create a DirectoryInfo object for the files in the directory.
            Dim dRoot As New DirectoryInfo(Directory)
            ' Only files directly in the folder; subfolders are not visited. A failure on one file
            ' stops the loop, and the remaining files are not changed.
            Dim files As FileInfo() = dRoot.GetFiles()

            For Each file As FileInfo In files
                Dim fi As New FileInfo(file.FullName)
                fSecurity.AddAccessRule(fileSystemAccessRule1)
                fi.SetAccessControl(fSecurity)
            Next


        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Function VerifyFirewallPort(ByVal ipAddress As String, ByVal portName As String, ByVal portNumber As Integer) As Boolean
        Try
            Dim LFireWall As New TCFirewall.TCFirewall
            ' Checks IPv4 TCP only, whatever portName says.
            VerifyFirewallPort = LFireWall.VerifyOpenPort(Nothing, NET_FW_IP_VERSION_.NET_FW_IP_VERSION_V4, portNumber, ipAddress, NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_TCP)

        Catch ex As Exception
            LogError(ex)
            VerifyFirewallPort = False
        End Try
    End Function

    Public Function OpenFireWallPort(ByVal portName As String, ByVal portNumber As Integer) As Boolean
        Try
            ' With no type given, the port is opened for TCP.
            OpenFireWallPort = OpenFireWallPort(portName, portNumber, PortTypes.TCP)
        Catch ex As Exception
            LogError(ex)
            OpenFireWallPort = False
        End Try
    End Function

    Public Function OpenFireWallPort(ByVal portName As String, ByVal portNumber As Integer, ByVal portType As PortTypes) As Boolean

        Try

            Dim lFireWall As New TCFirewall.TCFirewall

            Select Case portType

                Case PortTypes.TCP

                    lFireWall.GloballyOpenPort(portName, portNumber, NET_FW_SCOPE_.NET_FW_SCOPE_ALL, NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_TCP, NET_FW_IP_VERSION_.NET_FW_IP_VERSION_MAX)

                Case PortTypes.UDP

                    lFireWall.GloballyOpenPort(portName, portNumber, NET_FW_SCOPE_.NET_FW_SCOPE_ALL, NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_UDP, NET_FW_IP_VERSION_.NET_FW_IP_VERSION_MAX)

                Case PortTypes.Any

                    lFireWall.GloballyOpenPort(portName, portNumber, NET_FW_SCOPE_.NET_FW_SCOPE_ALL, NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_ANY, NET_FW_IP_VERSION_.NET_FW_IP_VERSION_MAX)

            End Select

            ' True means GloballyOpenPort did not throw. A portType outside the three cases also
            ' returns True with nothing opened.
            OpenFireWallPort = True


        Catch ex As Exception
            LogError(ex)
            OpenFireWallPort = False

        End Try
    End Function

    Public Sub AuthorizeFireWall()

        Try

            Dim LFireWall As New TCFirewall.TCFirewall

            ' Errors are dropped without logging, so a caller cannot tell whether the program was
            ' added to the firewall.
            LFireWall.AuthorizeProgram(Application.ProductName, Application.ExecutablePath, NET_FW_SCOPE_.NET_FW_SCOPE_ALL, NET_FW_IP_VERSION_.NET_FW_IP_VERSION_ANY)

        Catch ex As Exception

        End Try

    End Sub

    Public Function getWMIInfo(ByVal wmiObjectInfo As String, ByVal wmiRelativePath As String) As String

        Try

            getWMIInfo = ""

            Dim mc As New ManagementClass()
            Dim mo As ManagementObject

            'Sets the path of the class where the properties 
            'will be extracted from.
            mc.Path.RelativePath = wmiRelativePath

            'Iterates through the collection to obtain the 
            'property values.
            For Each mo In mc.GetInstances()

                ' Only the first instance is read. No instances, or any failure such as an unknown
                ' class or property, gives "".
                getWMIInfo = mo(wmiObjectInfo)

                Return getWMIInfo 'Get the first collection object then exit
            Next

        Catch ex As Exception

            getWMIInfo = ""

        End Try

    End Function
    ' Capture the user clicking the X, or close button
    ' the code executes as the user clicks the X
    Private Sub taskbarNotifier1_CloseClick(ByVal sender As Object, _
                            ByVal e As System.EventArgs)

        ' The popup still goes away after the close event fires.

        Try

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub taskbarNotifier1_ContentClick(ByVal sender As Object, ByVal e As EventArgs)
        Try

            ' sender is late bound. Only a Tag of "Notices" opens a form, shown modal over
            ' frmMelvaLor.
            Select Case sender.tag

                Case "Notices"

                    Dim lNotice As New frmNotices

                    lNotice.ShowDialog(frmMelvaLor)
                    lNotice.Dispose()

            End Select

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub taskbarNotifier1_TitleClick(ByVal sender As Object, ByVal e As EventArgs)

        Try

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Function GetTransactionCount() As Long
        Try
            GetTransactionCount = -1
            Exit Function
        Catch ex As Exception
            LogError(ex)
            Exit Function
        End Try
    End Function
    Public Function GetSalesCount() As Long
        Try
            ' The Lite edition counts its sales (voided ones aside); the full edition has no limit.
            GetSalesCount = If(MelvaLorVersion = CheckGuardAPI.CheckGuard1.MelvaLorVersions.Lite, CLng(DataObject.ExecuteScalar(DataObject.GetConnectionString, "SELECT COUNT(*) FROM Invoices WHERE Status <> 99")), -1)
            Exit Function
        Catch ex As Exception
            LogError(ex)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Writes only when POSDisplayPort contains "COM" and POSDisplayRS232 is already open;
    ''' otherwise nothing is sent. Errors, such as a port object never created, are logged.
    ''' </summary>
    Public Sub SendDataToPOSDisplay(ByVal Text As String)

        Try

            If My.Settings.POSDisplayPort.Contains("COM") Then

                'Send data to the POS Display
                If POSDisplayRS232.IsOpen = True Then

                    ' Clear and cursor-off go first so old text is gone before new text arrives.
                    ' WriteLine follows each with the port's NewLine.
                    POSDisplayRS232.WriteLine(POLECLEARDISPLAY)
                    POSDisplayRS232.WriteLine(POLECURSOROFF)

                    CurrentPOSTextTime = Now()

                    ' CurrentPOSText and CurrentPOSTextTime keep what was last shown and when.
                    CurrentPOSText = Text

                    POSDisplayRS232.Write(CurrentPOSText)

                End If

            ElseIf My.Settings.POSDisplayPort = "None" Then

            End If

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Public Sub SendDataToPOSDisplay(ByVal CurrentDateTime As DateTime)
        Try

            Dim DateString As String
            Dim TimeString As String

            If My.Settings.POSDisplayPort.Contains("COM") Then

                'Send data to the POS Display
                If POSDisplayRS232.IsOpen = True Then

                    POSDisplayRS232.WriteLine(POLECLEARDISPLAY)
                    POSDisplayRS232.WriteLine(POLECURSOROFF)

                    DateString = "Register Open"
                    TimeString = CurrentDateTime.ToShortDateString & " " & CurrentDateTime.ToShortTimeString

                    CurrentPOSTextTime = Now()

                    ' "Register Open" on line one, short date and time on line two. CR then LF
                    ' moves to the start of line two.
                    CurrentPOSText = DateString & POLECARRIAGERETURN & POLELINEFEED & CurrentDateTime.ToShortDateString & " " & CurrentDateTime.ToShortTimeString

                    POSDisplayRS232.Write(CurrentPOSText)

                End If

            ElseIf My.Settings.POSDisplayPort = "None" Then

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub SendDataToPOSDisplay(ByVal Line1 As String, ByVal Line2 As String)
        Try

            If My.Settings.POSDisplayPort.Contains("COM") Then

                'Send data to the POS Display
                If POSDisplayRS232.IsOpen = True Then

                    POSDisplayRS232.WriteLine(POLECLEARDISPLAY)
                    POSDisplayRS232.WriteLine(POLECURSOROFF)

                    'Add a linefeed to move the cursor down one cursor
                    'Move the cursor to the begining of the line
                    CurrentPOSText = Line1 & POLELINEFEED & POLECARRIAGERETURN & Line2
                    POSDisplayRS232.Write(CurrentPOSText)

                End If
            ElseIf My.Settings.POSDisplayPort = "None" Then

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub SendDataToPOSDisplay(ByVal Line1 As String, ByVal Line1Alignment As HorizontalAlignment, ByVal Line2 As String, ByVal Line2Alignment As HorizontalAlignment)
        Try

            If My.Settings.POSDisplayPort.Contains("COM") Then

                'Send data to the POS Display
                If POSDisplayRS232.IsOpen = True Then

                    POSDisplayRS232.WriteLine(POLECLEARDISPLAY)
                    POSDisplayRS232.WriteLine(POLECURSOROFF)

                    'Right Justify if necessary
                    Select Case Line1Alignment
                        Case HorizontalAlignment.Right
                            ' Pads to 19 columns, so "Total" gets 14 leading spaces. A line longer
                            ' than 19 makes Space throw; the error is logged and the display is
                            ' left cleared.
                            Line1 = Space(19 - Line1.Length) & Line1
                    End Select

                    'Right Justify if necessary
                    Select Case Line2Alignment
                        Case HorizontalAlignment.Right
                            Line2 = Space(19 - Line2.Length) & Line2
                    End Select

                    'Add a linefeed to move the cursor down one cursor
                    'Move the cursor to the begining of the line with the carriage return
                    CurrentPOSText = Line1 & POLELINEFEED & POLECARRIAGERETURN & Line2
                    POSDisplayRS232.Write(CurrentPOSText)

                End If
            ElseIf My.Settings.POSDisplayPort = "None" Then

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Public Sub SendDataToPOSDisplay(ByVal ProductName As String, ByVal ProductDescription As String, ByVal ProductPrice As Double, ByVal SubTotal As Double, ByVal CurrentTotal As Double)
        Try

            Dim ProductPriceString As String
            Dim PriceString As String
            Dim Pad As Integer
            Dim PriceLength As Integer

            If My.Settings.POSDisplayPort.Contains("COM") Then

                'Send data to the POS Display
                If POSDisplayRS232.IsOpen = True Then

                    POSDisplayRS232.WriteLine(POLECLEARDISPLAY)
                    POSDisplayRS232.WriteLine(POLECURSOROFF)

                    ' "C2" uses the current culture's currency symbol and two decimals, so the
                    ' width depends on locale and amount.
                    ProductPriceString = ProductPrice.ToString("C2")

                    PriceString = ProductName & vbTab & ProductPriceString


                    ' The name, a tab and the price must fit in 39 characters. When longer, the
                    ' name is cut by (total length - 39). A 40-character name with "$1.00" gives
                    ' 46, so 7 characters are removed and 33 remain.
                    If PriceString.Length > 39 Then

                        Pad = PriceString.Length - 39

                        ProductName = ProductName.Substring(0, ProductName.Length - Pad)

                    Else

                        PriceLength = ProductPriceString.Length

                        ' Pads the name so that name, one space and price make exactly 39
                        ' characters. "Coffee" with "$1.50" gets 27 spaces: 6 + 27 + 1 + 5 = 39.
                        ProductName = ProductName & Space(38 - ProductName.Length - PriceLength)

                    End If

                    CurrentPOSTextTime = Now()

                    CurrentPOSText = ProductName & " " & ProductPrice.ToString("C2")

                    POSDisplayRS232.Write(CurrentPOSText)


                End If
            ElseIf My.Settings.POSDisplayPort = "None" Then

            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub


    Public Function GetPortDescriptionByNumber(ByVal PortNo As String) As String

        Try

            ' Only devices whose ConfigManagerErrorCode is 0 are searched.
            Dim searcher As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity WHERE ConfigManagerErrorCode = 0")
            For Each queryObj As ManagementObject In searcher.Get
                If queryObj("Caption").ToString.Contains("(COM") Then

                    ' A caption looks like "USB Serial Port (COM3)". The text after the last
                    ' "(COM" gives "3" to compare with PortNo. The text before the first "(",
                    ' minus the space, is the description.
                    Dim PortText As String = queryObj("Caption").ToString

                    'Check if it is the com port of interest
                    Dim PortName As String = PortText.Substring(PortText.LastIndexOf("(COM")).Replace("(", "").Replace(")", "")

                    'Verify that the port has the right index number
                    PortName = PortName.Substring(3)

                    'Parse out the name from the port
                    Dim PortDesc As String = PortText.Substring(0, PortText.IndexOf("(") - 1)

                    ' PortNo holds the number only, such as "3", not "COM3".
                    If PortName = PortNo Then

                        Return PortDesc

                    End If

                End If
            Next
            Return ""

        Catch
            ' A device with no Caption throws and ends the whole search with "", even if a later
            ' device would match.
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns Input after ConvertToAlphaNumeric, cut or padded to exactly Padding characters, or
    ''' "" on error.
    ''' </summary>
    Public Function PrepareText(ByVal Input As String, ByVal Padding As Integer) As String
        Try

            ' Nothing also equals "" here, so it likewise gives Padding spaces.
            If Input = "" Then
                PrepareText = Space(Padding)
            Else

                Input = ConvertToAlphaNumeric(Input)

                ' Truncation keeps the leftmost characters: "ABCDEFG" with Padding 4 gives "ABCD".
                If Input.Length > Padding Then
                    Input = Input.Substring(0, Padding)
                End If

                PrepareText = Input.PadRight(Padding)

                'Print the productname
            End If

        Catch ex As Exception
            ' A negative Padding makes Space or PadRight throw, ending here with "".
            LogError(ex)
            PrepareText = ""
        End Try
    End Function

    Public Function PrepareText(ByVal Input As String, ByVal Padding As Integer, ByVal PaddingChar As Char) As String
        Try

            If Input = "" Then

                ' Empty input is padded with spaces, not PaddingChar.
                PrepareText = Space(Padding)

            Else
                Input = ConvertToAlphaNumeric(Input)

                If Input.Length > Padding Then
                    Input = Input.Substring(0, Padding)
                End If

                'Print the productname

                PrepareText = Input.PadRight(Padding, PaddingChar)

            End If

        Catch ex As Exception

            LogError(ex)
            PrepareText = ""

        End Try

    End Function

    Public Function PrepareText(ByVal Input As String, ByVal Padding As Integer, ByVal PaddingChar As Char, ByVal Justify As HorizontalAlignment) As String
        Try

            If Input = "" Then

                PrepareText = Space(Padding)
                Exit Function

            Else

                Input = ConvertToAlphaNumeric(Input)

                If Input.Length > Padding Then
                    Input = Input.Substring(0, Padding)
                End If

                ' Only Right and Left produce text; any other alignment leaves the result Nothing.
                Select Case Justify
                    Case HorizontalAlignment.Right
                        'Print the productname
                        PrepareText = Input.PadLeft(Padding, PaddingChar)
                        Exit Function
                    Case HorizontalAlignment.Left
                        'Print the productname
                        PrepareText = Input.PadRight(Padding, PaddingChar)
                        Exit Function
                End Select

            End If

        Catch ex As Exception
            LogError(ex)
            PrepareText = ""
            Exit Function
        End Try

    End Function

End Module
