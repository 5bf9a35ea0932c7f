''' <summary>
''' Shows the change due (or, with another caption, the amount due) for a sale before it is
''' saved. OK confirms the sale; Cancel leaves it unsaved.
''' </summary>
Public Class frmChangeDue

End Class
