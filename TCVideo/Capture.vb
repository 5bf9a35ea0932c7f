Imports System.Drawing
Imports System.Windows.Forms
Imports Webcam

''' <summary>
''' A camera as the capture driver lists it.
''' </summary>
Public Class Device
    Public Property DeviceName As String = ""
    Public Property DevicePath As String = ""
    Public Property DeviceClass As String = ""
End Class

''' <summary>
''' Takes pictures from a camera. Built with a camera name and a preview window, it opens that camera
''' (the first one when the name is not found) and keeps the preview showing its current picture.
''' </summary>
Public Class Capture
    Implements IDisposable

    Private camera As Device
    Private preview As Control
    Private WithEvents tmrPreview As Timer

    Public Property ImageWidth As Integer = 0
    Public Property ImageHeight As Integer = 0

    Public Sub New()
    End Sub

    Public Sub New(ByVal CameraName As String, ByVal PreviewWindow As Control)
        Dim cams() As Device = GetAvailableDevices()
        If cams.Length = 0 Then Throw New ApplicationException("No camera is attached.")
        camera = cams(0)
        For Each cam As Device In cams
            If String.Compare(cam.DeviceName, CameraName, True) = 0 Then camera = cam
        Next
        preview = PreviewWindow
        If Not IsNothing(preview) Then
            ImageWidth = preview.Width
            ImageHeight = preview.Height
            tmrPreview = New Timer
            tmrPreview.Interval = 500
            tmrPreview.Enabled = True
            tmrPreview_Tick(Me, EventArgs.Empty)
        End If
    End Sub

    Public Function GetAvailableDevices() As Device()
        Dim list As New List(Of Device)
        For Each cam As String() In VideoDriver.ListCameras()
            Dim d As New Device
            d.DeviceName = cam(0)
            d.DevicePath = cam(1)
            d.DeviceClass = "Image"
            list.Add(d)
        Next
        Return list.ToArray()
    End Function

    ''' <summary>The camera's current picture at ImageWidth x ImageHeight (its own size while these are 0).</summary>
    Public ReadOnly Property GetCurrentImage() As Image
        Get
            If IsNothing(camera) Then Return Nothing
            Dim frame As Image = VideoDriver.GrabFrame(camera.DevicePath)
            If IsNothing(frame) OrElse ImageWidth <= 0 OrElse ImageHeight <= 0 Then Return frame
            Dim sized As New Bitmap(frame, ImageWidth, ImageHeight)
            frame.Dispose()
            Return sized
        End Get
    End Property

    Private Sub tmrPreview_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrPreview.Tick
        Dim frame As Image = GetCurrentImage
        If TypeOf preview Is PictureBox Then
            Dim old As Image = DirectCast(preview, PictureBox).Image
            DirectCast(preview, PictureBox).Image = frame
            If Not IsNothing(old) Then old.Dispose()
        ElseIf Not IsNothing(preview) Then
            preview.BackgroundImage = frame
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not IsNothing(tmrPreview) Then
            tmrPreview.Enabled = False
            tmrPreview.Dispose()
            tmrPreview = Nothing
        End If
        camera = Nothing
        preview = Nothing
    End Sub
End Class
