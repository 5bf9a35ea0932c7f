<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurity
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvUsers = New System.Windows.Forms.ListView
        Me.colUserName = New System.Windows.Forms.ColumnHeader
        Me.colUserType = New System.Windows.Forms.ColumnHeader
        Me.lblUserName = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblUserType = New System.Windows.Forms.Label
        Me.cboUserType = New System.Windows.Forms.ComboBox
        Me.lblReports = New System.Windows.Forms.Label
        Me.lstReports = New System.Windows.Forms.CheckedListBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lvUsers
        '
        Me.lvUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colUserName, Me.colUserType})
        Me.lvUsers.FullRowSelect = True
        Me.lvUsers.HideSelection = False
        Me.lvUsers.Location = New System.Drawing.Point(12, 12)
        Me.lvUsers.MultiSelect = False
        Me.lvUsers.Name = "lvUsers"
        Me.lvUsers.Size = New System.Drawing.Size(260, 300)
        Me.lvUsers.TabIndex = 0
        Me.lvUsers.View = System.Windows.Forms.View.Details
        Me.colUserName.Text = "User"
        Me.colUserName.Width = 150
        Me.colUserType.Text = "Type"
        Me.colUserType.Width = 100
        '
        'lblUserName
        '
        Me.lblUserName.Location = New System.Drawing.Point(284, 12)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(90, 20)
        Me.lblUserName.Text = "User Name:"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(380, 10)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(200, 20)
        Me.txtUserName.TabIndex = 1
        '
        'lblUserType
        '
        Me.lblUserType.Location = New System.Drawing.Point(284, 40)
        Me.lblUserType.Name = "lblUserType"
        Me.lblUserType.Size = New System.Drawing.Size(90, 20)
        Me.lblUserType.Text = "User Type:"
        '
        'cboUserType
        '
        Me.cboUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUserType.Location = New System.Drawing.Point(380, 38)
        Me.cboUserType.Name = "cboUserType"
        Me.cboUserType.Size = New System.Drawing.Size(200, 21)
        Me.cboUserType.TabIndex = 2
        '
        'lblReports
        '
        Me.lblReports.Location = New System.Drawing.Point(284, 68)
        Me.lblReports.Name = "lblReports"
        Me.lblReports.Size = New System.Drawing.Size(296, 20)
        Me.lblReports.Text = "Hidden Reports:"
        '
        'lstReports
        '
        Me.lstReports.CheckOnClick = True
        Me.lstReports.Location = New System.Drawing.Point(284, 90)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(296, 222)
        Me.lstReports.TabIndex = 3
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(12, 322)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 4
        Me.btnNew.Text = "New"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(93, 322)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(174, 322)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(505, 322)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'frmSecurity
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(592, 357)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lvUsers, Me.lblUserName, Me.txtUserName, Me.lblUserType, Me.cboUserType, Me.lblReports, Me.lstReports, Me.btnNew, Me.btnSave, Me.btnDelete, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSecurity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Users and Security"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lvUsers As System.Windows.Forms.ListView
    Friend WithEvents colUserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUserType As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblUserType As System.Windows.Forms.Label
    Friend WithEvents cboUserType As System.Windows.Forms.ComboBox
    Friend WithEvents lblReports As System.Windows.Forms.Label
    Friend WithEvents lstReports As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
