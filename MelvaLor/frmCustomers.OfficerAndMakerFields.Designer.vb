Partial Class frmCustomers
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDLExpireDate As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
    Friend WithEvents dtDOB As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSetMaxDailyLimit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRemoveMaxDailyLimit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtOfficerDOB As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
    Friend WithEvents txtOfficerDLExpireDate As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
    Friend WithEvents lblOfficerDLExpireDate As System.Windows.Forms.Label
    Friend WithEvents lblOfficerIssuedBy As System.Windows.Forms.Label
    Friend WithEvents cboOfficerIDIssuedBy As System.Windows.Forms.ComboBox
    Friend WithEvents cboOfficerSex As System.Windows.Forms.ComboBox
    Friend WithEvents lblOfficerDOB As System.Windows.Forms.Label
    Friend WithEvents cboOfficerIDType As System.Windows.Forms.ComboBox
    Friend WithEvents lblOfficerIDNo As System.Windows.Forms.Label
    Friend WithEvents lblOfficerSSN As System.Windows.Forms.Label
    Friend WithEvents txtOfficerIDNo As System.Windows.Forms.TextBox
    Friend WithEvents txtOfficerSSN As System.Windows.Forms.TextBox
    Friend WithEvents lblOfficerSex As System.Windows.Forms.Label
    Friend WithEvents xMaker As XPanderControl.XPander
    Friend WithEvents btnFindMaker As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lblMakerName2 As System.Windows.Forms.Label
    Friend WithEvents txtMakerFax As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerZip As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerST As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerCity As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerName As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyIndividualToOfficer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyOfficerToMaker As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveRFIDCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents chkIsTreasuryBank As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuViewCustomerDocuments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManageDocuments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetCustomerCredit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveCustomerCredit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents m_AlertOnLoad As DevComponents.DotNetBar.Balloon
    Private WithEvents tmrPopup As New System.Windows.Forms.Timer
End Class
