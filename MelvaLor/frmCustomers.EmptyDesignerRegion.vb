Imports TCBarcode
Imports TCDebug
Imports TCDevices
Imports TCINIAccess
Imports TCExtensionClasses
Imports Melvalor.[Component]
Imports TCPrinters
Imports Melvalor.Printing

Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
