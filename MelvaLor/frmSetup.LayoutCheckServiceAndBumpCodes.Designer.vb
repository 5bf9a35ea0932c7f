Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.tbCheckService.Controls.Add(Me.Label8)
        Me.tbCheckService.Controls.Add(Me.txtServicePassword)
        Me.tbCheckService.Controls.Add(Me.Label7)
        Me.tbCheckService.Controls.Add(Me.txtServiceUserID)
        Me.tbCheckService.Controls.Add(Me.Label6)
        Me.tbCheckService.Controls.Add(Me.txtServiceID)
        Me.tbCheckService.Controls.Add(Me.Label1)
        Me.tbCheckService.Controls.Add(Me.txtServiceURL)
        Me.tbCheckService.Controls.Add(Me.GroupBox1)
        Me.HelpProvider1.SetHelpKeyword(Me.tbCheckService, resources.GetString("tbCheckService.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tbCheckService, CType(resources.GetObject("tbCheckService.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.tbCheckService, "tbCheckService")
        Me.tbCheckService.Name = "tbCheckService"
        Me.HelpProvider1.SetShowHelp(Me.tbCheckService, CType(resources.GetObject("tbCheckService.ShowHelp"), Boolean))
        Me.tbCheckService.Tag = "CG"
        Me.tbCheckService.UseVisualStyleBackColor = True
        '
        'chkCheck21TestMode
        '
        resources.ApplyResources(Me.chkCheck21TestMode, "chkCheck21TestMode")
        Me.chkCheck21TestMode.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.chkCheck21TestMode, resources.GetString("chkCheck21TestMode.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkCheck21TestMode, CType(resources.GetObject("chkCheck21TestMode.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkCheck21TestMode.Name = "chkCheck21TestMode"
        Me.HelpProvider1.SetShowHelp(Me.chkCheck21TestMode, CType(resources.GetObject("chkCheck21TestMode.ShowHelp"), Boolean))
        Me.chkCheck21TestMode.UseVisualStyleBackColor = False
        '
        'chkDisableOFAC
        '
        resources.ApplyResources(Me.chkDisableOFAC, "chkDisableOFAC")
        Me.chkDisableOFAC.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.chkDisableOFAC, resources.GetString("chkDisableOFAC.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkDisableOFAC, CType(resources.GetObject("chkDisableOFAC.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkDisableOFAC.Name = "chkDisableOFAC"
        Me.HelpProvider1.SetShowHelp(Me.chkDisableOFAC, CType(resources.GetObject("chkDisableOFAC.ShowHelp"), Boolean))
        Me.chkDisableOFAC.UseVisualStyleBackColor = False
        '
        'chkUseNCC
        '
        resources.ApplyResources(Me.chkUseNCC, "chkUseNCC")
        Me.chkUseNCC.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.chkUseNCC, resources.GetString("chkUseNCC.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkUseNCC, CType(resources.GetObject("chkUseNCC.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkUseNCC.Name = "chkUseNCC"
        Me.HelpProvider1.SetShowHelp(Me.chkUseNCC, CType(resources.GetObject("chkUseNCC.ShowHelp"), Boolean))
        Me.chkUseNCC.UseVisualStyleBackColor = False
        '
        'lnkRefreshCheckGuard
        '
        resources.ApplyResources(Me.lnkRefreshCheckGuard, "lnkRefreshCheckGuard")
        Me.lnkRefreshCheckGuard.BackColor = System.Drawing.Color.Transparent
        Me.lnkRefreshCheckGuard.Name = "lnkRefreshCheckGuard"
        Me.HelpProvider1.SetShowHelp(Me.lnkRefreshCheckGuard, CType(resources.GetObject("lnkRefreshCheckGuard.ShowHelp"), Boolean))
        Me.lnkRefreshCheckGuard.TabStop = True
        '
        'chkUseUPCLookup
        '
        resources.ApplyResources(Me.chkUseUPCLookup, "chkUseUPCLookup")
        Me.chkUseUPCLookup.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.chkUseUPCLookup, resources.GetString("chkUseUPCLookup.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkUseUPCLookup, CType(resources.GetObject("chkUseUPCLookup.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkUseUPCLookup.Name = "chkUseUPCLookup"
        Me.HelpProvider1.SetShowHelp(Me.chkUseUPCLookup, CType(resources.GetObject("chkUseUPCLookup.ShowHelp"), Boolean))
        Me.chkUseUPCLookup.UseVisualStyleBackColor = False
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Name = "Label86"
        Me.HelpProvider1.SetShowHelp(Me.Label86, CType(resources.GetObject("Label86.ShowHelp"), Boolean))
        '
        'txtUPCUrl
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtUPCUrl, resources.GetString("txtUPCUrl.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtUPCUrl, CType(resources.GetObject("txtUPCUrl.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtUPCUrl, "txtUPCUrl")
        Me.txtUPCUrl.Name = "txtUPCUrl"
        Me.HelpProvider1.SetShowHelp(Me.txtUPCUrl, CType(resources.GetObject("txtUPCUrl.ShowHelp"), Boolean))
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.ForeColor = System.Drawing.Color.Blue
        Me.Label85.Name = "Label85"
        Me.HelpProvider1.SetShowHelp(Me.Label85, CType(resources.GetObject("Label85.ShowHelp"), Boolean))
        '
        'txtCGBalance
        '
        resources.ApplyResources(Me.txtCGBalance, "txtCGBalance")
        Me.HelpProvider1.SetHelpKeyword(Me.txtCGBalance, resources.GetString("txtCGBalance.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtCGBalance, CType(resources.GetObject("txtCGBalance.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txtCGBalance.Name = "txtCGBalance"
        Me.HelpProvider1.SetShowHelp(Me.txtCGBalance, CType(resources.GetObject("txtCGBalance.ShowHelp"), Boolean))
        Me.txtCGBalance.Tag = "nc"
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Name = "Label81"
        Me.HelpProvider1.SetShowHelp(Me.Label81, CType(resources.GetObject("Label81.ShowHelp"), Boolean))
        Me.Label81.Tag = "nc"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Name = "GroupBox2"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox2, CType(resources.GetObject("GroupBox2.ShowHelp"), Boolean))
        Me.GroupBox2.TabStop = False
        '
        'txtFailedInquiries
        '
        resources.ApplyResources(Me.txtFailedInquiries, "txtFailedInquiries")
        Me.txtFailedInquiries.ForeColor = System.Drawing.Color.Red
        Me.HelpProvider1.SetHelpKeyword(Me.txtFailedInquiries, resources.GetString("txtFailedInquiries.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtFailedInquiries, CType(resources.GetObject("txtFailedInquiries.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txtFailedInquiries.Name = "txtFailedInquiries"
        Me.HelpProvider1.SetShowHelp(Me.txtFailedInquiries, CType(resources.GetObject("txtFailedInquiries.ShowHelp"), Boolean))
        Me.txtFailedInquiries.Tag = "nc"
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Name = "Label65"
        Me.HelpProvider1.SetShowHelp(Me.Label65, CType(resources.GetObject("Label65.ShowHelp"), Boolean))
        '
        'txtTotalInquiries
        '
        resources.ApplyResources(Me.txtTotalInquiries, "txtTotalInquiries")
        Me.txtTotalInquiries.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpKeyword(Me.txtTotalInquiries, resources.GetString("txtTotalInquiries.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtTotalInquiries, CType(resources.GetObject("txtTotalInquiries.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.txtTotalInquiries.Name = "txtTotalInquiries"
        Me.HelpProvider1.SetShowHelp(Me.txtTotalInquiries, CType(resources.GetObject("txtTotalInquiries.ShowHelp"), Boolean))
        Me.txtTotalInquiries.Tag = "nc"
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.ForeColor = System.Drawing.Color.Red
        Me.Label80.Name = "Label80"
        Me.HelpProvider1.SetShowHelp(Me.Label80, CType(resources.GetObject("Label80.ShowHelp"), Boolean))
        Me.Label80.Tag = "nc"
        '
        'txtMCPassword
        '
        Me.txtMCPassword.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtMCPassword, "txtMCPassword")
        Me.txtMCPassword.Name = "txtMCPassword"
        Me.HelpProvider1.SetShowHelp(Me.txtMCPassword, CType(resources.GetObject("txtMCPassword.ShowHelp"), Boolean))
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Name = "Label63"
        Me.HelpProvider1.SetShowHelp(Me.Label63, CType(resources.GetObject("Label63.ShowHelp"), Boolean))
        '
        'txtMCUserName
        '
        Me.txtMCUserName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtMCUserName, "txtMCUserName")
        Me.txtMCUserName.Name = "txtMCUserName"
        Me.HelpProvider1.SetShowHelp(Me.txtMCUserName, CType(resources.GetObject("txtMCUserName.ShowHelp"), Boolean))
        '
        'Label79
        '
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.ForeColor = System.Drawing.Color.Blue
        Me.Label79.Name = "Label79"
        Me.HelpProvider1.SetShowHelp(Me.Label79, CType(resources.GetObject("Label79.ShowHelp"), Boolean))
        Me.Label79.Tag = "nc"
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Name = "Label64"
        Me.HelpProvider1.SetShowHelp(Me.Label64, CType(resources.GetObject("Label64.ShowHelp"), Boolean))
        '
        'txtMCTerminalID
        '
        Me.txtMCTerminalID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtMCTerminalID, "txtMCTerminalID")
        Me.txtMCTerminalID.Name = "txtMCTerminalID"
        Me.HelpProvider1.SetShowHelp(Me.txtMCTerminalID, CType(resources.GetObject("txtMCTerminalID.ShowHelp"), Boolean))
        '
        'chkUsePrePaid
        '
        resources.ApplyResources(Me.chkUsePrePaid, "chkUsePrePaid")
        Me.chkUsePrePaid.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.chkUsePrePaid, resources.GetString("chkUsePrePaid.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkUsePrePaid, CType(resources.GetObject("chkUsePrePaid.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkUsePrePaid.Name = "chkUsePrePaid"
        Me.HelpProvider1.SetShowHelp(Me.chkUsePrePaid, CType(resources.GetObject("chkUsePrePaid.ShowHelp"), Boolean))
        Me.chkUsePrePaid.UseVisualStyleBackColor = False
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.ForeColor = System.Drawing.Color.Blue
        Me.Label83.Name = "Label83"
        Me.HelpProvider1.SetShowHelp(Me.Label83, CType(resources.GetObject("Label83.ShowHelp"), Boolean))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Name = "Label84"
        Me.HelpProvider1.SetShowHelp(Me.Label84, CType(resources.GetObject("Label84.ShowHelp"), Boolean))
        '
        'txtMCURL
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtMCURL, resources.GetString("txtMCURL.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtMCURL, CType(resources.GetObject("txtMCURL.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtMCURL, "txtMCURL")
        Me.txtMCURL.Name = "txtMCURL"
        Me.HelpProvider1.SetShowHelp(Me.txtMCURL, CType(resources.GetObject("txtMCURL.ShowHelp"), Boolean))
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Name = "GroupBox5"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox5, CType(resources.GetObject("GroupBox5.ShowHelp"), Boolean))
        Me.GroupBox5.TabStop = False
        '
        'chkCGNationalOnly
        '
        resources.ApplyResources(Me.chkCGNationalOnly, "chkCGNationalOnly")
        Me.chkCGNationalOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkCGNationalOnly.Name = "chkCGNationalOnly"
        Me.HelpProvider1.SetShowHelp(Me.chkCGNationalOnly, CType(resources.GetObject("chkCGNationalOnly.ShowHelp"), Boolean))
        Me.chkCGNationalOnly.UseVisualStyleBackColor = False
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'txtServiceTimeout
        '
        resources.ApplyResources(Me.txtServiceTimeout, "txtServiceTimeout")
        Me.txtServiceTimeout.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.txtServiceTimeout.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtServiceTimeout.Name = "txtServiceTimeout"
        Me.HelpProvider1.SetShowHelp(Me.txtServiceTimeout, CType(resources.GetObject("txtServiceTimeout.ShowHelp"), Boolean))
        Me.txtServiceTimeout.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'txtVerificationMultiplier
        '
        resources.ApplyResources(Me.txtVerificationMultiplier, "txtVerificationMultiplier")
        Me.txtVerificationMultiplier.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.txtVerificationMultiplier.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtVerificationMultiplier.Name = "txtVerificationMultiplier"
        Me.HelpProvider1.SetShowHelp(Me.txtVerificationMultiplier, CType(resources.GetObject("txtVerificationMultiplier.ShowHelp"), Boolean))
        Me.txtVerificationMultiplier.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optRealTime
        '
        resources.ApplyResources(Me.optRealTime, "optRealTime")
        Me.optRealTime.BackColor = System.Drawing.Color.Transparent
        Me.optRealTime.Checked = True
        Me.optRealTime.Name = "optRealTime"
        Me.HelpProvider1.SetShowHelp(Me.optRealTime, CType(resources.GetObject("optRealTime.ShowHelp"), Boolean))
        Me.optRealTime.TabStop = True
        Me.optRealTime.UseVisualStyleBackColor = False
        '
        'optCached
        '
        resources.ApplyResources(Me.optCached, "optCached")
        Me.optCached.BackColor = System.Drawing.Color.Transparent
        Me.optCached.Name = "optCached"
        Me.HelpProvider1.SetShowHelp(Me.optCached, CType(resources.GetObject("optCached.ShowHelp"), Boolean))
        Me.optCached.UseVisualStyleBackColor = False
        '
        'chkUseCheckGuard
        '
        resources.ApplyResources(Me.chkUseCheckGuard, "chkUseCheckGuard")
        Me.chkUseCheckGuard.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.chkUseCheckGuard, resources.GetString("chkUseCheckGuard.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkUseCheckGuard, CType(resources.GetObject("chkUseCheckGuard.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkUseCheckGuard.Name = "chkUseCheckGuard"
        Me.HelpProvider1.SetShowHelp(Me.chkUseCheckGuard, CType(resources.GetObject("chkUseCheckGuard.ShowHelp"), Boolean))
        Me.chkUseCheckGuard.UseVisualStyleBackColor = False
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Name = "Label51"
        Me.HelpProvider1.SetShowHelp(Me.Label51, CType(resources.GetObject("Label51.ShowHelp"), Boolean))
        '
        'chkUseCheck21
        '
        resources.ApplyResources(Me.chkUseCheck21, "chkUseCheck21")
        Me.chkUseCheck21.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider1.SetHelpKeyword(Me.chkUseCheck21, resources.GetString("chkUseCheck21.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.chkUseCheck21, CType(resources.GetObject("chkUseCheck21.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.chkUseCheck21.Name = "chkUseCheck21"
        Me.HelpProvider1.SetShowHelp(Me.chkUseCheck21, CType(resources.GetObject("chkUseCheck21.ShowHelp"), Boolean))
        Me.chkUseCheck21.UseVisualStyleBackColor = False
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Name = "Label36"
        Me.HelpProvider1.SetShowHelp(Me.Label36, CType(resources.GetObject("Label36.ShowHelp"), Boolean))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Name = "Label33"
        Me.HelpProvider1.SetShowHelp(Me.Label33, CType(resources.GetObject("Label33.ShowHelp"), Boolean))
        '
        'txtCheck21Password
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtCheck21Password, resources.GetString("txtCheck21Password.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtCheck21Password, CType(resources.GetObject("txtCheck21Password.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtCheck21Password, "txtCheck21Password")
        Me.txtCheck21Password.Name = "txtCheck21Password"
        Me.HelpProvider1.SetShowHelp(Me.txtCheck21Password, CType(resources.GetObject("txtCheck21Password.ShowHelp"), Boolean))
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Name = "Label34"
        Me.HelpProvider1.SetShowHelp(Me.Label34, CType(resources.GetObject("Label34.ShowHelp"), Boolean))
        '
        'txtCheck21UserID
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtCheck21UserID, resources.GetString("txtCheck21UserID.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtCheck21UserID, CType(resources.GetObject("txtCheck21UserID.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtCheck21UserID, "txtCheck21UserID")
        Me.txtCheck21UserID.Name = "txtCheck21UserID"
        Me.HelpProvider1.SetShowHelp(Me.txtCheck21UserID, CType(resources.GetObject("txtCheck21UserID.ShowHelp"), Boolean))
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Name = "Label35"
        Me.HelpProvider1.SetShowHelp(Me.Label35, CType(resources.GetObject("Label35.ShowHelp"), Boolean))
        '
        'txtCheck21URL
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtCheck21URL, resources.GetString("txtCheck21URL.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtCheck21URL, CType(resources.GetObject("txtCheck21URL.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtCheck21URL, "txtCheck21URL")
        Me.txtCheck21URL.Name = "txtCheck21URL"
        Me.HelpProvider1.SetShowHelp(Me.txtCheck21URL, CType(resources.GetObject("txtCheck21URL.ShowHelp"), Boolean))
        '
        'lblCheckProtect
        '
        resources.ApplyResources(Me.lblCheckProtect, "lblCheckProtect")
        Me.lblCheckProtect.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckProtect.ForeColor = System.Drawing.Color.Red
        Me.lblCheckProtect.Name = "lblCheckProtect"
        Me.HelpProvider1.SetShowHelp(Me.lblCheckProtect, CType(resources.GetObject("lblCheckProtect.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'txtServicePassword
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtServicePassword, resources.GetString("txtServicePassword.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtServicePassword, CType(resources.GetObject("txtServicePassword.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtServicePassword, "txtServicePassword")
        Me.txtServicePassword.Name = "txtServicePassword"
        Me.HelpProvider1.SetShowHelp(Me.txtServicePassword, CType(resources.GetObject("txtServicePassword.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'txtServiceUserID
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtServiceUserID, resources.GetString("txtServiceUserID.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtServiceUserID, CType(resources.GetObject("txtServiceUserID.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtServiceUserID, "txtServiceUserID")
        Me.txtServiceUserID.Name = "txtServiceUserID"
        Me.HelpProvider1.SetShowHelp(Me.txtServiceUserID, CType(resources.GetObject("txtServiceUserID.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'txtServiceID
        '
        resources.ApplyResources(Me.txtServiceID, "txtServiceID")
        Me.txtServiceID.Name = "txtServiceID"
        Me.txtServiceID.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtServiceID, CType(resources.GetObject("txtServiceID.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'txtServiceURL
        '
        Me.HelpProvider1.SetHelpKeyword(Me.txtServiceURL, resources.GetString("txtServiceURL.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.txtServiceURL, CType(resources.GetObject("txtServiceURL.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.txtServiceURL, "txtServiceURL")
        Me.txtServiceURL.Name = "txtServiceURL"
        Me.HelpProvider1.SetShowHelp(Me.txtServiceURL, CType(resources.GetObject("txtServiceURL.ShowHelp"), Boolean))
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox1, CType(resources.GetObject("GroupBox1.ShowHelp"), Boolean))
        Me.GroupBox1.TabStop = False
        '
        'tbBumpCodes
        '
        Me.tbBumpCodes.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tbBumpCodes.Controls.Add(Me.Label23)
        Me.tbBumpCodes.Controls.Add(Me.lblCurrentCode)
        Me.tbBumpCodes.Controls.Add(Me.btnAddBumpCode)
        Me.tbBumpCodes.Controls.Add(Me.Label21)
        Me.tbBumpCodes.Controls.Add(Me.btnLocateBump)
        Me.tbBumpCodes.Controls.Add(Me.txtBumpCode)
        Me.tbBumpCodes.Controls.Add(Me.lvBumps)
        Me.HelpProvider1.SetHelpKeyword(Me.tbBumpCodes, resources.GetString("tbBumpCodes.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tbBumpCodes, CType(resources.GetObject("tbBumpCodes.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.tbBumpCodes, "tbBumpCodes")
        Me.tbBumpCodes.Name = "tbBumpCodes"
        Me.HelpProvider1.SetShowHelp(Me.tbBumpCodes, CType(resources.GetObject("tbBumpCodes.ShowHelp"), Boolean))
        Me.tbBumpCodes.Tag = "BC"
        Me.tbBumpCodes.UseVisualStyleBackColor = True
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'lblCurrentCode
        '
        Me.lblCurrentCode.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblCurrentCode, "lblCurrentCode")
        Me.lblCurrentCode.Name = "lblCurrentCode"
        Me.HelpProvider1.SetShowHelp(Me.lblCurrentCode, CType(resources.GetObject("lblCurrentCode.ShowHelp"), Boolean))
        '
        'btnAddBumpCode
        '
        Me.btnAddBumpCode.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnAddBumpCode, "btnAddBumpCode")
        Me.btnAddBumpCode.Name = "btnAddBumpCode"
        Me.HelpProvider1.SetShowHelp(Me.btnAddBumpCode, CType(resources.GetObject("btnAddBumpCode.ShowHelp"), Boolean))
        Me.btnAddBumpCode.UseVisualStyleBackColor = False
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'btnLocateBump
        '
        Me.btnLocateBump.BackColor = System.Drawing.Color.Transparent
        Me.btnLocateBump.Image = My.Resources.Resources.search
        resources.ApplyResources(Me.btnLocateBump, "btnLocateBump")
        Me.btnLocateBump.Name = "btnLocateBump"
        Me.HelpProvider1.SetShowHelp(Me.btnLocateBump, CType(resources.GetObject("btnLocateBump.ShowHelp"), Boolean))
        Me.btnLocateBump.UseVisualStyleBackColor = False
        '
        'txtBumpCode
        '
        Me.txtBumpCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtBumpCode, "txtBumpCode")
        Me.txtBumpCode.Name = "txtBumpCode"
        Me.HelpProvider1.SetShowHelp(Me.txtBumpCode, CType(resources.GetObject("txtBumpCode.ShowHelp"), Boolean))
        '
        'lvBumps
        '
        Me.lvBumps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvBumps.FullRowSelect = True
        resources.ApplyResources(Me.lvBumps, "lvBumps")
        Me.lvBumps.Name = "lvBumps"
        Me.HelpProvider1.SetShowHelp(Me.lvBumps, CType(resources.GetObject("lvBumps.ShowHelp"), Boolean))
        Me.lvBumps.UseCompatibleStateImageBehavior = False
        Me.lvBumps.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'tbMisc
        '
        Me.tbMisc.Controls.Add(Me.TabControl2)
        resources.ApplyResources(Me.tbMisc, "tbMisc")
        Me.tbMisc.Name = "tbMisc"
        Me.HelpProvider1.SetShowHelp(Me.tbMisc, CType(resources.GetObject("tbMisc.ShowHelp"), Boolean))
        Me.tbMisc.Tag = "MISC"
        Me.tbMisc.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        resources.ApplyResources(Me.TabControl2, "TabControl2")
        Me.TabControl2.Controls.Add(Me.tbCheck1)
        Me.TabControl2.Controls.Add(Me.tbCheck2)
        Me.TabControl2.Controls.Add(Me.tbPOS)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl2, CType(resources.GetObject("TabControl2.ShowHelp"), Boolean))
        '
        'tbCheck1
        '
        Me.tbCheck1.Controls.Add(Me.chkDoNotDisplayCheckImage)
        Me.tbCheck1.Controls.Add(Me.chkAlwaysSelectCompany)
        Me.tbCheck1.Controls.Add(Me.chkAlwaysSelectOfficer)
        Me.tbCheck1.Controls.Add(Me.Label88)
        Me.tbCheck1.Controls.Add(Me.txtMaxRecordsPerPage)
        Me.tbCheck1.Controls.Add(Me.Label89)
        Me.tbCheck1.Controls.Add(Me.chkDisableLogon)
        Me.tbCheck1.Controls.Add(Me.Label39)
        Me.tbCheck1.Controls.Add(Me.chkPreloadData)
        Me.tbCheck1.Controls.Add(Me.Label40)
        Me.tbCheck1.Controls.Add(Me.chkCTRReminder)
        Me.tbCheck1.Controls.Add(Me.txtCTRMin)
        Me.tbCheck1.Controls.Add(Me.txtMinimumFingerprintAmountToPrintOnCheck)
        Me.tbCheck1.Controls.Add(Me.chkWarnSequential)
        Me.tbCheck1.Controls.Add(Me.Label17)
        Me.tbCheck1.Controls.Add(Me.Label42)
        Me.tbCheck1.Controls.Add(Me.cboSuperimposeSide)
        Me.tbCheck1.Controls.Add(Me.Label41)
        Me.tbCheck1.Controls.Add(Me.chkSuperimposeFingerprint)
        Me.tbCheck1.Controls.Add(Me.txtIRSMin)
        Me.tbCheck1.Controls.Add(Me.chkGetFingerprintForEachCheck)
        Me.tbCheck1.Controls.Add(Me.chkWarnDuplicate)
        Me.tbCheck1.Controls.Add(Me.chkWarnOnExpiredID)
        Me.tbCheck1.Controls.Add(Me.txtSEQCount)
        Me.tbCheck1.Controls.Add(Me.chkAllowZeroDollarFees)
        Me.tbCheck1.Controls.Add(Me.Label43)
        Me.tbCheck1.Controls.Add(Me.Label71)
        Me.tbCheck1.Controls.Add(Me.Label44)
        Me.tbCheck1.Controls.Add(Me.txtAutoDetectMultiCompanyCheckDays)
        Me.tbCheck1.Controls.Add(Me.chkAutoDetectMultiChecksFromCompany)
        Me.tbCheck1.Controls.Add(Me.btnLocateFavoritesPath)
        Me.tbCheck1.Controls.Add(Me.lblFavoritesPath)
        Me.tbCheck1.Controls.Add(Me.txtMaxAmount)
        Me.tbCheck1.Controls.Add(Me.txtFavoritesPath)
        Me.tbCheck1.Controls.Add(Me.Label57)
        Me.tbCheck1.Controls.Add(Me.chkDisplayFavorites)
        Me.tbCheck1.Controls.Add(Me.chkMaxAmount)
        Me.tbCheck1.Controls.Add(Me.Label68)
        Me.tbCheck1.Controls.Add(Me.Label56)
        Me.tbCheck1.Controls.Add(Me.txtMaxSearch)
        Me.tbCheck1.Controls.Add(Me.txtAutoClear)
        Me.tbCheck1.Controls.Add(Me.Label69)
        Me.tbCheck1.Controls.Add(Me.Label58)
        Me.tbCheck1.Controls.Add(Me.txtLogonPassword)
        Me.tbCheck1.Controls.Add(Me.chkResetTransactions)
        Me.tbCheck1.Controls.Add(Me.chkLogonPassword)
        Me.tbCheck1.Controls.Add(Me.txtAutoDetectMultiCheckDays)
        Me.tbCheck1.Controls.Add(Me.Label62)
        Me.tbCheck1.Controls.Add(Me.chkAutoDetectMultiChecks)
        resources.ApplyResources(Me.tbCheck1, "tbCheck1")
        Me.tbCheck1.Name = "tbCheck1"
        Me.HelpProvider1.SetShowHelp(Me.tbCheck1, CType(resources.GetObject("tbCheck1.ShowHelp"), Boolean))
        Me.tbCheck1.UseVisualStyleBackColor = True
        '
        'chkDoNotDisplayCheckImage
        '
        Me.chkDoNotDisplayCheckImage.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkDoNotDisplayCheckImage, "chkDoNotDisplayCheckImage")
        Me.chkDoNotDisplayCheckImage.Name = "chkDoNotDisplayCheckImage"
        Me.HelpProvider1.SetShowHelp(Me.chkDoNotDisplayCheckImage, CType(resources.GetObject("chkDoNotDisplayCheckImage.ShowHelp"), Boolean))
        Me.chkDoNotDisplayCheckImage.UseVisualStyleBackColor = False
        '
        'chkAlwaysSelectCompany
        '
        Me.chkAlwaysSelectCompany.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkAlwaysSelectCompany, "chkAlwaysSelectCompany")
        Me.chkAlwaysSelectCompany.Name = "chkAlwaysSelectCompany"
        Me.HelpProvider1.SetShowHelp(Me.chkAlwaysSelectCompany, CType(resources.GetObject("chkAlwaysSelectCompany.ShowHelp"), Boolean))
        Me.chkAlwaysSelectCompany.UseVisualStyleBackColor = False
        '
        'chkAlwaysSelectOfficer
        '
        Me.chkAlwaysSelectOfficer.BackColor = System.Drawing.Color.Transparent
        Me.chkAlwaysSelectOfficer.Checked = True
        Me.chkAlwaysSelectOfficer.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkAlwaysSelectOfficer, "chkAlwaysSelectOfficer")
        Me.chkAlwaysSelectOfficer.Name = "chkAlwaysSelectOfficer"
        Me.HelpProvider1.SetShowHelp(Me.chkAlwaysSelectOfficer, CType(resources.GetObject("chkAlwaysSelectOfficer.ShowHelp"), Boolean))
        Me.chkAlwaysSelectOfficer.UseVisualStyleBackColor = False
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Name = "Label88"
        Me.HelpProvider1.SetShowHelp(Me.Label88, CType(resources.GetObject("Label88.ShowHelp"), Boolean))
        '
        'txtMaxRecordsPerPage
        '
        resources.ApplyResources(Me.txtMaxRecordsPerPage, "txtMaxRecordsPerPage")
        Me.txtMaxRecordsPerPage.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtMaxRecordsPerPage.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtMaxRecordsPerPage.Name = "txtMaxRecordsPerPage"
        Me.HelpProvider1.SetShowHelp(Me.txtMaxRecordsPerPage, CType(resources.GetObject("txtMaxRecordsPerPage.ShowHelp"), Boolean))
        Me.txtMaxRecordsPerPage.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Name = "Label89"
        Me.HelpProvider1.SetShowHelp(Me.Label89, CType(resources.GetObject("Label89.ShowHelp"), Boolean))
        '
        'chkDisableLogon
        '
        Me.chkDisableLogon.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkDisableLogon, "chkDisableLogon")
        Me.chkDisableLogon.Name = "chkDisableLogon"
        Me.HelpProvider1.SetShowHelp(Me.chkDisableLogon, CType(resources.GetObject("chkDisableLogon.ShowHelp"), Boolean))
        Me.chkDisableLogon.UseVisualStyleBackColor = False
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Name = "Label39"
        Me.HelpProvider1.SetShowHelp(Me.Label39, CType(resources.GetObject("Label39.ShowHelp"), Boolean))
        '
        'chkPreloadData
        '
        resources.ApplyResources(Me.chkPreloadData, "chkPreloadData")
        Me.chkPreloadData.BackColor = System.Drawing.Color.Transparent
        Me.chkPreloadData.Name = "chkPreloadData"
        Me.HelpProvider1.SetShowHelp(Me.chkPreloadData, CType(resources.GetObject("chkPreloadData.ShowHelp"), Boolean))
        Me.chkPreloadData.UseVisualStyleBackColor = False
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Name = "Label40"
        Me.HelpProvider1.SetShowHelp(Me.Label40, CType(resources.GetObject("Label40.ShowHelp"), Boolean))
        '
        'chkCTRReminder
        '
        Me.chkCTRReminder.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkCTRReminder, "chkCTRReminder")
        Me.chkCTRReminder.Name = "chkCTRReminder"
        Me.HelpProvider1.SetShowHelp(Me.chkCTRReminder, CType(resources.GetObject("chkCTRReminder.ShowHelp"), Boolean))
        Me.chkCTRReminder.UseVisualStyleBackColor = False
        '
        'txtCTRMin
        '
        resources.ApplyResources(Me.txtCTRMin, "txtCTRMin")
        Me.txtCTRMin.Name = "txtCTRMin"
        Me.HelpProvider1.SetShowHelp(Me.txtCTRMin, CType(resources.GetObject("txtCTRMin.ShowHelp"), Boolean))
        '
        'txtMinimumFingerprintAmountToPrintOnCheck
        '
        resources.ApplyResources(Me.txtMinimumFingerprintAmountToPrintOnCheck, "txtMinimumFingerprintAmountToPrintOnCheck")
        Me.txtMinimumFingerprintAmountToPrintOnCheck.Name = "txtMinimumFingerprintAmountToPrintOnCheck"
        Me.HelpProvider1.SetShowHelp(Me.txtMinimumFingerprintAmountToPrintOnCheck, CType(resources.GetObject("txtMinimumFingerprintAmountToPrintOnCheck.ShowHelp"), Boolean))
        '
        'chkWarnSequential
        '
        Me.chkWarnSequential.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkWarnSequential, "chkWarnSequential")
        Me.chkWarnSequential.Name = "chkWarnSequential"
        Me.HelpProvider1.SetShowHelp(Me.chkWarnSequential, CType(resources.GetObject("chkWarnSequential.ShowHelp"), Boolean))
        Me.chkWarnSequential.UseVisualStyleBackColor = False
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Name = "Label42"
        Me.HelpProvider1.SetShowHelp(Me.Label42, CType(resources.GetObject("Label42.ShowHelp"), Boolean))
        '
        'cboSuperimposeSide
        '
        Me.cboSuperimposeSide.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboSuperimposeSide, "cboSuperimposeSide")
        Me.cboSuperimposeSide.FormattingEnabled = True
        Me.cboSuperimposeSide.Items.AddRange(New Object() {resources.GetString("cboSuperimposeSide.Items"), resources.GetString("cboSuperimposeSide.Items1")})
        Me.cboSuperimposeSide.Name = "cboSuperimposeSide"
        Me.HelpProvider1.SetShowHelp(Me.cboSuperimposeSide, CType(resources.GetObject("cboSuperimposeSide.ShowHelp"), Boolean))
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Name = "Label41"
        Me.HelpProvider1.SetShowHelp(Me.Label41, CType(resources.GetObject("Label41.ShowHelp"), Boolean))
        '
        'chkSuperimposeFingerprint
        '
        resources.ApplyResources(Me.chkSuperimposeFingerprint, "chkSuperimposeFingerprint")
        Me.chkSuperimposeFingerprint.BackColor = System.Drawing.Color.Transparent
        Me.chkSuperimposeFingerprint.Name = "chkSuperimposeFingerprint"
        Me.HelpProvider1.SetShowHelp(Me.chkSuperimposeFingerprint, CType(resources.GetObject("chkSuperimposeFingerprint.ShowHelp"), Boolean))
        Me.chkSuperimposeFingerprint.UseVisualStyleBackColor = False
        '
        'txtIRSMin
        '
        resources.ApplyResources(Me.txtIRSMin, "txtIRSMin")
        Me.txtIRSMin.Name = "txtIRSMin"
        Me.HelpProvider1.SetShowHelp(Me.txtIRSMin, CType(resources.GetObject("txtIRSMin.ShowHelp"), Boolean))
        '
        'chkGetFingerprintForEachCheck
        '
        resources.ApplyResources(Me.chkGetFingerprintForEachCheck, "chkGetFingerprintForEachCheck")
        Me.chkGetFingerprintForEachCheck.BackColor = System.Drawing.Color.Transparent
        Me.chkGetFingerprintForEachCheck.Name = "chkGetFingerprintForEachCheck"
        Me.HelpProvider1.SetShowHelp(Me.chkGetFingerprintForEachCheck, CType(resources.GetObject("chkGetFingerprintForEachCheck.ShowHelp"), Boolean))
        Me.chkGetFingerprintForEachCheck.UseVisualStyleBackColor = False
        '
        'chkWarnDuplicate
        '
        Me.chkWarnDuplicate.BackColor = System.Drawing.Color.Transparent
        Me.chkWarnDuplicate.Checked = True
        Me.chkWarnDuplicate.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkWarnDuplicate, "chkWarnDuplicate")
        Me.chkWarnDuplicate.Name = "chkWarnDuplicate"
        Me.HelpProvider1.SetShowHelp(Me.chkWarnDuplicate, CType(resources.GetObject("chkWarnDuplicate.ShowHelp"), Boolean))
        Me.chkWarnDuplicate.UseVisualStyleBackColor = False
        '
        'chkWarnOnExpiredID
        '
        Me.chkWarnOnExpiredID.BackColor = System.Drawing.Color.Transparent
        Me.chkWarnOnExpiredID.Checked = True
        Me.chkWarnOnExpiredID.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkWarnOnExpiredID, "chkWarnOnExpiredID")
        Me.chkWarnOnExpiredID.Name = "chkWarnOnExpiredID"
        Me.HelpProvider1.SetShowHelp(Me.chkWarnOnExpiredID, CType(resources.GetObject("chkWarnOnExpiredID.ShowHelp"), Boolean))
        Me.chkWarnOnExpiredID.UseVisualStyleBackColor = False
        '
        'txtSEQCount
        '
        resources.ApplyResources(Me.txtSEQCount, "txtSEQCount")
        Me.txtSEQCount.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtSEQCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSEQCount.Name = "txtSEQCount"
        Me.HelpProvider1.SetShowHelp(Me.txtSEQCount, CType(resources.GetObject("txtSEQCount.ShowHelp"), Boolean))
        Me.txtSEQCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkAllowZeroDollarFees
        '
        resources.ApplyResources(Me.chkAllowZeroDollarFees, "chkAllowZeroDollarFees")
        Me.chkAllowZeroDollarFees.Name = "chkAllowZeroDollarFees"
        Me.HelpProvider1.SetShowHelp(Me.chkAllowZeroDollarFees, CType(resources.GetObject("chkAllowZeroDollarFees.ShowHelp"), Boolean))
        Me.chkAllowZeroDollarFees.UseVisualStyleBackColor = True
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Name = "Label43"
        Me.HelpProvider1.SetShowHelp(Me.Label43, CType(resources.GetObject("Label43.ShowHelp"), Boolean))
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Name = "Label71"
        Me.HelpProvider1.SetShowHelp(Me.Label71, CType(resources.GetObject("Label71.ShowHelp"), Boolean))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Name = "Label44"
        Me.HelpProvider1.SetShowHelp(Me.Label44, CType(resources.GetObject("Label44.ShowHelp"), Boolean))
        '
        'txtAutoDetectMultiCompanyCheckDays
        '
        resources.ApplyResources(Me.txtAutoDetectMultiCompanyCheckDays, "txtAutoDetectMultiCompanyCheckDays")
        Me.txtAutoDetectMultiCompanyCheckDays.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtAutoDetectMultiCompanyCheckDays.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtAutoDetectMultiCompanyCheckDays.Name = "txtAutoDetectMultiCompanyCheckDays"
        Me.HelpProvider1.SetShowHelp(Me.txtAutoDetectMultiCompanyCheckDays, CType(resources.GetObject("txtAutoDetectMultiCompanyCheckDays.ShowHelp"), Boolean))
        Me.txtAutoDetectMultiCompanyCheckDays.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkAutoDetectMultiChecksFromCompany
        '
        Me.chkAutoDetectMultiChecksFromCompany.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkAutoDetectMultiChecksFromCompany, "chkAutoDetectMultiChecksFromCompany")
        Me.chkAutoDetectMultiChecksFromCompany.Name = "chkAutoDetectMultiChecksFromCompany"
        Me.HelpProvider1.SetShowHelp(Me.chkAutoDetectMultiChecksFromCompany, CType(resources.GetObject("chkAutoDetectMultiChecksFromCompany.ShowHelp"), Boolean))
        Me.chkAutoDetectMultiChecksFromCompany.UseVisualStyleBackColor = False
        '
        'btnLocateFavoritesPath
        '
        Me.btnLocateFavoritesPath.BackColor = System.Drawing.Color.Transparent
        Me.btnLocateFavoritesPath.Image = My.Resources.Resources.search
        resources.ApplyResources(Me.btnLocateFavoritesPath, "btnLocateFavoritesPath")
        Me.btnLocateFavoritesPath.Name = "btnLocateFavoritesPath"
        Me.HelpProvider1.SetShowHelp(Me.btnLocateFavoritesPath, CType(resources.GetObject("btnLocateFavoritesPath.ShowHelp"), Boolean))
        Me.btnLocateFavoritesPath.UseVisualStyleBackColor = False
        '
        'lblFavoritesPath
        '
        resources.ApplyResources(Me.lblFavoritesPath, "lblFavoritesPath")
        Me.lblFavoritesPath.BackColor = System.Drawing.Color.Transparent
        Me.lblFavoritesPath.Name = "lblFavoritesPath"
        Me.HelpProvider1.SetShowHelp(Me.lblFavoritesPath, CType(resources.GetObject("lblFavoritesPath.ShowHelp"), Boolean))
        '
        'txtMaxAmount
        '
        resources.ApplyResources(Me.txtMaxAmount, "txtMaxAmount")
        Me.txtMaxAmount.Name = "txtMaxAmount"
        Me.HelpProvider1.SetShowHelp(Me.txtMaxAmount, CType(resources.GetObject("txtMaxAmount.ShowHelp"), Boolean))
        '
        'txtFavoritesPath
        '
        resources.ApplyResources(Me.txtFavoritesPath, "txtFavoritesPath")
        Me.txtFavoritesPath.Name = "txtFavoritesPath"
        Me.txtFavoritesPath.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtFavoritesPath, CType(resources.GetObject("txtFavoritesPath.ShowHelp"), Boolean))
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Name = "Label57"
        Me.HelpProvider1.SetShowHelp(Me.Label57, CType(resources.GetObject("Label57.ShowHelp"), Boolean))
        '
        'chkDisplayFavorites
        '
        Me.chkDisplayFavorites.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkDisplayFavorites, "chkDisplayFavorites")
        Me.chkDisplayFavorites.Name = "chkDisplayFavorites"
        Me.HelpProvider1.SetShowHelp(Me.chkDisplayFavorites, CType(resources.GetObject("chkDisplayFavorites.ShowHelp"), Boolean))
        Me.chkDisplayFavorites.UseVisualStyleBackColor = False
        '
        'chkMaxAmount
        '
        Me.chkMaxAmount.BackColor = System.Drawing.Color.Transparent
        Me.chkMaxAmount.Checked = True
        Me.chkMaxAmount.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkMaxAmount, "chkMaxAmount")
        Me.chkMaxAmount.Name = "chkMaxAmount"
        Me.HelpProvider1.SetShowHelp(Me.chkMaxAmount, CType(resources.GetObject("chkMaxAmount.ShowHelp"), Boolean))
        Me.chkMaxAmount.UseVisualStyleBackColor = False
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Name = "Label68"
        Me.HelpProvider1.SetShowHelp(Me.Label68, CType(resources.GetObject("Label68.ShowHelp"), Boolean))
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Name = "Label56"
        Me.HelpProvider1.SetShowHelp(Me.Label56, CType(resources.GetObject("Label56.ShowHelp"), Boolean))
        '
        'txtMaxSearch
        '
        resources.ApplyResources(Me.txtMaxSearch, "txtMaxSearch")
        Me.txtMaxSearch.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtMaxSearch.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtMaxSearch.Name = "txtMaxSearch"
        Me.HelpProvider1.SetShowHelp(Me.txtMaxSearch, CType(resources.GetObject("txtMaxSearch.ShowHelp"), Boolean))
        Me.txtMaxSearch.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'txtAutoClear
        '
        resources.ApplyResources(Me.txtAutoClear, "txtAutoClear")
        Me.txtAutoClear.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.txtAutoClear.Name = "txtAutoClear"
        Me.HelpProvider1.SetShowHelp(Me.txtAutoClear, CType(resources.GetObject("txtAutoClear.ShowHelp"), Boolean))
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
    End Sub
End Class
