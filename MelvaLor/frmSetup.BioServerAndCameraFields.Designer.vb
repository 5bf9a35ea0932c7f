Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboCameras As System.Windows.Forms.ComboBox
    Friend WithEvents lblCurrentCode As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblBioServer As System.Windows.Forms.Label
    Friend WithEvents lblBioPort As System.Windows.Forms.Label
    Friend WithEvents txtBioPort As System.Windows.Forms.TextBox
    Friend WithEvents txtBioServer As System.Windows.Forms.TextBox
    Friend WithEvents btnAttachDB As System.Windows.Forms.Button
End Class
