' Stand-in for the Windows print spooler's raw printing (winspool: OpenPrinter, StartDocPrinter, WritePrinter,
' ClosePrinter), with no printer attached here. A raw document sent to a printer is appended to the file
' printers/<printer name>.prn in the device folder, named by the appSettings key "DeviceFolder" (else
' "devices" beside the program), where the bytes a receipt printer or its cash drawer would get can be read.
Imports System.Configuration
Imports System.IO

Public Class RawSpooler
    Public Shared ReadOnly Property Folder() As String
        Get
            Dim f As String = ConfigurationManager.AppSettings("DeviceFolder")
            If String.IsNullOrEmpty(f) Then f = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
            Return Path.Combine(f, "printers")
        End Get
    End Property

    ''' <summary>Sends one raw document to the printer; False when the printer name is empty or the write fails.</summary>
    Public Shared Function SendRaw(ByVal PrinterName As String, ByVal DocumentName As String, ByVal Data() As Byte) As Boolean
        If String.IsNullOrEmpty(PrinterName) Then Return False
        Try
            Directory.CreateDirectory(Folder)
            Dim safeName As String = PrinterName
            For Each c As Char In Path.GetInvalidFileNameChars()
                safeName = safeName.Replace(c, "_"c)
            Next
            Using fs As New FileStream(Path.Combine(Folder, safeName & ".prn"), FileMode.Append, FileAccess.Write)
                fs.Write(Data, 0, Data.Length)
            End Using
            Return True
        Catch ex As IOException
            Return False
        End Try
    End Function
End Class
