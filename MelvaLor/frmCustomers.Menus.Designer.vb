Partial Class frmCustomers
    Inherits System.Windows.Forms.Form


    Friend WithEvents btnScanCheck As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowPicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowExternalImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGovernmentReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintSAR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuELearning As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnWizard As System.Windows.Forms.Button
    Friend WithEvents mnuShowFingerprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboSex As System.Windows.Forms.ComboBox
    Friend WithEvents lblSex As System.Windows.Forms.Label
    Friend WithEvents mnuTasks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScanMAG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScanID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScanFingerprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTakePhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblIssuedBy As System.Windows.Forms.Label
    Friend WithEvents cboIssuedBy As System.Windows.Forms.ComboBox
    Friend WithEvents mnuPrintCustomerReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkApplyFee As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompanyActive As System.Windows.Forms.CheckBox
    Friend WithEvents mnuPrintCustomerList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSwitch As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveIDCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveFingerprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveCustomerPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuViewHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWizardMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDLExpireDate As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cboCheckType As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtConductor As System.Windows.Forms.TextBox
    Friend WithEvents lnkVerifyCustomer As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAddNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewCustomerNotes As System.Windows.Forms.ToolStripMenuItem
End Class
