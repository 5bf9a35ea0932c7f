Partial Class frmLoanCustomers
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanCustomers))
        '
        'XPander9
        '
        Me.XPander9.Name = "XPander9"
        Me.XPander9.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander9.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander9.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander9.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander9.ShowTooltips = True
        Me.XPander9.Size = New System.Drawing.Size(687, 571)
        Me.XPander9.TabIndex = 191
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
        Me.txtRefRelationship.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
        Me.LabelX55.Size = New System.Drawing.Size(74, 17)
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
        Me.LabelX27.Size = New System.Drawing.Size(87, 17)
        Me.LabelX27.TabIndex = 228
        Me.LabelX27.Text = "All References"
        '
        'btnAddReference
        '
        Me.btnAddReference.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAddReference.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnAddReference.Location = New System.Drawing.Point(584, 234)
        Me.btnAddReference.Name = "btnAddReference"
        Me.btnAddReference.Size = New System.Drawing.Size(75, 23)
        Me.btnAddReference.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
        Me.LabelX31.Size = New System.Drawing.Size(35, 17)
        Me.LabelX31.TabIndex = 225
        Me.LabelX31.Text = "Email"
        '
        'txtRefEmail
        '
        Me.txtRefEmail.BackColor = System.Drawing.Color.White
        Me.txtRefEmail.Border.Class = "TextBoxBorder"
        Me.txtRefEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefEmail.ForeColor = System.Drawing.Color.Black
        Me.txtRefEmail.Location = New System.Drawing.Point(130, 201)
        Me.txtRefEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefEmail.MaxLength = 50
        Me.txtRefEmail.Name = "txtRefEmail"
        Me.txtRefEmail.Size = New System.Drawing.Size(529, 22)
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
        Me.LabelX32.Size = New System.Drawing.Size(25, 17)
        Me.LabelX32.TabIndex = 223
        Me.LabelX32.Text = "Cell"
        '
        'txtRefCell
        '
        Me.txtRefCell.BackColor = System.Drawing.Color.White
        Me.txtRefCell.Border.Class = "TextBoxBorder"
        Me.txtRefCell.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefCell.ForeColor = System.Drawing.Color.Black
        Me.txtRefCell.Location = New System.Drawing.Point(522, 169)
        Me.txtRefCell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefCell.MaxLength = 50
        Me.txtRefCell.Name = "txtRefCell"
        Me.txtRefCell.Size = New System.Drawing.Size(137, 22)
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
        Me.txtRefFirstName.Border.Class = "TextBoxBorder"
        Me.txtRefFirstName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefFirstName.ForeColor = System.Drawing.Color.Black
        Me.txtRefFirstName.Location = New System.Drawing.Point(130, 45)
        Me.txtRefFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefFirstName.MaxLength = 50
        Me.txtRefFirstName.Name = "txtRefFirstName"
        Me.txtRefFirstName.Size = New System.Drawing.Size(240, 22)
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
        Me.LabelX39.Size = New System.Drawing.Size(33, 17)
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
        Me.LabelX40.Size = New System.Drawing.Size(78, 17)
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
        Me.LabelX41.Size = New System.Drawing.Size(61, 17)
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
        Me.LabelX42.Size = New System.Drawing.Size(61, 17)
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
        Me.LabelX43.Size = New System.Drawing.Size(101, 17)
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
        Me.txtRefWork.Border.Class = "TextBoxBorder"
        Me.txtRefWork.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefWork.ForeColor = System.Drawing.Color.Black
        Me.txtRefWork.Location = New System.Drawing.Point(344, 169)
        Me.txtRefWork.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefWork.MaxLength = 50
        Me.txtRefWork.Name = "txtRefWork"
        Me.txtRefWork.Size = New System.Drawing.Size(137, 22)
        Me.txtRefWork.TabIndex = 9
        '
        'txtRefHome
        '
        Me.txtRefHome.BackColor = System.Drawing.Color.White
        Me.txtRefHome.Border.Class = "TextBoxBorder"
        Me.txtRefHome.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefHome.ForeColor = System.Drawing.Color.Black
        Me.txtRefHome.Location = New System.Drawing.Point(130, 169)
        Me.txtRefHome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefHome.MaxLength = 50
        Me.txtRefHome.Name = "txtRefHome"
        Me.txtRefHome.Size = New System.Drawing.Size(137, 22)
        Me.txtRefHome.TabIndex = 8
        '
        'txtRefZipCode
        '
        Me.txtRefZipCode.BackColor = System.Drawing.Color.White
        Me.txtRefZipCode.Border.Class = "TextBoxBorder"
        Me.txtRefZipCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefZipCode.ForeColor = System.Drawing.Color.Black
        Me.txtRefZipCode.Location = New System.Drawing.Point(522, 138)
        Me.txtRefZipCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefZipCode.MaxLength = 50
        Me.txtRefZipCode.Name = "txtRefZipCode"
        Me.txtRefZipCode.Size = New System.Drawing.Size(137, 22)
        Me.txtRefZipCode.TabIndex = 7
        '
        'txtRefState
        '
        Me.txtRefState.BackColor = System.Drawing.Color.White
        Me.txtRefState.Border.Class = "TextBoxBorder"
        Me.txtRefState.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefState.ForeColor = System.Drawing.Color.Black
        Me.txtRefState.Location = New System.Drawing.Point(457, 138)
        Me.txtRefState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefState.MaxLength = 50
        Me.txtRefState.Name = "txtRefState"
        Me.txtRefState.Size = New System.Drawing.Size(56, 22)
        Me.txtRefState.TabIndex = 6
        '
        'txtRefCity
        '
        Me.txtRefCity.BackColor = System.Drawing.Color.White
        Me.txtRefCity.Border.Class = "TextBoxBorder"
        Me.txtRefCity.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefCity.ForeColor = System.Drawing.Color.Black
        Me.txtRefCity.Location = New System.Drawing.Point(130, 138)
        Me.txtRefCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefCity.MaxLength = 50
        Me.txtRefCity.Name = "txtRefCity"
        Me.txtRefCity.Size = New System.Drawing.Size(317, 22)
        Me.txtRefCity.TabIndex = 5
        '
        'txtRefAddress2
        '
        Me.txtRefAddress2.BackColor = System.Drawing.Color.White
        Me.txtRefAddress2.Border.Class = "TextBoxBorder"
        Me.txtRefAddress2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefAddress2.ForeColor = System.Drawing.Color.Black
        Me.txtRefAddress2.Location = New System.Drawing.Point(130, 107)
        Me.txtRefAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefAddress2.MaxLength = 50
        Me.txtRefAddress2.Name = "txtRefAddress2"
        Me.txtRefAddress2.Size = New System.Drawing.Size(529, 22)
        Me.txtRefAddress2.TabIndex = 4
        '
        'txtRefAddress1
        '
        Me.txtRefAddress1.BackColor = System.Drawing.Color.White
        Me.txtRefAddress1.Border.Class = "TextBoxBorder"
        Me.txtRefAddress1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtRefAddress1.Location = New System.Drawing.Point(130, 76)
        Me.txtRefAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefAddress1.MaxLength = 50
        Me.txtRefAddress1.Name = "txtRefAddress1"
        Me.txtRefAddress1.Size = New System.Drawing.Size(529, 22)
        Me.txtRefAddress1.TabIndex = 3
        '
        'txtRefLastName
        '
        Me.txtRefLastName.BackColor = System.Drawing.Color.White
        Me.txtRefLastName.Border.Class = "TextBoxBorder"
        Me.txtRefLastName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRefLastName.ForeColor = System.Drawing.Color.Black
        Me.txtRefLastName.Location = New System.Drawing.Point(372, 45)
        Me.txtRefLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefLastName.MaxLength = 50
        Me.txtRefLastName.Name = "txtRefLastName"
        Me.txtRefLastName.Size = New System.Drawing.Size(287, 22)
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
        Me.LabelX46.Size = New System.Drawing.Size(88, 17)
        Me.LabelX46.TabIndex = 208
        Me.LabelX46.Text = "City, State, Zip"
        '
        'tbReferences
        '
        Me.tbReferences.AttachedControl = Me.TabControlPanel5
        Me.tbReferences.Name = "tbReferences"
        Me.tbReferences.Text = "References"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.Controls.Add(Me.XPander19)
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(689, 574)
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = 90
        Me.TabControlPanel6.TabIndex = 6
        Me.TabControlPanel6.TabItem = Me.tbDocuments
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
        Me.XPander19.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.[Default]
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
        Me.XPander19.Location = New System.Drawing.Point(1, 1)
        Me.XPander19.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander19.Name = "XPander19"
        Me.XPander19.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander19.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander19.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander19.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander19.ShowTooltips = True
        Me.XPander19.Size = New System.Drawing.Size(687, 571)
        Me.XPander19.TabIndex = 197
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
        Me.btnScanDocument.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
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
        'tbDocuments
        '
        Me.tbDocuments.AttachedControl = Me.TabControlPanel6
        Me.tbDocuments.Name = "tbDocuments"
        Me.tbDocuments.Text = "Documents"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.XPander15)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(689, 574)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.tbCoApplicantEmployer
        '
        'XPander15
        '
        Me.XPander15.Animated = False
        Me.XPander15.AnimationTime = 100
        Me.XPander15.BackColor = System.Drawing.Color.Transparent
        Me.XPander15.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander15.CanToggle = False
        Me.XPander15.CaptionCurveRadius = 7
        Me.XPander15.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander15.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.[Default]
        Me.XPander15.CaptionHeight = 25
        Me.XPander15.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander15.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander15.CaptionText = "Co-Applicant Employment Information"
        Me.XPander15.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander15.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander15.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander15.CollapsedHighlightImage = CType(resources.GetObject("XPander15.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander15.CollapsedImage = CType(resources.GetObject("XPander15.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander15.Controls.Add(Me.btnClearCoApplicantEmployment)
        Me.XPander15.Controls.Add(Me.LabelX28)
        Me.XPander15.Controls.Add(Me.txtCoEmpNotes)
        Me.XPander15.Controls.Add(Me.txtCoEmpPayFrequency)
        Me.XPander15.Controls.Add(Me.LabelX29)
        Me.XPander15.Controls.Add(Me.LabelX30)
        Me.XPander15.Controls.Add(Me.txtCoEmpIncome)
        Me.XPander15.Controls.Add(Me.LabelX33)
        Me.XPander15.Controls.Add(Me.txtCoEmpSupervisor)
        Me.XPander15.Controls.Add(Me.LabelX34)
        Me.XPander15.Controls.Add(Me.txtCoEmpEmail)
        Me.XPander15.Controls.Add(Me.LabelX35)
        Me.XPander15.Controls.Add(Me.txtCoEmpExt)
        Me.XPander15.Controls.Add(Me.txtCoEmpStartDate)
        Me.XPander15.Controls.Add(Me.btnFindCoEmployer)
        Me.XPander15.Controls.Add(Me.LabelX36)
        Me.XPander15.Controls.Add(Me.txtCoEmpName)
        Me.XPander15.Controls.Add(Me.LabelX37)
        Me.XPander15.Controls.Add(Me.LabelX38)
        Me.XPander15.Controls.Add(Me.txtCoEmpPosition)
        Me.XPander15.Controls.Add(Me.txtCoEmpWebsite)
        Me.XPander15.Controls.Add(Me.LabelX47)
        Me.XPander15.Controls.Add(Me.LabelX48)
        Me.XPander15.Controls.Add(Me.LabelX49)
        Me.XPander15.Controls.Add(Me.LabelX50)
        Me.XPander15.Controls.Add(Me.LabelX51)
        Me.XPander15.Controls.Add(Me.LabelX52)
        Me.XPander15.Controls.Add(Me.LabelX53)
        Me.XPander15.Controls.Add(Me.txtCoEmpFax)
        Me.XPander15.Controls.Add(Me.txtCoEmpPhone)
        Me.XPander15.Controls.Add(Me.txtCoEmpZipCode)
        Me.XPander15.Controls.Add(Me.txtCoEmpState)
        Me.XPander15.Controls.Add(Me.txtCoEmpCity)
        Me.XPander15.Controls.Add(Me.txtCoEmpAddress2)
        Me.XPander15.Controls.Add(Me.txtCoEmpAddress1)
        Me.XPander15.Controls.Add(Me.LabelX54)
        Me.XPander15.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander15.DrawBorder = False
        Me.XPander15.ExpandedHeight = 571
        Me.XPander15.ExpandedHighlightImage = CType(resources.GetObject("XPander15.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander15.ExpandedImage = CType(resources.GetObject("XPander15.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander15.Image = Nothing
        Me.XPander15.ImageOffset = 10
        Me.XPander15.Location = New System.Drawing.Point(1, 1)
        Me.XPander15.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander15.Name = "XPander15"
        Me.XPander15.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander15.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander15.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander15.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander15.ShowTooltips = True
        Me.XPander15.Size = New System.Drawing.Size(687, 571)
        Me.XPander15.TabIndex = 195
        Me.XPander15.Tag = "NC"
        Me.XPander15.TooltipText = Nothing
        '
        'btnClearCoApplicantEmployment
        '
        Me.btnClearCoApplicantEmployment.BackColor = System.Drawing.Color.White
        Me.btnClearCoApplicantEmployment.Image = My.Resources.Resources.x3d
        Me.btnClearCoApplicantEmployment.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearCoApplicantEmployment.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearCoApplicantEmployment.Location = New System.Drawing.Point(624, 0)
        Me.btnClearCoApplicantEmployment.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearCoApplicantEmployment.Name = "btnClearCoApplicantEmployment"
        Me.btnClearCoApplicantEmployment.Size = New System.Drawing.Size(53, 25)
        Me.btnClearCoApplicantEmployment.TabIndex = 283
        Me.btnClearCoApplicantEmployment.UseVisualStyleBackColor = False
        '
        'LabelX28
        '
        Me.LabelX28.AutoSize = True
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX28.Location = New System.Drawing.Point(13, 374)
        Me.LabelX28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.Size = New System.Drawing.Size(36, 17)
        Me.LabelX28.TabIndex = 282
        Me.LabelX28.Text = "Notes"
        '
        'txtCoEmpNotes
        '
        Me.txtCoEmpNotes.BackColor = System.Drawing.Color.White
        Me.txtCoEmpNotes.Border.Class = "TextBoxBorder"
        Me.txtCoEmpNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpNotes.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpNotes.Location = New System.Drawing.Point(130, 374)
        Me.txtCoEmpNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpNotes.MaxLength = 5000
        Me.txtCoEmpNotes.Multiline = True
        Me.txtCoEmpNotes.Name = "txtCoEmpNotes"
        Me.txtCoEmpNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCoEmpNotes.Size = New System.Drawing.Size(529, 190)
        Me.txtCoEmpNotes.TabIndex = 17
        '
        'txtCoEmpPayFrequency
        '
        Me.txtCoEmpPayFrequency.DisplayMember = "Text"
        Me.txtCoEmpPayFrequency.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCoEmpPayFrequency.FormattingEnabled = True
        Me.txtCoEmpPayFrequency.ItemHeight = 20
        Me.txtCoEmpPayFrequency.Location = New System.Drawing.Point(385, 342)
        Me.txtCoEmpPayFrequency.Name = "txtCoEmpPayFrequency"
        Me.txtCoEmpPayFrequency.Size = New System.Drawing.Size(128, 26)
        Me.txtCoEmpPayFrequency.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCoEmpPayFrequency.TabIndex = 16
        '
        'LabelX29
        '
        Me.LabelX29.AutoSize = True
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        Me.LabelX29.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX29.Location = New System.Drawing.Point(280, 345)
        Me.LabelX29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.Size = New System.Drawing.Size(90, 17)
        Me.LabelX29.TabIndex = 230
        Me.LabelX29.Text = "Pay Frequency"
        '
        'LabelX30
        '
        Me.LabelX30.AutoSize = True
        Me.LabelX30.BackColor = System.Drawing.Color.Transparent
        Me.LabelX30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX30.Location = New System.Drawing.Point(13, 345)
        Me.LabelX30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.Size = New System.Drawing.Size(45, 17)
        Me.LabelX30.TabIndex = 229
        Me.LabelX30.Text = "Income"
        '
        'txtCoEmpIncome
        '
        Me.txtCoEmpIncome.BackColor = System.Drawing.Color.White
        Me.txtCoEmpIncome.Border.Class = "TextBoxBorder"
        Me.txtCoEmpIncome.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpIncome.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpIncome.Location = New System.Drawing.Point(130, 342)
        Me.txtCoEmpIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpIncome.MaxLength = 50
        Me.txtCoEmpIncome.Name = "txtCoEmpIncome"
        Me.txtCoEmpIncome.Size = New System.Drawing.Size(137, 22)
        Me.txtCoEmpIncome.TabIndex = 15
        '
        'LabelX33
        '
        Me.LabelX33.AutoSize = True
        Me.LabelX33.BackColor = System.Drawing.Color.Transparent
        Me.LabelX33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX33.Location = New System.Drawing.Point(13, 314)
        Me.LabelX33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX33.Name = "LabelX33"
        Me.LabelX33.Size = New System.Drawing.Size(65, 17)
        Me.LabelX33.TabIndex = 227
        Me.LabelX33.Text = "Supervisor"
        '
        'txtCoEmpSupervisor
        '
        Me.txtCoEmpSupervisor.BackColor = System.Drawing.Color.White
        Me.txtCoEmpSupervisor.Border.Class = "TextBoxBorder"
        Me.txtCoEmpSupervisor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpSupervisor.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpSupervisor.Location = New System.Drawing.Point(130, 311)
        Me.txtCoEmpSupervisor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpSupervisor.MaxLength = 50
        Me.txtCoEmpSupervisor.Name = "txtCoEmpSupervisor"
    End Sub

End Class
