Partial Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanWizard))
        '
        'XPander3
        '
        XPander3.Controls.Add(btnFindCoApplicant)
        XPander3.Controls.Add(Me.LabelX11)
        XPander3.Controls.Add(Me.LabelX12)
        XPander3.Controls.Add(Me.txtCoIDIssuedBy)
        XPander3.Controls.Add(Me.txtCoSex)
        XPander3.Controls.Add(Me.LabelX13)
        XPander3.Controls.Add(Me.LabelX14)
        XPander3.Controls.Add(Me.txtCoFirstName)
        XPander3.Controls.Add(Me.txtCoIDType)
        XPander3.Controls.Add(Me.LabelX15)
        XPander3.Controls.Add(Me.LabelX16)
        XPander3.Controls.Add(Me.txtCoIDNumber)
        XPander3.Controls.Add(Me.LabelX17)
        XPander3.Controls.Add(Me.LabelX18)
        XPander3.Controls.Add(Me.LabelX19)
        XPander3.Controls.Add(Me.LabelX20)
        XPander3.Controls.Add(Me.LabelX21)
        XPander3.Controls.Add(Me.LabelX22)
        XPander3.Controls.Add(Me.LabelX23)
        XPander3.Controls.Add(Me.txtCoWork)
        XPander3.Controls.Add(Me.txtCoPhone)
        XPander3.Controls.Add(Me.txtCoZipCode)
        XPander3.Controls.Add(Me.txtCoState)
        XPander3.Controls.Add(Me.txtCoCity)
        XPander3.Controls.Add(Me.txtCoAddress2)
        XPander3.Controls.Add(Me.txtCoAddress1)
        XPander3.Controls.Add(Me.txtCoLastName)
        XPander3.Controls.Add(Me.LabelX24)
        XPander3.Dock = System.Windows.Forms.DockStyle.Top
        XPander3.DrawBorder = False
        XPander3.ExpandedHeight = 571
        XPander3.ExpandedHighlightImage = CType(resources.GetObject("XPander3.ExpandedHighlightImage"), System.Drawing.Bitmap)
        XPander3.ExpandedImage = CType(resources.GetObject("XPander3.ExpandedImage"), System.Drawing.Bitmap)
        XPander3.Image = Nothing
        XPander3.ImageOffset = 10
        XPander3.Location = New System.Drawing.Point(0, 97)
        XPander3.Margin = New System.Windows.Forms.Padding(4)
        XPander3.Name = "XPander3"
        XPander3.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        XPander3.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        XPander3.PaneOutlineColor = System.Drawing.Color.White
        XPander3.PaneTopLeftColor = System.Drawing.Color.White
        XPander3.ShowTooltips = True
        XPander3.Size = New System.Drawing.Size(677, 571)
        XPander3.TabIndex = 190
        XPander3.Tag = "NC"
        XPander3.TooltipText = Nothing
        '
        'LabelX84
        '
        LabelX84.AutoSize = True
        LabelX84.BackColor = System.Drawing.Color.Transparent
        LabelX84.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX84.Location = New System.Drawing.Point(521, 171)
        LabelX84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX84.Name = "LabelX84"
        LabelX84.Size = New System.Drawing.Size(44, 21)
        LabelX84.TabIndex = 292
        LabelX84.Text = "Length"
        '
        'txtCoLengthAtResidence
        '
        txtCoLengthAtResidence.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoLengthAtResidence.Border.Class = "TextBoxBorder"
        Me.txtCoLengthAtResidence.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoLengthAtResidence.ForeColor = System.Drawing.Color.Black
        Me.txtCoLengthAtResidence.Location = New System.Drawing.Point(573, 171)
        Me.txtCoLengthAtResidence.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoLengthAtResidence.MaxLength = 50
        Me.txtCoLengthAtResidence.Name = "txtCoLengthAtResidence"
        Me.txtCoLengthAtResidence.Size = New System.Drawing.Size(86, 26)
        Me.txtCoLengthAtResidence.TabIndex = 11
        '
        'btnClearCoApplicant
        '
        btnClearCoApplicant.BackColor = System.Drawing.Color.White
        btnClearCoApplicant.Image = My.Resources.Resources.x3d
        btnClearCoApplicant.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnClearCoApplicant.ImeMode = System.Windows.Forms.ImeMode.NoControl
        btnClearCoApplicant.Location = New System.Drawing.Point(624, 0)
        btnClearCoApplicant.Margin = New System.Windows.Forms.Padding(4)
        btnClearCoApplicant.Name = "btnClearCoApplicant"
        btnClearCoApplicant.Size = New System.Drawing.Size(53, 25)
        btnClearCoApplicant.TabIndex = 290
        btnClearCoApplicant.UseVisualStyleBackColor = False
        '
        'lnkVerifyCoApplicant
        '
        lnkVerifyCoApplicant.AutoSize = True
        lnkVerifyCoApplicant.ImeMode = System.Windows.Forms.ImeMode.NoControl
        lnkVerifyCoApplicant.Location = New System.Drawing.Point(197, 3)
        lnkVerifyCoApplicant.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lnkVerifyCoApplicant.Name = "lnkVerifyCoApplicant"
        lnkVerifyCoApplicant.Size = New System.Drawing.Size(128, 19)
        lnkVerifyCoApplicant.TabIndex = 289
        lnkVerifyCoApplicant.TabStop = True
        lnkVerifyCoApplicant.Text = "Verify Co-Applicant"
        '
        'LabelX69
        '
        LabelX69.AutoSize = True
        LabelX69.BackColor = System.Drawing.Color.Transparent
        LabelX69.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX69.Location = New System.Drawing.Point(281, 171)
        LabelX69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX69.Name = "LabelX69"
        LabelX69.Size = New System.Drawing.Size(108, 21)
        LabelX69.TabIndex = 284
        LabelX69.Text = "Payment Amount"
        '
        'txtCoPaymentAmount
        '
        txtCoPaymentAmount.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoPaymentAmount.Border.Class = "TextBoxBorder"
        Me.txtCoPaymentAmount.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoPaymentAmount.ForeColor = System.Drawing.Color.Black
        Me.txtCoPaymentAmount.Location = New System.Drawing.Point(398, 171)
        Me.txtCoPaymentAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoPaymentAmount.MaxLength = 50
        Me.txtCoPaymentAmount.Name = "txtCoPaymentAmount"
        Me.txtCoPaymentAmount.Size = New System.Drawing.Size(115, 26)
        Me.txtCoPaymentAmount.TabIndex = 10
        '
        'optCoRent
        '
        Me.optCoRent.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCoRent.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCoRent.Checked = True
        Me.optCoRent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optCoRent.CheckValue = "Y"
        Me.optCoRent.Location = New System.Drawing.Point(201, 171)
        Me.optCoRent.Name = "optCoRent"
        Me.optCoRent.Size = New System.Drawing.Size(65, 23)
        Me.optCoRent.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCoRent.TabIndex = 9
        Me.optCoRent.Text = "Rent"
        '
        'optCoOwn
        '
        Me.optCoOwn.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCoOwn.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCoOwn.Location = New System.Drawing.Point(130, 171)
        Me.optCoOwn.Name = "optCoOwn"
        Me.optCoOwn.Size = New System.Drawing.Size(65, 23)
        Me.optCoOwn.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCoOwn.TabIndex = 8
        Me.optCoOwn.Text = "Own"
        '
        'txtCoEyes
        '
        txtCoEyes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        txtCoEyes.ItemHeight = 20
        txtCoEyes.Location = New System.Drawing.Point(522, 543)
        txtCoEyes.Margin = New System.Windows.Forms.Padding(4)
        txtCoEyes.MaxLength = 50
        txtCoEyes.Name = "txtCoEyes"
        txtCoEyes.Size = New System.Drawing.Size(137, 26)
        txtCoEyes.TabIndex = 18
        txtCoEyes.Visible = False
        '
        'LabelX6
        '
        LabelX6.AutoSize = True
        LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX6.Location = New System.Drawing.Point(489, 543)
        LabelX6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX6.Name = "LabelX6"
        LabelX6.Size = New System.Drawing.Size(29, 21)
        LabelX6.TabIndex = 276
        LabelX6.Text = "Eyes"
        LabelX6.Visible = False
        '
        'txtCoHeightIN
        '
        '
        '
        '
        Me.txtCoHeightIN.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCoHeightIN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoHeightIN.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtCoHeightIN.Location = New System.Drawing.Point(387, 543)
        Me.txtCoHeightIN.Name = "txtCoHeightIN"
        Me.txtCoHeightIN.ShowUpDown = True
        Me.txtCoHeightIN.Size = New System.Drawing.Size(60, 26)
        Me.txtCoHeightIN.TabIndex = 17
        Me.txtCoHeightIN.Visible = False
        '
        'txtCoHeightFT
        '
        '
        '
        '
        Me.txtCoHeightFT.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCoHeightFT.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoHeightFT.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtCoHeightFT.Location = New System.Drawing.Point(344, 543)
        Me.txtCoHeightFT.Name = "txtCoHeightFT"
        Me.txtCoHeightFT.ShowUpDown = True
        Me.txtCoHeightFT.Size = New System.Drawing.Size(37, 26)
        Me.txtCoHeightFT.TabIndex = 16
        Me.txtCoHeightFT.Visible = False
        '
        'txtCoRace
        '
        txtCoRace.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        txtCoRace.ItemHeight = 20
        txtCoRace.Location = New System.Drawing.Point(130, 543)
        txtCoRace.Margin = New System.Windows.Forms.Padding(4)
        txtCoRace.MaxLength = 50
        txtCoRace.Name = "txtCoRace"
        txtCoRace.Size = New System.Drawing.Size(137, 26)
        txtCoRace.TabIndex = 15
        txtCoRace.Visible = False
        '
        'LabelX7
        '
        LabelX7.AutoSize = True
        LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX7.Location = New System.Drawing.Point(280, 543)
        LabelX7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX7.Name = "LabelX7"
        LabelX7.Size = New System.Drawing.Size(43, 21)
        LabelX7.TabIndex = 272
        LabelX7.Text = "Height"
        LabelX7.Visible = False
        '
        'LabelX8
        '
        LabelX8.AutoSize = True
        LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX8.Location = New System.Drawing.Point(13, 543)
        LabelX8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX8.Name = "LabelX8"
        LabelX8.Size = New System.Drawing.Size(31, 21)
        LabelX8.TabIndex = 271
        LabelX8.Text = "Race"
        LabelX8.Visible = False
        '
        'LabelX5
        '
        LabelX5.AutoSize = True
        LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX5.Location = New System.Drawing.Point(13, 358)
        LabelX5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX5.Name = "LabelX5"
        LabelX5.Size = New System.Drawing.Size(39, 21)
        LabelX5.TabIndex = 280
        LabelX5.Text = "Notes"
        '
        'txtCoNotes
        '
        txtCoNotes.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoNotes.Border.Class = "TextBoxBorder"
        Me.txtCoNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoNotes.ForeColor = System.Drawing.Color.Black
        Me.txtCoNotes.Location = New System.Drawing.Point(130, 358)
        Me.txtCoNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoNotes.MaxLength = 5000
        Me.txtCoNotes.Multiline = True
        Me.txtCoNotes.Name = "txtCoNotes"
        Me.txtCoNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCoNotes.Size = New System.Drawing.Size(529, 206)
        Me.txtCoNotes.TabIndex = 23
        '
        'txtCoSSN
        '
        Me.txtCoSSN.BackgroundStyle.Class = "TextBoxBorder"
        Me.txtCoSSN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoSSN.ButtonClear.Visible = True
        Me.txtCoSSN.Location = New System.Drawing.Point(130, 268)
        Me.txtCoSSN.Mask = "###-##-####"
        Me.txtCoSSN.Name = "txtCoSSN"
        Me.txtCoSSN.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtCoSSN.Size = New System.Drawing.Size(137, 25)
        Me.txtCoSSN.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCoSSN.TabIndex = 16
        Me.txtCoSSN.Text = ""
        '
        'LabelX9
        '
        LabelX9.AutoSize = True
        LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX9.Location = New System.Drawing.Point(13, 239)
        LabelX9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX9.Name = "LabelX9"
        LabelX9.Size = New System.Drawing.Size(35, 21)
        LabelX9.TabIndex = 270
        LabelX9.Text = "Email"
        '
        'txtCoEmail
        '
        txtCoEmail.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoEmail.Border.Class = "TextBoxBorder"
        Me.txtCoEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoEmail.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmail.Location = New System.Drawing.Point(130, 236)
        Me.txtCoEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmail.MaxLength = 50
        Me.txtCoEmail.Name = "txtCoEmail"
        Me.txtCoEmail.Size = New System.Drawing.Size(529, 26)
        Me.txtCoEmail.TabIndex = 15
        '
        'LabelX10
        '
        LabelX10.AutoSize = True
        LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX10.Location = New System.Drawing.Point(489, 207)
        LabelX10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX10.Name = "LabelX10"
        LabelX10.Size = New System.Drawing.Size(25, 21)
        LabelX10.TabIndex = 268
        LabelX10.Text = "Cell"
        '
        'txtCoCell
        '
        txtCoCell.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoCell.Border.Class = "TextBoxBorder"
        Me.txtCoCell.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoCell.ForeColor = System.Drawing.Color.Black
        Me.txtCoCell.Location = New System.Drawing.Point(522, 204)
        Me.txtCoCell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoCell.MaxLength = 50
        Me.txtCoCell.Name = "txtCoCell"
        Me.txtCoCell.Size = New System.Drawing.Size(137, 26)
        Me.txtCoCell.TabIndex = 14
        '
        'txtCoDOB
        '
        '
        '
        '
        Me.txtCoDOB.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCoDOB.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoDOB.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtCoDOB.ButtonDropDown.Visible = True
        Me.txtCoDOB.IsPopupCalendarOpen = False
        Me.txtCoDOB.Location = New System.Drawing.Point(344, 268)
        '
        '
        '
        '
        '
        '
        Me.txtCoDOB.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCoDOB.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoDOB.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtCoDOB.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoDOB.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtCoDOB.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtCoDOB.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCoDOB.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.txtCoDOB.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoDOB.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtCoDOB.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoDOB.MonthCalendar.TodayButtonVisible = True
        Me.txtCoDOB.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtCoDOB.Name = "txtCoDOB"
        Me.txtCoDOB.Size = New System.Drawing.Size(137, 26)
        Me.txtCoDOB.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCoDOB.TabIndex = 17
        '
        'txtCoIDExpirationDate
        '
        '
        '
        '
        Me.txtCoIDExpirationDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCoIDExpirationDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoIDExpirationDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtCoIDExpirationDate.ButtonDropDown.Visible = True
        Me.txtCoIDExpirationDate.CustomFormat = "MM/yyyy"
        Me.txtCoIDExpirationDate.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.txtCoIDExpirationDate.IsPopupCalendarOpen = False
        Me.txtCoIDExpirationDate.Location = New System.Drawing.Point(541, 296)
        '
        '
        '
        '
        '
        '
        Me.txtCoIDExpirationDate.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCoIDExpirationDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoIDExpirationDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtCoIDExpirationDate.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoIDExpirationDate.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtCoIDExpirationDate.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtCoIDExpirationDate.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCoIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.txtCoIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtCoIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoIDExpirationDate.MonthCalendar.TodayButtonVisible = True
        Me.txtCoIDExpirationDate.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtCoIDExpirationDate.Name = "txtCoIDExpirationDate"
        Me.txtCoIDExpirationDate.Size = New System.Drawing.Size(118, 26)
        Me.txtCoIDExpirationDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCoIDExpirationDate.TabIndex = 21
        '
        'btnFindCoApplicant
        '
        btnFindCoApplicant.BackColor = System.Drawing.Color.White
        btnFindCoApplicant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        btnFindCoApplicant.Image = My.Resources.ImageResource16.search3
        btnFindCoApplicant.ImeMode = System.Windows.Forms.ImeMode.NoControl
        btnFindCoApplicant.Location = New System.Drawing.Point(631, 43)
        btnFindCoApplicant.Margin = New System.Windows.Forms.Padding(4)
        btnFindCoApplicant.Name = "btnFindCoApplicant"
        btnFindCoApplicant.Size = New System.Drawing.Size(30, 29)
        btnFindCoApplicant.TabIndex = 264
        btnFindCoApplicant.TabStop = False
        btnFindCoApplicant.UseVisualStyleBackColor = False
        '
        'LabelX11
        '
        LabelX11.AutoSize = True
        LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX11.Location = New System.Drawing.Point(489, 296)
        LabelX11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX11.Name = "LabelX11"
        LabelX11.Size = New System.Drawing.Size(45, 21)
        LabelX11.TabIndex = 263
        LabelX11.Text = "Expires"
        '
        'LabelX12
        '
        LabelX12.AutoSize = True
        LabelX12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX12.Location = New System.Drawing.Point(13, 328)
        LabelX12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX12.Name = "LabelX12"
        LabelX12.Size = New System.Drawing.Size(76, 21)
        LabelX12.TabIndex = 262
        LabelX12.Text = "ID Issued By"
        '
        'txtCoIDIssuedBy
        '
        txtCoIDIssuedBy.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        txtCoIDIssuedBy.ItemHeight = 20
        txtCoIDIssuedBy.Items.AddRange(New Object() {"", "DMV", "SSA"})
        txtCoIDIssuedBy.Location = New System.Drawing.Point(130, 327)
        txtCoIDIssuedBy.Margin = New System.Windows.Forms.Padding(4)
        txtCoIDIssuedBy.MaxLength = 50
        txtCoIDIssuedBy.Name = "txtCoIDIssuedBy"
        txtCoIDIssuedBy.Size = New System.Drawing.Size(137, 26)
        txtCoIDIssuedBy.TabIndex = 22
        '
        'txtCoSex
        '
        txtCoSex.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        txtCoSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        txtCoSex.ItemHeight = 20
        txtCoSex.Items.AddRange(New Object() {"", "Male", "Female"})
        txtCoSex.Location = New System.Drawing.Point(522, 268)
        txtCoSex.Margin = New System.Windows.Forms.Padding(4)
        txtCoSex.Name = "txtCoSex"
        txtCoSex.Size = New System.Drawing.Size(137, 26)
        txtCoSex.TabIndex = 18
        '
        'LabelX13
        '
        LabelX13.AutoSize = True
        LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX13.Location = New System.Drawing.Point(489, 269)
        LabelX13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX13.Name = "LabelX13"
        LabelX13.Size = New System.Drawing.Size(23, 21)
        LabelX13.TabIndex = 261
        LabelX13.Text = "Sex"
        '
        'LabelX14
        '
        LabelX14.AutoSize = True
        LabelX14.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX14.Location = New System.Drawing.Point(280, 268)
        LabelX14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX14.Name = "LabelX14"
        LabelX14.Size = New System.Drawing.Size(30, 21)
        LabelX14.TabIndex = 260
        LabelX14.Text = "DOB"
        '
        'txtCoFirstName
        '
        txtCoFirstName.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoFirstName.Border.Class = "TextBoxBorder"
        Me.txtCoFirstName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoFirstName.ForeColor = System.Drawing.Color.Black
        Me.txtCoFirstName.Location = New System.Drawing.Point(130, 45)
        Me.txtCoFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoFirstName.MaxLength = 50
        Me.txtCoFirstName.Name = "txtCoFirstName"
        Me.txtCoFirstName.Size = New System.Drawing.Size(240, 26)
        Me.txtCoFirstName.TabIndex = 1
        Me.txtCoFirstName.Tag = "Label33"
        '
        'txtCoIDType
        '
        txtCoIDType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        txtCoIDType.ItemHeight = 20
        txtCoIDType.Location = New System.Drawing.Point(344, 296)
        txtCoIDType.Margin = New System.Windows.Forms.Padding(4)
        txtCoIDType.MaxLength = 50
        txtCoIDType.Name = "txtCoIDType"
        txtCoIDType.Size = New System.Drawing.Size(137, 26)
        txtCoIDType.TabIndex = 20
        '
        'LabelX15
        '
        LabelX15.AutoSize = True
        LabelX15.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX15.Location = New System.Drawing.Point(13, 296)
        LabelX15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX15.Name = "LabelX15"
        LabelX15.Size = New System.Drawing.Size(70, 21)
        LabelX15.TabIndex = 259
        LabelX15.Text = "ID Number"
        '
        'LabelX16
        '
        LabelX16.AutoSize = True
        LabelX16.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX16.Location = New System.Drawing.Point(13, 268)
        LabelX16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX16.Name = "LabelX16"
        LabelX16.Size = New System.Drawing.Size(27, 21)
        LabelX16.TabIndex = 258
        LabelX16.Text = "SSN"
        '
        'txtCoIDNumber
        '
        txtCoIDNumber.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoIDNumber.Border.Class = "TextBoxBorder"
        Me.txtCoIDNumber.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoIDNumber.ForeColor = System.Drawing.Color.Black
        Me.txtCoIDNumber.Location = New System.Drawing.Point(130, 296)
        Me.txtCoIDNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoIDNumber.MaxLength = 50
        Me.txtCoIDNumber.Name = "txtCoIDNumber"
        Me.txtCoIDNumber.Size = New System.Drawing.Size(201, 26)
        Me.txtCoIDNumber.TabIndex = 19
        '
        'LabelX17
        '
        LabelX17.AutoSize = True
        LabelX17.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX17.Location = New System.Drawing.Point(281, 207)
        LabelX17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX17.Name = "LabelX17"
        LabelX17.Size = New System.Drawing.Size(35, 21)
        LabelX17.TabIndex = 257
        LabelX17.Text = "Work"
        '
        'LabelX18
        '
        LabelX18.AutoSize = True
        LabelX18.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX18.Location = New System.Drawing.Point(13, 207)
        LabelX18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX18.Name = "LabelX18"
        LabelX18.Size = New System.Drawing.Size(82, 21)
        LabelX18.TabIndex = 256
        LabelX18.Text = "Home Phone"
        '
        'LabelX19
        '
        LabelX19.AutoSize = True
        LabelX19.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX19.Location = New System.Drawing.Point(13, 107)
        LabelX19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX19.Name = "LabelX19"
        LabelX19.Size = New System.Drawing.Size(62, 21)
        LabelX19.TabIndex = 254
        LabelX19.Text = "Address 2"
        '
        'LabelX20
        '
        LabelX20.AutoSize = True
        LabelX20.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX20.Location = New System.Drawing.Point(13, 76)
        LabelX20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX20.Name = "LabelX20"
        LabelX20.Size = New System.Drawing.Size(62, 21)
        LabelX20.TabIndex = 253
        LabelX20.Text = "Address 1"
        '
        'LabelX21
        '
        LabelX21.AutoSize = True
        LabelX21.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        LabelX21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX21.Location = New System.Drawing.Point(13, 45)
        LabelX21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX21.Name = "LabelX21"
        LabelX21.Size = New System.Drawing.Size(90, 21)
        LabelX21.TabIndex = 252
        LabelX21.Text = "Co-App Name"
        '
        'LabelX22
        '
        LabelX22.AutoSize = True
        LabelX22.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX22.Location = New System.Drawing.Point(280, 144)
        LabelX22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX22.Name = "LabelX22"
        LabelX22.Size = New System.Drawing.Size(0, 0)
        LabelX22.TabIndex = 251
        '
        'LabelX23
        '
        LabelX23.AutoSize = True
        '
        '
        '
        LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        LabelX23.Location = New System.Drawing.Point(280, 144)
        LabelX23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LabelX23.Name = "LabelX23"
        LabelX23.Size = New System.Drawing.Size(0, 0)
        LabelX23.TabIndex = 250
        '
        'txtCoWork
        '
        txtCoWork.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoWork.Border.Class = "TextBoxBorder"
        Me.txtCoWork.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoWork.ForeColor = System.Drawing.Color.Black
        Me.txtCoWork.Location = New System.Drawing.Point(344, 204)
        Me.txtCoWork.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoWork.MaxLength = 50
        Me.txtCoWork.Name = "txtCoWork"
        Me.txtCoWork.Size = New System.Drawing.Size(137, 26)
        Me.txtCoWork.TabIndex = 13
        '
        'txtCoPhone
        '
        txtCoPhone.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoPhone.Border.Class = "TextBoxBorder"
        Me.txtCoPhone.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoPhone.ForeColor = System.Drawing.Color.Black
        Me.txtCoPhone.Location = New System.Drawing.Point(130, 204)
        Me.txtCoPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoPhone.MaxLength = 50
        Me.txtCoPhone.Name = "txtCoPhone"
        Me.txtCoPhone.Size = New System.Drawing.Size(137, 26)
        Me.txtCoPhone.TabIndex = 12
        '
        'txtCoZipCode
        '
        txtCoZipCode.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoZipCode.Border.Class = "TextBoxBorder"
        Me.txtCoZipCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoZipCode.ForeColor = System.Drawing.Color.Black
        Me.txtCoZipCode.Location = New System.Drawing.Point(522, 138)
        Me.txtCoZipCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoZipCode.MaxLength = 50
        Me.txtCoZipCode.Name = "txtCoZipCode"
        Me.txtCoZipCode.Size = New System.Drawing.Size(137, 26)
        Me.txtCoZipCode.TabIndex = 7
        '
        'txtCoState
        '
        txtCoState.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoState.Border.Class = "TextBoxBorder"
        Me.txtCoState.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoState.ForeColor = System.Drawing.Color.Black
        Me.txtCoState.Location = New System.Drawing.Point(457, 138)
        Me.txtCoState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoState.MaxLength = 50
        Me.txtCoState.Name = "txtCoState"
        Me.txtCoState.Size = New System.Drawing.Size(56, 26)
        Me.txtCoState.TabIndex = 6
        '
        'txtCoCity
        '
        txtCoCity.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCoCity.Border.Class = "TextBoxBorder"
        Me.txtCoCity.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtCoCity.ForeColor = System.Drawing.Color.Black
        Me.txtCoCity.Location = New System.Drawing.Point(130, 138)
        Me.txtCoCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoCity.MaxLength = 50
        Me.txtCoCity.Name = "txtCoCity"
        Me.txtCoCity.Size = New System.Drawing.Size(317, 26)
    End Sub
End Class
