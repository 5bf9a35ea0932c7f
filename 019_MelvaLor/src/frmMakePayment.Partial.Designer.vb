Partial Class frmMakePayment
    Inherits System.Windows.Forms.Form

End Class
