<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPicture
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents picPicture As System.Windows.Forms.PictureBox
    Friend WithEvents btnTakePicture As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnTakePicture = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tbSaveAs = New System.Windows.Forms.ToolStripButton
        Me.tbPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tbRotate = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tbFlip = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSeparator
        Me.tbLaunchViewer = New System.Windows.Forms.ToolStripButton
        Me.picPicture = New System.Windows.Forms.PictureBox
        Me.ToolStrip1.SuspendLayout()
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnTakePicture
        '
        Me.btnTakePicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTakePicture.Location = New System.Drawing.Point(10, 307)
        Me.btnTakePicture.Name = "btnTakePicture"
        Me.btnTakePicture.Size = New System.Drawing.Size(96, 27)
        Me.btnTakePicture.TabIndex = 15
        Me.btnTakePicture.Text = "Take Picture"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(207, 307)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 27)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbSaveAs, Me.tbPrint, Me.ToolStripSeparator2, Me.tbRotate, Me.ToolStripSeparator1, Me.tbFlip, Me.ToolStripButton1, Me.tbLaunchViewer})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(312, 25)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbSaveAs
        '
        Me.tbSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbSaveAs.Image = My.Resources.ImageResource16.save
        Me.tbSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSaveAs.Name = "tbSaveAs"
        Me.tbSaveAs.Size = New System.Drawing.Size(23, 22)
        Me.tbSaveAs.Text = "Save Image As..."
        '
        'tbPrint
        '
        Me.tbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbPrint.Image = My.Resources.ImageResource16.print
        Me.tbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Size = New System.Drawing.Size(23, 22)
        Me.tbPrint.Text = "Print Image to Printer..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tbRotate
        '
        Me.tbRotate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRotate.Image = My.Resources.Resources.Retry
        Me.tbRotate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRotate.Name = "tbRotate"
        Me.tbRotate.Size = New System.Drawing.Size(23, 22)
        Me.tbRotate.Text = "Rotate Image 90 Degrees"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tbFlip
        '
        Me.tbFlip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbFlip.Image = My.Resources.Resources.FillRight
        Me.tbFlip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbFlip.Name = "tbFlip"
        Me.tbFlip.Size = New System.Drawing.Size(23, 22)
        Me.tbFlip.Text = "Flip Image"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(6, 25)
        '
        'tbLaunchViewer
        '
        Me.tbLaunchViewer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbLaunchViewer.Image = My.Resources.Resources.NewWindow
        Me.tbLaunchViewer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbLaunchViewer.Name = "tbLaunchViewer"
        Me.tbLaunchViewer.Size = New System.Drawing.Size(23, 22)
        Me.tbLaunchViewer.Text = "View Image In External Viewer"
        '
        'picPicture
        '
        Me.picPicture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPicture.BackColor = System.Drawing.Color.Transparent
        Me.picPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPicture.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPicture.Location = New System.Drawing.Point(0, 32)
        Me.picPicture.Name = "picPicture"
        Me.picPicture.Size = New System.Drawing.Size(312, 247)
        Me.picPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPicture.TabIndex = 14
        Me.picPicture.TabStop = False
        Me.picPicture.Tag = "nc"
        '
        'frmPicture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(312, 342)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnTakePicture)
        Me.Controls.Add(Me.picPicture)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(120, 115)
        Me.Name = "frmPicture"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "nc"
        Me.Text = "Picture"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbRotate As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbFlip As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbLaunchViewer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbPrint As System.Windows.Forms.ToolStripButton
End Class
