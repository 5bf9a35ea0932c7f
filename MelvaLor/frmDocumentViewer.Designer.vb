<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentViewer
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocumentViewer))
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDocumentName = New System.Windows.Forms.TextBox()
        Me.txtDateAdded = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.p1 = New System.Windows.Forms.Panel()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnManage = New System.Windows.Forms.Button()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.XPanderList1 = New XPanderControl.XPanderList()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPanderList1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picImage
        '
        resources.ApplyResources(Me.picImage, "picImage")
        Me.picImage.BackColor = System.Drawing.Color.White
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Cursor = System.Windows.Forms.Cursors.Help
        Me.picImage.Name = "picImage"
        Me.picImage.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'txtDocumentName
        '
        resources.ApplyResources(Me.txtDocumentName, "txtDocumentName")
        Me.txtDocumentName.Name = "txtDocumentName"
        Me.txtDocumentName.ReadOnly = True
        '
        'txtDateAdded
        '
        resources.ApplyResources(Me.txtDateAdded, "txtDateAdded")
        Me.txtDateAdded.Name = "txtDateAdded"
        Me.txtDateAdded.ReadOnly = True
        '
        'txtDescription
        '
        resources.ApplyResources(Me.txtDescription, "txtDescription")
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        '
        'p1
        '
        resources.ApplyResources(Me.p1, "p1")
        Me.p1.BackColor = System.Drawing.Color.LightGray
        Me.p1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.p1.Name = "p1"
        '
        'btnPrevious
        '
        resources.ApplyResources(Me.btnPrevious, "btnPrevious")
        Me.btnPrevious.Image = My.Resources.ImageResource32.arrowleft
        Me.btnPrevious.Name = "btnPrevious"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnPrevious, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnPrevious.SuperTooltip"), resources.GetString("btnPrevious.SuperTooltip1"), resources.GetString("btnPrevious.SuperTooltip2"), CType(resources.GetObject("btnPrevious.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnPrevious.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnPrevious.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnView
        '
        resources.ApplyResources(Me.btnView, "btnView")
        Me.btnView.Image = My.Resources.ImageResource32.search3
        Me.btnView.Name = "btnView"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnView, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnView.SuperTooltip"), resources.GetString("btnView.SuperTooltip1"), resources.GetString("btnView.SuperTooltip2"), CType(resources.GetObject("btnView.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnView.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnView.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnView.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        resources.ApplyResources(Me.btnNext, "btnNext")
        Me.btnNext.Image = My.Resources.ImageResource32.arrowright
        Me.btnNext.Name = "btnNext"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnNext, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnNext.SuperTooltip"), resources.GetString("btnNext.SuperTooltip1"), resources.GetString("btnNext.SuperTooltip2"), CType(resources.GetObject("btnNext.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnNext.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnNext.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Name = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnManage
        '
        resources.ApplyResources(Me.btnManage, "btnManage")
        Me.btnManage.Name = "btnManage"
        Me.btnManage.UseVisualStyleBackColor = True
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "XXXXXXXX-XXXX-XXXX-XXXX-XXXXXXXXXXXX"
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.btnManage)
        Me.XPanderList1.Controls.Add(Me.picImage)
        Me.XPanderList1.Controls.Add(Me.btnClose)
        Me.XPanderList1.Controls.Add(Me.Label1)
        Me.XPanderList1.Controls.Add(Me.btnNext)
        Me.XPanderList1.Controls.Add(Me.Label2)
        Me.XPanderList1.Controls.Add(Me.btnView)
        Me.XPanderList1.Controls.Add(Me.Label3)
        Me.XPanderList1.Controls.Add(Me.btnPrevious)
        Me.XPanderList1.Controls.Add(Me.txtDocumentName)
        Me.XPanderList1.Controls.Add(Me.p1)
        Me.XPanderList1.Controls.Add(Me.txtDateAdded)
        Me.XPanderList1.Controls.Add(Me.txtDescription)
        Me.XPanderList1.Name = "XPanderList1"
        '
        'frmDocumentViewer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.XPanderList1)
        Me.DoubleBuffered = True
        Me.Name = "frmDocumentViewer"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPanderList1.ResumeLayout(False)
        Me.XPanderList1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDocumentName As System.Windows.Forms.TextBox
    Friend WithEvents txtDateAdded As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents p1 As System.Windows.Forms.Panel
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnManage As System.Windows.Forms.Button
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
End Class
