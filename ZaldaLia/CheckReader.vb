Imports System.Drawing
Imports CheckScanner

''' <summary>
''' The store's check scanner and MICR reader (STX, Excella, ImageSafe, MDX). ProcessDocument feeds one
''' document as ReadType asks, fills MICRData and Result, and returns this reader. A reader that was not
''' initialised opens its device for the one call and closes it after.
''' </summary>
Public Class CheckReader
    Public Enum Results
        Success = 0
        Successful = Success
        Accepted = Success
        ''' <summary>The document went through but gave no data (no MICR line, no image or no swipe).</summary>
        Rejected = 1
        ''' <summary>The device could not be opened or fed; LastErrorCode tells why.</summary>
        Failed = 2
    End Enum

    Public Enum ReadTypes
        ''' <summary>A check fed by hand: its MICR line and both images.</summary>
        Manual
        ''' <summary>A check read as it is fed (auto-feed): its MICR line and both images.</summary>
        OCRRead
        ''' <summary>An ID card or document: the front image.</summary>
        Scan
        ExternalImage
        ''' <summary>A card swipe: the tracks, handed over in RawMICRData.</summary>
        MagneticStripe
        MaGRead = MagneticStripe
    End Enum

    ''' <summary>Values of the ImageColorOptions setting: 0 black and white, 1 colour.</summary>
    Public Enum ColorOptions
        clrBW = 0
        clrColor = 1
        Color = clrColor
        Grayscale = 2
    End Enum

    Public Class MICRInfo
        Public RawMICRData As String = ""
        Public ImageS1 As Image
        Public ImageS2 As Image
    End Class

    Private driver As New ScannerDriver
    Private bInitialized As Boolean = False

    Public Property DeviceName As String = ""
    Public Property ReadType As ReadTypes = ReadTypes.Manual
    Public Property ColorOption As ColorOptions = ColorOptions.clrBW

    Private m_Result As Results = Results.Failed
    Public ReadOnly Property Result() As Results
        Get
            Return m_Result
        End Get
    End Property

    Private m_MICRData As New MICRInfo
    Public ReadOnly Property MICRData() As MICRInfo
        Get
            Return m_MICRData
        End Get
    End Property

    Private intLastErrorCode As Integer = 0
    Public ReadOnly Property LastErrorCode() As Integer
        Get
            Return intLastErrorCode
        End Get
    End Property

    Private strLastErrorString As String = ""
    Public ReadOnly Property LastErrorString() As String
        Get
            Return strLastErrorString
        End Get
    End Property

    ''' <summary>The device names the scanner driver offers.</summary>
    Public Function GetAvailableDevices() As String()
        Return ScannerDriver.ListDevices()
    End Function

    Public Function InitializeScanner() As Boolean
        bInitialized = Open()
        Return bInitialized
    End Function

    Public Sub CloseScanner()
        driver.Close()
        bInitialized = False
    End Sub

    ''' <summary>Opens the named device and closes it again; True when it answered.</summary>
    Public Function TestScanner(ByVal TestDeviceName As String) As Boolean
        DeviceName = TestDeviceName
        Dim ok As Boolean = Open()
        driver.Close()
        Return ok
    End Function

    ''' <summary>What the device reports for a capability, such as "Color"; "NONE" when it lacks it.</summary>
    Public Function GetDeviceCapabilities(ByVal Capability As String) As String
        Dim adHoc As Boolean = Not driver.IsOpen
        If adHoc AndAlso Not Open() Then Return "NONE"
        Dim value As String = driver.Capability(Capability)
        If adHoc Then driver.Close()
        Return value
    End Function

    Public ReadOnly Property IsCheckPresent() As Boolean
        Get
            Return bInitialized AndAlso driver.CheckPresent()
        End Get
    End Property

    Public ReadOnly Property IsIDCardPresent() As Boolean
        Get
            Return bInitialized AndAlso driver.CardPresent()
        End Get
    End Property

    Public Function ProcessDocument() As CheckReader
        m_MICRData = New MICRInfo
        m_Result = Results.Failed
        Dim adHoc As Boolean = Not driver.IsOpen
        If adHoc AndAlso Not Open() Then Return Me

        Dim code As Integer
        Select Case ReadType
            Case ReadTypes.Scan, ReadTypes.ExternalImage
                code = driver.ScanCard(ColorOption, m_MICRData.ImageS1)
                If code = ScannerDriver.ERR_NONE Then m_Result = If(m_MICRData.ImageS1 Is Nothing, Results.Rejected, Results.Success)
            Case ReadTypes.MagneticStripe
                code = driver.ReadSwipe(m_MICRData.RawMICRData)
                If code = ScannerDriver.ERR_NONE Then m_Result = If(m_MICRData.RawMICRData = "", Results.Rejected, Results.Success)
            Case Else
                code = driver.FeedCheck(ColorOption, m_MICRData.RawMICRData, m_MICRData.ImageS1, m_MICRData.ImageS2)
                ' A check without a MICR line is rejected, but its images are kept for the caller.
                If code = ScannerDriver.ERR_NONE Then m_Result = If(m_MICRData.RawMICRData = "", Results.Rejected, Results.Success)
        End Select
        SetError()
        If adHoc Then driver.Close()
        Return Me
    End Function

    Private Function Open() As Boolean
        driver.Open(DeviceName)
        SetError()
        Return driver.IsOpen
    End Function

    Private Sub SetError()
        intLastErrorCode = driver.LastError
        strLastErrorString = driver.LastErrorText
    End Sub
End Class
