''' <summary>
''' The RFID card reader the main window holds. Its reads reach the program through the RFID serial
''' port (RFIDRS232) and CatchRFIDRead; the window calls nothing more on the reader itself.
''' </summary>
Public Class TCRFID
End Class
