<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExport))
        Me.XPander1 = New XPanderControl.XPander()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.p1 = New System.Windows.Forms.ProgressBar()
        Me.xQuickenPre2005 = New XPanderControl.XPander()
        Me.txtQNPIncomeAccount = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chkQNPAddTransNoToMemo = New System.Windows.Forms.CheckBox()
        Me.chkQNPPreserveCase = New System.Windows.Forms.CheckBox()
        Me.xQuicken = New XPanderControl.XPander()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.xCSV = New XPanderControl.XPander()
        Me.cboTextQualifier = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboDelimiter = New System.Windows.Forms.ComboBox()
        Me.csvTableList = New System.Windows.Forms.CheckedListBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.xMSExcel = New XPanderControl.XPander()
        Me.xlsTableList = New System.Windows.Forms.CheckedListBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.xXML = New XPanderControl.XPander()
        Me.xmlTableList = New System.Windows.Forms.CheckedListBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.xMSMoney = New XPanderControl.XPander()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.chkUseDateAsFileName = New System.Windows.Forms.CheckBox()
        Me.btnLocateExportDir = New System.Windows.Forms.Button()
        Me.txtExportPath = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.xQuickBooks = New XPanderControl.XPander()
        Me.txtQBIncomeAccount = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtQBBankAccount = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkQBAddTransNoToMemo = New System.Windows.Forms.CheckBox()
        Me.chkQBPreserveCase = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboExportTo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.XPanderList1 = New XPanderControl.XPanderList()
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.XPander1.SuspendLayout()
        Me.xQuickenPre2005.SuspendLayout()
        Me.xQuicken.SuspendLayout()
        Me.xCSV.SuspendLayout()
        Me.xMSExcel.SuspendLayout()
        Me.xXML.SuspendLayout()
        Me.xMSMoney.SuspendLayout()
        Me.xQuickBooks.SuspendLayout()
        Me.SuspendLayout()
        '
        'XPander1
        '
        resources.ApplyResources(Me.XPander1, "XPander1")
        Me.XPander1.BackColor = System.Drawing.Color.Transparent
        Me.XPander1.Controls.Add(Me.lblProgress)
        Me.XPander1.Controls.Add(Me.p1)
        Me.XPander1.Controls.Add(Me.xQuickenPre2005)
        Me.XPander1.Controls.Add(Me.xQuicken)
        Me.XPander1.Controls.Add(Me.xCSV)
        Me.XPander1.Controls.Add(Me.xMSExcel)
        Me.XPander1.Controls.Add(Me.xXML)
        Me.XPander1.Controls.Add(Me.xMSMoney)
        Me.XPander1.Controls.Add(Me.txtFileName)
        Me.XPander1.Controls.Add(Me.chkUseDateAsFileName)
        Me.XPander1.Controls.Add(Me.btnLocateExportDir)
        Me.XPander1.Controls.Add(Me.txtExportPath)
        Me.XPander1.Controls.Add(Me.Label59)
        Me.XPander1.Controls.Add(Me.xQuickBooks)
        Me.XPander1.Controls.Add(Me.Label4)
        Me.XPander1.Controls.Add(Me.cboExportTo)
        Me.XPander1.Controls.Add(Me.Label3)
        Me.XPander1.Controls.Add(Me.btnClose)
        Me.XPander1.Controls.Add(Me.btnExport)
        Me.XPander1.Controls.Add(Me.Label2)
        Me.XPander1.Controls.Add(Me.Label1)
        Me.XPander1.Controls.Add(Me.dt2)
        Me.XPander1.Controls.Add(Me.dt1)
        Me.XPander1.Name = "XPander1"
        Me.XPander1.Tag = ""
        '
        'lblProgress
        '
        Me.lblProgress.AutoEllipsis = True
        Me.lblProgress.ForeColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.lblProgress, "lblProgress")
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Tag = "nc"
        '
        'p1
        '
        resources.ApplyResources(Me.p1, "p1")
        Me.p1.Name = "p1"
        '
        'xQuickenPre2005
        '
        resources.ApplyResources(Me.xQuickenPre2005, "xQuickenPre2005")
        Me.xQuickenPre2005.BackColor = System.Drawing.Color.Transparent
        Me.xQuickenPre2005.Controls.Add(Me.txtQNPIncomeAccount)
        Me.xQuickenPre2005.Controls.Add(Me.Label22)
        Me.xQuickenPre2005.Controls.Add(Me.chkQNPAddTransNoToMemo)
        Me.xQuickenPre2005.Controls.Add(Me.chkQNPPreserveCase)
        Me.xQuickenPre2005.Name = "xQuickenPre2005"
        Me.xQuickenPre2005.Tag = 3
        '
        'txtQNPIncomeAccount
        '
        Me.txtQNPIncomeAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtQNPIncomeAccount, "txtQNPIncomeAccount")
        Me.txtQNPIncomeAccount.Name = "txtQNPIncomeAccount"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'chkQNPAddTransNoToMemo
        '
        resources.ApplyResources(Me.chkQNPAddTransNoToMemo, "chkQNPAddTransNoToMemo")
        Me.chkQNPAddTransNoToMemo.BackColor = System.Drawing.Color.Transparent
        Me.chkQNPAddTransNoToMemo.Name = "chkQNPAddTransNoToMemo"
        Me.chkQNPAddTransNoToMemo.UseVisualStyleBackColor = False
        '
        'chkQNPPreserveCase
        '
        resources.ApplyResources(Me.chkQNPPreserveCase, "chkQNPPreserveCase")
        Me.chkQNPPreserveCase.BackColor = System.Drawing.Color.Transparent
        Me.chkQNPPreserveCase.Name = "chkQNPPreserveCase"
        Me.chkQNPPreserveCase.UseVisualStyleBackColor = False
        '
        'xQuicken
        '
        resources.ApplyResources(Me.xQuicken, "xQuicken")
        Me.xQuicken.BackColor = System.Drawing.Color.Transparent
        Me.xQuicken.Controls.Add(Me.Label8)
        Me.xQuicken.Controls.Add(Me.TextBox3)
        Me.xQuicken.Controls.Add(Me.Label9)
        Me.xQuicken.Controls.Add(Me.TextBox4)
        Me.xQuicken.Controls.Add(Me.Label10)
        Me.xQuicken.Controls.Add(Me.CheckBox3)
        Me.xQuicken.Controls.Add(Me.CheckBox4)
        Me.xQuicken.Name = "xQuicken"
        Me.xQuicken.Tag = 3
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Name = "Label8"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'xCSV
        '
        resources.ApplyResources(Me.xCSV, "xCSV")
        Me.xCSV.BackColor = System.Drawing.Color.Transparent
        Me.xCSV.Controls.Add(Me.cboTextQualifier)
        Me.xCSV.Controls.Add(Me.Label16)
        Me.xCSV.Controls.Add(Me.Label17)
        Me.xCSV.Controls.Add(Me.cboDelimiter)
        Me.xCSV.Controls.Add(Me.csvTableList)
        Me.xCSV.Controls.Add(Me.Label15)
        Me.xCSV.Name = "xCSV"
        Me.xCSV.Tag = 3
        '
        'cboTextQualifier
        '
        Me.cboTextQualifier.FormattingEnabled = True
        Me.cboTextQualifier.Items.AddRange(New Object() {resources.GetString("cboTextQualifier.Items"), resources.GetString("cboTextQualifier.Items1")})
        resources.ApplyResources(Me.cboTextQualifier, "cboTextQualifier")
        Me.cboTextQualifier.Name = "cboTextQualifier"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'cboDelimiter
        '
        Me.cboDelimiter.FormattingEnabled = True
        Me.cboDelimiter.Items.AddRange(New Object() {resources.GetString("cboDelimiter.Items"), resources.GetString("cboDelimiter.Items1"), resources.GetString("cboDelimiter.Items2"), resources.GetString("cboDelimiter.Items3")})
        resources.ApplyResources(Me.cboDelimiter, "cboDelimiter")
        Me.cboDelimiter.Name = "cboDelimiter"
        '
        'csvTableList
        '
        Me.csvTableList.FormattingEnabled = True
        resources.ApplyResources(Me.csvTableList, "csvTableList")
        Me.csvTableList.Name = "csvTableList"
        Me.csvTableList.Sorted = True
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'xMSExcel
        '
        resources.ApplyResources(Me.xMSExcel, "xMSExcel")
        Me.xMSExcel.BackColor = System.Drawing.Color.Transparent
        Me.xMSExcel.Controls.Add(Me.xlsTableList)
        Me.xMSExcel.Controls.Add(Me.Label14)
        Me.xMSExcel.Controls.Add(Me.Label13)
        Me.xMSExcel.Name = "xMSExcel"
        Me.xMSExcel.Tag = 3
        '
        'xlsTableList
        '
        Me.xlsTableList.FormattingEnabled = True
        resources.ApplyResources(Me.xlsTableList, "xlsTableList")
        Me.xlsTableList.Name = "xlsTableList"
        Me.xlsTableList.Sorted = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Name = "Label13"
        '
        'xXML
        '
        resources.ApplyResources(Me.xXML, "xXML")
        Me.xXML.BackColor = System.Drawing.Color.Transparent
        Me.xXML.Controls.Add(Me.xmlTableList)
        Me.xXML.Controls.Add(Me.Label20)
        Me.xXML.Controls.Add(Me.Label19)
        Me.xXML.Name = "xXML"
        Me.xXML.Tag = 3
        '
        'xmlTableList
        '
        Me.xmlTableList.FormattingEnabled = True
        resources.ApplyResources(Me.xmlTableList, "xmlTableList")
        Me.xmlTableList.Name = "xmlTableList"
        Me.xmlTableList.Sorted = True
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Name = "Label19"
        '
        'xMSMoney
        '
        resources.ApplyResources(Me.xMSMoney, "xMSMoney")
        Me.xMSMoney.BackColor = System.Drawing.Color.Transparent
        Me.xMSMoney.Controls.Add(Me.Label7)
        Me.xMSMoney.Controls.Add(Me.TextBox1)
        Me.xMSMoney.Controls.Add(Me.Label5)
        Me.xMSMoney.Controls.Add(Me.TextBox2)
        Me.xMSMoney.Controls.Add(Me.Label6)
        Me.xMSMoney.Controls.Add(Me.CheckBox1)
        Me.xMSMoney.Controls.Add(Me.CheckBox2)
        Me.xMSMoney.Name = "xMSMoney"
        Me.xMSMoney.Tag = 3
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Name = "Label7"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'txtFileName
        '
        Me.txtFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFileName, "txtFileName")
        Me.txtFileName.Name = "txtFileName"
        '
        'chkUseDateAsFileName
        '
        Me.chkUseDateAsFileName.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkUseDateAsFileName, "chkUseDateAsFileName")
        Me.chkUseDateAsFileName.Name = "chkUseDateAsFileName"
        Me.chkUseDateAsFileName.UseVisualStyleBackColor = False
        '
        'btnLocateExportDir
        '
        Me.btnLocateExportDir.BackColor = System.Drawing.Color.Transparent
        Me.btnLocateExportDir.Image = My.Resources.Resources.search
        resources.ApplyResources(Me.btnLocateExportDir, "btnLocateExportDir")
        Me.btnLocateExportDir.Name = "btnLocateExportDir"
        Me.btnLocateExportDir.UseVisualStyleBackColor = False
        '
        'txtExportPath
        '
        resources.ApplyResources(Me.txtExportPath, "txtExportPath")
        Me.txtExportPath.Name = "txtExportPath"
        Me.txtExportPath.ReadOnly = True
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Name = "Label59"
        '
        'xQuickBooks
        '
        resources.ApplyResources(Me.xQuickBooks, "xQuickBooks")
        Me.xQuickBooks.BackColor = System.Drawing.Color.Transparent
        Me.xQuickBooks.Controls.Add(Me.txtQBIncomeAccount)
        Me.xQuickBooks.Controls.Add(Me.Label11)
        Me.xQuickBooks.Controls.Add(Me.txtQBBankAccount)
        Me.xQuickBooks.Controls.Add(Me.Label12)
        Me.xQuickBooks.Controls.Add(Me.chkQBAddTransNoToMemo)
        Me.xQuickBooks.Controls.Add(Me.chkQBPreserveCase)
        Me.xQuickBooks.Name = "xQuickBooks"
        Me.xQuickBooks.Tag = 3
        '
        'txtQBIncomeAccount
        '
        Me.txtQBIncomeAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtQBIncomeAccount, "txtQBIncomeAccount")
        Me.txtQBIncomeAccount.Name = "txtQBIncomeAccount"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'txtQBBankAccount
        '
        Me.txtQBBankAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtQBBankAccount, "txtQBBankAccount")
        Me.txtQBBankAccount.Name = "txtQBBankAccount"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'chkQBAddTransNoToMemo
        '
        resources.ApplyResources(Me.chkQBAddTransNoToMemo, "chkQBAddTransNoToMemo")
        Me.chkQBAddTransNoToMemo.BackColor = System.Drawing.Color.Transparent
        Me.chkQBAddTransNoToMemo.Name = "chkQBAddTransNoToMemo"
        Me.chkQBAddTransNoToMemo.UseVisualStyleBackColor = False
        '
        'chkQBPreserveCase
        '
        resources.ApplyResources(Me.chkQBPreserveCase, "chkQBPreserveCase")
        Me.chkQBPreserveCase.BackColor = System.Drawing.Color.Transparent
        Me.chkQBPreserveCase.Name = "chkQBPreserveCase"
        Me.chkQBPreserveCase.UseVisualStyleBackColor = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        '
        'cboExportTo
        '
        Me.cboExportTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExportTo.FormattingEnabled = True
        resources.ApplyResources(Me.cboExportTo, "cboExportTo")
        Me.cboExportTo.Name = "cboExportTo"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Name = "btnClose"
        '
        'btnExport
        '
        resources.ApplyResources(Me.btnExport, "btnExport")
        Me.btnExport.Name = "btnExport"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'dt2
        '
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dt2, "dt2")
        Me.dt2.Name = "dt2"
        '
        'dt1
        '
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        resources.ApplyResources(Me.dt1, "dt1")
        Me.dt1.Name = "dt1"
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Name = "XPanderList1"
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'frmExport
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.XPander1)
        Me.Controls.Add(Me.XPanderList1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmExport"
        Me.ShowInTaskbar = False
        Me.XPander1.ResumeLayout(False)
        Me.XPander1.PerformLayout()
        Me.xQuickenPre2005.ResumeLayout(False)
        Me.xQuickenPre2005.PerformLayout()
        Me.xQuicken.ResumeLayout(False)
        Me.xQuicken.PerformLayout()
        Me.xCSV.ResumeLayout(False)
        Me.xCSV.PerformLayout()
        Me.xMSExcel.ResumeLayout(False)
        Me.xMSExcel.PerformLayout()
        Me.xXML.ResumeLayout(False)
        Me.xXML.PerformLayout()
        Me.xMSMoney.ResumeLayout(False)
        Me.xMSMoney.PerformLayout()
        Me.xQuickBooks.ResumeLayout(False)
        Me.xQuickBooks.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XPander1 As XPanderControl.XPander
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboExportTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkQBPreserveCase As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkQBAddTransNoToMemo As System.Windows.Forms.CheckBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
    Friend WithEvents xQuickBooks As XPanderControl.XPander
    Friend WithEvents txtQBIncomeAccount As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtQBBankAccount As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnLocateExportDir As System.Windows.Forms.Button
    Friend WithEvents txtExportPath As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents chkUseDateAsFileName As System.Windows.Forms.CheckBox
    Friend WithEvents xMSMoney As XPanderControl.XPander
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents xQuicken As XPanderControl.XPander
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents xMSExcel As XPanderControl.XPander
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents xCSV As XPanderControl.XPander
    Friend WithEvents xXML As XPanderControl.XPander
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents xQuickenPre2005 As XPanderControl.XPander
    Friend WithEvents chkQNPPreserveCase As System.Windows.Forms.CheckBox
    Friend WithEvents txtQNPIncomeAccount As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkQNPAddTransNoToMemo As System.Windows.Forms.CheckBox
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
    Friend WithEvents csvTableList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents xlsTableList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents xmlTableList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboDelimiter As System.Windows.Forms.ComboBox
    Friend WithEvents p1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cboTextQualifier As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblProgress As System.Windows.Forms.Label
End Class
