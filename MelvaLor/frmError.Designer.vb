<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmError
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmError))
        Me.XPanderList1 = New XPanderControl.XPanderList
        Me.xDetails = New XPanderControl.XPander
        Me.chkSendError = New System.Windows.Forms.CheckBox
        Me.txtError = New System.Windows.Forms.TextBox
        Me.lblError = New System.Windows.Forms.Label
        Me.XPanderList3 = New XPanderControl.XPanderList
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.XPanderList2 = New XPanderControl.XPanderList
        Me.picCheckSolution = New System.Windows.Forms.PictureBox
        Me.picCancel = New System.Windows.Forms.PictureBox
        Me.btnCheckSolution = New System.Windows.Forms.Button
        Me.picContinue = New System.Windows.Forms.PictureBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnContinue = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.XPanderList1.SuspendLayout()
        Me.xDetails.SuspendLayout()
        Me.XPanderList3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPanderList2.SuspendLayout()
        CType(Me.picCheckSolution, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picContinue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.xDetails)
        Me.XPanderList1.Controls.Add(Me.XPanderList3)
        Me.XPanderList1.Controls.Add(Me.XPanderList2)
        Me.XPanderList1.Name = "XPanderList1"
        '
        'xDetails
        '
        resources.ApplyResources(Me.xDetails, "xDetails")
        Me.xDetails.Animated = True
        Me.xDetails.AnimationTime = 100
        Me.xDetails.BackColor = System.Drawing.Color.Transparent
        Me.xDetails.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.xDetails.CanToggle = False
        Me.xDetails.CaptionCurveRadius = 7
        Me.xDetails.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.xDetails.CaptionHeight = 25
        Me.xDetails.CaptionLeftColor = System.Drawing.Color.White
        Me.xDetails.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.xDetails.CaptionText = "Problem details"
        Me.xDetails.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.xDetails.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xDetails.CollapsedHighlightImage = CType(resources.GetObject("xDetails.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.xDetails.CollapsedImage = CType(resources.GetObject("xDetails.CollapsedImage"), System.Drawing.Bitmap)
        Me.xDetails.Controls.Add(Me.chkSendError)
        Me.xDetails.Controls.Add(Me.txtError)
        Me.xDetails.Controls.Add(Me.lblError)
        Me.xDetails.DrawBorder = True
        Me.xDetails.ExpandedHeight = 130
        Me.xDetails.ExpandedHighlightImage = CType(resources.GetObject("xDetails.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.xDetails.ExpandedImage = CType(resources.GetObject("xDetails.ExpandedImage"), System.Drawing.Bitmap)
        Me.xDetails.Image = Nothing
        Me.xDetails.ImageOffset = 10
        Me.xDetails.Name = "xDetails"
        Me.xDetails.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.xDetails.PaneOutlineColor = System.Drawing.Color.White
        Me.xDetails.PaneTopLeftColor = System.Drawing.Color.White
        Me.xDetails.ShowTooltips = True
        Me.xDetails.Tag = 0
        Me.xDetails.TooltipText = Nothing
        '
        'chkSendError
        '
        resources.ApplyResources(Me.chkSendError, "chkSendError")
        Me.chkSendError.ForeColor = System.Drawing.Color.Red
        Me.chkSendError.Name = "chkSendError"
        Me.chkSendError.Tag = "nc"
        Me.chkSendError.UseVisualStyleBackColor = True
        '
        'txtError
        '
        resources.ApplyResources(Me.txtError, "txtError")
        Me.txtError.Name = "txtError"
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblError, "lblError")
        Me.lblError.Name = "lblError"
        '
        'XPanderList3
        '
        resources.ApplyResources(Me.XPanderList3, "XPanderList3")
        Me.XPanderList3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XPanderList3.BackColorDark = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XPanderList3.BackColorLight = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPanderList3.Controls.Add(Me.PictureBox1)
        Me.XPanderList3.Controls.Add(Me.Label1)
        Me.XPanderList3.Controls.Add(Me.Label3)
        Me.XPanderList3.Name = "XPanderList3"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'XPanderList2
        '
        resources.ApplyResources(Me.XPanderList2, "XPanderList2")
        Me.XPanderList2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XPanderList2.BackColorDark = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XPanderList2.BackColorLight = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPanderList2.Controls.Add(Me.picCheckSolution)
        Me.XPanderList2.Controls.Add(Me.picCancel)
        Me.XPanderList2.Controls.Add(Me.btnCheckSolution)
        Me.XPanderList2.Controls.Add(Me.picContinue)
        Me.XPanderList2.Controls.Add(Me.btnCancel)
        Me.XPanderList2.Controls.Add(Me.btnContinue)
        Me.XPanderList2.Controls.Add(Me.PictureBox4)
        Me.XPanderList2.Controls.Add(Me.PictureBox5)
        Me.XPanderList2.Controls.Add(Me.PictureBox6)
        Me.XPanderList2.Name = "XPanderList2"
        '
        'picCheckSolution
        '
        Me.picCheckSolution.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.picCheckSolution, "picCheckSolution")
        Me.picCheckSolution.Name = "picCheckSolution"
        Me.picCheckSolution.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.picCancel, "picCancel")
        Me.picCancel.Name = "picCancel"
        Me.picCancel.TabStop = False
        '
        'btnCheckSolution
        '
        Me.btnCheckSolution.AutoEllipsis = True
        resources.ApplyResources(Me.btnCheckSolution, "btnCheckSolution")
        Me.btnCheckSolution.BackColor = System.Drawing.Color.Transparent
        Me.btnCheckSolution.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnCheckSolution.FlatAppearance.BorderSize = 0
        Me.btnCheckSolution.Name = "btnCheckSolution"
        Me.btnCheckSolution.UseVisualStyleBackColor = False
        '
        'picContinue
        '
        Me.picContinue.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.picContinue, "picContinue")
        Me.picContinue.Name = "picContinue"
        Me.picContinue.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.AutoEllipsis = True
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnContinue
        '
        resources.ApplyResources(Me.btnContinue, "btnContinue")
        Me.btnContinue.BackColor = System.Drawing.Color.Transparent
        Me.btnContinue.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnContinue.FlatAppearance.BorderSize = 0
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'frmError
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.XPanderList1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmError"
        Me.ShowInTaskbar = False
        Me.XPanderList1.ResumeLayout(False)
        Me.xDetails.ResumeLayout(False)
        Me.xDetails.PerformLayout()
        Me.XPanderList3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPanderList2.ResumeLayout(False)
        CType(Me.picCheckSolution, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picContinue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
    Friend WithEvents XPanderList2 As XPanderControl.XPanderList
    Friend WithEvents XPanderList3 As XPanderControl.XPanderList
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents picCheckSolution As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents btnCheckSolution As System.Windows.Forms.Button
    Friend WithEvents picContinue As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents xDetails As XPanderControl.XPander
    Friend WithEvents txtError As System.Windows.Forms.TextBox
    Friend WithEvents chkSendError As System.Windows.Forms.CheckBox
End Class
