Imports Microsoft.PointOfService

''' <summary>
''' The point-of-sale (OPOS) devices of this machine, as POS for .NET finds them.
''' </summary>
Public Class TCPOS
    Public Function GetDeviceList() As DeviceInfo()
        Dim devices As DeviceCollection = New PosExplorer().GetDevices()
        Dim list(devices.Count - 1) As DeviceInfo
        devices.CopyTo(list, 0)
        Return list
    End Function
End Class
