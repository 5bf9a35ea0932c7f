Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
    Friend WithEvents XPander1 As XPanderControl.XPander
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents lblDBPassword As System.Windows.Forms.Label
    Friend WithEvents lblDBUserName As System.Windows.Forms.Label
    Friend WithEvents lblDBName As System.Windows.Forms.Label
    Friend WithEvents lblDBServer As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkLastLogin As System.Windows.Forms.CheckBox
    Friend WithEvents cboCOMPort As System.Windows.Forms.ComboBox
    Friend WithEvents chkScanner As System.Windows.Forms.CheckBox
    Friend WithEvents txtDBPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtDBUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtDBName As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceID As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceURL As System.Windows.Forms.TextBox
    Friend WithEvents txtServicePassword As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnTestConnection As System.Windows.Forms.Button
    Friend WithEvents btnCreateDatabase As System.Windows.Forms.Button
    Friend WithEvents txtStoreNo As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtOwner2 As System.Windows.Forms.TextBox
    Friend WithEvents txtOwner1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtST As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblDrawerCount As System.Windows.Forms.Label
    Friend WithEvents txtDrawerCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboReceiptPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents cboReportPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents txtBumpCode As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lvBumps As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tbCheckService As System.Windows.Forms.TabPage
    Friend WithEvents tbCompany As System.Windows.Forms.TabPage
    Friend WithEvents tbDatabase As System.Windows.Forms.TabPage
    Friend WithEvents tbPrinters As System.Windows.Forms.TabPage
    Friend WithEvents tbBumpCodes As System.Windows.Forms.TabPage
    Friend WithEvents btnAddBumpCode As System.Windows.Forms.Button
    Friend WithEvents btnLocateBump As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblCheckProtect As System.Windows.Forms.Label
End Class
