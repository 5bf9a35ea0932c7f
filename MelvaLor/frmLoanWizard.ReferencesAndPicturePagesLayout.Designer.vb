Partial Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanWizard))
        Me.XPander16.CollapsedHighlightImage = CType(resources.GetObject("XPander16.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander16.CollapsedImage = CType(resources.GetObject("XPander16.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander16.Controls.Add(Me.TextBoxX46)
        Me.XPander16.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander16.DrawBorder = False
        Me.XPander16.ExpandedHeight = 97
        Me.XPander16.ExpandedHighlightImage = CType(resources.GetObject("XPander16.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander16.ExpandedImage = CType(resources.GetObject("XPander16.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander16.Image = Nothing
        Me.XPander16.ImageOffset = 10
        Me.XPander16.Location = New System.Drawing.Point(0, 0)
        Me.XPander16.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander16.Name = "XPander16"
        Me.XPander16.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander16.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander16.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander16.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander16.ShowTooltips = True
        Me.XPander16.Size = New System.Drawing.Size(677, 97)
        Me.XPander16.TabIndex = 193
        Me.XPander16.Tag = "NC"
        Me.XPander16.TooltipText = Nothing
        '
        'TextBoxX46
        '
        Me.TextBoxX46.BackColor = System.Drawing.Color.White
        Me.TextBoxX46.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxX46.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX46.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxX46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX46.Multiline = True
        Me.TextBoxX46.Name = "TextBoxX46"
        Me.TextBoxX46.ReadOnly = True
        Me.TextBoxX46.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxX46.Size = New System.Drawing.Size(677, 72)
        Me.TextBoxX46.TabIndex = 0
        Me.TextBoxX46.Text = resources.GetString("TextBoxX46.Text")
        '
        'wpReferences
        '
        Me.wpReferences.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Left)  _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wpReferences.AntiAlias = False
        Me.wpReferences.BackColor = System.Drawing.Color.Transparent
        Me.wpReferences.Controls.Add(Me.XPander9)
        Me.wpReferences.Controls.Add(Me.XPander10)
        Me.wpReferences.InteriorPage = False
        Me.wpReferences.Location = New System.Drawing.Point(0, 0)
        Me.wpReferences.Name = "wpReferences"
        Me.wpReferences.Size = New System.Drawing.Size(677, 669)
        '
        '
        '
        Me.wpReferences.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpReferences.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpReferences.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpReferences.TabIndex = 12
        '
        'XPander9
        '
        Me.XPander9.Animated = False
        Me.XPander9.AnimationTime = 100
        Me.XPander9.BackColor = System.Drawing.Color.Transparent
        Me.XPander9.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander9.CanToggle = False
        Me.XPander9.CaptionCurveRadius = 7
        Me.XPander9.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander9.CaptionFormatFlag = CType(0, XPanderControl.XPander.FormatFlag)
        Me.XPander9.CaptionHeight = 25
        Me.XPander9.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander9.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander9.CaptionText = "References"
        Me.XPander9.CaptionTextAlign = CType(0, XPanderControl.XPander.CaptionTextAlignment)
        Me.XPander9.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander9.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander9.CollapsedHighlightImage = CType(resources.GetObject("XPander9.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander9.CollapsedImage = CType(resources.GetObject("XPander9.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander9.Controls.Add(Me.btnClearReference)
        Me.XPander9.Controls.Add(Me.txtRefRelationship)
        Me.XPander9.Controls.Add(Me.LabelX55)
        Me.XPander9.Controls.Add(Me.LabelX27)
        Me.XPander9.Controls.Add(Me.btnAddReference)
        Me.XPander9.Controls.Add(Me.lvReferences)
        Me.XPander9.Controls.Add(Me.LabelX31)
        Me.XPander9.Controls.Add(Me.txtRefEmail)
        Me.XPander9.Controls.Add(Me.LabelX32)
        Me.XPander9.Controls.Add(Me.txtRefCell)
        Me.XPander9.Controls.Add(Me.btnFindReference)
        Me.XPander9.Controls.Add(Me.txtRefFirstName)
        Me.XPander9.Controls.Add(Me.LabelX39)
        Me.XPander9.Controls.Add(Me.LabelX40)
        Me.XPander9.Controls.Add(Me.LabelX41)
        Me.XPander9.Controls.Add(Me.LabelX42)
        Me.XPander9.Controls.Add(Me.LabelX43)
        Me.XPander9.Controls.Add(Me.LabelX44)
        Me.XPander9.Controls.Add(Me.LabelX45)
        Me.XPander9.Controls.Add(Me.txtRefWork)
        Me.XPander9.Controls.Add(Me.txtRefHome)
        Me.XPander9.Controls.Add(Me.txtRefZipCode)
        Me.XPander9.Controls.Add(Me.txtRefState)
        Me.XPander9.Controls.Add(Me.txtRefCity)
        Me.XPander9.Controls.Add(Me.txtRefAddress2)
        Me.XPander9.Controls.Add(Me.txtRefAddress1)
        Me.XPander9.Controls.Add(Me.txtRefLastName)
        Me.XPander9.Controls.Add(Me.LabelX46)
        Me.XPander9.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander9.DrawBorder = False
        Me.XPander9.ExpandedHeight = 571
        Me.XPander9.ExpandedHighlightImage = CType(resources.GetObject("XPander9.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander9.ExpandedImage = CType(resources.GetObject("XPander9.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander9.Image = Nothing
        Me.XPander9.ImageOffset = 10
        Me.XPander9.Location = New System.Drawing.Point(0, 97)
        Me.XPander9.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander9.Name = "XPander9"
        Me.XPander9.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander9.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander9.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander9.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander9.ShowTooltips = True
        Me.XPander9.Size = New System.Drawing.Size(677, 571)
        Me.XPander9.TabIndex = 190
        Me.XPander9.Tag = "NC"
        Me.XPander9.TooltipText = Nothing
        '
        'btnClearReference
        '
        Me.btnClearReference.BackColor = System.Drawing.Color.White
        Me.btnClearReference.Image = My.Resources.Resources.x3d
        Me.btnClearReference.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearReference.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearReference.Location = New System.Drawing.Point(624, 0)
        Me.btnClearReference.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearReference.Name = "btnClearReference"
        Me.btnClearReference.Size = New System.Drawing.Size(53, 25)
        Me.btnClearReference.TabIndex = 247
        Me.btnClearReference.UseVisualStyleBackColor = False
        '
        'txtRefRelationship
        '
        Me.txtRefRelationship.DisplayMember = "Text"
        Me.txtRefRelationship.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtRefRelationship.FormattingEnabled = True
        Me.txtRefRelationship.ItemHeight = 20
        Me.txtRefRelationship.Items.AddRange(New Object() {Me.cboMother, Me.cboFather, Me.cboSister, Me.cboBrother, Me.cboSon, Me.cboDaughter, Me.cboAunt, Me.cboUncle, Me.cboFriend, Me.cboLandlord, Me.cboSupervisor, Me.cboHusband, Me.cboWife, Me.cboNeighbor, Me.cboCoWorker, Me.cboOther, Me.cboUnknown})
        Me.txtRefRelationship.Location = New System.Drawing.Point(130, 233)
        Me.txtRefRelationship.Name = "txtRefRelationship"
        Me.txtRefRelationship.Size = New System.Drawing.Size(137, 26)
        Me.txtRefRelationship.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.txtRefRelationship.TabIndex = 12
        '
        'cboMother
        '
        Me.cboMother.Text = "Mother"
        '
        'cboFather
        '
        Me.cboFather.Text = "Father"
        '
        'cboSister
        '
        Me.cboSister.Text = "Sister"
        '
        'cboBrother
        '
        Me.cboBrother.Text = "Brother"
        '
        'cboSon
        '
        Me.cboSon.Text = "Son"
        '
        'cboDaughter
        '
        Me.cboDaughter.Text = "Daughter"
        '
        'cboAunt
        '
        Me.cboAunt.Text = "Aunt"
        '
        'cboUncle
        '
        Me.cboUncle.Text = "Uncle"
        '
        'cboFriend
        '
        Me.cboFriend.Text = "Friend"
        '
        'cboLandlord
        '
        Me.cboLandlord.Text = "Landlord"
        '
        'cboSupervisor
        '
        Me.cboSupervisor.Text = "Supervisor"
        '
        'cboHusband
        '
        Me.cboHusband.Text = "Husband"
        '
        'cboWife
        '
        Me.cboWife.Text = "Wife"
        '
        'cboNeighbor
        '
        Me.cboNeighbor.Text = "Neighbor"
        '
        'cboCoWorker
        '
        Me.cboCoWorker.Text = "Co-Worker"
        '
        'cboOther
        '
        Me.cboOther.Text = "Other"
        '
        'cboUnknown
        '
        Me.cboUnknown.Text = "Unknown"
        '
        'LabelX55
        '
        Me.LabelX55.AutoSize = True
        Me.LabelX55.BackColor = System.Drawing.Color.Transparent
        Me.LabelX55.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX55.Location = New System.Drawing.Point(13, 236)
        Me.LabelX55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX55.Name = "LabelX55"
        Me.LabelX55.Size = New System.Drawing.Size(77, 21)
        Me.LabelX55.TabIndex = 232
        Me.LabelX55.Text = "Relationship"
        '
        'LabelX27
        '
        Me.LabelX27.AutoSize = True
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX27.Location = New System.Drawing.Point(13, 265)
        Me.LabelX27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.Size = New System.Drawing.Size(88, 21)
        Me.LabelX27.TabIndex = 228
        Me.LabelX27.Text = "All References"
        '
        'btnAddReference
        '
        Me.btnAddReference.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAddReference.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnAddReference.Location = New System.Drawing.Point(584, 234)
        Me.btnAddReference.Name = "btnAddReference"
        Me.btnAddReference.Size = New System.Drawing.Size(75, 23)
        Me.btnAddReference.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnAddReference.TabIndex = 13
        Me.btnAddReference.Text = "Add"
        '
        'lvReferences
        '
        Me.lvReferences.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colReferenceName, Me.colReferenceHome, Me.colReferenceWork, Me.colReferenceCell, Me.colRelationship})
        Me.lvReferences.Location = New System.Drawing.Point(130, 265)
        Me.lvReferences.Name = "lvReferences"
        Me.lvReferences.Size = New System.Drawing.Size(529, 299)
        Me.lvReferences.TabIndex = 226
        Me.lvReferences.UseCompatibleStateImageBehavior = False
        Me.lvReferences.View = System.Windows.Forms.View.Details
        '
        'colReferenceName
        '
        Me.colReferenceName.Text = "Name"
        Me.colReferenceName.Width = 150
        '
        'colReferenceHome
        '
        Me.colReferenceHome.Text = "Home Phone"
        Me.colReferenceHome.Width = 100
        '
        'colReferenceWork
        '
        Me.colReferenceWork.Text = "Work Phone"
        Me.colReferenceWork.Width = 100
        '
        'colReferenceCell
        '
        Me.colReferenceCell.Text = "Cell Phone"
        Me.colReferenceCell.Width = 100
        '
        'colRelationship
        '
        Me.colRelationship.Text = "Relationship"
        Me.colRelationship.Width = 100
        '
        'LabelX31
        '
        Me.LabelX31.AutoSize = True
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        Me.LabelX31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX31.Location = New System.Drawing.Point(13, 204)
        Me.LabelX31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.Size = New System.Drawing.Size(35, 21)
        Me.LabelX31.TabIndex = 225
        Me.LabelX31.Text = "Email"
        '
        'txtRefEmail
        '
        Me.txtRefEmail.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefEmail.Border.Class = "TextBoxBorder"
        Me.txtRefEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefEmail.ForeColor = System.Drawing.Color.Black
        Me.txtRefEmail.Location = New System.Drawing.Point(130, 201)
        Me.txtRefEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefEmail.MaxLength = 50
        Me.txtRefEmail.Name = "txtRefEmail"
        Me.txtRefEmail.Size = New System.Drawing.Size(529, 26)
        Me.txtRefEmail.TabIndex = 11
        '
        'LabelX32
        '
        Me.LabelX32.AutoSize = True
        Me.LabelX32.BackColor = System.Drawing.Color.Transparent
        Me.LabelX32.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX32.Location = New System.Drawing.Point(489, 172)
        Me.LabelX32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.Size = New System.Drawing.Size(25, 21)
        Me.LabelX32.TabIndex = 223
        Me.LabelX32.Text = "Cell"
        '
        'txtRefCell
        '
        Me.txtRefCell.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefCell.Border.Class = "TextBoxBorder"
        Me.txtRefCell.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefCell.ForeColor = System.Drawing.Color.Black
        Me.txtRefCell.Location = New System.Drawing.Point(522, 169)
        Me.txtRefCell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefCell.MaxLength = 50
        Me.txtRefCell.Name = "txtRefCell"
        Me.txtRefCell.Size = New System.Drawing.Size(137, 26)
        Me.txtRefCell.TabIndex = 10
        '
        'btnFindReference
        '
        Me.btnFindReference.BackColor = System.Drawing.Color.White
        Me.btnFindReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnFindReference.Image = My.Resources.ImageResource16.search3
        Me.btnFindReference.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFindReference.Location = New System.Drawing.Point(72, 365)
        Me.btnFindReference.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFindReference.Name = "btnFindReference"
        Me.btnFindReference.Size = New System.Drawing.Size(30, 28)
        Me.btnFindReference.TabIndex = 219
        Me.btnFindReference.TabStop = False
        Me.btnFindReference.UseVisualStyleBackColor = False
        Me.btnFindReference.Visible = False
        '
        'txtRefFirstName
        '
        Me.txtRefFirstName.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefFirstName.Border.Class = "TextBoxBorder"
        Me.txtRefFirstName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefFirstName.ForeColor = System.Drawing.Color.Black
        Me.txtRefFirstName.Location = New System.Drawing.Point(130, 45)
        Me.txtRefFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefFirstName.MaxLength = 50
        Me.txtRefFirstName.Name = "txtRefFirstName"
        Me.txtRefFirstName.Size = New System.Drawing.Size(240, 26)
        Me.txtRefFirstName.TabIndex = 1
        Me.txtRefFirstName.Tag = "Label33"
        '
        'LabelX39
        '
        Me.LabelX39.AutoSize = True
        Me.LabelX39.BackColor = System.Drawing.Color.Transparent
        Me.LabelX39.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX39.Location = New System.Drawing.Point(281, 172)
        Me.LabelX39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX39.Name = "LabelX39"
        Me.LabelX39.Size = New System.Drawing.Size(35, 21)
        Me.LabelX39.TabIndex = 210
        Me.LabelX39.Text = "Work"
        '
        'LabelX40
        '
        Me.LabelX40.AutoSize = True
        Me.LabelX40.BackColor = System.Drawing.Color.Transparent
        Me.LabelX40.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX40.Location = New System.Drawing.Point(13, 172)
        Me.LabelX40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX40.Name = "LabelX40"
        Me.LabelX40.Size = New System.Drawing.Size(82, 21)
        Me.LabelX40.TabIndex = 209
        Me.LabelX40.Text = "Home Phone"
        '
        'LabelX41
        '
        Me.LabelX41.AutoSize = True
        Me.LabelX41.BackColor = System.Drawing.Color.Transparent
        Me.LabelX41.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX41.Location = New System.Drawing.Point(13, 107)
        Me.LabelX41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX41.Name = "LabelX41"
        Me.LabelX41.Size = New System.Drawing.Size(62, 21)
        Me.LabelX41.TabIndex = 207
        Me.LabelX41.Text = "Address 2"
        '
        'LabelX42
        '
        Me.LabelX42.AutoSize = True
        Me.LabelX42.BackColor = System.Drawing.Color.Transparent
        Me.LabelX42.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX42.Location = New System.Drawing.Point(13, 76)
        Me.LabelX42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX42.Name = "LabelX42"
        Me.LabelX42.Size = New System.Drawing.Size(62, 21)
        Me.LabelX42.TabIndex = 206
        Me.LabelX42.Text = "Address 1"
        '
        'LabelX43
        '
        Me.LabelX43.AutoSize = True
        Me.LabelX43.BackColor = System.Drawing.Color.Transparent
        Me.LabelX43.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX43.ForeColor = System.Drawing.Color.Red
        Me.LabelX43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX43.Location = New System.Drawing.Point(13, 45)
        Me.LabelX43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX43.Name = "LabelX43"
        Me.LabelX43.Size = New System.Drawing.Size(103, 21)
        Me.LabelX43.TabIndex = 205
        Me.LabelX43.Text = "Reference Name"
        '
        'LabelX44
        '
        Me.LabelX44.AutoSize = True
        Me.LabelX44.BackColor = System.Drawing.Color.Transparent
        Me.LabelX44.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX44.Location = New System.Drawing.Point(280, 144)
        Me.LabelX44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX44.Name = "LabelX44"
        Me.LabelX44.Size = New System.Drawing.Size(0, 0)
        Me.LabelX44.TabIndex = 204
        '
        'LabelX45
        '
        Me.LabelX45.AutoSize = True
        Me.LabelX45.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX45.Location = New System.Drawing.Point(280, 144)
        Me.LabelX45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX45.Name = "LabelX45"
        Me.LabelX45.Size = New System.Drawing.Size(0, 0)
        Me.LabelX45.TabIndex = 203
        '
        'txtRefWork
        '
        Me.txtRefWork.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefWork.Border.Class = "TextBoxBorder"
        Me.txtRefWork.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefWork.ForeColor = System.Drawing.Color.Black
        Me.txtRefWork.Location = New System.Drawing.Point(344, 169)
        Me.txtRefWork.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefWork.MaxLength = 50
        Me.txtRefWork.Name = "txtRefWork"
        Me.txtRefWork.Size = New System.Drawing.Size(137, 26)
        Me.txtRefWork.TabIndex = 9
        '
        'txtRefHome
        '
        Me.txtRefHome.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefHome.Border.Class = "TextBoxBorder"
        Me.txtRefHome.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefHome.ForeColor = System.Drawing.Color.Black
        Me.txtRefHome.Location = New System.Drawing.Point(130, 169)
        Me.txtRefHome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefHome.MaxLength = 50
        Me.txtRefHome.Name = "txtRefHome"
        Me.txtRefHome.Size = New System.Drawing.Size(137, 26)
        Me.txtRefHome.TabIndex = 8
        '
        'txtRefZipCode
        '
        Me.txtRefZipCode.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefZipCode.Border.Class = "TextBoxBorder"
        Me.txtRefZipCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefZipCode.ForeColor = System.Drawing.Color.Black
        Me.txtRefZipCode.Location = New System.Drawing.Point(522, 138)
        Me.txtRefZipCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefZipCode.MaxLength = 50
        Me.txtRefZipCode.Name = "txtRefZipCode"
        Me.txtRefZipCode.Size = New System.Drawing.Size(137, 26)
        Me.txtRefZipCode.TabIndex = 7
        '
        'txtRefState
        '
        Me.txtRefState.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefState.Border.Class = "TextBoxBorder"
        Me.txtRefState.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefState.ForeColor = System.Drawing.Color.Black
        Me.txtRefState.Location = New System.Drawing.Point(457, 138)
        Me.txtRefState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefState.MaxLength = 50
        Me.txtRefState.Name = "txtRefState"
        Me.txtRefState.Size = New System.Drawing.Size(56, 26)
        Me.txtRefState.TabIndex = 6
        '
        'txtRefCity
        '
        Me.txtRefCity.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefCity.Border.Class = "TextBoxBorder"
        Me.txtRefCity.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefCity.ForeColor = System.Drawing.Color.Black
        Me.txtRefCity.Location = New System.Drawing.Point(130, 138)
        Me.txtRefCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefCity.MaxLength = 50
        Me.txtRefCity.Name = "txtRefCity"
        Me.txtRefCity.Size = New System.Drawing.Size(317, 26)
        Me.txtRefCity.TabIndex = 5
        '
        'txtRefAddress2
        '
        Me.txtRefAddress2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefAddress2.Border.Class = "TextBoxBorder"
        Me.txtRefAddress2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefAddress2.ForeColor = System.Drawing.Color.Black
        Me.txtRefAddress2.Location = New System.Drawing.Point(130, 107)
        Me.txtRefAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefAddress2.MaxLength = 50
        Me.txtRefAddress2.Name = "txtRefAddress2"
        Me.txtRefAddress2.Size = New System.Drawing.Size(529, 26)
        Me.txtRefAddress2.TabIndex = 4
        '
        'txtRefAddress1
        '
        Me.txtRefAddress1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefAddress1.Border.Class = "TextBoxBorder"
        Me.txtRefAddress1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtRefAddress1.Location = New System.Drawing.Point(130, 76)
        Me.txtRefAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefAddress1.MaxLength = 50
        Me.txtRefAddress1.Name = "txtRefAddress1"
        Me.txtRefAddress1.Size = New System.Drawing.Size(529, 26)
        Me.txtRefAddress1.TabIndex = 3
        '
        'txtRefLastName
        '
        Me.txtRefLastName.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRefLastName.Border.Class = "TextBoxBorder"
        Me.txtRefLastName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefLastName.ForeColor = System.Drawing.Color.Black
        Me.txtRefLastName.Location = New System.Drawing.Point(372, 45)
        Me.txtRefLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefLastName.MaxLength = 50
        Me.txtRefLastName.Name = "txtRefLastName"
        Me.txtRefLastName.Size = New System.Drawing.Size(287, 26)
        Me.txtRefLastName.TabIndex = 2
        Me.txtRefLastName.Tag = "Label33"
        '
        'LabelX46
        '
        Me.LabelX46.AutoSize = True
        Me.LabelX46.BackColor = System.Drawing.Color.Transparent
        Me.LabelX46.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX46.Location = New System.Drawing.Point(13, 138)
        Me.LabelX46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX46.Name = "LabelX46"
        Me.LabelX46.Size = New System.Drawing.Size(89, 21)
        Me.LabelX46.TabIndex = 208
        Me.LabelX46.Text = "City, State, Zip"
        '
        'XPander10
        '
        Me.XPander10.Animated = False
        Me.XPander10.AnimationTime = 100
        Me.XPander10.BackColor = System.Drawing.Color.Transparent
        Me.XPander10.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander10.CanToggle = False
        Me.XPander10.CaptionCurveRadius = 7
        Me.XPander10.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander10.CaptionFormatFlag = CType(0, XPanderControl.XPander.FormatFlag)
        Me.XPander10.CaptionHeight = 25
        Me.XPander10.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander10.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander10.CaptionText = "Instructions"
        Me.XPander10.CaptionTextAlign = CType(0, XPanderControl.XPander.CaptionTextAlignment)
        Me.XPander10.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander10.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander10.CollapsedHighlightImage = CType(resources.GetObject("XPander10.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander10.CollapsedImage = CType(resources.GetObject("XPander10.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander10.Controls.Add(Me.TextBoxX30)
        Me.XPander10.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander10.DrawBorder = False
        Me.XPander10.ExpandedHeight = 97
        Me.XPander10.ExpandedHighlightImage = CType(resources.GetObject("XPander10.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander10.ExpandedImage = CType(resources.GetObject("XPander10.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander10.Image = Nothing
        Me.XPander10.ImageOffset = 10
        Me.XPander10.Location = New System.Drawing.Point(0, 0)
        Me.XPander10.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander10.Name = "XPander10"
        Me.XPander10.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander10.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander10.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander10.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander10.ShowTooltips = True
        Me.XPander10.Size = New System.Drawing.Size(677, 97)
        Me.XPander10.TabIndex = 189
        Me.XPander10.Tag = "NC"
        Me.XPander10.TooltipText = Nothing
        '
        'TextBoxX30
        '
        Me.TextBoxX30.BackColor = System.Drawing.Color.White
        Me.TextBoxX30.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxX30.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX30.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxX30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX30.Multiline = True
        Me.TextBoxX30.Name = "TextBoxX30"
        Me.TextBoxX30.ReadOnly = True
        Me.TextBoxX30.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxX30.Size = New System.Drawing.Size(677, 72)
        Me.TextBoxX30.TabIndex = 0
        Me.TextBoxX30.Text = resources.GetString("TextBoxX30.Text")
        '
        'wpCustomerPicture
        '
        Me.wpCustomerPicture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Left)  _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wpCustomerPicture.AntiAlias = False
        Me.wpCustomerPicture.BackColor = System.Drawing.Color.Transparent
        Me.wpCustomerPicture.Controls.Add(Me.XPander11)
        Me.wpCustomerPicture.Controls.Add(Me.XPander12)
        Me.wpCustomerPicture.InteriorPage = False
        Me.wpCustomerPicture.Location = New System.Drawing.Point(0, 0)
        Me.wpCustomerPicture.Name = "wpCustomerPicture"
        Me.wpCustomerPicture.Size = New System.Drawing.Size(677, 669)
        '
        '
        '
        Me.wpCustomerPicture.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCustomerPicture.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCustomerPicture.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCustomerPicture.TabIndex = 13
        '
        'XPander11
        '
        Me.XPander11.Animated = False
        Me.XPander11.AnimationTime = 100
        Me.XPander11.BackColor = System.Drawing.Color.Transparent
        Me.XPander11.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander11.CanToggle = False
        Me.XPander11.CaptionCurveRadius = 7
        Me.XPander11.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander11.CaptionFormatFlag = CType(0, XPanderControl.XPander.FormatFlag)
        Me.XPander11.CaptionHeight = 25
        Me.XPander11.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander11.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander11.CaptionText = "Customer Picture"
        Me.XPander11.CaptionTextAlign = CType(0, XPanderControl.XPander.CaptionTextAlignment)
        Me.XPander11.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander11.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander11.CollapsedHighlightImage = CType(resources.GetObject("XPander11.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander11.CollapsedImage = CType(resources.GetObject("XPander11.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander11.Controls.Add(Me.btnClearCustomerPicture)
        Me.XPander11.Controls.Add(Me.btnTakeCustomerPicture)
        Me.XPander11.Controls.Add(Me.picCustomerPicture)
        Me.XPander11.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander11.DrawBorder = False
        Me.XPander11.ExpandedHeight = 571
        Me.XPander11.ExpandedHighlightImage = CType(resources.GetObject("XPander11.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander11.ExpandedImage = CType(resources.GetObject("XPander11.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander11.Image = Nothing
        Me.XPander11.ImageOffset = 10
        Me.XPander11.Location = New System.Drawing.Point(0, 97)
        Me.XPander11.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander11.Name = "XPander11"
        Me.XPander11.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander11.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander11.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander11.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander11.ShowTooltips = True
        Me.XPander11.Size = New System.Drawing.Size(677, 571)
        Me.XPander11.TabIndex = 192
        Me.XPander11.Tag = "NC"
        Me.XPander11.TooltipText = Nothing
        '
        'btnClearCustomerPicture
        '
        Me.btnClearCustomerPicture.BackColor = System.Drawing.Color.White
        Me.btnClearCustomerPicture.Image = My.Resources.Resources.x3d
        Me.btnClearCustomerPicture.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearCustomerPicture.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearCustomerPicture.Location = New System.Drawing.Point(624, 0)
        Me.btnClearCustomerPicture.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearCustomerPicture.Name = "btnClearCustomerPicture"
        Me.btnClearCustomerPicture.Size = New System.Drawing.Size(53, 25)
        Me.btnClearCustomerPicture.TabIndex = 247
        Me.btnClearCustomerPicture.UseVisualStyleBackColor = False
        '
        'btnTakeCustomerPicture
        '
        Me.btnTakeCustomerPicture.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTakeCustomerPicture.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnTakeCustomerPicture.Location = New System.Drawing.Point(497, 511)
        Me.btnTakeCustomerPicture.Name = "btnTakeCustomerPicture"
        Me.btnTakeCustomerPicture.Size = New System.Drawing.Size(90, 23)
        Me.btnTakeCustomerPicture.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnTakeCustomerPicture.TabIndex = 228
        Me.btnTakeCustomerPicture.Text = "Take Picture"
        '
        'picCustomerPicture
        '
        Me.picCustomerPicture.BackColor = System.Drawing.Color.White
        Me.picCustomerPicture.Location = New System.Drawing.Point(89, 66)
        Me.picCustomerPicture.Name = "picCustomerPicture"
        Me.picCustomerPicture.Size = New System.Drawing.Size(498, 439)
        Me.picCustomerPicture.TabIndex = 0
        Me.picCustomerPicture.TabStop = False
        '
        'XPander12
        '
        Me.XPander12.Animated = False
        Me.XPander12.AnimationTime = 100
        Me.XPander12.BackColor = System.Drawing.Color.Transparent
        Me.XPander12.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander12.CanToggle = False
        Me.XPander12.CaptionCurveRadius = 7
        Me.XPander12.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander12.CaptionFormatFlag = CType(0, XPanderControl.XPander.FormatFlag)
        Me.XPander12.CaptionHeight = 25
        Me.XPander12.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander12.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander12.CaptionText = "Instructions"
        Me.XPander12.CaptionTextAlign = CType(0, XPanderControl.XPander.CaptionTextAlignment)
        Me.XPander12.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander12.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander12.CollapsedHighlightImage = CType(resources.GetObject("XPander12.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander12.CollapsedImage = CType(resources.GetObject("XPander12.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander12.Controls.Add(Me.TextBoxX40)
        Me.XPander12.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander12.DrawBorder = False
        Me.XPander12.ExpandedHeight = 97
        Me.XPander12.ExpandedHighlightImage = CType(resources.GetObject("XPander12.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander12.ExpandedImage = CType(resources.GetObject("XPander12.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander12.Image = Nothing
        Me.XPander12.ImageOffset = 10
        Me.XPander12.Location = New System.Drawing.Point(0, 0)
        Me.XPander12.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander12.Name = "XPander12"
        Me.XPander12.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander12.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander12.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander12.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander12.ShowTooltips = True
        Me.XPander12.Size = New System.Drawing.Size(677, 97)
        Me.XPander12.TabIndex = 191
        Me.XPander12.Tag = "NC"
        Me.XPander12.TooltipText = Nothing
        '
        'TextBoxX40
        '
        Me.TextBoxX40.BackColor = System.Drawing.Color.White
        Me.TextBoxX40.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxX40.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX40.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxX40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX40.Multiline = True
        Me.TextBoxX40.Name = "TextBoxX40"
        Me.TextBoxX40.ReadOnly = True
        Me.TextBoxX40.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxX40.Size = New System.Drawing.Size(677, 72)
        Me.TextBoxX40.TabIndex = 0
        Me.TextBoxX40.Text = resources.GetString("TextBoxX40.Text")
        '
        'wpCustomerID
        '
        Me.wpCustomerID.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                    Or System.Windows.Forms.AnchorStyles.Left)  _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wpCustomerID.AntiAlias = False
        Me.wpCustomerID.BackColor = System.Drawing.Color.Transparent
        Me.wpCustomerID.Controls.Add(Me.XPicture)
        Me.wpCustomerID.Controls.Add(Me.XPander14)
        Me.wpCustomerID.InteriorPage = False
        Me.wpCustomerID.Location = New System.Drawing.Point(0, 0)
        Me.wpCustomerID.Name = "wpCustomerID"
        Me.wpCustomerID.Size = New System.Drawing.Size(677, 669)
        '
        '
        '
        Me.wpCustomerID.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCustomerID.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
    End Sub

End Class
