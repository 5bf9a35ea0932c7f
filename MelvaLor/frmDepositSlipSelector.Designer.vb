<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDepositSlipSelector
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDepositSlipSelector))
        Me.lvItems = New System.Windows.Forms.ListView()
        Me.colTimeCashed = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTransNo = New System.Windows.Forms.ColumnHeader()
        Me.colCheckNo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colCompany = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAmount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.DT2 = New System.Windows.Forms.DateTimePicker()
        Me.DT1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkCheckAll = New System.Windows.Forms.CheckBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lvItems
        '
        resources.ApplyResources(Me.lvItems, "lvItems")
        Me.lvItems.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvItems.CheckBoxes = True
        Me.lvItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colTimeCashed, Me.colTransNo, Me.colCheckNo, Me.colName, Me.colCompany, Me.colAmount})
        Me.lvItems.FullRowSelect = True
        Me.lvItems.GridLines = True
        Me.lvItems.HideSelection = False
        Me.lvItems.Name = "lvItems"
        Me.lvItems.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.tt1.SetToolTip(Me.lvItems, resources.GetString("lvItems.ToolTip"))
        Me.lvItems.UseCompatibleStateImageBehavior = False
        Me.lvItems.View = System.Windows.Forms.View.Details
        '
        'colTimeCashed
        '
        resources.ApplyResources(Me.colTimeCashed, "colTimeCashed")
        '
        'colTransNo
        '
        resources.ApplyResources(Me.colTransNo, "colTransNo")
        '
        'colCheckNo
        '
        resources.ApplyResources(Me.colCheckNo, "colCheckNo")
        '
        'colName
        '
        resources.ApplyResources(Me.colName, "colName")
        '
        'colCompany
        '
        resources.ApplyResources(Me.colCompany, "colCompany")
        '
        'colAmount
        '
        resources.ApplyResources(Me.colAmount, "colAmount")
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.tt1.SetToolTip(Me.btnOK, resources.GetString("btnOK.ToolTip"))
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.tt1.SetToolTip(Me.btnCancel, resources.GetString("btnCancel.ToolTip"))
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'DT2
        '
        resources.ApplyResources(Me.DT2, "DT2")
        Me.DT2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DT2.Name = "DT2"
        Me.tt1.SetToolTip(Me.DT2, resources.GetString("DT2.ToolTip"))
        '
        'DT1
        '
        resources.ApplyResources(Me.DT1, "DT1")
        Me.DT1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DT1.Name = "DT1"
        Me.tt1.SetToolTip(Me.DT1, resources.GetString("DT1.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.tt1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.tt1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'chkCheckAll
        '
        resources.ApplyResources(Me.chkCheckAll, "chkCheckAll")
        Me.chkCheckAll.Name = "chkCheckAll"
        Me.tt1.SetToolTip(Me.chkCheckAll, resources.GetString("chkCheckAll.ToolTip"))
        Me.chkCheckAll.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        resources.ApplyResources(Me.btnRefresh, "btnRefresh")
        Me.btnRefresh.Image = My.Resources.Resources.go
        Me.btnRefresh.Name = "btnRefresh"
        Me.tt1.SetToolTip(Me.btnRefresh, resources.GetString("btnRefresh.ToolTip"))
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'frmDepositSlipSelector
        '
        Me.AcceptButton = Me.btnRefresh
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.chkCheckAll)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DT2)
        Me.Controls.Add(Me.DT1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lvItems)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmDepositSlipSelector"
        Me.ShowInTaskbar = False
        Me.tt1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvItems As System.Windows.Forms.ListView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents colTimeCashed As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCheckNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCompany As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents DT2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DT1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkCheckAll As System.Windows.Forms.CheckBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents colTransNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
End Class
