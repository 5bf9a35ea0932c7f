' Stand-in for the check scanners and their driver (STX USB/Ethernet, Excella USB/Ethernet/MDX, ImageSafe):
' devices that can't be attached here. Its one device is the device folder, named by the appSettings key
' "DeviceFolder" (else "devices" beside the program). A check in the feeder is micr.txt (its MICR line, as
' TCReader reads it: T transit, U on-us, $ amount, - dash, ? unreadable) with check-front.* and check-back.*
' (images); an ID card is idcard.*; a card swipe is swipe.txt (the tracks as read). A fed document is
' ejected: its files move to the folder's "fed" subfolder. Images come as they are, whatever colour is asked.
Imports System.Configuration
Imports System.Drawing
Imports System.IO

Public Class ScannerDriver
    Public Const ERR_NONE As Integer = 0
    Public Const ERR_NO_DEVICE As Integer = 60
    Public Const ERR_NOT_OPEN As Integer = 61
    Public Const ERR_NO_DOCUMENT As Integer = 62
    Public Const ERR_UNKNOWN_DEVICE As Integer = 63

    Private strDevice As String = ""
    Private intError As Integer = ERR_NONE

    Public Shared ReadOnly Property Folder() As String
        Get
            Dim f As String = ConfigurationManager.AppSettings("DeviceFolder")
            If String.IsNullOrEmpty(f) Then f = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
            Return f
        End Get
    End Property

    ''' <summary>The devices the driver offers, as its setup lists them.</summary>
    Public Shared Function ListDevices() As String()
        If Not Directory.Exists(Folder) Then Return New String() {}
        Return New String() {"STX_USB", "STX_ETHER", "EXCELLA_USB", "EXCELLA_ETHER", "EXCELLA MDX.MDX001", "ImageSafe.ImageSafe001"}
    End Function

    Public ReadOnly Property LastError() As Integer
        Get
            Return intError
        End Get
    End Property

    Public ReadOnly Property LastErrorText() As String
        Get
            Select Case intError
                Case ERR_NONE : Return "OK"
                Case ERR_NO_DEVICE : Return "Device not found (no folder " & Folder & ")"
                Case ERR_NOT_OPEN : Return "Device not open"
                Case ERR_NO_DOCUMENT : Return "No document in the feeder"
                Case Else : Return "Unknown device"
            End Select
        End Get
    End Property

    Public Function Open(ByVal DeviceName As String) As Integer
        strDevice = ""
        If Not Directory.Exists(Folder) Then Return SetError(ERR_NO_DEVICE)
        ' Any name of the STX, Excella (MDX) or ImageSafe families opens the folder.
        For Each family As String In New String() {"STX", "EXCELLA", "MDX", "IMAGESAFE"}
            If DeviceName IsNot Nothing AndAlso DeviceName.ToUpper().Contains(family) Then
                strDevice = DeviceName
                Return SetError(ERR_NONE)
            End If
        Next
        Return SetError(ERR_UNKNOWN_DEVICE)
    End Function

    Public Sub Close()
        strDevice = ""
    End Sub

    Public ReadOnly Property IsOpen() As Boolean
        Get
            Return strDevice <> ""
        End Get
    End Property

    Public Function Capability(ByVal Name As String) As String
        If Not IsOpen Then SetError(ERR_NOT_OPEN) : Return "NONE"
        Select Case Name.ToUpper()
            Case "COLOR" : Return "24BIT"
            Case "MSR" : Return "3TRACK"
            Case Else : Return "NONE"
        End Select
    End Function

    Public Function CheckPresent() As Boolean
        Return IsOpen AndAlso (File.Exists(Path.Combine(Folder, "micr.txt")) OrElse FindImage("check-front") IsNot Nothing)
    End Function

    Public Function CardPresent() As Boolean
        Return IsOpen AndAlso FindImage("idcard") IsNot Nothing
    End Function

    ''' <summary>Feeds a check: its MICR line ("" when the check has none) and both images.</summary>
    Public Function FeedCheck(ByVal ColorMode As Integer, ByRef MICR As String, ByRef Front As Image, ByRef Back As Image) As Integer
        MICR = "" : Front = Nothing : Back = Nothing
        If Not IsOpen Then Return SetError(ERR_NOT_OPEN)
        If Not CheckPresent() Then Return SetError(ERR_NO_DOCUMENT)
        Dim micrFile As String = Path.Combine(Folder, "micr.txt")
        If File.Exists(micrFile) Then MICR = File.ReadAllText(micrFile).Trim()
        Front = LoadImage(FindImage("check-front"))
        Back = LoadImage(FindImage("check-back"))
        Eject(micrFile, FindImage("check-front"), FindImage("check-back"))
        Return SetError(ERR_NONE)
    End Function

    Public Function ScanCard(ByVal ColorMode As Integer, ByRef Front As Image) As Integer
        Front = Nothing
        If Not IsOpen Then Return SetError(ERR_NOT_OPEN)
        If Not CardPresent() Then Return SetError(ERR_NO_DOCUMENT)
        Front = LoadImage(FindImage("idcard"))
        Eject(FindImage("idcard"))
        Return SetError(ERR_NONE)
    End Function

    Public Function ReadSwipe(ByRef Tracks As String) As Integer
        Tracks = ""
        If Not IsOpen Then Return SetError(ERR_NOT_OPEN)
        Dim swipeFile As String = Path.Combine(Folder, "swipe.txt")
        If Not File.Exists(swipeFile) Then Return SetError(ERR_NO_DOCUMENT)
        Tracks = File.ReadAllText(swipeFile).TrimEnd(ControlChars.Cr, ControlChars.Lf)
        Eject(swipeFile)
        Return SetError(ERR_NONE)
    End Function

    Private Function SetError(ByVal code As Integer) As Integer
        intError = code
        Return code
    End Function

    Private Shared Function FindImage(ByVal name As String) As String
        If Not Directory.Exists(Folder) Then Return Nothing
        For Each f As String In Directory.GetFiles(Folder, name & ".*")
            If ".png.jpg.jpeg.bmp.gif.tif.tiff".Contains(Path.GetExtension(f).ToLowerInvariant()) Then Return f
        Next
        Return Nothing
    End Function

    Private Shared Function LoadImage(ByVal file As String) As Image
        If file Is Nothing Then Return Nothing
        Using img As Image = Image.FromFile(file)
            Return New Bitmap(img)
        End Using
    End Function

    Private Shared Sub Eject(ByVal ParamArray files() As String)
        Dim fed As String = Path.Combine(Folder, "fed")
        Directory.CreateDirectory(fed)
        For Each f As String In files
            If f Is Nothing OrElse Not File.Exists(f) Then Continue For
            Dim target As String = Path.Combine(fed, Path.GetFileName(f))
            If File.Exists(target) Then File.Delete(target)
            File.Move(f, target)
        Next
    End Sub
End Class
