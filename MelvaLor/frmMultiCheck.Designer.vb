<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultiCheck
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultiCheck))
        Me.XPanderList1 = New XPanderControl.XPanderList
        Me.lbl1 = New System.Windows.Forms.Label
        Me.picCheckS1 = New System.Windows.Forms.PictureBox
        Me.btnTest = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lvChecks = New System.Windows.Forms.ListView
        Me.ChkNo = New System.Windows.Forms.ColumnHeader
        Me.ChkDate = New System.Windows.Forms.ColumnHeader
        Me.ChkAmt = New System.Windows.Forms.ColumnHeader
        Me.ChkFee = New System.Windows.Forms.ColumnHeader
        Me.MICRLine = New System.Windows.Forms.ColumnHeader
        Me.Exists = New System.Windows.Forms.ColumnHeader
        Me.ExpectedFee = New System.Windows.Forms.ColumnHeader
        Me.ActualFee = New System.Windows.Forms.ColumnHeader
        Me.Pic1 = New System.Windows.Forms.ColumnHeader
        Me.Pic2 = New System.Windows.Forms.ColumnHeader
        Me.BankUID = New System.Windows.Forms.ColumnHeader
        Me.CompanyUID = New System.Windows.Forms.ColumnHeader
        Me.CustBanksUID = New System.Windows.Forms.ColumnHeader
        Me.ChkType = New System.Windows.Forms.ColumnHeader
        Me.MakerUID = New System.Windows.Forms.ColumnHeader
        Me.FeeTable = New System.Windows.Forms.ColumnHeader
        Me.XPander1 = New XPanderControl.XPander
        Me.txtDate = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboCheckType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAmountDue = New System.Windows.Forms.TextBox
        Me.cboTable = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCheckFee = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.btnScanCheck = New System.Windows.Forms.Button
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.lblBankName = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtCheckAmount = New System.Windows.Forms.TextBox
        Me.txtCheckNo = New System.Windows.Forms.TextBox
        Me.txtAcctNo = New System.Windows.Forms.TextBox
        Me.txtRoutingNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.XPanderList1.SuspendLayout()
        CType(Me.picCheckS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPander1.SuspendLayout()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.lbl1)
        Me.XPanderList1.Controls.Add(Me.picCheckS1)
        Me.XPanderList1.Controls.Add(Me.btnTest)
        Me.XPanderList1.Controls.Add(Me.btnApply)
        Me.XPanderList1.Controls.Add(Me.btnCancel)
        Me.XPanderList1.Controls.Add(Me.btnOK)
        Me.XPanderList1.Controls.Add(Me.lvChecks)
        Me.XPanderList1.Controls.Add(Me.XPander1)
        Me.XPanderList1.Name = "XPanderList1"
        '
        'lbl1
        '
        resources.ApplyResources(Me.lbl1, "lbl1")
        Me.lbl1.BackColor = System.Drawing.Color.White
        Me.lbl1.Name = "lbl1"
        '
        'picCheckS1
        '
        resources.ApplyResources(Me.picCheckS1, "picCheckS1")
        Me.picCheckS1.BackColor = System.Drawing.Color.White
        Me.picCheckS1.Name = "picCheckS1"
        Me.picCheckS1.TabStop = False
        '
        'btnTest
        '
        resources.ApplyResources(Me.btnTest, "btnTest")
        Me.btnTest.BackColor = System.Drawing.Color.White
        Me.btnTest.Name = "btnTest"
        Me.btnTest.UseVisualStyleBackColor = False
        '
        'btnApply
        '
        resources.ApplyResources(Me.btnApply, "btnApply")
        Me.btnApply.BackColor = System.Drawing.Color.White
        Me.btnApply.Name = "btnApply"
        Me.btnApply.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackColor = System.Drawing.Color.White
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'lvChecks
        '
        resources.ApplyResources(Me.lvChecks, "lvChecks")
        Me.lvChecks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChkNo, Me.ChkDate, Me.ChkAmt, Me.ChkFee, Me.MICRLine, Me.Exists, Me.ExpectedFee, Me.ActualFee, Me.Pic1, Me.Pic2, Me.BankUID, Me.CompanyUID, Me.CustBanksUID, Me.ChkType, Me.MakerUID, Me.FeeTable})
        Me.lvChecks.FullRowSelect = True
        Me.lvChecks.GridLines = True
        Me.lvChecks.Name = "lvChecks"
        Me.lvChecks.UseCompatibleStateImageBehavior = False
        Me.lvChecks.View = System.Windows.Forms.View.Details
        '
        'ChkNo
        '
        resources.ApplyResources(Me.ChkNo, "ChkNo")
        '
        'ChkDate
        '
        resources.ApplyResources(Me.ChkDate, "ChkDate")
        '
        'ChkAmt
        '
        resources.ApplyResources(Me.ChkAmt, "ChkAmt")
        '
        'ChkFee
        '
        resources.ApplyResources(Me.ChkFee, "ChkFee")
        '
        'MICRLine
        '
        resources.ApplyResources(Me.MICRLine, "MICRLine")
        '
        'Exists
        '
        resources.ApplyResources(Me.Exists, "Exists")
        '
        'ExpectedFee
        '
        resources.ApplyResources(Me.ExpectedFee, "ExpectedFee")
        '
        'ActualFee
        '
        resources.ApplyResources(Me.ActualFee, "ActualFee")
        '
        'Pic1
        '
        resources.ApplyResources(Me.Pic1, "Pic1")
        '
        'Pic2
        '
        resources.ApplyResources(Me.Pic2, "Pic2")
        '
        'BankUID
        '
        resources.ApplyResources(Me.BankUID, "BankUID")
        '
        'CompanyUID
        '
        resources.ApplyResources(Me.CompanyUID, "CompanyUID")
        '
        'CustBanksUID
        '
        resources.ApplyResources(Me.CustBanksUID, "CustBanksUID")
        '
        'ChkType
        '
        resources.ApplyResources(Me.ChkType, "ChkType")
        '
        'MakerUID
        '
        resources.ApplyResources(Me.MakerUID, "MakerUID")
        '
        'FeeTable
        '
        resources.ApplyResources(Me.FeeTable, "FeeTable")
        '
        'XPander1
        '
        resources.ApplyResources(Me.XPander1, "XPander1")
        Me.XPander1.BackColor = System.Drawing.Color.Transparent
        Me.XPander1.Controls.Add(Me.txtDate)
        Me.XPander1.Controls.Add(Me.Label11)
        Me.XPander1.Controls.Add(Me.cboCheckType)
        Me.XPander1.Controls.Add(Me.Label4)
        Me.XPander1.Controls.Add(Me.Label3)
        Me.XPander1.Controls.Add(Me.txtAmountDue)
        Me.XPander1.Controls.Add(Me.cboTable)
        Me.XPander1.Controls.Add(Me.Label5)
        Me.XPander1.Controls.Add(Me.txtCheckFee)
        Me.XPander1.Controls.Add(Me.Label46)
        Me.XPander1.Controls.Add(Me.btnScanCheck)
        Me.XPander1.Controls.Add(Me.lblCompanyName)
        Me.XPander1.Controls.Add(Me.lblBankName)
        Me.XPander1.Controls.Add(Me.btnDelete)
        Me.XPander1.Controls.Add(Me.btnUpdate)
        Me.XPander1.Controls.Add(Me.btnAdd)
        Me.XPander1.Controls.Add(Me.txtCheckAmount)
        Me.XPander1.Controls.Add(Me.txtCheckNo)
        Me.XPander1.Controls.Add(Me.txtAcctNo)
        Me.XPander1.Controls.Add(Me.txtRoutingNo)
        Me.XPander1.Controls.Add(Me.Label2)
        Me.XPander1.Controls.Add(Me.Label1)
        Me.XPander1.Controls.Add(Me.Label45)
        Me.XPander1.Controls.Add(Me.Label43)
        Me.XPander1.Name = "XPander1"
        Me.XPander1.Tag = 0
        '
        'txtDate
        '
        Me.txtDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDate, "txtDate")
        Me.txtDate.CustomFormat = "MM/yyyy"
        Me.txtDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.txtDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Offset = New System.Drawing.Size(3, 0)
        Me.txtDate.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.Regular
        Me.txtDate.Value = Nothing
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Name = "Label11"
        '
        'cboCheckType
        '
        Me.cboCheckType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboCheckType, "cboCheckType")
        Me.cboCheckType.Items.AddRange(New Object() {resources.GetString("cboCheckType.Items"), resources.GetString("cboCheckType.Items1"), resources.GetString("cboCheckType.Items2"), resources.GetString("cboCheckType.Items3"), resources.GetString("cboCheckType.Items4"), resources.GetString("cboCheckType.Items5")})
        Me.cboCheckType.Name = "cboCheckType"
        Me.cboCheckType.TabStop = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.Tag = "Check Amount:"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'txtAmountDue
        '
        resources.ApplyResources(Me.txtAmountDue, "txtAmountDue")
        Me.txtAmountDue.Name = "txtAmountDue"
        Me.txtAmountDue.ReadOnly = True
        Me.txtAmountDue.TabStop = False
        '
        'cboTable
        '
        Me.cboTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cboTable, "cboTable")
        Me.cboTable.Name = "cboTable"
        Me.cboTable.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        '
        'txtCheckFee
        '
        resources.ApplyResources(Me.txtCheckFee, "txtCheckFee")
        Me.txtCheckFee.Name = "txtCheckFee"
        Me.txtCheckFee.ReadOnly = True
        Me.txtCheckFee.TabStop = False
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.Label46.Tag = "Check Fee:"
        '
        'btnScanCheck
        '
        resources.ApplyResources(Me.btnScanCheck, "btnScanCheck")
        Me.btnScanCheck.BackColor = System.Drawing.Color.White
        Me.btnScanCheck.Name = "btnScanCheck"
        Me.btnScanCheck.TabStop = False
        Me.btnScanCheck.UseVisualStyleBackColor = False
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoEllipsis = True
        Me.lblCompanyName.ForeColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.lblCompanyName, "lblCompanyName")
        Me.lblCompanyName.Name = "lblCompanyName"
        '
        'lblBankName
        '
        Me.lblBankName.AutoEllipsis = True
        Me.lblBankName.ForeColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.lblBankName, "lblBankName")
        Me.lblBankName.Name = "lblBankName"
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnUpdate, "btnUpdate")
        Me.btnUpdate.ForeColor = System.Drawing.Color.Orange
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtCheckAmount
        '
        resources.ApplyResources(Me.txtCheckAmount, "txtCheckAmount")
        Me.txtCheckAmount.Name = "txtCheckAmount"
        '
        'txtCheckNo
        '
        resources.ApplyResources(Me.txtCheckNo, "txtCheckNo")
        Me.txtCheckNo.Name = "txtCheckNo"
        '
        'txtAcctNo
        '
        resources.ApplyResources(Me.txtAcctNo, "txtAcctNo")
        Me.txtAcctNo.Name = "txtAcctNo"
        '
        'txtRoutingNo
        '
        resources.ApplyResources(Me.txtRoutingNo, "txtRoutingNo")
        Me.txtRoutingNo.Name = "txtRoutingNo"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        Me.Label45.Tag = "Check Amount:"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.Label43.Tag = "Check Number:"
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'frmMultiCheck
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.XPanderList1)
        Me.Name = "frmMultiCheck"
        Me.ShowInTaskbar = False
        Me.XPanderList1.ResumeLayout(False)
        Me.XPanderList1.PerformLayout()
        CType(Me.picCheckS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPander1.ResumeLayout(False)
        Me.XPander1.PerformLayout()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
    Friend WithEvents XPander1 As XPanderControl.XPander
    Friend WithEvents lvChecks As System.Windows.Forms.ListView
    Friend WithEvents ChkNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChkAmt As System.Windows.Forms.ColumnHeader
    Friend WithEvents MICRLine As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtAcctNo As System.Windows.Forms.TextBox
    Friend WithEvents txtRoutingNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCheckAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckNo As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblBankName As System.Windows.Forms.Label
    Friend WithEvents Exists As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnScanCheck As System.Windows.Forms.Button
    Friend WithEvents txtCheckFee As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ChkFee As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboTable As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAmountDue As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChkDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ExpectedFee As System.Windows.Forms.ColumnHeader
    Friend WithEvents ActualFee As System.Windows.Forms.ColumnHeader
    Friend WithEvents Pic1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Pic2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BankUID As System.Windows.Forms.ColumnHeader
    Friend WithEvents CompanyUID As System.Windows.Forms.ColumnHeader
    Friend WithEvents CustBanksUID As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
    Friend WithEvents picCheckS1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboCheckType As System.Windows.Forms.ComboBox
    Friend WithEvents ChkType As System.Windows.Forms.ColumnHeader
    Friend WithEvents MakerUID As System.Windows.Forms.ColumnHeader
    Friend WithEvents FeeTable As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtDate As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
End Class
