<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCDBurn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCDBurn))
        Me.XPanderList1 = New XPanderControl.XPanderList()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnStartBurn = New System.Windows.Forms.Button()
        Me.XPander1 = New XPanderControl.XPander()
        Me.sbrMain = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboDrives = New System.Windows.Forms.ComboBox()
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.XPanderList1.SuspendLayout()
        Me.XPander1.SuspendLayout()
        Me.SuspendLayout()
        '
        'XPanderList1
        '
        resources.ApplyResources(Me.XPanderList1, "XPanderList1")
        Me.XPanderList1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.XPanderList1.Controls.Add(Me.btnCancel)
        Me.XPanderList1.Controls.Add(Me.btnStartBurn)
        Me.XPanderList1.Controls.Add(Me.XPander1)
        Me.XPanderList1.Name = "XPanderList1"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnStartBurn
        '
        resources.ApplyResources(Me.btnStartBurn, "btnStartBurn")
        Me.btnStartBurn.BackColor = System.Drawing.Color.White
        Me.btnStartBurn.Name = "btnStartBurn"
        Me.btnStartBurn.UseVisualStyleBackColor = False
        '
        'XPander1
        '
        resources.ApplyResources(Me.XPander1, "XPander1")
        Me.XPander1.Animated = False
        Me.XPander1.AnimationTime = 100
        Me.XPander1.BackColor = System.Drawing.Color.Transparent
        Me.XPander1.BorderStyle = System.Windows.Forms.Border3DStyle.[Flat]
        Me.XPander1.CanToggle = False
        Me.XPander1.CaptionCurveRadius = 7
        Me.XPander1.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander1.CaptionHeight = 25
        Me.XPander1.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander1.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander1.CaptionText = "Details"
        Me.XPander1.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander1.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander1.CollapsedHighlightImage = CType(resources.GetObject("XPander1.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander1.CollapsedImage = CType(resources.GetObject("XPander1.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander1.Controls.Add(Me.sbrMain)
        Me.XPander1.Controls.Add(Me.Label1)
        Me.XPander1.Controls.Add(Me.cboDrives)
        Me.XPander1.DrawBorder = False
        Me.XPander1.ExpandedHeight = 145
        Me.XPander1.ExpandedHighlightImage = CType(resources.GetObject("XPander1.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander1.ExpandedImage = CType(resources.GetObject("XPander1.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander1.Image = Nothing
        Me.XPander1.ImageOffset = 10
        Me.XPander1.Name = "XPander1"
        Me.XPander1.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander1.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander1.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander1.ShowTooltips = True
        Me.XPander1.Tag = 0
        Me.XPander1.TooltipText = Nothing
        '
        'sbrMain
        '
        resources.ApplyResources(Me.sbrMain, "sbrMain")
        Me.sbrMain.Name = "sbrMain"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cboDrives
        '
        Me.cboDrives.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDrives.FormattingEnabled = True
        resources.ApplyResources(Me.cboDrives, "cboDrives")
        Me.cboDrives.Name = "cboDrives"
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'frmCDBurn
        '
        Me.AcceptButton = Me.btnStartBurn
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.XPanderList1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCDBurn"
        Me.ShowInTaskbar = False
        Me.XPanderList1.ResumeLayout(False)
        Me.XPander1.ResumeLayout(False)
        Me.XPander1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnStartBurn As System.Windows.Forms.Button
    Friend WithEvents XPander1 As XPanderControl.XPander
    Friend WithEvents cboDrives As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sbrMain As System.Windows.Forms.Label
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
End Class
