<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerDocsManager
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomerDocsManager))
        Me.lvDocuments = New System.Windows.Forms.ListView
        Me.colDocumentName = New System.Windows.Forms.ColumnHeader
        Me.colDateAdded = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxmnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxmnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxmnuDeleteAll = New System.Windows.Forms.ToolStripMenuItem
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        Me.XPanderList1 = New XPanderControl.XPanderList
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XPanderList1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvDocuments
        '
        resources.ApplyResources(Me.lvDocuments, "lvDocuments")
        Me.lvDocuments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDocumentName, Me.colDateAdded, Me.colDescription})
        Me.lvDocuments.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvDocuments.FullRowSelect = True
        Me.lvDocuments.GridLines = True
        Me.lvDocuments.HideSelection = False
        Me.lvDocuments.Name = "lvDocuments"
        Me.lvDocuments.UseCompatibleStateImageBehavior = False
        Me.lvDocuments.View = System.Windows.Forms.View.Details
        '
        'colDocumentName
        '
        resources.ApplyResources(Me.colDocumentName, "colDocumentName")
        '
        'colDateAdded
        '
        resources.ApplyResources(Me.colDateAdded, "colDateAdded")
        '
        'colDescription
        '
        resources.ApplyResources(Me.colDescription, "colDescription")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmnuAdd, Me.ToolStripMenuItem3, Me.ctxmnuView, Me.ToolStripMenuItem4, Me.ctxmnuDelete, Me.ToolStripMenuItem1, Me.ctxmnuDeleteAll})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'ctxmnuAdd
        '
        Me.ctxmnuAdd.Image = My.Resources.ImageResource16.plus
        Me.ctxmnuAdd.Name = "ctxmnuAdd"
        resources.ApplyResources(Me.ctxmnuAdd, "ctxmnuAdd")
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'ctxmnuView
        '
        resources.ApplyResources(Me.ctxmnuView, "ctxmnuView")
        Me.ctxmnuView.Image = My.Resources.ImageResource16.search3
        Me.ctxmnuView.Name = "ctxmnuView"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        '
        'ctxmnuDelete
        '
        resources.ApplyResources(Me.ctxmnuDelete, "ctxmnuDelete")
        Me.ctxmnuDelete.Image = My.Resources.ImageResource16.delete
        Me.ctxmnuDelete.Name = "ctxmnuDelete"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'ctxmnuDeleteAll
        '
        Me.ctxmnuDeleteAll.Image = My.Resources.Resources.x3d
        Me.ctxmnuDeleteAll.Name = "ctxmnuDeleteAll"
        resources.ApplyResources(Me.ctxmnuDeleteAll, "ctxmnuDeleteAll")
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
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.Image = My.Resources.ImageResource32.plus
        Me.btnAdd.Name = "btnAdd"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnAdd, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnAdd.SuperTooltip"), resources.GetString("btnAdd.SuperTooltip1"), resources.GetString("btnAdd.SuperTooltip2"), CType(resources.GetObject("btnAdd.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnAdd.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnAdd.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        resources.ApplyResources(Me.btnDelete, "btnDelete")
        Me.btnDelete.Image = My.Resources.ImageResource32.delete
        Me.btnDelete.Name = "btnDelete"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnDelete, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnDelete.SuperTooltip"), resources.GetString("btnDelete.SuperTooltip1"), resources.GetString("btnDelete.SuperTooltip2"), CType(resources.GetObject("btnDelete.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnDelete.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnDelete.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        resources.ApplyResources(Me.btnClose, "btnClose")
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Name = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnView
        '
        resources.ApplyResources(Me.btnView, "btnView")
        Me.btnView.Image = My.Resources.ImageResource32.search3
        Me.btnView.Name = "btnView"
        Me.SuperTooltip1.SetSuperTooltip(Me.btnView, New DevComponents.DotNetBar.SuperTooltipInfo(resources.GetString("btnView.SuperTooltip"), resources.GetString("btnView.SuperTooltip1"), resources.GetString("btnView.SuperTooltip2"), CType(resources.GetObject("btnView.SuperTooltip3"), System.Drawing.Image), CType(resources.GetObject("btnView.SuperTooltip4"), System.Drawing.Image), CType(resources.GetObject("btnView.SuperTooltip5"), DevComponents.DotNetBar.eTooltipColor)))
        Me.btnView.UseVisualStyleBackColor = True
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.lvDocuments)
        Me.XPanderList1.Controls.Add(Me.btnView)
        Me.XPanderList1.Controls.Add(Me.picImage)
        Me.XPanderList1.Controls.Add(Me.btnClose)
        Me.XPanderList1.Controls.Add(Me.btnAdd)
        Me.XPanderList1.Controls.Add(Me.btnDelete)
        Me.XPanderList1.Name = "XPanderList1"
        '
        'frmCustomerDocsManager
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.Controls.Add(Me.XPanderList1)
        Me.DoubleBuffered = True
        Me.Name = "frmCustomerDocsManager"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XPanderList1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvDocuments As System.Windows.Forms.ListView
    Friend WithEvents colDocumentName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateAdded As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxmnuDeleteAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxmnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
End Class
