' Stand-in for the webcam and the system's video capture driver, which can't be had here. Its one camera is
' the device folder, named by the appSettings key "DeviceFolder" (else "devices" beside the program); the
' camera's picture is the image file webcam.* there, read afresh at each grab.
Imports System.Configuration
Imports System.Drawing
Imports System.IO

Public Class VideoDriver
    Public Shared ReadOnly Property Folder() As String
        Get
            Dim f As String = ConfigurationManager.AppSettings("DeviceFolder")
            If String.IsNullOrEmpty(f) Then f = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
            Return f
        End Get
    End Property

    ''' <summary>The attached cameras, as pairs of friendly name and device path.</summary>
    Public Shared Function ListCameras() As String()()
        If Not Directory.Exists(Folder) Then Return New String()() {}
        Return New String()() {New String() {"Folder camera", Folder}}
    End Function

    ''' <summary>The camera's current picture, or Nothing when it shows none.</summary>
    Public Shared Function GrabFrame(ByVal DevicePath As String) As Image
        If Not Directory.Exists(DevicePath) Then Return Nothing
        For Each f As String In Directory.GetFiles(DevicePath, "webcam.*")
            If ".png.jpg.jpeg.bmp.gif".Contains(Path.GetExtension(f).ToLowerInvariant()) Then
                Using img As Image = Image.FromFile(f)
                    Return New Bitmap(img)
                End Using
            End If
        Next
        Return Nothing
    End Function
End Class
