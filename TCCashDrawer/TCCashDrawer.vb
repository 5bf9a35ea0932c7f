Imports System.IO
Imports System.IO.Ports
Imports Spooler

''' <summary>
''' Opens the store's cash drawer: through the receipt printer it hangs on, with the pop codes of the setup
''' screen, or on its own port.
''' </summary>
Public Class TCCashDrawer
    ''' <summary>The drawer kick of receipt printers (ESC p 0 25 250), sent when no pop codes are given.</summary>
    Public Const DefaultPopCodes As String = "27,112,0,25,250"

    ''' <summary>
    ''' Sends the pop codes, decimal byte values separated by commas, spaces or semicolons, to the receipt
    ''' printer as a raw document. False when a code is not a byte or the printer takes nothing.
    ''' </summary>
    Public Function OpenCashDrawerSimple(ByVal PrinterName As String, ByVal PopCodes As String) As Boolean
        Dim codes() As Byte = ParsePopCodes(PopCodes)
        If IsNothing(codes) Then Return False
        Return RawSpooler.SendRaw(PrinterName, "Open Cash Drawer", codes)
    End Function

    ''' <summary>
    ''' Opens a drawer on its own port (such as COM1), or on a device file named by its path, with the
    ''' drawer kick.
    ''' </summary>
    Public Function OpenCashDrawer(ByVal DrawerName As String) As Boolean
        Dim codes() As Byte = ParsePopCodes(DefaultPopCodes)
        DrawerName = DrawerName.Trim()
        If DrawerName.Contains("/") Or DrawerName.Contains("\") Then
            Using fs As New FileStream(DrawerName, FileMode.Append, FileAccess.Write)
                fs.Write(codes, 0, codes.Length)
            End Using
        Else
            Using port As New SerialPort(DrawerName)
                port.Open()
                port.Write(codes, 0, codes.Length)
                port.Close()
            End Using
        End If
        Return True
    End Function

    Private Function ParsePopCodes(ByVal PopCodes As String) As Byte()
        If String.IsNullOrEmpty(PopCodes) OrElse PopCodes.Trim() = "" Then PopCodes = DefaultPopCodes
        Dim parts() As String = PopCodes.Split(New Char() {","c, " "c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
        Dim codes(parts.Length - 1) As Byte
        For i As Integer = 0 To parts.Length - 1
            If Not Byte.TryParse(parts(i).Trim(), codes(i)) Then Return Nothing
        Next
        Return codes
    End Function
End Class
