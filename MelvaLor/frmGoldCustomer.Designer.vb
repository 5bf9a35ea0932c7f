<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGoldCustomer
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
        Me.lblCustFirst = New System.Windows.Forms.Label
        Me.txtCustFirst = New System.Windows.Forms.TextBox
        Me.lblCustLast = New System.Windows.Forms.Label
        Me.txtCustLast = New System.Windows.Forms.TextBox
        Me.lblCustAdd1 = New System.Windows.Forms.Label
        Me.txtCustAdd1 = New System.Windows.Forms.TextBox
        Me.lblCustCity = New System.Windows.Forms.Label
        Me.txtCustCity = New System.Windows.Forms.TextBox
        Me.lblCustST = New System.Windows.Forms.Label
        Me.txtCustST = New System.Windows.Forms.TextBox
        Me.lblCustZip = New System.Windows.Forms.Label
        Me.txtCustZip = New System.Windows.Forms.TextBox
        Me.lblCustPhone = New System.Windows.Forms.Label
        Me.txtCustPhone = New System.Windows.Forms.TextBox
        Me.lblDLExpireDate = New System.Windows.Forms.Label
        Me.txtDLExpireDate = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCustFirst
        '
        Me.lblCustFirst.AutoSize = True
        Me.lblCustFirst.Location = New System.Drawing.Point(12, 15)
        Me.lblCustFirst.Name = "lblCustFirst"
        Me.lblCustFirst.Size = New System.Drawing.Size(60, 13)
        Me.lblCustFirst.TabIndex = 20
        Me.lblCustFirst.Text = "First Name:"
        '
        'txtCustFirst
        '
        Me.txtCustFirst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustFirst.Location = New System.Drawing.Point(90, 12)
        Me.txtCustFirst.Name = "txtCustFirst"
        Me.txtCustFirst.Size = New System.Drawing.Size(260, 20)
        Me.txtCustFirst.TabIndex = 0
        '
        'lblCustLast
        '
        Me.lblCustLast.AutoSize = True
        Me.lblCustLast.Location = New System.Drawing.Point(12, 41)
        Me.lblCustLast.Name = "lblCustLast"
        Me.lblCustLast.Size = New System.Drawing.Size(60, 13)
        Me.lblCustLast.TabIndex = 21
        Me.lblCustLast.Text = "Last Name:"
        '
        'txtCustLast
        '
        Me.txtCustLast.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustLast.Location = New System.Drawing.Point(90, 38)
        Me.txtCustLast.Name = "txtCustLast"
        Me.txtCustLast.Size = New System.Drawing.Size(260, 20)
        Me.txtCustLast.TabIndex = 1
        '
        'lblCustAdd1
        '
        Me.lblCustAdd1.AutoSize = True
        Me.lblCustAdd1.Location = New System.Drawing.Point(12, 67)
        Me.lblCustAdd1.Name = "lblCustAdd1"
        Me.lblCustAdd1.Size = New System.Drawing.Size(60, 13)
        Me.lblCustAdd1.TabIndex = 22
        Me.lblCustAdd1.Text = "Address:"
        '
        'txtCustAdd1
        '
        Me.txtCustAdd1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustAdd1.Location = New System.Drawing.Point(90, 64)
        Me.txtCustAdd1.Name = "txtCustAdd1"
        Me.txtCustAdd1.Size = New System.Drawing.Size(260, 20)
        Me.txtCustAdd1.TabIndex = 2
        '
        'lblCustCity
        '
        Me.lblCustCity.AutoSize = True
        Me.lblCustCity.Location = New System.Drawing.Point(12, 93)
        Me.lblCustCity.Name = "lblCustCity"
        Me.lblCustCity.Size = New System.Drawing.Size(60, 13)
        Me.lblCustCity.TabIndex = 23
        Me.lblCustCity.Text = "City:"
        '
        'txtCustCity
        '
        Me.txtCustCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustCity.Location = New System.Drawing.Point(90, 90)
        Me.txtCustCity.Name = "txtCustCity"
        Me.txtCustCity.Size = New System.Drawing.Size(260, 20)
        Me.txtCustCity.TabIndex = 3
        '
        'lblCustST
        '
        Me.lblCustST.AutoSize = True
        Me.lblCustST.Location = New System.Drawing.Point(12, 119)
        Me.lblCustST.Name = "lblCustST"
        Me.lblCustST.Size = New System.Drawing.Size(60, 13)
        Me.lblCustST.TabIndex = 24
        Me.lblCustST.Text = "State:"
        '
        'txtCustST
        '
        Me.txtCustST.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustST.Location = New System.Drawing.Point(90, 116)
        Me.txtCustST.Name = "txtCustST"
        Me.txtCustST.Size = New System.Drawing.Size(260, 20)
        Me.txtCustST.TabIndex = 4
        '
        'lblCustZip
        '
        Me.lblCustZip.AutoSize = True
        Me.lblCustZip.Location = New System.Drawing.Point(12, 145)
        Me.lblCustZip.Name = "lblCustZip"
        Me.lblCustZip.Size = New System.Drawing.Size(60, 13)
        Me.lblCustZip.TabIndex = 25
        Me.lblCustZip.Text = "Zip Code:"
        '
        'txtCustZip
        '
        Me.txtCustZip.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustZip.Location = New System.Drawing.Point(90, 142)
        Me.txtCustZip.Name = "txtCustZip"
        Me.txtCustZip.Size = New System.Drawing.Size(260, 20)
        Me.txtCustZip.TabIndex = 5
        '
        'lblCustPhone
        '
        Me.lblCustPhone.AutoSize = True
        Me.lblCustPhone.Location = New System.Drawing.Point(12, 171)
        Me.lblCustPhone.Name = "lblCustPhone"
        Me.lblCustPhone.Size = New System.Drawing.Size(60, 13)
        Me.lblCustPhone.TabIndex = 26
        Me.lblCustPhone.Text = "Phone:"
        '
        'txtCustPhone
        '
        Me.txtCustPhone.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustPhone.Location = New System.Drawing.Point(90, 168)
        Me.txtCustPhone.Name = "txtCustPhone"
        Me.txtCustPhone.Size = New System.Drawing.Size(260, 20)
        Me.txtCustPhone.TabIndex = 6
        '
        'lblDLExpireDate
        '
        Me.lblDLExpireDate.AutoSize = True
        Me.lblDLExpireDate.Location = New System.Drawing.Point(12, 197)
        Me.lblDLExpireDate.Name = "lblDLExpireDate"
        Me.lblDLExpireDate.Size = New System.Drawing.Size(60, 13)
        Me.lblDLExpireDate.TabIndex = 27
        Me.lblDLExpireDate.Text = "ID Expires:"
        '
        'txtDLExpireDate
        '
        Me.txtDLExpireDate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDLExpireDate.Location = New System.Drawing.Point(90, 194)
        Me.txtDLExpireDate.Name = "txtDLExpireDate"
        Me.txtDLExpireDate.Size = New System.Drawing.Size(260, 20)
        Me.txtDLExpireDate.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(194, 228)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "Save"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(275, 228)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmGoldCustomer
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(362, 263)
        Me.Controls.Add(Me.lblCustFirst)
        Me.Controls.Add(Me.txtCustFirst)
        Me.Controls.Add(Me.lblCustLast)
        Me.Controls.Add(Me.txtCustLast)
        Me.Controls.Add(Me.lblCustAdd1)
        Me.Controls.Add(Me.txtCustAdd1)
        Me.Controls.Add(Me.lblCustCity)
        Me.Controls.Add(Me.txtCustCity)
        Me.Controls.Add(Me.lblCustST)
        Me.Controls.Add(Me.txtCustST)
        Me.Controls.Add(Me.lblCustZip)
        Me.Controls.Add(Me.txtCustZip)
        Me.Controls.Add(Me.lblCustPhone)
        Me.Controls.Add(Me.txtCustPhone)
        Me.Controls.Add(Me.lblDLExpireDate)
        Me.Controls.Add(Me.txtDLExpireDate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGoldCustomer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gold Customer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCustFirst As System.Windows.Forms.Label
    Friend WithEvents txtCustFirst As System.Windows.Forms.TextBox
    Friend WithEvents lblCustLast As System.Windows.Forms.Label
    Friend WithEvents txtCustLast As System.Windows.Forms.TextBox
    Friend WithEvents lblCustAdd1 As System.Windows.Forms.Label
    Friend WithEvents txtCustAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCustCity As System.Windows.Forms.Label
    Friend WithEvents txtCustCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCustST As System.Windows.Forms.Label
    Friend WithEvents txtCustST As System.Windows.Forms.TextBox
    Friend WithEvents lblCustZip As System.Windows.Forms.Label
    Friend WithEvents txtCustZip As System.Windows.Forms.TextBox
    Friend WithEvents lblCustPhone As System.Windows.Forms.Label
    Friend WithEvents txtCustPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblDLExpireDate As System.Windows.Forms.Label
    Friend WithEvents txtDLExpireDate As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
