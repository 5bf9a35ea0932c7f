<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFees
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
    Friend WithEvents XPander1 As XPanderControl.XPander
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents lvFees As System.Windows.Forms.ListView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboTable As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEnd As System.Windows.Forms.TextBox
    Friend WithEvents chkRestricted As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFees))
        Me.XPanderList1 = New XPanderControl.XPanderList
        Me.XPander1 = New XPanderControl.XPander
        Me.chkDefault = New System.Windows.Forms.CheckBox
        Me.btnDeleteTable = New System.Windows.Forms.Button
        Me.chkRestricted = New System.Windows.Forms.CheckBox
        Me.cboTable = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtAdditionalFee = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblRowsRemaining = New System.Windows.Forms.Label
        Me.lblFavor = New System.Windows.Forms.Label
        Me.chkRoundPayout = New System.Windows.Forms.CheckBox
        Me.optDown = New System.Windows.Forms.RadioButton
        Me.optUp = New System.Windows.Forms.RadioButton
        Me.chkRoundFee = New System.Windows.Forms.CheckBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtFee = New System.Windows.Forms.TextBox
        Me.txtEnd = New System.Windows.Forms.TextBox
        Me.txtStart = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lvFees = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.hp1 = New System.Windows.Forms.HelpProvider
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.XPanderList1.SuspendLayout()
        Me.XPander1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.XPander1)
        Me.XPanderList1.Name = "XPanderList1"
        '
        'XPander1
        '
        resources.ApplyResources(Me.XPander1, "XPander1")
        Me.XPander1.BackColor = System.Drawing.Color.Transparent
        Me.XPander1.Controls.Add(Me.chkDefault)
        Me.XPander1.Controls.Add(Me.btnDeleteTable)
        Me.XPander1.Controls.Add(Me.chkRestricted)
        Me.XPander1.Controls.Add(Me.cboTable)
        Me.XPander1.Controls.Add(Me.Label4)
        Me.XPander1.Controls.Add(Me.GroupBox1)
        Me.XPander1.Controls.Add(Me.lvFees)
        Me.XPander1.Controls.Add(Me.btnApply)
        Me.XPander1.Controls.Add(Me.btnCancel)
        Me.XPander1.Controls.Add(Me.btnOK)
        Me.XPander1.Name = "XPander1"
        Me.XPander1.Tag = 0
        '
        'chkDefault
        '
        resources.ApplyResources(Me.chkDefault, "chkDefault")
        Me.chkDefault.Name = "chkDefault"
        '
        'btnDeleteTable
        '
        Me.btnDeleteTable.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnDeleteTable, "btnDeleteTable")
        Me.btnDeleteTable.Name = "btnDeleteTable"
        Me.btnDeleteTable.UseVisualStyleBackColor = False
        '
        'chkRestricted
        '
        resources.ApplyResources(Me.chkRestricted, "chkRestricted")
        Me.chkRestricted.Name = "chkRestricted"
        '
        'cboTable
        '
        resources.ApplyResources(Me.cboTable, "cboTable")
        Me.cboTable.Name = "cboTable"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.txtAdditionalFee)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblRowsRemaining)
        Me.GroupBox1.Controls.Add(Me.lblFavor)
        Me.GroupBox1.Controls.Add(Me.chkRoundPayout)
        Me.GroupBox1.Controls.Add(Me.optDown)
        Me.GroupBox1.Controls.Add(Me.optUp)
        Me.GroupBox1.Controls.Add(Me.chkRoundFee)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnUpdate)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.txtFee)
        Me.GroupBox1.Controls.Add(Me.txtEnd)
        Me.GroupBox1.Controls.Add(Me.txtStart)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'txtAdditionalFee
        '
        resources.ApplyResources(Me.txtAdditionalFee, "txtAdditionalFee")
        Me.txtAdditionalFee.Name = "txtAdditionalFee"
        Me.hp1.SetShowHelp(Me.txtAdditionalFee, CType(resources.GetObject("txtAdditionalFee.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        Me.hp1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'lblRowsRemaining
        '
        resources.ApplyResources(Me.lblRowsRemaining, "lblRowsRemaining")
        Me.lblRowsRemaining.BackColor = System.Drawing.Color.Transparent
        Me.lblRowsRemaining.Name = "lblRowsRemaining"
        '
        'lblFavor
        '
        Me.lblFavor.BackColor = System.Drawing.Color.Transparent
        Me.lblFavor.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.lblFavor, "lblFavor")
        Me.lblFavor.Name = "lblFavor"
        '
        'chkRoundPayout
        '
        resources.ApplyResources(Me.chkRoundPayout, "chkRoundPayout")
        Me.chkRoundPayout.Name = "chkRoundPayout"
        '
        'optDown
        '
        resources.ApplyResources(Me.optDown, "optDown")
        Me.optDown.Name = "optDown"
        Me.optDown.TabStop = True
        Me.optDown.UseVisualStyleBackColor = True
        '
        'optUp
        '
        resources.ApplyResources(Me.optUp, "optUp")
        Me.optUp.Name = "optUp"
        Me.optUp.TabStop = True
        Me.optUp.UseVisualStyleBackColor = True
        '
        'chkRoundFee
        '
        resources.ApplyResources(Me.chkRoundFee, "chkRoundFee")
        Me.chkRoundFee.Name = "chkRoundFee"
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
        Me.btnAdd.Image = My.Resources.ImageResource16.plus
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'txtFee
        '
        resources.ApplyResources(Me.txtFee, "txtFee")
        Me.txtFee.Name = "txtFee"
        '
        'txtEnd
        '
        resources.ApplyResources(Me.txtEnd, "txtEnd")
        Me.txtEnd.Name = "txtEnd"
        '
        'txtStart
        '
        resources.ApplyResources(Me.txtStart, "txtStart")
        Me.txtStart.Name = "txtStart"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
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
        Me.Label1.Name = "Label1"
        '
        'lvFees
        '
        resources.ApplyResources(Me.lvFees, "lvFees")
        Me.lvFees.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvFees.FullRowSelect = True
        Me.lvFees.GridLines = True
        Me.lvFees.MultiSelect = False
        Me.lvFees.Name = "lvFees"
        Me.lvFees.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvFees.TabStop = False
        Me.lvFees.UseCompatibleStateImageBehavior = False
        Me.lvFees.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'btnApply
        '
        resources.ApplyResources(Me.btnApply, "btnApply")
        Me.btnApply.Name = "btnApply"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'frmFees
        '
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.XPanderList1)
        Me.HelpButton = True
        Me.Name = "frmFees"
        Me.ShowInTaskbar = False
        Me.XPanderList1.ResumeLayout(False)
        Me.XPander1.ResumeLayout(False)
        Me.XPander1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkRoundFee As System.Windows.Forms.CheckBox
    Friend WithEvents optDown As System.Windows.Forms.RadioButton
    Friend WithEvents optUp As System.Windows.Forms.RadioButton
    Friend WithEvents chkRoundPayout As System.Windows.Forms.CheckBox
    Friend WithEvents lblFavor As System.Windows.Forms.Label
    Friend WithEvents btnDeleteTable As System.Windows.Forms.Button
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents lblRowsRemaining As System.Windows.Forms.Label
    Friend WithEvents hp1 As System.Windows.Forms.HelpProvider
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtAdditionalFee As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
End Class
