''' <summary>
''' The webcam by its device names, and the two window calls the picture screen makes on the
''' capture window of the older camera driver. The program's camera is TCVideo.Capture, which opens
''' no such window, so those calls find none to act on.
''' </summary>
Public Module FCVideo
    Public Function LoadDeviceList() As String()
        Return New TCVideo.Capture().GetAvailableDevices().Select(Function(d) d.DeviceName).ToArray
    End Function

    Public Function SendMessage(ByVal hWnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Return 0
    End Function

    Public Function DestroyWindow(ByVal hWnd As Integer) As Boolean
        Return hWnd <> 0
    End Function
End Module
