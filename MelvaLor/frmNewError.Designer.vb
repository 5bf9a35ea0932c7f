<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewError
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewError))
        Me.btnDetails = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkSendError = New System.Windows.Forms.CheckBox
        Me.txtError = New System.Windows.Forms.TextBox
        Me.btnContinue = New System.Windows.Forms.Button
        Me.lblError = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lnkCheckOnline = New System.Windows.Forms.LinkLabel
        Me.btnCheckOnline = New System.Windows.Forms.Button
        Me.btnOnlineHelp = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDetails
        '
        resources.ApplyResources(Me.btnDetails, "btnDetails")
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'chkSendError
        '
        resources.ApplyResources(Me.chkSendError, "chkSendError")
        Me.chkSendError.BackColor = System.Drawing.Color.Transparent
        Me.chkSendError.ForeColor = System.Drawing.Color.Black
        Me.chkSendError.Name = "chkSendError"
        Me.chkSendError.Tag = "nc"
        Me.chkSendError.UseVisualStyleBackColor = False
        '
        'txtError
        '
        Me.txtError.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.txtError, "txtError")
        Me.txtError.Name = "txtError"
        Me.txtError.ReadOnly = True
        '
        'btnContinue
        '
        Me.btnContinue.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnContinue, "btnContinue")
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblError, "lblError")
        Me.lblError.Name = "lblError"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.MelvaLor.My.Resources.Resources.Error3333
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'lnkCheckOnline
        '
        resources.ApplyResources(Me.lnkCheckOnline, "lnkCheckOnline")
        Me.lnkCheckOnline.Name = "lnkCheckOnline"
        Me.lnkCheckOnline.TabStop = True
        '
        'btnCheckOnline
        '
        resources.ApplyResources(Me.btnCheckOnline, "btnCheckOnline")
        Me.btnCheckOnline.Name = "btnCheckOnline"
        Me.btnCheckOnline.UseVisualStyleBackColor = True
        '
        'btnOnlineHelp
        '
        resources.ApplyResources(Me.btnOnlineHelp, "btnOnlineHelp")
        Me.btnOnlineHelp.Name = "btnOnlineHelp"
        Me.btnOnlineHelp.UseVisualStyleBackColor = True
        '
        'frmNewError
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnContinue
        Me.Controls.Add(Me.btnOnlineHelp)
        Me.Controls.Add(Me.btnCheckOnline)
        Me.Controls.Add(Me.lnkCheckOnline)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.chkSendError)
        Me.Controls.Add(Me.txtError)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewError"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkSendError As System.Windows.Forms.CheckBox
    Friend WithEvents txtError As System.Windows.Forms.TextBox
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents lnkCheckOnline As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCheckOnline As System.Windows.Forms.Button
    Friend WithEvents btnOnlineHelp As System.Windows.Forms.Button
End Class
