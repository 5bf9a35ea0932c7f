Partial Class frmHistory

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

    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
    Friend WithEvents XPander2 As XPanderControl.XPander
    Friend WithEvents txtConductor As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckType As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lblBadImageBackNone As System.Windows.Forms.Label
    Friend WithEvents lblBadImageFrontNone As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents picBadBack As System.Windows.Forms.PictureBox
    Friend WithEvents picBadFront As System.Windows.Forms.PictureBox
    Friend WithEvents lblImageBackNone As System.Windows.Forms.Label
    Friend WithEvents txtOther As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txtOfficer As System.Windows.Forms.TextBox
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckNo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblImageFrontNone As System.Windows.Forms.Label
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuVoidTransaction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSpacer As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintReceipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintCheckInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGetCheck21Status As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFlagPending As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFlagGood As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFlagBad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTransferCheckTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuChangeConductor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeCheckTypeTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeCheckTypeToPersonal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeCheckTypeToPayroll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeCheckTypeToGovernment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeCheckTypeToCorporate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeCheckTypeToThirdParty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeCheckTypeToOther As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents XPander1 As XPanderControl.XPander
    Friend WithEvents lblFingerprintOnFile As System.Windows.Forms.Label
    Friend WithEvents lblIDOnFile As System.Windows.Forms.Label
    Friend WithEvents lblPhotoOnFile As System.Windows.Forms.Label
    Friend WithEvents lblFingerprintLabel As System.Windows.Forms.Label
    Friend WithEvents lblIDLabel As System.Windows.Forms.Label
    Friend WithEvents lblPhotoLabel As System.Windows.Forms.Label
    Friend WithEvents txtBadTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBadYTD As System.Windows.Forms.TextBox
    Friend WithEvents txtChecksYTD As System.Windows.Forms.TextBox
    Friend WithEvents txtCustSince As System.Windows.Forms.TextBox
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
End Class
