<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBadCheck
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
    Friend WithEvents XPander1 As XPanderControl.XPander
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblCheckInfo As System.Windows.Forms.Label
    Friend WithEvents txtBankRoutingNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAcctNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckNo As System.Windows.Forms.TextBox
    Friend WithEvents cboReason As System.Windows.Forms.ComboBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents chkAccept As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBadCheck))
        Me.XPanderList1 = New XPanderControl.XPanderList()
        Me.XPander1 = New XPanderControl.XPander()
        Me.btnScanCheck = New System.Windows.Forms.Button()
        Me.chkAccept = New System.Windows.Forms.CheckBox()
        Me.lblCheckInfo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboReason = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCheckNo = New System.Windows.Forms.TextBox()
        Me.txtAcctNo = New System.Windows.Forms.TextBox()
        Me.txtBankRoutingNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.XPanderList1.SuspendLayout()
        Me.XPander1.SuspendLayout()
        Me.SuspendLayout()
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.XPander1)
        Me.XPanderList1.Name = "XPanderList1"
        Me.HelpProvider1.SetShowHelp(Me.XPanderList1, CType(resources.GetObject("XPanderList1.ShowHelp"), Boolean))
        '
        'XPander1
        '
        resources.ApplyResources(Me.XPander1, "XPander1")
        Me.XPander1.BackColor = System.Drawing.Color.Transparent
        Me.XPander1.Controls.Add(Me.btnScanCheck)
        Me.XPander1.Controls.Add(Me.chkAccept)
        Me.XPander1.Controls.Add(Me.lblCheckInfo)
        Me.XPander1.Controls.Add(Me.Label6)
        Me.XPander1.Controls.Add(Me.txtComments)
        Me.XPander1.Controls.Add(Me.Label5)
        Me.XPander1.Controls.Add(Me.cboReason)
        Me.XPander1.Controls.Add(Me.Label4)
        Me.XPander1.Controls.Add(Me.txtCheckNo)
        Me.XPander1.Controls.Add(Me.txtAcctNo)
        Me.XPander1.Controls.Add(Me.txtBankRoutingNo)
        Me.XPander1.Controls.Add(Me.Label3)
        Me.XPander1.Controls.Add(Me.Label2)
        Me.XPander1.Controls.Add(Me.Label1)
        Me.XPander1.Controls.Add(Me.btnApply)
        Me.XPander1.Controls.Add(Me.btnCancel)
        Me.XPander1.Controls.Add(Me.btnOK)
        Me.XPander1.Name = "XPander1"
        Me.HelpProvider1.SetShowHelp(Me.XPander1, CType(resources.GetObject("XPander1.ShowHelp"), Boolean))
        Me.XPander1.Tag = 0
        '
        'btnScanCheck
        '
        resources.ApplyResources(Me.btnScanCheck, "btnScanCheck")
        Me.btnScanCheck.BackColor = System.Drawing.Color.White
        Me.btnScanCheck.Name = "btnScanCheck"
        Me.HelpProvider1.SetShowHelp(Me.btnScanCheck, CType(resources.GetObject("btnScanCheck.ShowHelp"), Boolean))
        Me.btnScanCheck.UseVisualStyleBackColor = False
        '
        'chkAccept
        '
        resources.ApplyResources(Me.chkAccept, "chkAccept")
        Me.chkAccept.Name = "chkAccept"
        Me.HelpProvider1.SetShowHelp(Me.chkAccept, CType(resources.GetObject("chkAccept.ShowHelp"), Boolean))
        '
        'lblCheckInfo
        '
        resources.ApplyResources(Me.lblCheckInfo, "lblCheckInfo")
        Me.lblCheckInfo.Name = "lblCheckInfo"
        Me.HelpProvider1.SetShowHelp(Me.lblCheckInfo, CType(resources.GetObject("lblCheckInfo.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'txtComments
        '
        resources.ApplyResources(Me.txtComments, "txtComments")
        Me.txtComments.Name = "txtComments"
        Me.HelpProvider1.SetShowHelp(Me.txtComments, CType(resources.GetObject("txtComments.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'cboReason
        '
        resources.ApplyResources(Me.cboReason, "cboReason")
        Me.cboReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReason.Name = "cboReason"
        Me.HelpProvider1.SetShowHelp(Me.cboReason, CType(resources.GetObject("cboReason.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'txtCheckNo
        '
        resources.ApplyResources(Me.txtCheckNo, "txtCheckNo")
        Me.txtCheckNo.Name = "txtCheckNo"
        Me.HelpProvider1.SetShowHelp(Me.txtCheckNo, CType(resources.GetObject("txtCheckNo.ShowHelp"), Boolean))
        '
        'txtAcctNo
        '
        resources.ApplyResources(Me.txtAcctNo, "txtAcctNo")
        Me.txtAcctNo.Name = "txtAcctNo"
        Me.HelpProvider1.SetShowHelp(Me.txtAcctNo, CType(resources.GetObject("txtAcctNo.ShowHelp"), Boolean))
        '
        'txtBankRoutingNo
        '
        resources.ApplyResources(Me.txtBankRoutingNo, "txtBankRoutingNo")
        Me.txtBankRoutingNo.Name = "txtBankRoutingNo"
        Me.HelpProvider1.SetShowHelp(Me.txtBankRoutingNo, CType(resources.GetObject("txtBankRoutingNo.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'btnApply
        '
        resources.ApplyResources(Me.btnApply, "btnApply")
        Me.btnApply.Name = "btnApply"
        Me.HelpProvider1.SetShowHelp(Me.btnApply, CType(resources.GetObject("btnApply.ShowHelp"), Boolean))
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.HelpProvider1.SetShowHelp(Me.btnCancel, CType(resources.GetObject("btnCancel.ShowHelp"), Boolean))
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.HelpProvider1.SetShowHelp(Me.btnOK, CType(resources.GetObject("btnOK.ShowHelp"), Boolean))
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
        'frmBadCheck
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.XPanderList1)
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.Name = "frmBadCheck"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ShowInTaskbar = False
        Me.XPanderList1.ResumeLayout(False)
        Me.XPander1.ResumeLayout(False)
        Me.XPander1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnScanCheck As System.Windows.Forms.Button
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
End Class
