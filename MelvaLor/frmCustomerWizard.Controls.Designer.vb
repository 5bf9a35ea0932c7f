Partial Class frmCustomerWizard

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnFindCustomer As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtMaxDailyLimit As System.Windows.Forms.TextBox
    Friend WithEvents dtDOB As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
    Friend WithEvents txtDLExpireDate As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
    Friend WithEvents lnkCancel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cboCheckType As System.Windows.Forms.ComboBox
    Friend WithEvents lblConductor As System.Windows.Forms.Label
    Friend WithEvents lblDLExpireDate As System.Windows.Forms.Label
    Friend WithEvents lblIssuedBy As System.Windows.Forms.Label
    Friend WithEvents cboSex As System.Windows.Forms.ComboBox
    Friend WithEvents lblSex As System.Windows.Forms.Label
    Friend WithEvents btnClearCustomer As System.Windows.Forms.Button
    Friend WithEvents lblSwipeCard As System.Windows.Forms.Label
    Friend WithEvents btnScanMAG As System.Windows.Forms.Button
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents cboIDType As System.Windows.Forms.ComboBox
    Friend WithEvents lblIDNo As System.Windows.Forms.Label
    Friend WithEvents lblSSN As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCustWork As System.Windows.Forms.TextBox
    Friend WithEvents txtCustMI As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lnkVerifyCustomer As System.Windows.Forms.LinkLabel
    Friend WithEvents XCompany As XPanderControl.XPander
    Friend WithEvents lblOfficerSex As System.Windows.Forms.Label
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
    Friend WithEvents chkApplyFee As System.Windows.Forms.CheckBox
    Friend WithEvents btnClearCompany As System.Windows.Forms.Button
    Friend WithEvents btnFindCompany As System.Windows.Forms.Button
    Friend WithEvents cboTable As System.Windows.Forms.ComboBox
    Friend WithEvents lblFeeTable As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblMakerName As System.Windows.Forms.Label
    Friend WithEvents txtCompanyFax As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyST As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents XPicture As XPanderControl.XPander
    Friend WithEvents btnClearImage As System.Windows.Forms.Button
    Friend WithEvents XFingerprint As XPanderControl.XPander
    Friend WithEvents picFingerprint As System.Windows.Forms.PictureBox
    Friend WithEvents btnFingerprint As System.Windows.Forms.Button
    Friend WithEvents XSummary As XPanderControl.XPander
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents XBank As XPanderControl.XPander
    Friend WithEvents chkIsTreasuryBank As System.Windows.Forms.CheckBox
    Friend WithEvents btnClearBank As System.Windows.Forms.Button
    Friend WithEvents btnScanCheck As System.Windows.Forms.Button
    Friend WithEvents txtBankMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnFindBank As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBankNSFCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBankRoutingNo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtBankFax As System.Windows.Forms.TextBox
    Friend WithEvents txtBankPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtBankZip As System.Windows.Forms.TextBox
    Friend WithEvents txtBankST As System.Windows.Forms.TextBox
    Friend WithEvents txtBankCity As System.Windows.Forms.TextBox
    Friend WithEvents txtBankAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtBankAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents XPander1 As XPanderControl.XPander
    Friend WithEvents lblDirections As System.Windows.Forms.TextBox
    Friend WithEvents XID As XPanderControl.XPander
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents picExternal As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents XMaker As XPanderControl.XPander
    Friend WithEvents btnClearMaker As System.Windows.Forms.Button
    Friend WithEvents btnFindMaker As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblMakerName2 As System.Windows.Forms.Label
    Friend WithEvents txtMakerFax As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerZip As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerST As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerCity As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMakerAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents SuperValidator1 As DevComponents.DotNetBar.Validator.SuperValidator
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
End Class
