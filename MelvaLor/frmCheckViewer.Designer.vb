<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckViewer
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
        Me.lbl1 = New System.Windows.Forms.Label
        Me.picCheckS1 = New System.Windows.Forms.PictureBox
        Me.lbl2 = New System.Windows.Forms.Label
        Me.picCheckS2 = New System.Windows.Forms.PictureBox
        Me.btnOK = New System.Windows.Forms.Button
        CType(Me.picCheckS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCheckS2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(12, 12)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(560, 240)
        Me.lbl1.TabIndex = 3
        Me.lbl1.Text = "No front image"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl1.Visible = False
        '
        'picCheckS1
        '
        Me.picCheckS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCheckS1.Location = New System.Drawing.Point(12, 12)
        Me.picCheckS1.Name = "picCheckS1"
        Me.picCheckS1.Size = New System.Drawing.Size(560, 240)
        Me.picCheckS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCheckS1.TabIndex = 1
        Me.picCheckS1.TabStop = False
        '
        'lbl2
        '
        Me.lbl2.Location = New System.Drawing.Point(12, 258)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(560, 240)
        Me.lbl2.TabIndex = 4
        Me.lbl2.Text = "No back image"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl2.Visible = False
        '
        'picCheckS2
        '
        Me.picCheckS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCheckS2.Location = New System.Drawing.Point(12, 258)
        Me.picCheckS2.Name = "picCheckS2"
        Me.picCheckS2.Size = New System.Drawing.Size(560, 240)
        Me.picCheckS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCheckS2.TabIndex = 2
        Me.picCheckS2.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(497, 506)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmCheckViewer
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(584, 541)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.picCheckS1)
        Me.Controls.Add(Me.picCheckS2)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckViewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Check Image"
        CType(Me.picCheckS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCheckS2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents picCheckS1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents picCheckS2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
