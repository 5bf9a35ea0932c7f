<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReminder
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
        Me.lblReminder = New System.Windows.Forms.Label
        Me.lblRemindMe = New System.Windows.Forms.Label
        Me.cboReminder = New System.Windows.Forms.ComboBox
        Me.btn1 = New System.Windows.Forms.Button
        Me.btn2 = New System.Windows.Forms.Button
        Me.btn3 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblReminder
        '
        Me.lblReminder.Location = New System.Drawing.Point(12, 12)
        Me.lblReminder.Name = "lblReminder"
        Me.lblReminder.Size = New System.Drawing.Size(360, 70)
        Me.lblReminder.TabIndex = 5
        Me.lblReminder.Text = "lblReminder"
        '
        'lblRemindMe
        '
        Me.lblRemindMe.AutoSize = True
        Me.lblRemindMe.Location = New System.Drawing.Point(12, 93)
        Me.lblRemindMe.Name = "lblRemindMe"
        Me.lblRemindMe.Size = New System.Drawing.Size(85, 13)
        Me.lblRemindMe.TabIndex = 4
        Me.lblRemindMe.Text = "Remind me again:"
        '
        'cboReminder
        '
        Me.cboReminder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReminder.FormattingEnabled = True
        Me.cboReminder.Location = New System.Drawing.Point(112, 90)
        Me.cboReminder.Name = "cboReminder"
        Me.cboReminder.Size = New System.Drawing.Size(130, 21)
        Me.cboReminder.TabIndex = 3
        '
        'btn1
        '
        Me.btn1.Location = New System.Drawing.Point(135, 124)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(75, 23)
        Me.btn1.TabIndex = 0
        Me.btn1.Text = "OK"
        Me.btn1.UseVisualStyleBackColor = True
        '
        'btn2
        '
        Me.btn2.Location = New System.Drawing.Point(216, 124)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(75, 23)
        Me.btn2.TabIndex = 1
        Me.btn2.Text = "Yes"
        Me.btn2.UseVisualStyleBackColor = True
        '
        'btn3
        '
        Me.btn3.Location = New System.Drawing.Point(297, 124)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(75, 23)
        Me.btn3.TabIndex = 2
        Me.btn3.Text = "Cancel"
        Me.btn3.UseVisualStyleBackColor = True
        '
        'frmReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn3
        Me.ClientSize = New System.Drawing.Size(384, 159)
        Me.Controls.Add(Me.lblReminder)
        Me.Controls.Add(Me.lblRemindMe)
        Me.Controls.Add(Me.cboReminder)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReminder"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reminder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblReminder As System.Windows.Forms.Label
    Friend WithEvents lblRemindMe As System.Windows.Forms.Label
    Friend WithEvents cboReminder As System.Windows.Forms.ComboBox
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
End Class
