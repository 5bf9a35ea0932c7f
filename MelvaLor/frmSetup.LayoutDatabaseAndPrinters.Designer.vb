Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        '
        'btnAddLocation
        '
        Me.HelpProvider1.SetShowHelp(Me.btnAddLocation, CType(resources.GetObject("btnAddLocation.ShowHelp"), Boolean))
        Me.btnAddLocation.UseVisualStyleBackColor = False
        '
        'chkMyLocation
        '
        resources.ApplyResources(Me.chkMyLocation, "chkMyLocation")
        Me.chkMyLocation.BackColor = System.Drawing.Color.Transparent
        Me.chkMyLocation.Name = "chkMyLocation"
        Me.HelpProvider1.SetShowHelp(Me.chkMyLocation, CType(resources.GetObject("chkMyLocation.ShowHelp"), Boolean))
        Me.chkMyLocation.UseVisualStyleBackColor = False
        '
        'cboBizType
        '
        Me.cboBizType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboBizType, "cboBizType")
        Me.cboBizType.Items.AddRange(New Object() {resources.GetString("cboBizType.Items"), resources.GetString("cboBizType.Items1"), resources.GetString("cboBizType.Items2"), resources.GetString("cboBizType.Items3")})
        Me.cboBizType.Name = "cboBizType"
        Me.HelpProvider1.SetShowHelp(Me.cboBizType, CType(resources.GetObject("cboBizType.ShowHelp"), Boolean))
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Name = "Label54"
        Me.HelpProvider1.SetShowHelp(Me.Label54, CType(resources.GetObject("Label54.ShowHelp"), Boolean))
        '
        'txtPermitNo
        '
        resources.ApplyResources(Me.txtPermitNo, "txtPermitNo")
        Me.txtPermitNo.Name = "txtPermitNo"
        Me.HelpProvider1.SetShowHelp(Me.txtPermitNo, CType(resources.GetObject("txtPermitNo.ShowHelp"), Boolean))
        Me.SuperTooltip1.SetSuperTooltip(Me.txtPermitNo, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("txtPermitNo.SuperTooltip"), resources.GetString("txtPermitNo.SuperTooltip1"), resources.GetString("txtPermitNo.SuperTooltip2"), CType(resources.GetObject("txtPermitNo.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("txtPermitNo.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("txtPermitNo.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Name = "Label53"
        Me.HelpProvider1.SetShowHelp(Me.Label53, CType(resources.GetObject("Label53.ShowHelp"), Boolean))
        '
        'txtSEIN
        '
        resources.ApplyResources(Me.txtSEIN, "txtSEIN")
        Me.txtSEIN.Name = "txtSEIN"
        Me.HelpProvider1.SetShowHelp(Me.txtSEIN, CType(resources.GetObject("txtSEIN.ShowHelp"), Boolean))
        Me.SuperTooltip1.SetSuperTooltip(Me.txtSEIN, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("txtSEIN.SuperTooltip"), resources.GetString("txtSEIN.SuperTooltip1"), resources.GetString("txtSEIN.SuperTooltip2"), CType(resources.GetObject("txtSEIN.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("txtSEIN.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("txtSEIN.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Name = "Label52"
        Me.HelpProvider1.SetShowHelp(Me.Label52, CType(resources.GetObject("Label52.ShowHelp"), Boolean))
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Name = "Label47"
        Me.HelpProvider1.SetShowHelp(Me.Label47, CType(resources.GetObject("Label47.ShowHelp"), Boolean))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Name = "Label46"
        Me.HelpProvider1.SetShowHelp(Me.Label46, CType(resources.GetObject("Label46.ShowHelp"), Boolean))
        '
        'txtBankZip
        '
        resources.ApplyResources(Me.txtBankZip, "txtBankZip")
        Me.txtBankZip.Name = "txtBankZip"
        Me.HelpProvider1.SetShowHelp(Me.txtBankZip, CType(resources.GetObject("txtBankZip.ShowHelp"), Boolean))
        '
        'txtBankState
        '
        resources.ApplyResources(Me.txtBankState, "txtBankState")
        Me.txtBankState.Name = "txtBankState"
        Me.HelpProvider1.SetShowHelp(Me.txtBankState, CType(resources.GetObject("txtBankState.ShowHelp"), Boolean))
        '
        'txtBankCity
        '
        resources.ApplyResources(Me.txtBankCity, "txtBankCity")
        Me.txtBankCity.Name = "txtBankCity"
        Me.HelpProvider1.SetShowHelp(Me.txtBankCity, CType(resources.GetObject("txtBankCity.ShowHelp"), Boolean))
        '
        'txtBankAddress
        '
        resources.ApplyResources(Me.txtBankAddress, "txtBankAddress")
        Me.txtBankAddress.Name = "txtBankAddress"
        Me.HelpProvider1.SetShowHelp(Me.txtBankAddress, CType(resources.GetObject("txtBankAddress.ShowHelp"), Boolean))
        '
        'txtBankName
        '
        resources.ApplyResources(Me.txtBankName, "txtBankName")
        Me.txtBankName.Name = "txtBankName"
        Me.HelpProvider1.SetShowHelp(Me.txtBankName, CType(resources.GetObject("txtBankName.ShowHelp"), Boolean))
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Name = "Label45"
        Me.HelpProvider1.SetShowHelp(Me.Label45, CType(resources.GetObject("Label45.ShowHelp"), Boolean))
        '
        'txtAcctNo
        '
        resources.ApplyResources(Me.txtAcctNo, "txtAcctNo")
        Me.txtAcctNo.Name = "txtAcctNo"
        Me.HelpProvider1.SetShowHelp(Me.txtAcctNo, CType(resources.GetObject("txtAcctNo.ShowHelp"), Boolean))
        Me.SuperTooltip1.SetSuperTooltip(Me.txtAcctNo, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("txtAcctNo.SuperTooltip"), resources.GetString("txtAcctNo.SuperTooltip1"), resources.GetString("txtAcctNo.SuperTooltip2"), CType(resources.GetObject("txtAcctNo.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("txtAcctNo.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("txtAcctNo.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'txtRoutingNo
        '
        resources.ApplyResources(Me.txtRoutingNo, "txtRoutingNo")
        Me.txtRoutingNo.Name = "txtRoutingNo"
        Me.HelpProvider1.SetShowHelp(Me.txtRoutingNo, CType(resources.GetObject("txtRoutingNo.ShowHelp"), Boolean))
        Me.SuperTooltip1.SetSuperTooltip(Me.txtRoutingNo, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("txtRoutingNo.SuperTooltip"), resources.GetString("txtRoutingNo.SuperTooltip1"), resources.GetString("txtRoutingNo.SuperTooltip2"), CType(resources.GetObject("txtRoutingNo.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("txtRoutingNo.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("txtRoutingNo.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'txtEIN
        '
        resources.ApplyResources(Me.txtEIN, "txtEIN")
        Me.txtEIN.Name = "txtEIN"
        Me.HelpProvider1.SetShowHelp(Me.txtEIN, CType(resources.GetObject("txtEIN.ShowHelp"), Boolean))
        Me.SuperTooltip1.SetSuperTooltip(Me.txtEIN, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("txtEIN.SuperTooltip"), resources.GetString("txtEIN.SuperTooltip1"), resources.GetString("txtEIN.SuperTooltip2"), CType(resources.GetObject("txtEIN.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("txtEIN.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("txtEIN.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Name = "Label32"
        Me.HelpProvider1.SetShowHelp(Me.Label32, CType(resources.GetObject("Label32.ShowHelp"), Boolean))
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Name = "Label31"
        Me.HelpProvider1.SetShowHelp(Me.Label31, CType(resources.GetObject("Label31.ShowHelp"), Boolean))
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Name = "Label30"
        Me.HelpProvider1.SetShowHelp(Me.Label30, CType(resources.GetObject("Label30.ShowHelp"), Boolean))
        '
        'txtEmail
        '
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.Name = "txtEmail"
        Me.HelpProvider1.SetShowHelp(Me.txtEmail, CType(resources.GetObject("txtEmail.ShowHelp"), Boolean))
        Me.SuperValidator1.SetValidator1(Me.txtEmail, Me.RegularExpressionValidator3)
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        Me.Label24.Tag = "nc"
        '
        'txtStoreNo
        '
        resources.ApplyResources(Me.txtStoreNo, "txtStoreNo")
        Me.txtStoreNo.Name = "txtStoreNo"
        Me.HelpProvider1.SetShowHelp(Me.txtStoreNo, CType(resources.GetObject("txtStoreNo.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'txtOwner2
        '
        resources.ApplyResources(Me.txtOwner2, "txtOwner2")
        Me.txtOwner2.Name = "txtOwner2"
        Me.HelpProvider1.SetShowHelp(Me.txtOwner2, CType(resources.GetObject("txtOwner2.ShowHelp"), Boolean))
        '
        'txtOwner1
        '
        resources.ApplyResources(Me.txtOwner1, "txtOwner1")
        Me.txtOwner1.Name = "txtOwner1"
        Me.HelpProvider1.SetShowHelp(Me.txtOwner1, CType(resources.GetObject("txtOwner1.ShowHelp"), Boolean))
        Me.SuperValidator1.SetValidator1(Me.txtOwner1, Me.RequiredFieldValidator6)
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        Me.Label15.Tag = "nc"
        '
        'txtFax
        '
        resources.ApplyResources(Me.txtFax, "txtFax")
        Me.txtFax.Name = "txtFax"
        Me.HelpProvider1.SetShowHelp(Me.txtFax, CType(resources.GetObject("txtFax.ShowHelp"), Boolean))
        '
        'txtPhone
        '
        resources.ApplyResources(Me.txtPhone, "txtPhone")
        Me.txtPhone.Name = "txtPhone"
        Me.HelpProvider1.SetShowHelp(Me.txtPhone, CType(resources.GetObject("txtPhone.ShowHelp"), Boolean))
        Me.SuperValidator1.SetValidator1(Me.txtPhone, Me.RegularExpressionValidator4)
        '
        'txtZip
        '
        resources.ApplyResources(Me.txtZip, "txtZip")
        Me.txtZip.Name = "txtZip"
        Me.HelpProvider1.SetShowHelp(Me.txtZip, CType(resources.GetObject("txtZip.ShowHelp"), Boolean))
        Me.SuperValidator1.SetValidator1(Me.txtZip, Me.RequiredFieldValidator11)
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'txtST
        '
        resources.ApplyResources(Me.txtST, "txtST")
        Me.txtST.Name = "txtST"
        Me.HelpProvider1.SetShowHelp(Me.txtST, CType(resources.GetObject("txtST.ShowHelp"), Boolean))
        Me.SuperValidator1.SetValidator1(Me.txtST, Me.RequiredFieldValidator10)
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        Me.Label12.Tag = "nc"
        '
        'txtCity
        '
        resources.ApplyResources(Me.txtCity, "txtCity")
        Me.txtCity.Name = "txtCity"
        Me.HelpProvider1.SetShowHelp(Me.txtCity, CType(resources.GetObject("txtCity.ShowHelp"), Boolean))
        Me.SuperValidator1.SetValidator1(Me.txtCity, Me.RequiredFieldValidator9)
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        Me.Label11.Tag = "nc"
        '
        'txtAddress
        '
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.Name = "txtAddress"
        Me.HelpProvider1.SetShowHelp(Me.txtAddress, CType(resources.GetObject("txtAddress.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'txtCompanyName
        '
        resources.ApplyResources(Me.txtCompanyName, "txtCompanyName")
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.HelpProvider1.SetShowHelp(Me.txtCompanyName, CType(resources.GetObject("txtCompanyName.ShowHelp"), Boolean))
        Me.SuperValidator1.SetValidator1(Me.txtCompanyName, Me.RequiredFieldValidator5)
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        Me.Label9.Tag = "nc"
        '
        'tbDatabase
        '
        Me.tbDatabase.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tbDatabase.Controls.Add(Me.cboDataSources)
        Me.tbDatabase.Controls.Add(Me.TextBox1)
        Me.tbDatabase.Controls.Add(Me.txtDBServer)
        Me.tbDatabase.Controls.Add(Me.Label60)
        Me.tbDatabase.Controls.Add(Me.btnTestConnection)
        Me.tbDatabase.Controls.Add(Me.Label59)
        Me.tbDatabase.Controls.Add(Me.grpConnectionTools)
        Me.tbDatabase.Controls.Add(Me.btnDBLocate)
        Me.tbDatabase.Controls.Add(Me.optDBSQLite)
        Me.tbDatabase.Controls.Add(Me.optDBOracle)
        Me.tbDatabase.Controls.Add(Me.optDBMySQL)
        Me.tbDatabase.Controls.Add(Me.chkUseTrusted)
        Me.tbDatabase.Controls.Add(Me.optDBv2008)
        Me.tbDatabase.Controls.Add(Me.optDBv2000)
        Me.tbDatabase.Controls.Add(Me.lblLocalIP)
        Me.tbDatabase.Controls.Add(Me.txtLocalIP)
        Me.tbDatabase.Controls.Add(Me.lblPublicIP)
        Me.tbDatabase.Controls.Add(Me.txtPublicIP)
        Me.tbDatabase.Controls.Add(Me.txtDBPort)
        Me.tbDatabase.Controls.Add(Me.lblDBPort)
        Me.tbDatabase.Controls.Add(Me.txtDBPassword)
        Me.tbDatabase.Controls.Add(Me.txtDBUserName)
        Me.tbDatabase.Controls.Add(Me.txtDBName)
        Me.tbDatabase.Controls.Add(Me.lblDBPassword)
        Me.tbDatabase.Controls.Add(Me.lblDBUserName)
        Me.tbDatabase.Controls.Add(Me.lblDBName)
        Me.tbDatabase.Controls.Add(Me.lblDBServer)
        Me.tbDatabase.Controls.Add(Me.grpSQLTools)
        Me.tbDatabase.Controls.Add(Me.txtConnectionString)
        Me.HelpProvider1.SetHelpKeyword(Me.tbDatabase, resources.GetString("tbDatabase.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tbDatabase, CType(resources.GetObject("tbDatabase.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.tbDatabase, "tbDatabase")
        Me.tbDatabase.Name = "tbDatabase"
        Me.HelpProvider1.SetShowHelp(Me.tbDatabase, CType(resources.GetObject("tbDatabase.ShowHelp"), Boolean))
        Me.tbDatabase.Tag = "DB"
        Me.tbDatabase.UseVisualStyleBackColor = True
        '
        'cboDataSources
        '
        Me.cboDataSources.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboDataSources, "cboDataSources")
        Me.cboDataSources.Name = "cboDataSources"
        Me.HelpProvider1.SetShowHelp(Me.cboDataSources, CType(resources.GetObject("cboDataSources.ShowHelp"), Boolean))
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.HelpProvider1.SetShowHelp(Me.TextBox1, CType(resources.GetObject("TextBox1.ShowHelp"), Boolean))
        '
        'txtDBServer
        '
        Me.txtDBServer.FormattingEnabled = True
        Me.txtDBServer.Items.AddRange(New Object() {resources.GetString("txtDBServer.Items"), resources.GetString("txtDBServer.Items1")})
        resources.ApplyResources(Me.txtDBServer, "txtDBServer")
        Me.txtDBServer.Name = "txtDBServer"
        Me.HelpProvider1.SetShowHelp(Me.txtDBServer, CType(resources.GetObject("txtDBServer.ShowHelp"), Boolean))
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Name = "Label60"
        Me.HelpProvider1.SetShowHelp(Me.Label60, CType(resources.GetObject("Label60.ShowHelp"), Boolean))
        '
        'btnTestConnection
        '
        Me.btnTestConnection.BackColor = System.Drawing.Color.Transparent
        Me.btnTestConnection.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.btnTestConnection, "btnTestConnection")
        Me.btnTestConnection.Name = "btnTestConnection"
        Me.HelpProvider1.SetShowHelp(Me.btnTestConnection, CType(resources.GetObject("btnTestConnection.ShowHelp"), Boolean))
        Me.btnTestConnection.Tag = "nc"
        Me.btnTestConnection.UseVisualStyleBackColor = False
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Name = "Label59"
        Me.HelpProvider1.SetShowHelp(Me.Label59, CType(resources.GetObject("Label59.ShowHelp"), Boolean))
        '
        'grpConnectionTools
        '
        resources.ApplyResources(Me.grpConnectionTools, "grpConnectionTools")
        Me.grpConnectionTools.BackColor = System.Drawing.Color.Transparent
        Me.grpConnectionTools.Controls.Add(Me.btnChangeLocalDBState)
        Me.grpConnectionTools.Controls.Add(Me.btnTestNetwork)
        Me.grpConnectionTools.Controls.Add(Me.btnOpenFirewallPort)
        Me.grpConnectionTools.ForeColor = System.Drawing.Color.Blue
        Me.grpConnectionTools.Name = "grpConnectionTools"
        Me.HelpProvider1.SetShowHelp(Me.grpConnectionTools, CType(resources.GetObject("grpConnectionTools.ShowHelp"), Boolean))
        Me.grpConnectionTools.TabStop = False
        Me.grpConnectionTools.Tag = "nc"
        '
        'btnChangeLocalDBState
        '
        Me.btnChangeLocalDBState.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnChangeLocalDBState, "btnChangeLocalDBState")
        Me.btnChangeLocalDBState.Name = "btnChangeLocalDBState"
        Me.HelpProvider1.SetShowHelp(Me.btnChangeLocalDBState, CType(resources.GetObject("btnChangeLocalDBState.ShowHelp"), Boolean))
        Me.btnChangeLocalDBState.Tag = "nc"
        Me.btnChangeLocalDBState.UseVisualStyleBackColor = False
        '
        'btnTestNetwork
        '
        Me.btnTestNetwork.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnTestNetwork, "btnTestNetwork")
        Me.btnTestNetwork.Name = "btnTestNetwork"
        Me.HelpProvider1.SetShowHelp(Me.btnTestNetwork, CType(resources.GetObject("btnTestNetwork.ShowHelp"), Boolean))
        Me.btnTestNetwork.Tag = "nc"
        Me.btnTestNetwork.UseVisualStyleBackColor = False
        '
        'btnOpenFirewallPort
        '
        Me.btnOpenFirewallPort.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnOpenFirewallPort, "btnOpenFirewallPort")
        Me.btnOpenFirewallPort.Name = "btnOpenFirewallPort"
        Me.HelpProvider1.SetShowHelp(Me.btnOpenFirewallPort, CType(resources.GetObject("btnOpenFirewallPort.ShowHelp"), Boolean))
        Me.btnOpenFirewallPort.Tag = "nc"
        Me.btnOpenFirewallPort.UseVisualStyleBackColor = False
        '
        'btnDBLocate
        '
        Me.btnDBLocate.BackColor = System.Drawing.Color.Transparent
        Me.btnDBLocate.Image = My.Resources.Resources.search
        resources.ApplyResources(Me.btnDBLocate, "btnDBLocate")
        Me.btnDBLocate.Name = "btnDBLocate"
        Me.HelpProvider1.SetShowHelp(Me.btnDBLocate, CType(resources.GetObject("btnDBLocate.ShowHelp"), Boolean))
        Me.btnDBLocate.UseVisualStyleBackColor = False
        '
        'optDBSQLite
        '
        resources.ApplyResources(Me.optDBSQLite, "optDBSQLite")
        Me.optDBSQLite.BackColor = System.Drawing.Color.Transparent
        Me.optDBSQLite.Name = "optDBSQLite"
        Me.HelpProvider1.SetShowHelp(Me.optDBSQLite, CType(resources.GetObject("optDBSQLite.ShowHelp"), Boolean))
        Me.optDBSQLite.UseVisualStyleBackColor = False
        '
        'optDBOracle
        '
        resources.ApplyResources(Me.optDBOracle, "optDBOracle")
        Me.optDBOracle.BackColor = System.Drawing.Color.Transparent
        Me.optDBOracle.Name = "optDBOracle"
        Me.HelpProvider1.SetShowHelp(Me.optDBOracle, CType(resources.GetObject("optDBOracle.ShowHelp"), Boolean))
        Me.optDBOracle.UseVisualStyleBackColor = False
        '
        'optDBMySQL
        '
        resources.ApplyResources(Me.optDBMySQL, "optDBMySQL")
        Me.optDBMySQL.BackColor = System.Drawing.Color.Transparent
        Me.optDBMySQL.Name = "optDBMySQL"
        Me.HelpProvider1.SetShowHelp(Me.optDBMySQL, CType(resources.GetObject("optDBMySQL.ShowHelp"), Boolean))
        Me.optDBMySQL.UseVisualStyleBackColor = False
        '
        'chkUseTrusted
        '
        resources.ApplyResources(Me.chkUseTrusted, "chkUseTrusted")
        Me.chkUseTrusted.BackColor = System.Drawing.Color.Transparent
        Me.chkUseTrusted.Name = "chkUseTrusted"
        Me.HelpProvider1.SetShowHelp(Me.chkUseTrusted, CType(resources.GetObject("chkUseTrusted.ShowHelp"), Boolean))
        Me.chkUseTrusted.UseVisualStyleBackColor = False
        '
        'optDBv2008
        '
        resources.ApplyResources(Me.optDBv2008, "optDBv2008")
        Me.optDBv2008.BackColor = System.Drawing.Color.Transparent
        Me.optDBv2008.Checked = True
        Me.optDBv2008.Name = "optDBv2008"
        Me.HelpProvider1.SetShowHelp(Me.optDBv2008, CType(resources.GetObject("optDBv2008.ShowHelp"), Boolean))
        Me.optDBv2008.TabStop = True
        Me.optDBv2008.UseVisualStyleBackColor = False
        '
        'optDBv2000
        '
        resources.ApplyResources(Me.optDBv2000, "optDBv2000")
        Me.optDBv2000.BackColor = System.Drawing.Color.Transparent
        Me.optDBv2000.Name = "optDBv2000"
        Me.HelpProvider1.SetShowHelp(Me.optDBv2000, CType(resources.GetObject("optDBv2000.ShowHelp"), Boolean))
        Me.optDBv2000.UseVisualStyleBackColor = False
        '
        'lblLocalIP
        '
        resources.ApplyResources(Me.lblLocalIP, "lblLocalIP")
        Me.lblLocalIP.BackColor = System.Drawing.Color.Transparent
        Me.lblLocalIP.Name = "lblLocalIP"
        Me.HelpProvider1.SetShowHelp(Me.lblLocalIP, CType(resources.GetObject("lblLocalIP.ShowHelp"), Boolean))
        '
        'txtLocalIP
        '
        resources.ApplyResources(Me.txtLocalIP, "txtLocalIP")
        Me.txtLocalIP.Name = "txtLocalIP"
        Me.txtLocalIP.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtLocalIP, CType(resources.GetObject("txtLocalIP.ShowHelp"), Boolean))
        Me.txtLocalIP.TabStop = False
        '
        'lblPublicIP
        '
        resources.ApplyResources(Me.lblPublicIP, "lblPublicIP")
        Me.lblPublicIP.BackColor = System.Drawing.Color.Transparent
        Me.lblPublicIP.Name = "lblPublicIP"
        Me.HelpProvider1.SetShowHelp(Me.lblPublicIP, CType(resources.GetObject("lblPublicIP.ShowHelp"), Boolean))
        '
        'txtPublicIP
        '
        resources.ApplyResources(Me.txtPublicIP, "txtPublicIP")
        Me.txtPublicIP.Name = "txtPublicIP"
        Me.txtPublicIP.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtPublicIP, CType(resources.GetObject("txtPublicIP.ShowHelp"), Boolean))
        Me.txtPublicIP.TabStop = False
        '
        'txtDBPort
        '
        resources.ApplyResources(Me.txtDBPort, "txtDBPort")
        Me.txtDBPort.Name = "txtDBPort"
        Me.txtDBPort.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.txtDBPort, CType(resources.GetObject("txtDBPort.ShowHelp"), Boolean))
        Me.txtDBPort.TabStop = False
        '
        'lblDBPort
        '
        resources.ApplyResources(Me.lblDBPort, "lblDBPort")
        Me.lblDBPort.BackColor = System.Drawing.Color.Transparent
        Me.lblDBPort.Name = "lblDBPort"
        Me.HelpProvider1.SetShowHelp(Me.lblDBPort, CType(resources.GetObject("lblDBPort.ShowHelp"), Boolean))
        '
        'txtDBPassword
        '
        resources.ApplyResources(Me.txtDBPassword, "txtDBPassword")
        Me.txtDBPassword.Name = "txtDBPassword"
        Me.HelpProvider1.SetShowHelp(Me.txtDBPassword, CType(resources.GetObject("txtDBPassword.ShowHelp"), Boolean))
        '
        'txtDBUserName
        '
        resources.ApplyResources(Me.txtDBUserName, "txtDBUserName")
        Me.txtDBUserName.Name = "txtDBUserName"
        Me.HelpProvider1.SetShowHelp(Me.txtDBUserName, CType(resources.GetObject("txtDBUserName.ShowHelp"), Boolean))
        '
        'txtDBName
        '
        resources.ApplyResources(Me.txtDBName, "txtDBName")
        Me.txtDBName.Name = "txtDBName"
        Me.HelpProvider1.SetShowHelp(Me.txtDBName, CType(resources.GetObject("txtDBName.ShowHelp"), Boolean))
        Me.txtDBName.Tag = ""
        '
        'lblDBPassword
        '
        resources.ApplyResources(Me.lblDBPassword, "lblDBPassword")
        Me.lblDBPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblDBPassword.Name = "lblDBPassword"
        Me.HelpProvider1.SetShowHelp(Me.lblDBPassword, CType(resources.GetObject("lblDBPassword.ShowHelp"), Boolean))
        '
        'lblDBUserName
        '
        resources.ApplyResources(Me.lblDBUserName, "lblDBUserName")
        Me.lblDBUserName.BackColor = System.Drawing.Color.Transparent
        Me.lblDBUserName.Name = "lblDBUserName"
        Me.HelpProvider1.SetShowHelp(Me.lblDBUserName, CType(resources.GetObject("lblDBUserName.ShowHelp"), Boolean))
        '
        'lblDBName
        '
        resources.ApplyResources(Me.lblDBName, "lblDBName")
        Me.lblDBName.BackColor = System.Drawing.Color.Transparent
        Me.lblDBName.Name = "lblDBName"
        Me.HelpProvider1.SetShowHelp(Me.lblDBName, CType(resources.GetObject("lblDBName.ShowHelp"), Boolean))
        '
        'lblDBServer
        '
        resources.ApplyResources(Me.lblDBServer, "lblDBServer")
        Me.lblDBServer.BackColor = System.Drawing.Color.Transparent
        Me.lblDBServer.Name = "lblDBServer"
        Me.HelpProvider1.SetShowHelp(Me.lblDBServer, CType(resources.GetObject("lblDBServer.ShowHelp"), Boolean))
        '
        'grpSQLTools
        '
        resources.ApplyResources(Me.grpSQLTools, "grpSQLTools")
        Me.grpSQLTools.BackColor = System.Drawing.Color.Transparent
        Me.grpSQLTools.Controls.Add(Me.btnCreateDatabase)
        Me.grpSQLTools.Controls.Add(Me.btnAttachDB)
        Me.grpSQLTools.Controls.Add(Me.btnClearDatabase)
        Me.grpSQLTools.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpSQLTools.Name = "grpSQLTools"
        Me.HelpProvider1.SetShowHelp(Me.grpSQLTools, CType(resources.GetObject("grpSQLTools.ShowHelp"), Boolean))
        Me.grpSQLTools.TabStop = False
        Me.grpSQLTools.Tag = "nc"
        '
        'btnCreateDatabase
        '
        Me.btnCreateDatabase.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnCreateDatabase, "btnCreateDatabase")
        Me.btnCreateDatabase.Name = "btnCreateDatabase"
        Me.HelpProvider1.SetShowHelp(Me.btnCreateDatabase, CType(resources.GetObject("btnCreateDatabase.ShowHelp"), Boolean))
        Me.btnCreateDatabase.Tag = "nc"
        Me.btnCreateDatabase.UseVisualStyleBackColor = False
        '
        'btnAttachDB
        '
        resources.ApplyResources(Me.btnAttachDB, "btnAttachDB")
        Me.btnAttachDB.BackColor = System.Drawing.Color.Transparent
        Me.btnAttachDB.Name = "btnAttachDB"
        Me.HelpProvider1.SetShowHelp(Me.btnAttachDB, CType(resources.GetObject("btnAttachDB.ShowHelp"), Boolean))
        Me.btnAttachDB.Tag = "nc"
        Me.btnAttachDB.UseVisualStyleBackColor = False
        '
        'btnClearDatabase
        '
        resources.ApplyResources(Me.btnClearDatabase, "btnClearDatabase")
        Me.btnClearDatabase.BackColor = System.Drawing.Color.Transparent
        Me.btnClearDatabase.Name = "btnClearDatabase"
        Me.HelpProvider1.SetShowHelp(Me.btnClearDatabase, CType(resources.GetObject("btnClearDatabase.ShowHelp"), Boolean))
        Me.btnClearDatabase.Tag = "nc"
        Me.btnClearDatabase.UseVisualStyleBackColor = False
        '
        'txtConnectionString
        '
        resources.ApplyResources(Me.txtConnectionString, "txtConnectionString")
        Me.txtConnectionString.Name = "txtConnectionString"
        Me.HelpProvider1.SetShowHelp(Me.txtConnectionString, CType(resources.GetObject("txtConnectionString.ShowHelp"), Boolean))
        '
        'tbPrinters
        '
        Me.tbPrinters.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tbPrinters.Controls.Add(Me.chkDocScannerUI)
        Me.tbPrinters.Controls.Add(Me.Label92)
        Me.tbPrinters.Controls.Add(Me.cboDocScanner)
        Me.tbPrinters.Controls.Add(Me.btnTestWebcam)
        Me.tbPrinters.Controls.Add(Me.btnTestPOSDisplay)
        Me.tbPrinters.Controls.Add(Me.Label91)
        Me.tbPrinters.Controls.Add(Me.cboPOSDisplayPort)
        Me.tbPrinters.Controls.Add(Me.btnTestBarCode)
        Me.tbPrinters.Controls.Add(Me.btnTestRFID)
        Me.tbPrinters.Controls.Add(Me.Label66)
        Me.tbPrinters.Controls.Add(Me.cboBarcodeReaderPort)
        Me.tbPrinters.Controls.Add(Me.Label61)
        Me.tbPrinters.Controls.Add(Me.cboRFID)
        Me.tbPrinters.Controls.Add(Me.Label27)
        Me.tbPrinters.Controls.Add(Me.txtReceiptCount)
        Me.tbPrinters.Controls.Add(Me.Label38)
        Me.tbPrinters.Controls.Add(Me.txtPopCodes)
        Me.tbPrinters.Controls.Add(Me.cboDepositSlipPrinter)
        Me.tbPrinters.Controls.Add(Me.Label72)
        Me.tbPrinters.Controls.Add(Me.Label67)
        Me.tbPrinters.Controls.Add(Me.cboCashDrawer)
        Me.tbPrinters.Controls.Add(Me.Label55)
        Me.tbPrinters.Controls.Add(Me.cboMSR)
        Me.tbPrinters.Controls.Add(Me.optColor)
        Me.tbPrinters.Controls.Add(Me.optBW)
        Me.tbPrinters.Controls.Add(Me.chkOtherScannerUI)
        Me.tbPrinters.Controls.Add(Me.chkCheckScannerUI)
        Me.tbPrinters.Controls.Add(Me.Label37)
        Me.tbPrinters.Controls.Add(Me.cboCheckImageScanner)
        Me.tbPrinters.Controls.Add(Me.Label29)
        Me.tbPrinters.Controls.Add(Me.cboScanner)
        Me.tbPrinters.Controls.Add(Me.Label28)
        Me.tbPrinters.Controls.Add(Me.cboCameras)
        Me.tbPrinters.Controls.Add(Me.Label22)
        Me.tbPrinters.Controls.Add(Me.cboReportPrinter)
        Me.tbPrinters.Controls.Add(Me.cboReceiptPrinter)
        Me.tbPrinters.Controls.Add(Me.Label20)
        Me.tbPrinters.Controls.Add(Me.Label19)
        Me.tbPrinters.Controls.Add(Me.GroupBox3)
        Me.tbPrinters.Controls.Add(Me.lblPopCodes)
        Me.HelpProvider1.SetHelpKeyword(Me.tbPrinters, resources.GetString("tbPrinters.HelpKeyword"))
        Me.HelpProvider1.SetHelpNavigator(Me.tbPrinters, CType(resources.GetObject("tbPrinters.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        resources.ApplyResources(Me.tbPrinters, "tbPrinters")
        Me.tbPrinters.Name = "tbPrinters"
        Me.HelpProvider1.SetShowHelp(Me.tbPrinters, CType(resources.GetObject("tbPrinters.ShowHelp"), Boolean))
        Me.tbPrinters.Tag = "DEV"
        Me.tbPrinters.UseVisualStyleBackColor = True
        '
        'chkDocScannerUI
        '
        resources.ApplyResources(Me.chkDocScannerUI, "chkDocScannerUI")
        Me.chkDocScannerUI.BackColor = System.Drawing.Color.Transparent
        Me.chkDocScannerUI.Name = "chkDocScannerUI"
        Me.HelpProvider1.SetShowHelp(Me.chkDocScannerUI, CType(resources.GetObject("chkDocScannerUI.ShowHelp"), Boolean))
        Me.chkDocScannerUI.UseVisualStyleBackColor = False
        '
        'Label92
        '
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.Name = "Label92"
        Me.HelpProvider1.SetShowHelp(Me.Label92, CType(resources.GetObject("Label92.ShowHelp"), Boolean))
        '
        'cboDocScanner
        '
        Me.cboDocScanner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboDocScanner, "cboDocScanner")
        Me.cboDocScanner.Name = "cboDocScanner"
        Me.HelpProvider1.SetShowHelp(Me.cboDocScanner, CType(resources.GetObject("cboDocScanner.ShowHelp"), Boolean))
        '
        'btnTestWebcam
        '
        Me.btnTestWebcam.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.btnTestWebcam, "btnTestWebcam")
        Me.btnTestWebcam.Name = "btnTestWebcam"
        Me.HelpProvider1.SetShowHelp(Me.btnTestWebcam, CType(resources.GetObject("btnTestWebcam.ShowHelp"), Boolean))
        Me.btnTestWebcam.UseVisualStyleBackColor = False
        '
        'btnTestPOSDisplay
        '
        Me.btnTestPOSDisplay.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.btnTestPOSDisplay, "btnTestPOSDisplay")
        Me.btnTestPOSDisplay.Name = "btnTestPOSDisplay"
        Me.HelpProvider1.SetShowHelp(Me.btnTestPOSDisplay, CType(resources.GetObject("btnTestPOSDisplay.ShowHelp"), Boolean))
        Me.btnTestPOSDisplay.UseVisualStyleBackColor = False
        '
        'Label91
        '
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.BackColor = System.Drawing.Color.Transparent
        Me.Label91.Name = "Label91"
        Me.HelpProvider1.SetShowHelp(Me.Label91, CType(resources.GetObject("Label91.ShowHelp"), Boolean))
        '
        'cboPOSDisplayPort
        '
        Me.cboPOSDisplayPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboPOSDisplayPort, "cboPOSDisplayPort")
        Me.cboPOSDisplayPort.Name = "cboPOSDisplayPort"
        Me.HelpProvider1.SetShowHelp(Me.cboPOSDisplayPort, CType(resources.GetObject("cboPOSDisplayPort.ShowHelp"), Boolean))
        '
        'btnTestBarCode
        '
        Me.btnTestBarCode.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.btnTestBarCode, "btnTestBarCode")
        Me.btnTestBarCode.Name = "btnTestBarCode"
        Me.HelpProvider1.SetShowHelp(Me.btnTestBarCode, CType(resources.GetObject("btnTestBarCode.ShowHelp"), Boolean))
        Me.btnTestBarCode.UseVisualStyleBackColor = False
        '
        'btnTestRFID
        '
        Me.btnTestRFID.BackColor = System.Drawing.SystemColors.ButtonFace
        resources.ApplyResources(Me.btnTestRFID, "btnTestRFID")
        Me.btnTestRFID.Name = "btnTestRFID"
        Me.HelpProvider1.SetShowHelp(Me.btnTestRFID, CType(resources.GetObject("btnTestRFID.ShowHelp"), Boolean))
        Me.btnTestRFID.UseVisualStyleBackColor = False
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Name = "Label66"
        Me.HelpProvider1.SetShowHelp(Me.Label66, CType(resources.GetObject("Label66.ShowHelp"), Boolean))
        '
        'cboBarcodeReaderPort
        '
        Me.cboBarcodeReaderPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboBarcodeReaderPort, "cboBarcodeReaderPort")
        Me.cboBarcodeReaderPort.Name = "cboBarcodeReaderPort"
        Me.HelpProvider1.SetShowHelp(Me.cboBarcodeReaderPort, CType(resources.GetObject("cboBarcodeReaderPort.ShowHelp"), Boolean))
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Name = "Label61"
        Me.HelpProvider1.SetShowHelp(Me.Label61, CType(resources.GetObject("Label61.ShowHelp"), Boolean))
        '
        'cboRFID
        '
        Me.cboRFID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboRFID, "cboRFID")
        Me.cboRFID.Name = "cboRFID"
        Me.HelpProvider1.SetShowHelp(Me.cboRFID, CType(resources.GetObject("cboRFID.ShowHelp"), Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'txtReceiptCount
        '
        resources.ApplyResources(Me.txtReceiptCount, "txtReceiptCount")
        Me.txtReceiptCount.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txtReceiptCount.Name = "txtReceiptCount"
        Me.HelpProvider1.SetShowHelp(Me.txtReceiptCount, CType(resources.GetObject("txtReceiptCount.ShowHelp"), Boolean))
        Me.txtReceiptCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Name = "Label38"
        Me.HelpProvider1.SetShowHelp(Me.Label38, CType(resources.GetObject("Label38.ShowHelp"), Boolean))
        '
        'txtPopCodes
        '
        resources.ApplyResources(Me.txtPopCodes, "txtPopCodes")
        Me.txtPopCodes.Name = "txtPopCodes"
        Me.HelpProvider1.SetShowHelp(Me.txtPopCodes, CType(resources.GetObject("txtPopCodes.ShowHelp"), Boolean))
        Me.txtPopCodes.Tag = ""
        '
        'cboDepositSlipPrinter
        '
        Me.cboDepositSlipPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboDepositSlipPrinter, "cboDepositSlipPrinter")
        Me.cboDepositSlipPrinter.Name = "cboDepositSlipPrinter"
        Me.HelpProvider1.SetShowHelp(Me.cboDepositSlipPrinter, CType(resources.GetObject("cboDepositSlipPrinter.ShowHelp"), Boolean))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Name = "Label72"
        Me.HelpProvider1.SetShowHelp(Me.Label72, CType(resources.GetObject("Label72.ShowHelp"), Boolean))
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Name = "Label67"
        Me.HelpProvider1.SetShowHelp(Me.Label67, CType(resources.GetObject("Label67.ShowHelp"), Boolean))
        '
        'cboCashDrawer
        '
        Me.cboCashDrawer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboCashDrawer, "cboCashDrawer")
        Me.cboCashDrawer.Name = "cboCashDrawer"
        Me.HelpProvider1.SetShowHelp(Me.cboCashDrawer, CType(resources.GetObject("cboCashDrawer.ShowHelp"), Boolean))
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Name = "Label55"
        Me.HelpProvider1.SetShowHelp(Me.Label55, CType(resources.GetObject("Label55.ShowHelp"), Boolean))
        '
        'cboMSR
        '
        Me.cboMSR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboMSR, "cboMSR")
        Me.cboMSR.Name = "cboMSR"
        Me.HelpProvider1.SetShowHelp(Me.cboMSR, CType(resources.GetObject("cboMSR.ShowHelp"), Boolean))
        '
        'optColor
        '
        resources.ApplyResources(Me.optColor, "optColor")
        Me.optColor.BackColor = System.Drawing.Color.Transparent
        Me.optColor.Checked = True
        Me.optColor.Name = "optColor"
        Me.HelpProvider1.SetShowHelp(Me.optColor, CType(resources.GetObject("optColor.ShowHelp"), Boolean))
        Me.optColor.TabStop = True
        Me.optColor.UseVisualStyleBackColor = False
        '
        'optBW
        '
        resources.ApplyResources(Me.optBW, "optBW")
        Me.optBW.BackColor = System.Drawing.Color.Transparent
        Me.optBW.Name = "optBW"
        Me.HelpProvider1.SetShowHelp(Me.optBW, CType(resources.GetObject("optBW.ShowHelp"), Boolean))
        Me.optBW.UseVisualStyleBackColor = False
        '
        'chkOtherScannerUI
        '
        resources.ApplyResources(Me.chkOtherScannerUI, "chkOtherScannerUI")
        Me.chkOtherScannerUI.BackColor = System.Drawing.Color.Transparent
        Me.chkOtherScannerUI.Name = "chkOtherScannerUI"
        Me.HelpProvider1.SetShowHelp(Me.chkOtherScannerUI, CType(resources.GetObject("chkOtherScannerUI.ShowHelp"), Boolean))
        Me.chkOtherScannerUI.UseVisualStyleBackColor = False
        '
        'chkCheckScannerUI
        '
        resources.ApplyResources(Me.chkCheckScannerUI, "chkCheckScannerUI")
        Me.chkCheckScannerUI.BackColor = System.Drawing.Color.Transparent
        Me.chkCheckScannerUI.Name = "chkCheckScannerUI"
        Me.HelpProvider1.SetShowHelp(Me.chkCheckScannerUI, CType(resources.GetObject("chkCheckScannerUI.ShowHelp"), Boolean))
        Me.chkCheckScannerUI.UseVisualStyleBackColor = False
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'cboCheckImageScanner
        '
        Me.cboCheckImageScanner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboCheckImageScanner, "cboCheckImageScanner")
        Me.cboCheckImageScanner.Name = "cboCheckImageScanner"
        Me.HelpProvider1.SetShowHelp(Me.cboCheckImageScanner, CType(resources.GetObject("cboCheckImageScanner.ShowHelp"), Boolean))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Name = "Label29"
        Me.HelpProvider1.SetShowHelp(Me.Label29, CType(resources.GetObject("Label29.ShowHelp"), Boolean))
        '
        'cboScanner
        '
        Me.cboScanner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboScanner, "cboScanner")
        Me.cboScanner.Name = "cboScanner"
        Me.HelpProvider1.SetShowHelp(Me.cboScanner, CType(resources.GetObject("cboScanner.ShowHelp"), Boolean))
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        Me.HelpProvider1.SetShowHelp(Me.Label28, CType(resources.GetObject("Label28.ShowHelp"), Boolean))
        '
        'cboCameras
        '
        Me.cboCameras.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboCameras, "cboCameras")
        Me.cboCameras.Name = "cboCameras"
        Me.HelpProvider1.SetShowHelp(Me.cboCameras, CType(resources.GetObject("cboCameras.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'cboReportPrinter
        '
        Me.cboReportPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboReportPrinter, "cboReportPrinter")
        Me.cboReportPrinter.Name = "cboReportPrinter"
        Me.HelpProvider1.SetShowHelp(Me.cboReportPrinter, CType(resources.GetObject("cboReportPrinter.ShowHelp"), Boolean))
        '
        'cboReceiptPrinter
        '
        Me.cboReceiptPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboReceiptPrinter, "cboReceiptPrinter")
        Me.cboReceiptPrinter.Name = "cboReceiptPrinter"
        Me.HelpProvider1.SetShowHelp(Me.cboReceiptPrinter, CType(resources.GetObject("cboReceiptPrinter.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.opt3inch)
        Me.GroupBox3.Controls.Add(Me.opt8inch)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.HelpProvider1.SetShowHelp(Me.GroupBox3, CType(resources.GetObject("GroupBox3.ShowHelp"), Boolean))
        Me.GroupBox3.TabStop = False
        '
        'opt3inch
        '
        resources.ApplyResources(Me.opt3inch, "opt3inch")
        Me.opt3inch.BackColor = System.Drawing.Color.Transparent
        Me.opt3inch.Checked = True
        Me.opt3inch.Name = "opt3inch"
        Me.HelpProvider1.SetShowHelp(Me.opt3inch, CType(resources.GetObject("opt3inch.ShowHelp"), Boolean))
        Me.opt3inch.TabStop = True
        Me.opt3inch.UseVisualStyleBackColor = False
        '
        'opt8inch
        '
        resources.ApplyResources(Me.opt8inch, "opt8inch")
        Me.opt8inch.BackColor = System.Drawing.Color.Transparent
        Me.opt8inch.Name = "opt8inch"
        Me.HelpProvider1.SetShowHelp(Me.opt8inch, CType(resources.GetObject("opt8inch.ShowHelp"), Boolean))
        Me.opt8inch.UseVisualStyleBackColor = False
        '
        'lblPopCodes
        '
        resources.ApplyResources(Me.lblPopCodes, "lblPopCodes")
        Me.lblPopCodes.BackColor = System.Drawing.Color.Transparent
        Me.lblPopCodes.Name = "lblPopCodes"
        Me.HelpProvider1.SetShowHelp(Me.lblPopCodes, CType(resources.GetObject("lblPopCodes.ShowHelp"), Boolean))
        '
        'tbCheckService
        '
        Me.tbCheckService.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tbCheckService.Controls.Add(Me.chkCheck21TestMode)
        Me.tbCheckService.Controls.Add(Me.chkDisableOFAC)
        Me.tbCheckService.Controls.Add(Me.chkUseNCC)
        Me.tbCheckService.Controls.Add(Me.lnkRefreshCheckGuard)
        Me.tbCheckService.Controls.Add(Me.chkUseUPCLookup)
        Me.tbCheckService.Controls.Add(Me.Label86)
        Me.tbCheckService.Controls.Add(Me.txtUPCUrl)
        Me.tbCheckService.Controls.Add(Me.Label85)
        Me.tbCheckService.Controls.Add(Me.txtCGBalance)
        Me.tbCheckService.Controls.Add(Me.Label81)
        Me.tbCheckService.Controls.Add(Me.GroupBox2)
        Me.tbCheckService.Controls.Add(Me.txtFailedInquiries)
        Me.tbCheckService.Controls.Add(Me.Label65)
        Me.tbCheckService.Controls.Add(Me.txtTotalInquiries)
        Me.tbCheckService.Controls.Add(Me.Label80)
        Me.tbCheckService.Controls.Add(Me.txtMCPassword)
        Me.tbCheckService.Controls.Add(Me.Label63)
        Me.tbCheckService.Controls.Add(Me.txtMCUserName)
        Me.tbCheckService.Controls.Add(Me.Label79)
        Me.tbCheckService.Controls.Add(Me.Label64)
        Me.tbCheckService.Controls.Add(Me.txtMCTerminalID)
        Me.tbCheckService.Controls.Add(Me.chkUsePrePaid)
        Me.tbCheckService.Controls.Add(Me.Label83)
        Me.tbCheckService.Controls.Add(Me.Label84)
        Me.tbCheckService.Controls.Add(Me.txtMCURL)
        Me.tbCheckService.Controls.Add(Me.GroupBox5)
        Me.tbCheckService.Controls.Add(Me.chkCGNationalOnly)
        Me.tbCheckService.Controls.Add(Me.Label25)
        Me.tbCheckService.Controls.Add(Me.Label26)
        Me.tbCheckService.Controls.Add(Me.txtServiceTimeout)
        Me.tbCheckService.Controls.Add(Me.Label5)
        Me.tbCheckService.Controls.Add(Me.Label4)
        Me.tbCheckService.Controls.Add(Me.txtVerificationMultiplier)
        Me.tbCheckService.Controls.Add(Me.optRealTime)
        Me.tbCheckService.Controls.Add(Me.optCached)
        Me.tbCheckService.Controls.Add(Me.chkUseCheckGuard)
        Me.tbCheckService.Controls.Add(Me.Label51)
        Me.tbCheckService.Controls.Add(Me.chkUseCheck21)
        Me.tbCheckService.Controls.Add(Me.Label36)
        Me.tbCheckService.Controls.Add(Me.Label33)
        Me.tbCheckService.Controls.Add(Me.txtCheck21Password)
        Me.tbCheckService.Controls.Add(Me.Label34)
        Me.tbCheckService.Controls.Add(Me.txtCheck21UserID)
        Me.tbCheckService.Controls.Add(Me.Label35)
        Me.tbCheckService.Controls.Add(Me.txtCheck21URL)
        Me.tbCheckService.Controls.Add(Me.lblCheckProtect)
    End Sub

End Class
