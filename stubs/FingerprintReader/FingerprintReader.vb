' Stand-in for the DigitalPersona fingerprint reader and its SDK's capture and comparison, which can't be had
' here. A finger is on the reader while the device folder (appSettings key "DeviceFolder", else "devices"
' beside the program) holds fingerprint.* : its bytes are the sample's template and, when it is an image,
' it is also the fingerprint's picture. Two templates match when their bytes are equal.
Imports System.Configuration
Imports System.Drawing
Imports System.IO

Public Class FingerReader
    Public Shared ReadOnly Property Folder() As String
        Get
            Dim f As String = ConfigurationManager.AppSettings("DeviceFolder")
            If String.IsNullOrEmpty(f) Then f = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
            Return f
        End Get
    End Property

    Private Shared Function FingerFile() As String
        If Not Directory.Exists(Folder) Then Return Nothing
        Dim files() As String = Directory.GetFiles(Folder, "fingerprint.*")
        If files.Length = 0 Then Return Nothing
        Return files(0)
    End Function

    Public ReadOnly Property IsConnected() As Boolean
        Get
            Return Directory.Exists(Folder)
        End Get
    End Property

    Public ReadOnly Property FingerPresent() As Boolean
        Get
            Return FingerFile() IsNot Nothing
        End Get
    End Property

    ''' <summary>Captures the finger on the reader; False when there is none.</summary>
    Public Function Capture(ByRef Template() As Byte, ByRef Picture As Image) As Boolean
        Template = Nothing : Picture = Nothing
        Dim f As String = FingerFile()
        If f Is Nothing Then Return False
        Template = File.ReadAllBytes(f)
        Try
            Using ms As New MemoryStream(Template)
                Picture = New Bitmap(Image.FromStream(ms))
            End Using
        Catch ex As ArgumentException
            Picture = Nothing
        End Try
        Return Template.Length > 0
    End Function

    Public Shared Function Match(ByVal Template1() As Byte, ByVal Template2() As Byte) As Boolean
        If Template1 Is Nothing OrElse Template2 Is Nothing OrElse Template1.Length = 0 Then Return False
        Return Template1.SequenceEqual(Template2)
    End Function
End Class
