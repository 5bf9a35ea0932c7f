<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickInsert
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents XPanderList2 As XPanderControl.XPanderList
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents cboCheckStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtCheckDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCheckAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCheckNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAcctNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRoutingNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickInsert))
        Me.XPanderList2 = New XPanderControl.XPanderList
        Me.btnScanCheck = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.cboCheckStatus = New System.Windows.Forms.ComboBox
        Me.txtCheckDate = New System.Windows.Forms.DateTimePicker
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCustomerName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCheckAmount = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCheckNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAcctNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtRoutingNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.XPanderList2.SuspendLayout()
        Me.SuspendLayout()
        '
        'XPanderList2
        '
        resources.ApplyResources(Me.XPanderList2, "XPanderList2")
        Me.XPanderList2.BackColor = System.Drawing.Color.LightCoral
        Me.XPanderList2.BackColorDark = System.Drawing.Color.LightCoral
        Me.XPanderList2.BackColorLight = System.Drawing.Color.Purple
        Me.XPanderList2.Controls.Add(Me.btnScanCheck)
        Me.XPanderList2.Controls.Add(Me.btnClose)
        Me.XPanderList2.Controls.Add(Me.btnAdd)
        Me.XPanderList2.Controls.Add(Me.cboCheckStatus)
        Me.XPanderList2.Controls.Add(Me.txtCheckDate)
        Me.XPanderList2.Controls.Add(Me.txtNotes)
        Me.XPanderList2.Controls.Add(Me.Label10)
        Me.XPanderList2.Controls.Add(Me.txtCustomerName)
        Me.XPanderList2.Controls.Add(Me.Label9)
        Me.XPanderList2.Controls.Add(Me.txtCompanyName)
        Me.XPanderList2.Controls.Add(Me.Label8)
        Me.XPanderList2.Controls.Add(Me.Label7)
        Me.XPanderList2.Controls.Add(Me.txtCheckAmount)
        Me.XPanderList2.Controls.Add(Me.Label6)
        Me.XPanderList2.Controls.Add(Me.Label5)
        Me.XPanderList2.Controls.Add(Me.txtCheckNo)
        Me.XPanderList2.Controls.Add(Me.Label4)
        Me.XPanderList2.Controls.Add(Me.txtBankName)
        Me.XPanderList2.Controls.Add(Me.Label3)
        Me.XPanderList2.Controls.Add(Me.txtAcctNo)
        Me.XPanderList2.Controls.Add(Me.Label2)
        Me.XPanderList2.Controls.Add(Me.txtRoutingNo)
        Me.XPanderList2.Controls.Add(Me.Label1)
        Me.XPanderList2.Name = "XPanderList2"
        Me.XPanderList2.Tag = "TLRB"
        '
        'btnScanCheck
        '
        resources.ApplyResources(Me.btnScanCheck, "btnScanCheck")
        Me.btnScanCheck.BackColor = System.Drawing.Color.White
        Me.btnScanCheck.Name = "btnScanCheck"
        Me.HelpProvider1.SetShowHelp(Me.btnScanCheck, CType(resources.GetObject("btnScanCheck.ShowHelp"), Boolean))
        Me.btnScanCheck.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'cboCheckStatus
        '
        resources.ApplyResources(Me.cboCheckStatus, "cboCheckStatus")
        Me.cboCheckStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCheckStatus.Name = "cboCheckStatus"
        '
        'txtCheckDate
        '
        resources.ApplyResources(Me.txtCheckDate, "txtCheckDate")
        Me.txtCheckDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtCheckDate.Name = "txtCheckDate"
        '
        'txtNotes
        '
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Name = "Label10"
        '
        'txtCustomerName
        '
        resources.ApplyResources(Me.txtCustomerName, "txtCustomerName")
        Me.txtCustomerName.Name = "txtCustomerName"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Name = "Label9"
        '
        'txtCompanyName
        '
        resources.ApplyResources(Me.txtCompanyName, "txtCompanyName")
        Me.txtCompanyName.Name = "txtCompanyName"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Name = "Label7"
        '
        'txtCheckAmount
        '
        resources.ApplyResources(Me.txtCheckAmount, "txtCheckAmount")
        Me.txtCheckAmount.Name = "txtCheckAmount"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        '
        'txtCheckNo
        '
        resources.ApplyResources(Me.txtCheckNo, "txtCheckNo")
        Me.txtCheckNo.Name = "txtCheckNo"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        '
        'txtBankName
        '
        resources.ApplyResources(Me.txtBankName, "txtBankName")
        Me.txtBankName.Name = "txtBankName"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'txtAcctNo
        '
        resources.ApplyResources(Me.txtAcctNo, "txtAcctNo")
        Me.txtAcctNo.Name = "txtAcctNo"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'txtRoutingNo
        '
        resources.ApplyResources(Me.txtRoutingNo, "txtRoutingNo")
        Me.txtRoutingNo.Name = "txtRoutingNo"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'frmQuickInsert
        '
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.XPanderList2)
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.Name = "frmQuickInsert"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.XPanderList2.ResumeLayout(False)
        Me.XPanderList2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnScanCheck As System.Windows.Forms.Button
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
End Class
