<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrawerList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDrawerList))
        Me.lvDrawers = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmnuOpenDrawer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmnuCloseDrawer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxmnuAddFundsToDrawer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmnuRemoveFundsFromDrawer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvDrawers
        '
        resources.ApplyResources(Me.lvDrawers, "lvDrawers")
        Me.lvDrawers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader6, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvDrawers.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvDrawers.FullRowSelect = True
        Me.lvDrawers.GridLines = True
        Me.lvDrawers.HideSelection = False
        Me.lvDrawers.Name = "lvDrawers"
        Me.lvDrawers.UseCompatibleStateImageBehavior = False
        Me.lvDrawers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmnuOpenDrawer, Me.ctxmnuCloseDrawer, Me.ToolStripMenuItem1, Me.ctxmnuAddFundsToDrawer, Me.ctxmnuRemoveFundsFromDrawer})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'ctxmnuOpenDrawer
        '
        Me.ctxmnuOpenDrawer.Image = My.Resources.ImageResource16.open_folder
        Me.ctxmnuOpenDrawer.Name = "ctxmnuOpenDrawer"
        resources.ApplyResources(Me.ctxmnuOpenDrawer, "ctxmnuOpenDrawer")
        '
        'ctxmnuCloseDrawer
        '
        Me.ctxmnuCloseDrawer.Name = "ctxmnuCloseDrawer"
        resources.ApplyResources(Me.ctxmnuCloseDrawer, "ctxmnuCloseDrawer")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'ctxmnuAddFundsToDrawer
        '
        Me.ctxmnuAddFundsToDrawer.Image = My.Resources.ImageResource16.plus
        Me.ctxmnuAddFundsToDrawer.Name = "ctxmnuAddFundsToDrawer"
        resources.ApplyResources(Me.ctxmnuAddFundsToDrawer, "ctxmnuAddFundsToDrawer")
        '
        'ctxmnuRemoveFundsFromDrawer
        '
        Me.ctxmnuRemoveFundsFromDrawer.Image = My.Resources.ImageResource16.delete
        Me.ctxmnuRemoveFundsFromDrawer.Name = "ctxmnuRemoveFundsFromDrawer"
        resources.ApplyResources(Me.ctxmnuRemoveFundsFromDrawer, "ctxmnuRemoveFundsFromDrawer")
        '
        'frmDrawerList
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lvDrawers)
        Me.KeyPreview = True
        Me.Name = "frmDrawerList"
        Me.ShowInTaskbar = False
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvDrawers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxmnuCloseDrawer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmnuOpenDrawer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxmnuAddFundsToDrawer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmnuRemoveFundsFromDrawer As System.Windows.Forms.ToolStripMenuItem

End Class
