Partial Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanWizard))
        Me.wpCustomerID.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCustomerID.TabIndex = 14
        '
        'XPicture
        '
        Me.XPicture.Animated = False
        Me.XPicture.AnimationTime = 100
        Me.XPicture.BackColor = System.Drawing.Color.Transparent
        Me.XPicture.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPicture.CanToggle = False
        Me.XPicture.CaptionCurveRadius = 7
        Me.XPicture.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPicture.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.SingleLine
        Me.XPicture.CaptionHeight = 25
        Me.XPicture.CaptionLeftColor = System.Drawing.Color.White
        Me.XPicture.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPicture.CaptionText = "Customer ID"
        Me.XPicture.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPicture.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPicture.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPicture.CollapsedHighlightImage = CType(resources.GetObject("XPicture.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPicture.CollapsedImage = CType(resources.GetObject("XPicture.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPicture.Controls.Add(Me.btnClearCustomerID)
        Me.XPicture.Controls.Add(Me.btnScanCustomerID)
        Me.XPicture.Controls.Add(Me.picCustomerID)
        Me.XPicture.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPicture.DrawBorder = False
        Me.XPicture.ExpandedHeight = 571
        Me.XPicture.ExpandedHighlightImage = CType(resources.GetObject("XPicture.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPicture.ExpandedImage = CType(resources.GetObject("XPicture.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPicture.Image = Nothing
        Me.XPicture.ImageOffset = 10
        Me.XPicture.Location = New System.Drawing.Point(0, 97)
        Me.XPicture.Margin = New System.Windows.Forms.Padding(4)
        Me.XPicture.Name = "XPicture"
        Me.XPicture.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPicture.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPicture.PaneOutlineColor = System.Drawing.Color.White
        Me.XPicture.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPicture.ShowTooltips = True
        Me.XPicture.Size = New System.Drawing.Size(677, 571)
        Me.XPicture.TabIndex = 194
        Me.XPicture.Tag = "NC"
        Me.XPicture.TooltipText = Nothing
        '
        'btnClearCustomerID
        '
        Me.btnClearCustomerID.BackColor = System.Drawing.Color.White
        Me.btnClearCustomerID.Image = My.Resources.Resources.x3d
        Me.btnClearCustomerID.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearCustomerID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearCustomerID.Location = New System.Drawing.Point(624, 0)
        Me.btnClearCustomerID.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearCustomerID.Name = "btnClearCustomerID"
        Me.btnClearCustomerID.Size = New System.Drawing.Size(53, 25)
        Me.btnClearCustomerID.TabIndex = 247
        Me.btnClearCustomerID.UseVisualStyleBackColor = False
        '
        'btnScanCustomerID
        '
        Me.btnScanCustomerID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnScanCustomerID.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnScanCustomerID.Location = New System.Drawing.Point(497, 511)
        Me.btnScanCustomerID.Name = "btnScanCustomerID"
        Me.btnScanCustomerID.Size = New System.Drawing.Size(90, 23)
        Me.btnScanCustomerID.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnScanCustomerID.TabIndex = 228
        Me.btnScanCustomerID.Text = "Scan ID"
        '
        'picCustomerID
        '
        Me.picCustomerID.BackColor = System.Drawing.Color.White
        Me.picCustomerID.Location = New System.Drawing.Point(89, 66)
        Me.picCustomerID.Name = "picCustomerID"
        Me.picCustomerID.Size = New System.Drawing.Size(498, 439)
        Me.picCustomerID.TabIndex = 0
        Me.picCustomerID.TabStop = False
        '
        'XPander14
        '
        Me.XPander14.Animated = False
        Me.XPander14.AnimationTime = 100
        Me.XPander14.BackColor = System.Drawing.Color.Transparent
        Me.XPander14.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander14.CanToggle = False
        Me.XPander14.CaptionCurveRadius = 7
        Me.XPander14.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander14.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.SingleLine
        Me.XPander14.CaptionHeight = 25
        Me.XPander14.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander14.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander14.CaptionText = "Instructions"
        Me.XPander14.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander14.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander14.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander14.CollapsedHighlightImage = CType(resources.GetObject("XPander14.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander14.CollapsedImage = CType(resources.GetObject("XPander14.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander14.Controls.Add(Me.TextBoxX17)
        Me.XPander14.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander14.DrawBorder = False
        Me.XPander14.ExpandedHeight = 97
        Me.XPander14.ExpandedHighlightImage = CType(resources.GetObject("XPander14.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander14.ExpandedImage = CType(resources.GetObject("XPander14.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander14.Image = Nothing
        Me.XPander14.ImageOffset = 10
        Me.XPander14.Location = New System.Drawing.Point(0, 0)
        Me.XPander14.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander14.Name = "XPander14"
        Me.XPander14.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander14.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander14.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander14.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander14.ShowTooltips = True
        Me.XPander14.Size = New System.Drawing.Size(677, 97)
        Me.XPander14.TabIndex = 193
        Me.XPander14.Tag = "NC"
        Me.XPander14.TooltipText = Nothing
        '
        'TextBoxX17
        '
        Me.TextBoxX17.BackColor = System.Drawing.Color.White
        Me.TextBoxX17.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxX17.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX17.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxX17.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX17.Multiline = True
        Me.TextBoxX17.Name = "TextBoxX17"
        Me.TextBoxX17.ReadOnly = True
        Me.TextBoxX17.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxX17.Size = New System.Drawing.Size(677, 72)
        Me.TextBoxX17.TabIndex = 0
        Me.TextBoxX17.Text = resources.GetString("TextBoxX17.Text")
        '
        'wpFingerprint
        '
        Me.wpFingerprint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.wpFingerprint.AntiAlias = False
        Me.wpFingerprint.BackColor = System.Drawing.Color.Transparent
        Me.wpFingerprint.Controls.Add(Me.XPander21)
        Me.wpFingerprint.Controls.Add(Me.XPander22)
        Me.wpFingerprint.InteriorPage = False
        Me.wpFingerprint.Location = New System.Drawing.Point(0, 0)
        Me.wpFingerprint.Name = "wpFingerprint"
        Me.wpFingerprint.Size = New System.Drawing.Size(677, 669)
        Me.wpFingerprint.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpFingerprint.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpFingerprint.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpFingerprint.TabIndex = 18
        '
        'XPander21
        '
        Me.XPander21.Animated = False
        Me.XPander21.AnimationTime = 100
        Me.XPander21.BackColor = System.Drawing.Color.Transparent
        Me.XPander21.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander21.CanToggle = False
        Me.XPander21.CaptionCurveRadius = 7
        Me.XPander21.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander21.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.SingleLine
        Me.XPander21.CaptionHeight = 25
        Me.XPander21.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander21.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander21.CaptionText = "Customer Fingerprint"
        Me.XPander21.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander21.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander21.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander21.CollapsedHighlightImage = CType(resources.GetObject("XPander21.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander21.CollapsedImage = CType(resources.GetObject("XPander21.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander21.Controls.Add(Me.btnClearFingerprint)
        Me.XPander21.Controls.Add(Me.btnCaptureFingerprint)
        Me.XPander21.Controls.Add(Me.picFingerprint)
        Me.XPander21.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander21.DrawBorder = False
        Me.XPander21.ExpandedHeight = 571
        Me.XPander21.ExpandedHighlightImage = CType(resources.GetObject("XPander21.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander21.ExpandedImage = CType(resources.GetObject("XPander21.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander21.Image = Nothing
        Me.XPander21.ImageOffset = 10
        Me.XPander21.Location = New System.Drawing.Point(0, 97)
        Me.XPander21.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander21.Name = "XPander21"
        Me.XPander21.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander21.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander21.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander21.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander21.ShowTooltips = True
        Me.XPander21.Size = New System.Drawing.Size(677, 571)
        Me.XPander21.TabIndex = 194
        Me.XPander21.Tag = "NC"
        Me.XPander21.TooltipText = Nothing
        '
        'btnClearFingerprint
        '
        Me.btnClearFingerprint.BackColor = System.Drawing.Color.White
        Me.btnClearFingerprint.Image = My.Resources.Resources.x3d
        Me.btnClearFingerprint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearFingerprint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearFingerprint.Location = New System.Drawing.Point(624, 0)
        Me.btnClearFingerprint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearFingerprint.Name = "btnClearFingerprint"
        Me.btnClearFingerprint.Size = New System.Drawing.Size(53, 25)
        Me.btnClearFingerprint.TabIndex = 247
        Me.btnClearFingerprint.UseVisualStyleBackColor = False
        '
        'btnCaptureFingerprint
        '
        Me.btnCaptureFingerprint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCaptureFingerprint.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnCaptureFingerprint.Location = New System.Drawing.Point(463, 511)
        Me.btnCaptureFingerprint.Name = "btnCaptureFingerprint"
        Me.btnCaptureFingerprint.Size = New System.Drawing.Size(124, 23)
        Me.btnCaptureFingerprint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCaptureFingerprint.TabIndex = 228
        Me.btnCaptureFingerprint.Text = "Capture Fingerprint"
        '
        'picFingerprint
        '
        Me.picFingerprint.BackColor = System.Drawing.Color.White
        Me.picFingerprint.Location = New System.Drawing.Point(89, 66)
        Me.picFingerprint.Name = "picFingerprint"
        Me.picFingerprint.Size = New System.Drawing.Size(498, 439)
        Me.picFingerprint.TabIndex = 0
        Me.picFingerprint.TabStop = False
        '
        'XPander22
        '
        Me.XPander22.Animated = False
        Me.XPander22.AnimationTime = 100
        Me.XPander22.BackColor = System.Drawing.Color.Transparent
        Me.XPander22.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander22.CanToggle = False
        Me.XPander22.CaptionCurveRadius = 7
        Me.XPander22.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander22.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.SingleLine
        Me.XPander22.CaptionHeight = 25
        Me.XPander22.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander22.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander22.CaptionText = "Instructions"
        Me.XPander22.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander22.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander22.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander22.CollapsedHighlightImage = CType(resources.GetObject("XPander22.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander22.CollapsedImage = CType(resources.GetObject("XPander22.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander22.Controls.Add(Me.TextBoxX1)
        Me.XPander22.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander22.DrawBorder = False
        Me.XPander22.ExpandedHeight = 97
        Me.XPander22.ExpandedHighlightImage = CType(resources.GetObject("XPander22.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander22.ExpandedImage = CType(resources.GetObject("XPander22.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander22.Image = Nothing
        Me.XPander22.ImageOffset = 10
        Me.XPander22.Location = New System.Drawing.Point(0, 0)
        Me.XPander22.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander22.Name = "XPander22"
        Me.XPander22.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander22.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander22.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander22.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander22.ShowTooltips = True
        Me.XPander22.Size = New System.Drawing.Size(677, 97)
        Me.XPander22.TabIndex = 193
        Me.XPander22.Tag = "NC"
        Me.XPander22.TooltipText = Nothing
        '
        'TextBoxX1
        '
        Me.TextBoxX1.BackColor = System.Drawing.Color.White
        Me.TextBoxX1.Border.Class = "TextBoxBorder"
        Me.TextBoxX1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxX1.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX1.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxX1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX1.Multiline = True
        Me.TextBoxX1.Name = "TextBoxX1"
        Me.TextBoxX1.ReadOnly = True
        Me.TextBoxX1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxX1.Size = New System.Drawing.Size(677, 72)
        Me.TextBoxX1.TabIndex = 0
        Me.TextBoxX1.Text = resources.GetString("TextBoxX1.Text")
        '
        'wpDocuments
        '
        Me.wpDocuments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.wpDocuments.AntiAlias = False
        Me.wpDocuments.BackColor = System.Drawing.Color.Transparent
        Me.wpDocuments.Controls.Add(Me.XPander19)
        Me.wpDocuments.Controls.Add(Me.XPander20)
        Me.wpDocuments.InteriorPage = False
        Me.wpDocuments.Location = New System.Drawing.Point(0, 0)
        Me.wpDocuments.Name = "wpDocuments"
        Me.wpDocuments.Size = New System.Drawing.Size(677, 669)
        Me.wpDocuments.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpDocuments.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpDocuments.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpDocuments.TabIndex = 17
        '
        'XPander19
        '
        Me.XPander19.Animated = False
        Me.XPander19.AnimationTime = 100
        Me.XPander19.BackColor = System.Drawing.Color.Transparent
        Me.XPander19.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander19.CanToggle = False
        Me.XPander19.CaptionCurveRadius = 7
        Me.XPander19.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander19.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.SingleLine
        Me.XPander19.CaptionHeight = 25
        Me.XPander19.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander19.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander19.CaptionText = "Documents"
        Me.XPander19.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander19.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander19.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander19.CollapsedHighlightImage = CType(resources.GetObject("XPander19.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander19.CollapsedImage = CType(resources.GetObject("XPander19.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander19.Controls.Add(Me.lvDocuments)
        Me.XPander19.Controls.Add(Me.btnScanDocument)
        Me.XPander19.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander19.DrawBorder = False
        Me.XPander19.ExpandedHeight = 571
        Me.XPander19.ExpandedHighlightImage = CType(resources.GetObject("XPander19.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander19.ExpandedImage = CType(resources.GetObject("XPander19.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander19.Image = Nothing
        Me.XPander19.ImageOffset = 10
        Me.XPander19.Location = New System.Drawing.Point(0, 97)
        Me.XPander19.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander19.Name = "XPander19"
        Me.XPander19.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander19.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander19.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander19.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander19.ShowTooltips = True
        Me.XPander19.Size = New System.Drawing.Size(677, 571)
        Me.XPander19.TabIndex = 196
        Me.XPander19.Tag = "NC"
        Me.XPander19.TooltipText = Nothing
        '
        'lvDocuments
        '
        Me.lvDocuments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvDocuments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDocumentName, Me.colDateAdded, Me.colDescription})
        Me.lvDocuments.FullRowSelect = True
        Me.lvDocuments.GridLines = True
        Me.lvDocuments.HideSelection = False
        Me.lvDocuments.Location = New System.Drawing.Point(13, 41)
        Me.lvDocuments.Margin = New System.Windows.Forms.Padding(4)
        Me.lvDocuments.Name = "lvDocuments"
        Me.lvDocuments.Size = New System.Drawing.Size(651, 482)
        Me.lvDocuments.TabIndex = 229
        Me.lvDocuments.UseCompatibleStateImageBehavior = False
        Me.lvDocuments.View = System.Windows.Forms.View.Details
        '
        'colDocumentName
        '
        Me.colDocumentName.Text = "Document Name"
        Me.colDocumentName.Width = 173
        '
        'colDateAdded
        '
        Me.colDateAdded.Text = "Date Added"
        Me.colDateAdded.Width = 142
        '
        'colDescription
        '
        Me.colDescription.Text = "Description"
        Me.colDescription.Width = 329
        '
        'btnScanDocument
        '
        Me.btnScanDocument.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnScanDocument.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnScanDocument.Location = New System.Drawing.Point(574, 530)
        Me.btnScanDocument.Name = "btnScanDocument"
        Me.btnScanDocument.Size = New System.Drawing.Size(90, 26)
        Me.btnScanDocument.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnScanDocument.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnScanDocumentViaPictureCamera, Me.btnScanDocumentViaCheckImageScanner, Me.btnScanDocumentViaIDScanner, Me.btnScanDocumentViaDocumentScanner, Me.btnScanDocumentImportFile})
        Me.btnScanDocument.TabIndex = 228
        Me.btnScanDocument.Text = "Scan"
        '
        'btnScanDocumentViaPictureCamera
        '
        Me.btnScanDocumentViaPictureCamera.GlobalItem = False
        Me.btnScanDocumentViaPictureCamera.Name = "btnScanDocumentViaPictureCamera"
        Me.btnScanDocumentViaPictureCamera.Text = "With Picture Camera"
        '
        'btnScanDocumentViaCheckImageScanner
        '
        Me.btnScanDocumentViaCheckImageScanner.GlobalItem = False
        Me.btnScanDocumentViaCheckImageScanner.Name = "btnScanDocumentViaCheckImageScanner"
        Me.btnScanDocumentViaCheckImageScanner.Text = "With Check Image Scanner"
        '
        'btnScanDocumentViaIDScanner
        '
        Me.btnScanDocumentViaIDScanner.GlobalItem = False
        Me.btnScanDocumentViaIDScanner.Name = "btnScanDocumentViaIDScanner"
        Me.btnScanDocumentViaIDScanner.Text = "With ID/Other Scanner"
        '
        'btnScanDocumentViaDocumentScanner
        '
        Me.btnScanDocumentViaDocumentScanner.GlobalItem = False
        Me.btnScanDocumentViaDocumentScanner.Name = "btnScanDocumentViaDocumentScanner"
        Me.btnScanDocumentViaDocumentScanner.Text = "With Document Scanner"
        '
        'btnScanDocumentImportFile
        '
        Me.btnScanDocumentImportFile.BeginGroup = True
        Me.btnScanDocumentImportFile.GlobalItem = False
        Me.btnScanDocumentImportFile.Name = "btnScanDocumentImportFile"
        Me.btnScanDocumentImportFile.Text = "Import From File..."
        '
        'XPander20
        '
        Me.XPander20.Animated = False
        Me.XPander20.AnimationTime = 100
        Me.XPander20.BackColor = System.Drawing.Color.Transparent
        Me.XPander20.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander20.CanToggle = False
        Me.XPander20.CaptionCurveRadius = 7
        Me.XPander20.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander20.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.SingleLine
        Me.XPander20.CaptionHeight = 25
        Me.XPander20.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander20.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander20.CaptionText = "Instructions"
        Me.XPander20.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander20.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander20.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander20.CollapsedHighlightImage = CType(resources.GetObject("XPander20.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander20.CollapsedImage = CType(resources.GetObject("XPander20.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander20.Controls.Add(Me.TextBoxX49)
        Me.XPander20.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander20.DrawBorder = False
        Me.XPander20.ExpandedHeight = 97
        Me.XPander20.ExpandedHighlightImage = CType(resources.GetObject("XPander20.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander20.ExpandedImage = CType(resources.GetObject("XPander20.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander20.Image = Nothing
        Me.XPander20.ImageOffset = 10
        Me.XPander20.Location = New System.Drawing.Point(0, 0)
        Me.XPander20.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander20.Name = "XPander20"
        Me.XPander20.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander20.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander20.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander20.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander20.ShowTooltips = True
        Me.XPander20.Size = New System.Drawing.Size(677, 97)
        Me.XPander20.TabIndex = 195
        Me.XPander20.Tag = "NC"
        Me.XPander20.TooltipText = Nothing
        '
        'TextBoxX49
        '
        Me.TextBoxX49.BackColor = System.Drawing.Color.White
        Me.TextBoxX49.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxX49.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX49.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxX49.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX49.Multiline = True
        Me.TextBoxX49.Name = "TextBoxX49"
        Me.TextBoxX49.ReadOnly = True
        Me.TextBoxX49.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxX49.Size = New System.Drawing.Size(677, 72)
        Me.TextBoxX49.TabIndex = 0
        Me.TextBoxX49.Text = resources.GetString("TextBoxX49.Text")
        '
        'wpLoanDetails
        '
        Me.wpLoanDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.wpLoanDetails.AntiAlias = False
        Me.wpLoanDetails.BackColor = System.Drawing.Color.Transparent
        Me.wpLoanDetails.Controls.Add(Me.XPander23)
        Me.wpLoanDetails.Controls.Add(Me.XPander24)
        Me.wpLoanDetails.InteriorPage = False
        Me.wpLoanDetails.Location = New System.Drawing.Point(0, 0)
        Me.wpLoanDetails.Name = "wpLoanDetails"
        Me.wpLoanDetails.Size = New System.Drawing.Size(677, 669)
        Me.wpLoanDetails.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpLoanDetails.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpLoanDetails.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpLoanDetails.TabIndex = 19
        '
        'XPander23
        '
        Me.XPander23.Animated = False
        Me.XPander23.AnimationTime = 100
        Me.XPander23.BackColor = System.Drawing.Color.Transparent
        Me.XPander23.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander23.CanToggle = False
        Me.XPander23.CaptionCurveRadius = 7
        Me.XPander23.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander23.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.SingleLine
        Me.XPander23.CaptionHeight = 25
        Me.XPander23.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander23.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander23.CaptionText = "Loan Details"
        Me.XPander23.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander23.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander23.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander23.CollapsedHighlightImage = CType(resources.GetObject("XPander23.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander23.CollapsedImage = CType(resources.GetObject("XPander23.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander23.Controls.Add(Me.lblDPR)
        Me.XPander23.Controls.Add(Me.LabelX89)
        Me.XPander23.Controls.Add(Me.lblAPR)
        Me.XPander23.Controls.Add(Me.LabelX82)
        Me.XPander23.Controls.Add(Me.LabelX81)
        Me.XPander23.Controls.Add(Me.txtLoanNotes)
        Me.XPander23.Controls.Add(Me.btnClearLoan)
        Me.XPander23.Controls.Add(Me.txtLoanType)
        Me.XPander23.Controls.Add(Me.LabelX80)
        Me.XPander23.Controls.Add(Me.LabelX61)
        Me.XPander23.Controls.Add(Me.txtLoanRateTable)
        Me.XPander23.Controls.Add(Me.txtLoanRate)
        Me.XPander23.Controls.Add(Me.LabelX60)
        Me.XPander23.Controls.Add(Me.txtLoanFee)
        Me.XPander23.Controls.Add(Me.LabelX59)
        Me.XPander23.Controls.Add(Me.txtLoanFrequency)
        Me.XPander23.Controls.Add(Me.txtLoanTerm)
        Me.XPander23.Controls.Add(Me.LabelX57)
        Me.XPander23.Controls.Add(Me.txtLoanEndDate)
        Me.XPander23.Controls.Add(Me.txtLoanStartDate)
        Me.XPander23.Controls.Add(Me.LabelX58)
        Me.XPander23.Controls.Add(Me.lvLoanHistory)
        Me.XPander23.Controls.Add(Me.txtLoanNumber)
        Me.XPander23.Controls.Add(Me.LabelX63)
        Me.XPander23.Controls.Add(Me.LabelX64)
        Me.XPander23.Controls.Add(Me.LabelX65)
        Me.XPander23.Controls.Add(Me.LabelX66)
        Me.XPander23.Controls.Add(Me.LabelX67)
        Me.XPander23.Controls.Add(Me.txtLoanAmount)
        Me.XPander23.Controls.Add(Me.LabelX68)
        Me.XPander23.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander23.DrawBorder = False
        Me.XPander23.ExpandedHeight = 571
        Me.XPander23.ExpandedHighlightImage = CType(resources.GetObject("XPander23.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander23.ExpandedImage = CType(resources.GetObject("XPander23.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander23.Image = Nothing
        Me.XPander23.ImageOffset = 10
        Me.XPander23.Location = New System.Drawing.Point(0, 97)
        Me.XPander23.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander23.Name = "XPander23"
        Me.XPander23.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander23.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander23.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander23.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander23.ShowTooltips = True
        Me.XPander23.Size = New System.Drawing.Size(677, 571)
        Me.XPander23.TabIndex = 192
        Me.XPander23.Tag = "NC"
        Me.XPander23.TooltipText = Nothing
        '
        'lblDPR
        '
        Me.lblDPR.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblDPR.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDPR.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDPR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDPR.Location = New System.Drawing.Point(481, 138)
        Me.lblDPR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDPR.Name = "lblDPR"
        Me.lblDPR.Size = New System.Drawing.Size(78, 21)
        Me.lblDPR.TabIndex = 290
        Me.lblDPR.Text = "7.5%"
        Me.lblDPR.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX89
        '
        Me.LabelX89.AutoSize = True
        Me.LabelX89.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX89.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX89.Location = New System.Drawing.Point(445, 138)
        Me.LabelX89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX89.Name = "LabelX89"
        Me.LabelX89.Size = New System.Drawing.Size(28, 21)
        Me.LabelX89.TabIndex = 289
        Me.LabelX89.Text = "DPR"
        '
        'lblAPR
        '
        Me.lblAPR.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblAPR.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblAPR.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPR.Location = New System.Drawing.Point(339, 138)
        Me.lblAPR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAPR.Name = "lblAPR"
        Me.lblAPR.Size = New System.Drawing.Size(94, 21)
        Me.lblAPR.TabIndex = 288
        Me.lblAPR.Text = "314.00%"
        Me.lblAPR.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX82
        '
        Me.LabelX82.AutoSize = True
        Me.LabelX82.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX82.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX82.Location = New System.Drawing.Point(304, 138)
        Me.LabelX82.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX82.Name = "LabelX82"
        Me.LabelX82.Size = New System.Drawing.Size(27, 21)
        Me.LabelX82.TabIndex = 287
        Me.LabelX82.Text = "APR"
        '
        'LabelX81
        '
        Me.LabelX81.AutoSize = True
        Me.LabelX81.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX81.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX81.Location = New System.Drawing.Point(13, 235)
        Me.LabelX81.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX81.Name = "LabelX81"
        Me.LabelX81.Size = New System.Drawing.Size(39, 21)
        Me.LabelX81.TabIndex = 286
        Me.LabelX81.Text = "Notes"
        '
        'txtLoanNotes
        '
        Me.txtLoanNotes.BackColor = System.Drawing.Color.White
        Me.txtLoanNotes.Border.Class = "TextBoxBorder"
        Me.txtLoanNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanNotes.ForeColor = System.Drawing.Color.Black
        Me.txtLoanNotes.Location = New System.Drawing.Point(130, 235)
        Me.txtLoanNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLoanNotes.MaxLength = 5000
        Me.txtLoanNotes.Multiline = True
        Me.txtLoanNotes.Name = "txtLoanNotes"
        Me.txtLoanNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLoanNotes.Size = New System.Drawing.Size(529, 141)
        Me.txtLoanNotes.TabIndex = 11
        '
        'btnClearLoan
        '
        Me.btnClearLoan.BackColor = System.Drawing.Color.White
        Me.btnClearLoan.Image = My.Resources.Resources.x3d
        Me.btnClearLoan.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearLoan.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearLoan.Location = New System.Drawing.Point(624, 0)
        Me.btnClearLoan.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearLoan.Name = "btnClearLoan"
        Me.btnClearLoan.Size = New System.Drawing.Size(53, 25)
        Me.btnClearLoan.TabIndex = 247
        Me.btnClearLoan.UseVisualStyleBackColor = False
        '
        'txtLoanType
        '
        Me.txtLoanType.DisplayMember = "Text"
        Me.txtLoanType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtLoanType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtLoanType.FormattingEnabled = True
        Me.txtLoanType.ItemHeight = 20
        Me.txtLoanType.Items.AddRange(New Object() {Me.colPaydayLoan, Me.cboTitleLoan})
        Me.txtLoanType.Location = New System.Drawing.Point(422, 45)
        Me.txtLoanType.Name = "txtLoanType"
        Me.txtLoanType.Size = New System.Drawing.Size(137, 26)
        Me.txtLoanType.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.txtLoanType.TabIndex = 6
        '
        'colPaydayLoan
        '
        Me.colPaydayLoan.Text = "Payday Loan"
        Me.colPaydayLoan.Value = "Payday Loan"
        '
        'cboTitleLoan
        '
        Me.cboTitleLoan.Text = "Title Loan"
        Me.cboTitleLoan.Value = "Title Loan"
        '
        'LabelX80
        '
        Me.LabelX80.AutoSize = True
        Me.LabelX80.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX80.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX80.ForeColor = System.Drawing.Color.Red
        Me.LabelX80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX80.Location = New System.Drawing.Point(304, 45)
        Me.LabelX80.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX80.Name = "LabelX80"
        Me.LabelX80.Size = New System.Drawing.Size(65, 21)
        Me.LabelX80.TabIndex = 242
        Me.LabelX80.Text = "Loan Type"
        '
        'LabelX61
        '
        Me.LabelX61.AutoSize = True
        Me.LabelX61.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX61.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX61.ForeColor = System.Drawing.Color.Red
        Me.LabelX61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX61.Location = New System.Drawing.Point(304, 201)
        Me.LabelX61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX61.Name = "LabelX61"
        Me.LabelX61.Size = New System.Drawing.Size(66, 21)
        Me.LabelX61.TabIndex = 240
        Me.LabelX61.Text = "Rate Table"
        Me.LabelX61.Visible = False
        '
        'txtLoanRateTable
        '
        Me.txtLoanRateTable.DisplayMember = "Text"
        Me.txtLoanRateTable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtLoanRateTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtLoanRateTable.FormattingEnabled = True
        Me.txtLoanRateTable.ItemHeight = 20
        Me.txtLoanRateTable.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4})
        Me.txtLoanRateTable.Location = New System.Drawing.Point(379, 201)
        Me.txtLoanRateTable.Name = "txtLoanRateTable"
        Me.txtLoanRateTable.Size = New System.Drawing.Size(180, 26)
        Me.txtLoanRateTable.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.txtLoanRateTable.TabIndex = 10
        Me.txtLoanRateTable.Visible = False
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "Days"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "Weeks"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "Months"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "Years"
        '
        'txtLoanRate
        '
        Me.txtLoanRate.BackColor = System.Drawing.Color.White
        Me.txtLoanRate.Border.Class = "TextBoxBorder"
        Me.txtLoanRate.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanRate.ForeColor = System.Drawing.Color.Black
        Me.txtLoanRate.Location = New System.Drawing.Point(130, 201)
        Me.txtLoanRate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLoanRate.MaxLength = 50
        Me.txtLoanRate.Name = "txtLoanRate"
        Me.txtLoanRate.Size = New System.Drawing.Size(137, 26)
        Me.txtLoanRate.TabIndex = 4
        Me.txtLoanRate.Tag = "Label33"
        '
        'LabelX60
        '
        Me.LabelX60.AutoSize = True
        Me.LabelX60.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX60.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX60.ForeColor = System.Drawing.Color.Red
        Me.LabelX60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX60.Location = New System.Drawing.Point(13, 201)
        Me.LabelX60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX60.Name = "LabelX60"
        Me.LabelX60.Size = New System.Drawing.Size(63, 21)
        Me.LabelX60.TabIndex = 237
        Me.LabelX60.Text = "Loan Rate"
        '
        'txtLoanFee
        '
        Me.txtLoanFee.BackColor = System.Drawing.Color.White
        Me.txtLoanFee.Border.Class = "TextBoxBorder"
        Me.txtLoanFee.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanFee.ForeColor = System.Drawing.Color.Black
        Me.txtLoanFee.Location = New System.Drawing.Point(130, 170)
        Me.txtLoanFee.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLoanFee.MaxLength = 50
    End Sub


End Class
