''' <summary>
''' Asks for the amount to deposit into or withdraw from a cash drawer and what it is for. The
''' caller sets the title and lblHelp, then reads txtAmount and cboFor after OK and makes the
''' drawer entry itself.
''' </summary>
Public Class frmFunds

End Class
