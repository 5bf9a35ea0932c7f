''' <summary>
''' Declares the frmQuickAdd form class; its body defines no members.
''' </summary>
Public Class frmQuickAdd

End Class
