Partial Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanWizard))
        txtBankPhone.Size = New System.Drawing.Size(137, 26)
        txtBankPhone.TabIndex = 10
        '
        'txtBankZipCode
        '
        txtBankZipCode.BackColor = System.Drawing.Color.White
        txtBankZipCode.Border.Class = "TextBoxBorder"
        txtBankZipCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtBankZipCode.ForeColor = System.Drawing.Color.Black
        txtBankZipCode.Location = New System.Drawing.Point(522, 163)
        txtBankZipCode.Margin = New System.Windows.Forms.Padding(4)
        txtBankZipCode.MaxLength = 50
        txtBankZipCode.Name = "txtBankZipCode"
        txtBankZipCode.Size = New System.Drawing.Size(137, 26)
        txtBankZipCode.TabIndex = 9
        '
        'txtBankState
        '
        txtBankState.BackColor = System.Drawing.Color.White
        txtBankState.Border.Class = "TextBoxBorder"
        txtBankState.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtBankState.ForeColor = System.Drawing.Color.Black
        txtBankState.Location = New System.Drawing.Point(459, 163)
        txtBankState.Margin = New System.Windows.Forms.Padding(4)
        txtBankState.MaxLength = 50
        txtBankState.Name = "txtBankState"
        txtBankState.Size = New System.Drawing.Size(52, 26)
        txtBankState.TabIndex = 8
        '
        'txtBankCity
        '
        txtBankCity.BackColor = System.Drawing.Color.White
        txtBankCity.Border.Class = "TextBoxBorder"
        txtBankCity.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtBankCity.ForeColor = System.Drawing.Color.Black
        txtBankCity.Location = New System.Drawing.Point(130, 163)
        txtBankCity.Margin = New System.Windows.Forms.Padding(4)
        txtBankCity.MaxLength = 50
        txtBankCity.Name = "txtBankCity"
        txtBankCity.Size = New System.Drawing.Size(320, 26)
        txtBankCity.TabIndex = 7
        '
        'txtBankAddress1
        '
        txtBankAddress1.BackColor = System.Drawing.Color.White
        txtBankAddress1.Border.Class = "TextBoxBorder"
        txtBankAddress1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtBankAddress1.ForeColor = System.Drawing.Color.Black
        txtBankAddress1.Location = New System.Drawing.Point(130, 104)
        txtBankAddress1.Margin = New System.Windows.Forms.Padding(4)
        txtBankAddress1.MaxLength = 255
        txtBankAddress1.Name = "txtBankAddress1"
        txtBankAddress1.Size = New System.Drawing.Size(529, 26)
        txtBankAddress1.TabIndex = 5
        '
        'txtBankName
        '
        txtBankName.BackColor = System.Drawing.Color.White
        txtBankName.Border.Class = "TextBoxBorder"
        txtBankName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtBankName.ForeColor = System.Drawing.Color.Black
        txtBankName.Location = New System.Drawing.Point(130, 75)
        txtBankName.Margin = New System.Windows.Forms.Padding(4)
        txtBankName.MaxLength = 255
        txtBankName.Name = "txtBankName"
        txtBankName.Size = New System.Drawing.Size(501, 26)
        txtBankName.TabIndex = 4
        txtBankName.Tag = "Label18"
        '
        'Label39
        '
        Label39.AutoSize = True
        Label39.BackColor = System.Drawing.Color.Transparent
        Label39.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label39.Location = New System.Drawing.Point(13, 163)
        Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(89, 21)
        Label39.TabIndex = 135
        Label39.Text = "City, State, Zip"
        '
        'txtBankAddress2
        '
        txtBankAddress2.BackColor = System.Drawing.Color.White
        txtBankAddress2.Border.Class = "TextBoxBorder"
        txtBankAddress2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtBankAddress2.ForeColor = System.Drawing.Color.Black
        txtBankAddress2.Location = New System.Drawing.Point(130, 134)
        txtBankAddress2.Margin = New System.Windows.Forms.Padding(4)
        txtBankAddress2.MaxLength = 255
        txtBankAddress2.Name = "txtBankAddress2"
        txtBankAddress2.Size = New System.Drawing.Size(529, 26)
        txtBankAddress2.TabIndex = 6
        '
        'XPander6
        '
        XPander6.Animated = False
        XPander6.AnimationTime = 100
        XPander6.BackColor = System.Drawing.Color.Transparent
        XPander6.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        XPander6.CanToggle = False
        XPander6.CaptionCurveRadius = 7
        XPander6.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        XPander6.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.None
        XPander6.CaptionHeight = 25
        XPander6.CaptionLeftColor = System.Drawing.Color.White
        XPander6.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        XPander6.CaptionText = "Instructions"
        XPander6.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        XPander6.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        XPander6.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        XPander6.CollapsedHighlightImage = CType(resources.GetObject("XPander6.CollapsedHighlightImage"), System.Drawing.Bitmap)
        XPander6.CollapsedImage = CType(resources.GetObject("XPander6.CollapsedImage"), System.Drawing.Bitmap)
        XPander6.Controls.Add(TextBox30)
        XPander6.Dock = System.Windows.Forms.DockStyle.Top
        XPander6.DrawBorder = False
        XPander6.ExpandedHeight = 97
        XPander6.ExpandedHighlightImage = CType(resources.GetObject("XPander6.ExpandedHighlightImage"), System.Drawing.Bitmap)
        XPander6.ExpandedImage = CType(resources.GetObject("XPander6.ExpandedImage"), System.Drawing.Bitmap)
        XPander6.Image = Nothing
        XPander6.ImageOffset = 10
        XPander6.Location = New System.Drawing.Point(0, 0)
        XPander6.Margin = New System.Windows.Forms.Padding(4)
        XPander6.Name = "XPander6"
        XPander6.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        XPander6.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        XPander6.PaneOutlineColor = System.Drawing.Color.White
        XPander6.PaneTopLeftColor = System.Drawing.Color.White
        XPander6.ShowTooltips = True
        XPander6.Size = New System.Drawing.Size(677, 97)
        XPander6.TabIndex = 191
        XPander6.Tag = "NC"
        XPander6.TooltipText = Nothing
        '
        'TextBox30
        '
        TextBox30.BackColor = System.Drawing.Color.White
        TextBox30.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TextBox30.Dock = System.Windows.Forms.DockStyle.Fill
        TextBox30.ForeColor = System.Drawing.Color.Black
        TextBox30.Location = New System.Drawing.Point(0, 25)
        TextBox30.Margin = New System.Windows.Forms.Padding(4)
        TextBox30.Multiline = True
        TextBox30.Name = "TextBox30"
        TextBox30.ReadOnly = True
        TextBox30.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextBox30.Size = New System.Drawing.Size(677, 72)
        TextBox30.TabIndex = 0
        TextBox30.Text = resources.GetString("TextBox30.Text")
        '
        'wpVehicleDetails
        '
        wpVehicleDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        wpVehicleDetails.AntiAlias = False
        wpVehicleDetails.BackColor = System.Drawing.Color.Transparent
        wpVehicleDetails.Controls.Add(XPander25)
        wpVehicleDetails.Controls.Add(XPander26)
        wpVehicleDetails.InteriorPage = False
        wpVehicleDetails.Location = New System.Drawing.Point(0, 0)
        wpVehicleDetails.Name = "wpVehicleDetails"
        wpVehicleDetails.Size = New System.Drawing.Size(677, 669)
        wpVehicleDetails.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        wpVehicleDetails.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        wpVehicleDetails.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        wpVehicleDetails.TabIndex = 20
        '
        'XPander25
        '
        XPander25.Animated = False
        XPander25.AnimationTime = 100
        XPander25.BackColor = System.Drawing.Color.Transparent
        XPander25.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        XPander25.CanToggle = False
        XPander25.CaptionCurveRadius = 7
        XPander25.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        XPander25.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.None
        XPander25.CaptionHeight = 25
        XPander25.CaptionLeftColor = System.Drawing.Color.White
        XPander25.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        XPander25.CaptionText = "Vehicle Information"
        XPander25.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        XPander25.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        XPander25.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        XPander25.CollapsedHighlightImage = CType(resources.GetObject("XPander25.CollapsedHighlightImage"), System.Drawing.Bitmap)
        XPander25.CollapsedImage = CType(resources.GetObject("XPander25.CollapsedImage"), System.Drawing.Bitmap)
        XPander25.Controls.Add(LabelX85)
        XPander25.Controls.Add(txtVehicleTagNumber)
        XPander25.Controls.Add(btnImportPicture)
        XPander25.Controls.Add(btnScanTitle)
        XPander25.Controls.Add(btnFindVehicle)
        XPander25.Controls.Add(btnClearVehicle)
        XPander25.Controls.Add(LabelX56)
        XPander25.Controls.Add(txtVehicleNotes)
        XPander25.Controls.Add(txtVehicleFeatures)
        XPander25.Controls.Add(LabelX70)
        XPander25.Controls.Add(txtVehicleMileage)
        XPander25.Controls.Add(LabelX72)
        XPander25.Controls.Add(LabelX73)
        XPander25.Controls.Add(txtVehicleVIN)
        XPander25.Controls.Add(LabelX74)
        XPander25.Controls.Add(LabelX75)
        XPander25.Controls.Add(LabelX76)
        XPander25.Controls.Add(LabelX77)
        XPander25.Controls.Add(LabelX78)
        XPander25.Controls.Add(txtVehicleExtColor)
        XPander25.Controls.Add(txtVehicleIntColor)
        XPander25.Controls.Add(txtVehicleBody)
        XPander25.Controls.Add(txtVehicleMake)
        XPander25.Controls.Add(txtVehicleYear)
        XPander25.Controls.Add(LabelX79)
        XPander25.Controls.Add(txtVehicleModel)
        XPander25.Dock = System.Windows.Forms.DockStyle.Top
        XPander25.DrawBorder = False
        XPander25.ExpandedHeight = 571
        XPander25.ExpandedHighlightImage = CType(resources.GetObject("XPander25.ExpandedHighlightImage"), System.Drawing.Bitmap)
        XPander25.ExpandedImage = CType(resources.GetObject("XPander25.ExpandedImage"), System.Drawing.Bitmap)
        XPander25.Image = Nothing
        XPander25.ImageOffset = 10
        XPander25.Location = New System.Drawing.Point(0, 97)
        XPander25.Margin = New System.Windows.Forms.Padding(4)
        XPander25.Name = "XPander25"
        XPander25.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        XPander25.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        XPander25.PaneOutlineColor = System.Drawing.Color.White
        XPander25.PaneTopLeftColor = System.Drawing.Color.White
        XPander25.ShowTooltips = True
        XPander25.Size = New System.Drawing.Size(677, 571)
        XPander25.TabIndex = 194
        XPander25.Tag = "NC"
        XPander25.TooltipText = Nothing
        '
        'LabelX85
        '
        LabelX85.AutoSize = True
        LabelX85.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX85.Location = New System.Drawing.Point(279, 163)
        LabelX85.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX85.Name = "LabelX85"
        LabelX85.Size = New System.Drawing.Size(50, 21)
        LabelX85.TabIndex = 290
        LabelX85.Text = "Tag No."
        '
        'txtVehicleTagNumber
        '
        txtVehicleTagNumber.BackColor = System.Drawing.Color.White
        txtVehicleTagNumber.Border.Class = "TextBoxBorder"
        txtVehicleTagNumber.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleTagNumber.ForeColor = System.Drawing.Color.Black
        txtVehicleTagNumber.Location = New System.Drawing.Point(343, 163)
        txtVehicleTagNumber.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleTagNumber.MaxLength = 50
        txtVehicleTagNumber.Name = "txtVehicleTagNumber"
        txtVehicleTagNumber.Size = New System.Drawing.Size(137, 26)
        txtVehicleTagNumber.TabIndex = 6
        '
        'btnImportPicture
        '
        btnImportPicture.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        btnImportPicture.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        btnImportPicture.Location = New System.Drawing.Point(487, 0)
        btnImportPicture.Name = "btnImportPicture"
        btnImportPicture.Size = New System.Drawing.Size(91, 25)
        btnImportPicture.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        btnImportPicture.TabIndex = 288
        btnImportPicture.Text = "Import Picture"
        '
        'btnScanTitle
        '
        btnScanTitle.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        btnScanTitle.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        btnScanTitle.Location = New System.Drawing.Point(583, 0)
        btnScanTitle.Name = "btnScanTitle"
        btnScanTitle.Size = New System.Drawing.Size(91, 25)
        btnScanTitle.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        btnScanTitle.TabIndex = 287
        btnScanTitle.Text = "Scan Title"
        '
        'btnFindVehicle
        '
        btnFindVehicle.BackColor = System.Drawing.Color.White
        btnFindVehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        btnFindVehicle.Image = My.Resources.ImageResource16.search3
        btnFindVehicle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        btnFindVehicle.Location = New System.Drawing.Point(627, 44)
        btnFindVehicle.Margin = New System.Windows.Forms.Padding(4)
        btnFindVehicle.Name = "btnFindVehicle"
        btnFindVehicle.Size = New System.Drawing.Size(32, 28)
        btnFindVehicle.TabIndex = 286
        btnFindVehicle.TabStop = False
        btnFindVehicle.UseVisualStyleBackColor = False
        '
        'btnClearVehicle
        '
        btnClearVehicle.BackColor = System.Drawing.Color.White
        btnClearVehicle.Image = My.Resources.Resources.x3d
        btnClearVehicle.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnClearVehicle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        btnClearVehicle.Location = New System.Drawing.Point(427, 0)
        btnClearVehicle.Margin = New System.Windows.Forms.Padding(4)
        btnClearVehicle.Name = "btnClearVehicle"
        btnClearVehicle.Size = New System.Drawing.Size(53, 25)
        btnClearVehicle.TabIndex = 285
        btnClearVehicle.UseVisualStyleBackColor = False
        '
        'LabelX56
        '
        LabelX56.AutoSize = True
        LabelX56.BackColor = System.Drawing.Color.Transparent
        LabelX56.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX56.Location = New System.Drawing.Point(13, 253)
        LabelX56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX56.Name = "LabelX56"
        LabelX56.Size = New System.Drawing.Size(39, 21)
        LabelX56.TabIndex = 284
        LabelX56.Text = "Notes"
        '
        'txtVehicleNotes
        '
        txtVehicleNotes.BackColor = System.Drawing.Color.White
        txtVehicleNotes.Border.Class = "TextBoxBorder"
        txtVehicleNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleNotes.ForeColor = System.Drawing.Color.Black
        txtVehicleNotes.Location = New System.Drawing.Point(130, 253)
        txtVehicleNotes.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleNotes.MaxLength = 5000
        txtVehicleNotes.Multiline = True
        txtVehicleNotes.Name = "txtVehicleNotes"
        txtVehicleNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        txtVehicleNotes.Size = New System.Drawing.Size(529, 311)
        txtVehicleNotes.TabIndex = 11
        '
        'txtVehicleFeatures
        '
        txtVehicleFeatures.BackColor = System.Drawing.Color.White
        txtVehicleFeatures.Border.Class = "TextBoxBorder"
        txtVehicleFeatures.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleFeatures.ForeColor = System.Drawing.Color.Black
        txtVehicleFeatures.Location = New System.Drawing.Point(342, 222)
        txtVehicleFeatures.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleFeatures.MaxLength = 50
        txtVehicleFeatures.Name = "txtVehicleFeatures"
        txtVehicleFeatures.Size = New System.Drawing.Size(317, 26)
        txtVehicleFeatures.TabIndex = 10
        '
        'LabelX70
        '
        LabelX70.AutoSize = True
        LabelX70.BackColor = System.Drawing.Color.Transparent
        LabelX70.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX70.Location = New System.Drawing.Point(279, 222)
        LabelX70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX70.Name = "LabelX70"
        LabelX70.Size = New System.Drawing.Size(54, 21)
        LabelX70.TabIndex = 119
        LabelX70.Text = "Features"
        '
        'txtVehicleMileage
        '
        txtVehicleMileage.BackColor = System.Drawing.Color.White
        txtVehicleMileage.Border.Class = "TextBoxBorder"
        txtVehicleMileage.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleMileage.ForeColor = System.Drawing.Color.Black
        txtVehicleMileage.Location = New System.Drawing.Point(130, 222)
        txtVehicleMileage.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleMileage.MaxLength = 50
        txtVehicleMileage.Name = "txtVehicleMileage"
        txtVehicleMileage.Size = New System.Drawing.Size(137, 26)
        txtVehicleMileage.TabIndex = 9
        '
        'LabelX72
        '
        LabelX72.AutoSize = True
        LabelX72.BackColor = System.Drawing.Color.Transparent
        LabelX72.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX72.Location = New System.Drawing.Point(13, 222)
        LabelX72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX72.Name = "LabelX72"
        LabelX72.Size = New System.Drawing.Size(51, 21)
        LabelX72.TabIndex = 139
        LabelX72.Text = "Mileage"
        '
        'LabelX73
        '
        LabelX73.AutoSize = True
        LabelX73.BackColor = System.Drawing.Color.Transparent
        LabelX73.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX73.ForeColor = System.Drawing.Color.Red
        LabelX73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX73.Location = New System.Drawing.Point(13, 45)
        LabelX73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX73.Name = "LabelX73"
        LabelX73.Size = New System.Drawing.Size(79, 21)
        LabelX73.TabIndex = 138
        LabelX73.Text = "VIN Number"
        '
        'txtVehicleVIN
        '
        txtVehicleVIN.BackColor = System.Drawing.Color.White
        txtVehicleVIN.Border.Class = "TextBoxBorder"
        txtVehicleVIN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleVIN.ForeColor = System.Drawing.Color.Black
        txtVehicleVIN.Location = New System.Drawing.Point(130, 45)
        txtVehicleVIN.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleVIN.MaxLength = 17
        txtVehicleVIN.Name = "txtVehicleVIN"
        txtVehicleVIN.Size = New System.Drawing.Size(498, 26)
        txtVehicleVIN.TabIndex = 1
        txtVehicleVIN.Tag = "Label19"
        '
        'LabelX74
        '
        LabelX74.AutoSize = True
        LabelX74.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX74.Location = New System.Drawing.Point(279, 193)
        LabelX74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX74.Name = "LabelX74"
        LabelX74.Size = New System.Drawing.Size(60, 21)
        LabelX74.TabIndex = 137
        LabelX74.Text = "Ext. Color"
        '
        'LabelX75
        '
        LabelX75.AutoSize = True
        LabelX75.BackColor = System.Drawing.Color.Transparent
        LabelX75.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX75.Location = New System.Drawing.Point(13, 193)
        LabelX75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX75.Name = "LabelX75"
        LabelX75.Size = New System.Drawing.Size(58, 21)
        LabelX75.TabIndex = 136
        LabelX75.Text = "Int. Color"
        '
        'LabelX76
        '
        LabelX76.AutoSize = True
        LabelX76.BackColor = System.Drawing.Color.Transparent
        LabelX76.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX76.Location = New System.Drawing.Point(13, 134)
        LabelX76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX76.Name = "LabelX76"
        LabelX76.Size = New System.Drawing.Size(42, 21)
        LabelX76.TabIndex = 134
        LabelX76.Text = "Model"
        '
        'LabelX77
        '
        LabelX77.AutoSize = True
        LabelX77.BackColor = System.Drawing.Color.Transparent
        LabelX77.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX77.Location = New System.Drawing.Point(13, 104)
        LabelX77.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX77.Name = "LabelX77"
        LabelX77.Size = New System.Drawing.Size(36, 21)
        LabelX77.TabIndex = 133
        LabelX77.Text = "Make"
        '
        'LabelX78
        '
        LabelX78.AutoSize = True
        LabelX78.BackColor = System.Drawing.Color.Transparent
        LabelX78.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        LabelX78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX78.Location = New System.Drawing.Point(13, 75)
        LabelX78.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX78.Name = "LabelX78"
        LabelX78.Size = New System.Drawing.Size(29, 21)
        LabelX78.TabIndex = 132
        LabelX78.Text = "Year"
        '
        'txtVehicleExtColor
        '
        txtVehicleExtColor.BackColor = System.Drawing.Color.White
        txtVehicleExtColor.Border.Class = "TextBoxBorder"
        txtVehicleExtColor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleExtColor.ForeColor = System.Drawing.Color.Black
        txtVehicleExtColor.Location = New System.Drawing.Point(343, 193)
        txtVehicleExtColor.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleExtColor.MaxLength = 50
        txtVehicleExtColor.Name = "txtVehicleExtColor"
        txtVehicleExtColor.Size = New System.Drawing.Size(137, 26)
        txtVehicleExtColor.TabIndex = 8
        '
        'txtVehicleIntColor
        '
        txtVehicleIntColor.BackColor = System.Drawing.Color.White
        txtVehicleIntColor.Border.Class = "TextBoxBorder"
        txtVehicleIntColor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleIntColor.ForeColor = System.Drawing.Color.Black
        txtVehicleIntColor.Location = New System.Drawing.Point(130, 193)
        txtVehicleIntColor.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleIntColor.MaxLength = 50
        txtVehicleIntColor.Name = "txtVehicleIntColor"
        txtVehicleIntColor.Size = New System.Drawing.Size(137, 26)
        txtVehicleIntColor.TabIndex = 7
        '
        'txtVehicleBody
        '
        txtVehicleBody.BackColor = System.Drawing.Color.White
        txtVehicleBody.Border.Class = "TextBoxBorder"
        txtVehicleBody.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleBody.ForeColor = System.Drawing.Color.Black
        txtVehicleBody.Location = New System.Drawing.Point(130, 163)
        txtVehicleBody.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleBody.MaxLength = 50
        txtVehicleBody.Name = "txtVehicleBody"
        txtVehicleBody.Size = New System.Drawing.Size(137, 26)
        txtVehicleBody.TabIndex = 5
        '
        'txtVehicleMake
        '
        txtVehicleMake.BackColor = System.Drawing.Color.White
        txtVehicleMake.Border.Class = "TextBoxBorder"
        txtVehicleMake.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleMake.ForeColor = System.Drawing.Color.Black
        txtVehicleMake.Location = New System.Drawing.Point(130, 104)
        txtVehicleMake.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleMake.MaxLength = 255
        txtVehicleMake.Name = "txtVehicleMake"
        txtVehicleMake.Size = New System.Drawing.Size(137, 26)
        txtVehicleMake.TabIndex = 3
        '
        'txtVehicleYear
        '
        txtVehicleYear.BackColor = System.Drawing.Color.White
        txtVehicleYear.Border.Class = "TextBoxBorder"
        txtVehicleYear.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleYear.ForeColor = System.Drawing.Color.Black
        txtVehicleYear.Location = New System.Drawing.Point(130, 75)
        txtVehicleYear.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleYear.MaxLength = 255
        txtVehicleYear.Name = "txtVehicleYear"
        txtVehicleYear.Size = New System.Drawing.Size(137, 26)
        txtVehicleYear.TabIndex = 2
        txtVehicleYear.Tag = "Label18"
        '
        'LabelX79
        '
        LabelX79.AutoSize = True
        LabelX79.BackColor = System.Drawing.Color.Transparent
        LabelX79.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX79.Location = New System.Drawing.Point(13, 163)
        LabelX79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX79.Name = "LabelX79"
        LabelX79.Size = New System.Drawing.Size(33, 21)
        LabelX79.TabIndex = 135
        LabelX79.Text = "Body"
        '
        'txtVehicleModel
        '
        txtVehicleModel.BackColor = System.Drawing.Color.White
        txtVehicleModel.Border.Class = "TextBoxBorder"
        txtVehicleModel.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtVehicleModel.ForeColor = System.Drawing.Color.Black
        txtVehicleModel.Location = New System.Drawing.Point(130, 134)
        txtVehicleModel.Margin = New System.Windows.Forms.Padding(4)
        txtVehicleModel.MaxLength = 255
        txtVehicleModel.Name = "txtVehicleModel"
        txtVehicleModel.Size = New System.Drawing.Size(137, 26)
        txtVehicleModel.TabIndex = 4
        '
        'XPander26
        '
        XPander26.Animated = False
        XPander26.AnimationTime = 100
        XPander26.BackColor = System.Drawing.Color.Transparent
        XPander26.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        XPander26.CanToggle = False
        XPander26.CaptionCurveRadius = 7
        XPander26.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        XPander26.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.None
        XPander26.CaptionHeight = 25
        XPander26.CaptionLeftColor = System.Drawing.Color.White
        XPander26.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        XPander26.CaptionText = "Instructions"
        XPander26.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        XPander26.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        XPander26.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        XPander26.CollapsedHighlightImage = CType(resources.GetObject("XPander26.CollapsedHighlightImage"), System.Drawing.Bitmap)
        XPander26.CollapsedImage = CType(resources.GetObject("XPander26.CollapsedImage"), System.Drawing.Bitmap)
        XPander26.Controls.Add(TextBoxX23)
        XPander26.Dock = System.Windows.Forms.DockStyle.Top
        XPander26.DrawBorder = False
        XPander26.ExpandedHeight = 97
        XPander26.ExpandedHighlightImage = CType(resources.GetObject("XPander26.ExpandedHighlightImage"), System.Drawing.Bitmap)
        XPander26.ExpandedImage = CType(resources.GetObject("XPander26.ExpandedImage"), System.Drawing.Bitmap)
        XPander26.Image = Nothing
        XPander26.ImageOffset = 10
        XPander26.Location = New System.Drawing.Point(0, 0)
        XPander26.Margin = New System.Windows.Forms.Padding(4)
        XPander26.Name = "XPander26"
        XPander26.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        XPander26.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        XPander26.PaneOutlineColor = System.Drawing.Color.White
        XPander26.PaneTopLeftColor = System.Drawing.Color.White
        XPander26.ShowTooltips = True
        XPander26.Size = New System.Drawing.Size(677, 97)
        XPander26.TabIndex = 193
        XPander26.Tag = "NC"
        XPander26.TooltipText = Nothing
        '
        'TextBoxX23
        '
        TextBoxX23.BackColor = System.Drawing.Color.White
        TextBoxX23.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TextBoxX23.Dock = System.Windows.Forms.DockStyle.Fill
        TextBoxX23.ForeColor = System.Drawing.Color.Black
        TextBoxX23.Location = New System.Drawing.Point(0, 25)
        TextBoxX23.Margin = New System.Windows.Forms.Padding(4)
        TextBoxX23.Multiline = True
        TextBoxX23.Name = "TextBoxX23"
        TextBoxX23.ReadOnly = True
        TextBoxX23.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextBoxX23.Size = New System.Drawing.Size(677, 72)
        TextBoxX23.TabIndex = 0
        TextBoxX23.Text = "Enter in the vehicle details. You can enter as much or as little information as y" & _
            "ou want. Only the VIN Number is required."
        '
        'wpSummary
        '
        wpSummary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        wpSummary.AntiAlias = False
        wpSummary.BackColor = System.Drawing.Color.Transparent
        wpSummary.Controls.Add(XPander17)
        wpSummary.Controls.Add(XPander18)
        wpSummary.InteriorPage = False
        wpSummary.Location = New System.Drawing.Point(0, 0)
        wpSummary.Name = "wpSummary"
        wpSummary.Size = New System.Drawing.Size(677, 669)
        wpSummary.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        wpSummary.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        wpSummary.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square

    End Sub

End Class
