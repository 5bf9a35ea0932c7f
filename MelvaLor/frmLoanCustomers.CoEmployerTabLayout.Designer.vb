Partial Class frmLoanCustomers
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanCustomers))
        Me.txtCoEmpSupervisor.Size = New System.Drawing.Size(383, 22)
        Me.txtCoEmpSupervisor.TabIndex = 14
        'LabelX34
        Me.LabelX34.AutoSize = True
        Me.LabelX34.BackColor = System.Drawing.Color.Transparent
        Me.LabelX34.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX34.Location = New System.Drawing.Point(13, 198)
        Me.LabelX34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX34.Name = "LabelX34"
        Me.LabelX34.Size = New System.Drawing.Size(35, 17)
        Me.LabelX34.TabIndex = 225
        Me.LabelX34.Text = "Email"
        'txtCoEmpEmail
        Me.txtCoEmpEmail.BackColor = System.Drawing.Color.White
        Me.txtCoEmpEmail.Border.Class = "TextBoxBorder"
        Me.txtCoEmpEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpEmail.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpEmail.Location = New System.Drawing.Point(130, 195)
        Me.txtCoEmpEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpEmail.MaxLength = 50
        Me.txtCoEmpEmail.Name = "txtCoEmpEmail"
        Me.txtCoEmpEmail.Size = New System.Drawing.Size(529, 22)
        Me.txtCoEmpEmail.TabIndex = 10
        'LabelX35
        Me.LabelX35.AutoSize = True
        Me.LabelX35.BackColor = System.Drawing.Color.Transparent
        Me.LabelX35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX35.Location = New System.Drawing.Point(272, 166)
        Me.LabelX35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX35.Name = "LabelX35"
        Me.LabelX35.Size = New System.Drawing.Size(21, 17)
        Me.LabelX35.TabIndex = 223
        Me.LabelX35.Text = "Ext"
        'txtCoEmpExt
        Me.txtCoEmpExt.BackColor = System.Drawing.Color.White
        Me.txtCoEmpExt.Border.Class = "TextBoxBorder"
        Me.txtCoEmpExt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpExt.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpExt.Location = New System.Drawing.Point(310, 163)
        Me.txtCoEmpExt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpExt.MaxLength = 50
        Me.txtCoEmpExt.Name = "txtCoEmpExt"
        Me.txtCoEmpExt.Size = New System.Drawing.Size(137, 22)
        Me.txtCoEmpExt.TabIndex = 9
        'txtCoEmpStartDate
        Me.txtCoEmpStartDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCoEmpStartDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpStartDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtCoEmpStartDate.ButtonDropDown.Visible = True
        Me.txtCoEmpStartDate.IsPopupCalendarOpen = False
        Me.txtCoEmpStartDate.Location = New System.Drawing.Point(130, 280)
        Me.txtCoEmpStartDate.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        Me.txtCoEmpStartDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpStartDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtCoEmpStartDate.MonthCalendar.ClearButtonVisible = True
        Me.txtCoEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.txtCoEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtCoEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCoEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtCoEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtCoEmpStartDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpStartDate.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtCoEmpStartDate.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtCoEmpStartDate.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        Me.txtCoEmpStartDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.txtCoEmpStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoEmpStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.txtCoEmpStartDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpStartDate.MonthCalendar.TodayButtonVisible = True
        Me.txtCoEmpStartDate.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtCoEmpStartDate.Name = "txtCoEmpStartDate"
        Me.txtCoEmpStartDate.Size = New System.Drawing.Size(137, 22)
        Me.txtCoEmpStartDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCoEmpStartDate.TabIndex = 12
        'btnFindCoEmployer
        Me.btnFindCoEmployer.BackColor = System.Drawing.Color.White
        Me.btnFindCoEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnFindCoEmployer.Image = My.Resources.ImageResource16.search3
        Me.btnFindCoEmployer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFindCoEmployer.Location = New System.Drawing.Point(629, 44)
        Me.btnFindCoEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFindCoEmployer.Name = "btnFindCoEmployer"
        Me.btnFindCoEmployer.Size = New System.Drawing.Size(32, 28)
        Me.btnFindCoEmployer.TabIndex = 219
        Me.btnFindCoEmployer.TabStop = False
        Me.btnFindCoEmployer.UseVisualStyleBackColor = False
        'LabelX36
        Me.LabelX36.AutoSize = True
        Me.LabelX36.BackColor = System.Drawing.Color.Transparent
        Me.LabelX36.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX36.Location = New System.Drawing.Point(13, 283)
        Me.LabelX36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX36.Name = "LabelX36"
        Me.LabelX36.Size = New System.Drawing.Size(61, 17)
        Me.LabelX36.TabIndex = 213
        Me.LabelX36.Text = "Start Date"
        'txtCoEmpName
        Me.txtCoEmpName.BackColor = System.Drawing.Color.White
        Me.txtCoEmpName.Border.Class = "TextBoxBorder"
        Me.txtCoEmpName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpName.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpName.Location = New System.Drawing.Point(130, 45)
        Me.txtCoEmpName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpName.MaxLength = 50
        Me.txtCoEmpName.Name = "txtCoEmpName"
        Me.txtCoEmpName.Size = New System.Drawing.Size(498, 22)
        Me.txtCoEmpName.TabIndex = 1
        Me.txtCoEmpName.Tag = "Label33"
        'LabelX37
        Me.LabelX37.AutoSize = True
        Me.LabelX37.BackColor = System.Drawing.Color.Transparent
        Me.LabelX37.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX37.Location = New System.Drawing.Point(280, 283)
        Me.LabelX37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX37.Name = "LabelX37"
        Me.LabelX37.Size = New System.Drawing.Size(49, 17)
        Me.LabelX37.TabIndex = 212
        Me.LabelX37.Text = "Position"
        'LabelX38
        Me.LabelX38.AutoSize = True
        Me.LabelX38.BackColor = System.Drawing.Color.Transparent
        Me.LabelX38.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX38.Location = New System.Drawing.Point(13, 227)
        Me.LabelX38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX38.Name = "LabelX38"
        Me.LabelX38.Size = New System.Drawing.Size(50, 17)
        Me.LabelX38.TabIndex = 211
        Me.LabelX38.Text = "Website"
        'txtCoEmpPosition
        Me.txtCoEmpPosition.BackColor = System.Drawing.Color.White
        Me.txtCoEmpPosition.Border.Class = "TextBoxBorder"
        Me.txtCoEmpPosition.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpPosition.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpPosition.Location = New System.Drawing.Point(344, 280)
        Me.txtCoEmpPosition.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpPosition.MaxLength = 50
        Me.txtCoEmpPosition.Name = "txtCoEmpPosition"
        Me.txtCoEmpPosition.Size = New System.Drawing.Size(315, 22)
        Me.txtCoEmpPosition.TabIndex = 13
        'txtCoEmpWebsite
        Me.txtCoEmpWebsite.BackColor = System.Drawing.Color.White
        Me.txtCoEmpWebsite.Border.Class = "TextBoxBorder"
        Me.txtCoEmpWebsite.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpWebsite.Location = New System.Drawing.Point(130, 227)
        Me.txtCoEmpWebsite.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpWebsite.MaxLength = 50
        Me.txtCoEmpWebsite.Name = "txtCoEmpWebsite"
        Me.txtCoEmpWebsite.Size = New System.Drawing.Size(529, 22)
        Me.txtCoEmpWebsite.TabIndex = 11
        'LabelX47
        Me.LabelX47.AutoSize = True
        Me.LabelX47.BackColor = System.Drawing.Color.Transparent
        Me.LabelX47.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX47.Location = New System.Drawing.Point(457, 166)
        Me.LabelX47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX47.Name = "LabelX47"
        Me.LabelX47.Size = New System.Drawing.Size(62, 17)
        Me.LabelX47.TabIndex = 210
        Me.LabelX47.Text = "Office Fax"
        'LabelX48
        Me.LabelX48.AutoSize = True
        Me.LabelX48.BackColor = System.Drawing.Color.Transparent
        Me.LabelX48.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX48.Location = New System.Drawing.Point(13, 166)
        Me.LabelX48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX48.Name = "LabelX48"
        Me.LabelX48.Size = New System.Drawing.Size(78, 17)
        Me.LabelX48.TabIndex = 209
        Me.LabelX48.Text = "Office Phone"
        'LabelX49
        Me.LabelX49.AutoSize = True
        Me.LabelX49.BackColor = System.Drawing.Color.Transparent
        Me.LabelX49.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX49.Location = New System.Drawing.Point(13, 104)
        Me.LabelX49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX49.Name = "LabelX49"
        Me.LabelX49.Size = New System.Drawing.Size(61, 17)
        Me.LabelX49.TabIndex = 207
        Me.LabelX49.Text = "Address 2"
        'LabelX50
        Me.LabelX50.AutoSize = True
        Me.LabelX50.BackColor = System.Drawing.Color.Transparent
        Me.LabelX50.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX50.Location = New System.Drawing.Point(13, 75)
        Me.LabelX50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX50.Name = "LabelX50"
        Me.LabelX50.Size = New System.Drawing.Size(61, 17)
        Me.LabelX50.TabIndex = 206
        Me.LabelX50.Text = "Address 1"
        'LabelX51
        Me.LabelX51.AutoSize = True
        Me.LabelX51.BackColor = System.Drawing.Color.Transparent
        Me.LabelX51.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.LabelX51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX51.Location = New System.Drawing.Point(13, 45)
        Me.LabelX51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX51.Name = "LabelX51"
        Me.LabelX51.Size = New System.Drawing.Size(96, 17)
        Me.LabelX51.TabIndex = 205
        Me.LabelX51.Text = "Employer Name"
        'LabelX52
        Me.LabelX52.AutoSize = True
        Me.LabelX52.BackColor = System.Drawing.Color.Transparent
        Me.LabelX52.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX52.Location = New System.Drawing.Point(280, 140)
        Me.LabelX52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX52.Name = "LabelX52"
        Me.LabelX52.Size = New System.Drawing.Size(0, 0)
        Me.LabelX52.TabIndex = 204
        'LabelX53
        Me.LabelX53.AutoSize = True
        Me.LabelX53.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX53.Location = New System.Drawing.Point(280, 140)
        Me.LabelX53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX53.Name = "LabelX53"
        Me.LabelX53.Size = New System.Drawing.Size(0, 0)
        Me.LabelX53.TabIndex = 203
        'txtCoEmpFax
        Me.txtCoEmpFax.BackColor = System.Drawing.Color.White
        Me.txtCoEmpFax.Border.Class = "TextBoxBorder"
        Me.txtCoEmpFax.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpFax.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpFax.Location = New System.Drawing.Point(520, 163)
        Me.txtCoEmpFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpFax.MaxLength = 50
        Me.txtCoEmpFax.Name = "txtCoEmpFax"
        Me.txtCoEmpFax.Size = New System.Drawing.Size(137, 22)
        Me.txtCoEmpFax.TabIndex = 8
        'txtCoEmpPhone
        Me.txtCoEmpPhone.BackColor = System.Drawing.Color.White
        Me.txtCoEmpPhone.Border.Class = "TextBoxBorder"
        Me.txtCoEmpPhone.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpPhone.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpPhone.Location = New System.Drawing.Point(130, 163)
        Me.txtCoEmpPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpPhone.MaxLength = 50
        Me.txtCoEmpPhone.Name = "txtCoEmpPhone"
        Me.txtCoEmpPhone.Size = New System.Drawing.Size(137, 22)
        Me.txtCoEmpPhone.TabIndex = 7
        'txtCoEmpZipCode
        Me.txtCoEmpZipCode.BackColor = System.Drawing.Color.White
        Me.txtCoEmpZipCode.Border.Class = "TextBoxBorder"
        Me.txtCoEmpZipCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpZipCode.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpZipCode.Location = New System.Drawing.Point(522, 134)
        Me.txtCoEmpZipCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpZipCode.MaxLength = 50
        Me.txtCoEmpZipCode.Name = "txtCoEmpZipCode"
        Me.txtCoEmpZipCode.Size = New System.Drawing.Size(137, 22)
        Me.txtCoEmpZipCode.TabIndex = 6
        'txtCoEmpState
        Me.txtCoEmpState.BackColor = System.Drawing.Color.White
        Me.txtCoEmpState.Border.Class = "TextBoxBorder"
        Me.txtCoEmpState.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpState.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpState.Location = New System.Drawing.Point(457, 134)
        Me.txtCoEmpState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpState.MaxLength = 50
        Me.txtCoEmpState.Name = "txtCoEmpState"
        Me.txtCoEmpState.Size = New System.Drawing.Size(56, 22)
        Me.txtCoEmpState.TabIndex = 5
        'txtCoEmpCity
        Me.txtCoEmpCity.BackColor = System.Drawing.Color.White
        Me.txtCoEmpCity.Border.Class = "TextBoxBorder"
        Me.txtCoEmpCity.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpCity.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpCity.Location = New System.Drawing.Point(130, 134)
        Me.txtCoEmpCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpCity.MaxLength = 50
        Me.txtCoEmpCity.Name = "txtCoEmpCity"
        Me.txtCoEmpCity.Size = New System.Drawing.Size(317, 22)
        Me.txtCoEmpCity.TabIndex = 4
        'txtCoEmpAddress2
        Me.txtCoEmpAddress2.BackColor = System.Drawing.Color.White
        Me.txtCoEmpAddress2.Border.Class = "TextBoxBorder"
        Me.txtCoEmpAddress2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpAddress2.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpAddress2.Location = New System.Drawing.Point(130, 104)
        Me.txtCoEmpAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpAddress2.MaxLength = 50
        Me.txtCoEmpAddress2.Name = "txtCoEmpAddress2"
        Me.txtCoEmpAddress2.Size = New System.Drawing.Size(529, 22)
        Me.txtCoEmpAddress2.TabIndex = 3
        'txtCoEmpAddress1
        Me.txtCoEmpAddress1.BackColor = System.Drawing.Color.White
        Me.txtCoEmpAddress1.Border.Class = "TextBoxBorder"
        Me.txtCoEmpAddress1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmpAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmpAddress1.Location = New System.Drawing.Point(130, 75)
        Me.txtCoEmpAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmpAddress1.MaxLength = 50
        Me.txtCoEmpAddress1.Name = "txtCoEmpAddress1"
        Me.txtCoEmpAddress1.Size = New System.Drawing.Size(529, 22)
        Me.txtCoEmpAddress1.TabIndex = 2
        'LabelX54
        Me.LabelX54.AutoSize = True
        Me.LabelX54.BackColor = System.Drawing.Color.Transparent
        Me.LabelX54.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX54.Location = New System.Drawing.Point(13, 134)
        Me.LabelX54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX54.Name = "LabelX54"
        Me.LabelX54.Size = New System.Drawing.Size(88, 17)
        Me.LabelX54.TabIndex = 208
        Me.LabelX54.Text = "City, State, Zip"
        'tbCoApplicantEmployer
        Me.tbCoApplicantEmployer.AttachedControl = Me.TabControlPanel4
        Me.tbCoApplicantEmployer.Name = "tbCoApplicantEmployer"
        Me.tbCoApplicantEmployer.Text = "Co-Applicant Employer"
        'TabControlPanel3
        Me.TabControlPanel3.Controls.Add(Me.XPander3)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(689, 574)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.tbCoApplicant
        'XPander3
        Me.XPander3.Animated = False
        Me.XPander3.AnimationTime = 100
        Me.XPander3.BackColor = System.Drawing.Color.Transparent
        Me.XPander3.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander3.CanToggle = False
        Me.XPander3.CaptionCurveRadius = 7
        Me.XPander3.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander3.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.None
        Me.XPander3.CaptionHeight = 25
        Me.XPander3.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander3.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander3.CaptionText = "Co-Applicant Information"
        Me.XPander3.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander3.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander3.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander3.CollapsedHighlightImage = CType(resources.GetObject("XPander3.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander3.CollapsedImage = CType(resources.GetObject("XPander3.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander3.Controls.Add(Me.LabelX84)
        Me.XPander3.Controls.Add(Me.txtCoLengthAtResidence)
        Me.XPander3.Controls.Add(Me.btnClearCoApplicant)
        Me.XPander3.Controls.Add(Me.lnkVerifyCoApplicant)
        Me.XPander3.Controls.Add(Me.LabelX69)
        Me.XPander3.Controls.Add(Me.txtCoPaymentAmount)
        Me.XPander3.Controls.Add(Me.optCoRent)
        Me.XPander3.Controls.Add(Me.optCoOwn)
        Me.XPander3.Controls.Add(Me.txtCoEyes)
        Me.XPander3.Controls.Add(Me.LabelX6)
        Me.XPander3.Controls.Add(Me.txtCoHeightIN)
        Me.XPander3.Controls.Add(Me.txtCoHeightFT)
        Me.XPander3.Controls.Add(Me.txtCoRace)
        Me.XPander3.Controls.Add(Me.LabelX7)
        Me.XPander3.Controls.Add(Me.LabelX8)
        Me.XPander3.Controls.Add(Me.LabelX5)
        Me.XPander3.Controls.Add(Me.txtCoNotes)
        Me.XPander3.Controls.Add(Me.txtCoSSN)
        Me.XPander3.Controls.Add(Me.LabelX9)
        Me.XPander3.Controls.Add(Me.txtCoEmail)
        Me.XPander3.Controls.Add(Me.LabelX10)
        Me.XPander3.Controls.Add(Me.txtCoCell)
        Me.XPander3.Controls.Add(Me.txtCoDOB)
        Me.XPander3.Controls.Add(Me.txtCoIDExpirationDate)
        Me.XPander3.Controls.Add(Me.btnFindCoApplicant)
        Me.XPander3.Controls.Add(Me.LabelX11)
        Me.XPander3.Controls.Add(Me.LabelX12)
        Me.XPander3.Controls.Add(Me.txtCoIDIssuedBy)
        Me.XPander3.Controls.Add(Me.txtCoSex)
        Me.XPander3.Controls.Add(Me.LabelX13)
        Me.XPander3.Controls.Add(Me.LabelX14)
        Me.XPander3.Controls.Add(Me.txtCoFirstName)
        Me.XPander3.Controls.Add(Me.txtCoIDType)
        Me.XPander3.Controls.Add(Me.LabelX15)
        Me.XPander3.Controls.Add(Me.LabelX16)
        Me.XPander3.Controls.Add(Me.txtCoIDNumber)
        Me.XPander3.Controls.Add(Me.LabelX17)
        Me.XPander3.Controls.Add(Me.LabelX18)
        Me.XPander3.Controls.Add(Me.LabelX19)
        Me.XPander3.Controls.Add(Me.LabelX20)
        Me.XPander3.Controls.Add(Me.LabelX21)
        Me.XPander3.Controls.Add(Me.LabelX22)
        Me.XPander3.Controls.Add(Me.LabelX23)
        Me.XPander3.Controls.Add(Me.txtCoWork)
        Me.XPander3.Controls.Add(Me.txtCoPhone)
        Me.XPander3.Controls.Add(Me.txtCoZipCode)
        Me.XPander3.Controls.Add(Me.txtCoState)
        Me.XPander3.Controls.Add(Me.txtCoCity)
        Me.XPander3.Controls.Add(Me.txtCoAddress2)
        Me.XPander3.Controls.Add(Me.txtCoAddress1)
        Me.XPander3.Controls.Add(Me.txtCoLastName)
        Me.XPander3.Controls.Add(Me.LabelX24)
        Me.XPander3.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander3.DrawBorder = False
        Me.XPander3.ExpandedHeight = 571
        Me.XPander3.ExpandedHighlightImage = CType(resources.GetObject("XPander3.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander3.ExpandedImage = CType(resources.GetObject("XPander3.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander3.Image = Nothing
        Me.XPander3.ImageOffset = 10
        Me.XPander3.Location = New System.Drawing.Point(1, 1)
        Me.XPander3.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander3.Name = "XPander3"
        Me.XPander3.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander3.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander3.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander3.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander3.ShowTooltips = True
        Me.XPander3.Size = New System.Drawing.Size(687, 571)
        Me.XPander3.TabIndex = 191
        Me.XPander3.Tag = "NC"
        Me.XPander3.TooltipText = Nothing
        'LabelX84
        Me.LabelX84.AutoSize = True
        Me.LabelX84.BackColor = System.Drawing.Color.Transparent
        Me.LabelX84.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX84.Location = New System.Drawing.Point(521, 171)
        Me.LabelX84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX84.Name = "LabelX84"
        Me.LabelX84.Size = New System.Drawing.Size(42, 17)
        Me.LabelX84.TabIndex = 292
        Me.LabelX84.Text = "Length"
        'txtCoLengthAtResidence
        Me.txtCoLengthAtResidence.BackColor = System.Drawing.Color.White
        Me.txtCoLengthAtResidence.Border.Class = "TextBoxBorder"
        Me.txtCoLengthAtResidence.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoLengthAtResidence.ForeColor = System.Drawing.Color.Black
        Me.txtCoLengthAtResidence.Location = New System.Drawing.Point(573, 171)
        Me.txtCoLengthAtResidence.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoLengthAtResidence.MaxLength = 50
        Me.txtCoLengthAtResidence.Name = "txtCoLengthAtResidence"
        Me.txtCoLengthAtResidence.Size = New System.Drawing.Size(86, 22)
        Me.txtCoLengthAtResidence.TabIndex = 11
        'btnClearCoApplicant
        Me.btnClearCoApplicant.BackColor = System.Drawing.Color.White
        Me.btnClearCoApplicant.Image = My.Resources.Resources.x3d
        Me.btnClearCoApplicant.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearCoApplicant.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearCoApplicant.Location = New System.Drawing.Point(624, 0)
        Me.btnClearCoApplicant.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearCoApplicant.Name = "btnClearCoApplicant"
        Me.btnClearCoApplicant.Size = New System.Drawing.Size(53, 25)
        Me.btnClearCoApplicant.TabIndex = 290
        Me.btnClearCoApplicant.UseVisualStyleBackColor = False
        'lnkVerifyCoApplicant
        Me.lnkVerifyCoApplicant.AutoSize = True
        Me.lnkVerifyCoApplicant.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lnkVerifyCoApplicant.Location = New System.Drawing.Point(197, 3)
        Me.lnkVerifyCoApplicant.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnkVerifyCoApplicant.Name = "lnkVerifyCoApplicant"
        Me.lnkVerifyCoApplicant.Size = New System.Drawing.Size(128, 17)
        Me.lnkVerifyCoApplicant.TabIndex = 289
        Me.lnkVerifyCoApplicant.TabStop = True
        Me.lnkVerifyCoApplicant.Text = "Verify Co-Applicant"
        'LabelX69
        Me.LabelX69.AutoSize = True
        Me.LabelX69.BackColor = System.Drawing.Color.Transparent
        Me.LabelX69.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX69.Location = New System.Drawing.Point(281, 171)
        Me.LabelX69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX69.Name = "LabelX69"
        Me.LabelX69.Size = New System.Drawing.Size(102, 17)
        Me.LabelX69.TabIndex = 284
        Me.LabelX69.Text = "Payment Amount"
        'txtCoPaymentAmount
        Me.txtCoPaymentAmount.BackColor = System.Drawing.Color.White
        Me.txtCoPaymentAmount.Border.Class = "TextBoxBorder"
        Me.txtCoPaymentAmount.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoPaymentAmount.ForeColor = System.Drawing.Color.Black
        Me.txtCoPaymentAmount.Location = New System.Drawing.Point(398, 171)
        Me.txtCoPaymentAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoPaymentAmount.MaxLength = 50
        Me.txtCoPaymentAmount.Name = "txtCoPaymentAmount"
        Me.txtCoPaymentAmount.Size = New System.Drawing.Size(115, 22)
        Me.txtCoPaymentAmount.TabIndex = 10
        'optCoRent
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
        'optCoOwn
        Me.optCoOwn.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCoOwn.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCoOwn.Location = New System.Drawing.Point(130, 171)
        Me.optCoOwn.Name = "optCoOwn"
        Me.optCoOwn.Size = New System.Drawing.Size(65, 23)
        Me.optCoOwn.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optCoOwn.TabIndex = 8
        Me.optCoOwn.Text = "Own"
        'txtCoEyes
        Me.txtCoEyes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCoEyes.ItemHeight = 20
        Me.txtCoEyes.Location = New System.Drawing.Point(522, 543)
        Me.txtCoEyes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEyes.MaxLength = 50
        Me.txtCoEyes.Name = "txtCoEyes"
        Me.txtCoEyes.Size = New System.Drawing.Size(137, 26)
        Me.txtCoEyes.TabIndex = 18
        Me.txtCoEyes.Visible = False
        'LabelX6
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX6.Location = New System.Drawing.Point(489, 543)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(31, 17)
        Me.LabelX6.TabIndex = 276
        Me.LabelX6.Text = "Eyes"
        Me.LabelX6.Visible = False
        'txtCoHeightIN
        Me.txtCoHeightIN.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCoHeightIN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoHeightIN.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtCoHeightIN.Location = New System.Drawing.Point(387, 543)
        Me.txtCoHeightIN.Name = "txtCoHeightIN"
        Me.txtCoHeightIN.ShowUpDown = True
        Me.txtCoHeightIN.Size = New System.Drawing.Size(60, 22)
        Me.txtCoHeightIN.TabIndex = 17
        Me.txtCoHeightIN.Visible = False
        'txtCoHeightFT
        Me.txtCoHeightFT.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCoHeightFT.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoHeightFT.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtCoHeightFT.Location = New System.Drawing.Point(344, 543)
        Me.txtCoHeightFT.Name = "txtCoHeightFT"
        Me.txtCoHeightFT.ShowUpDown = True
        Me.txtCoHeightFT.Size = New System.Drawing.Size(37, 22)
        Me.txtCoHeightFT.TabIndex = 16
        Me.txtCoHeightFT.Visible = False
        'txtCoRace
        Me.txtCoRace.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCoRace.ItemHeight = 20
        Me.txtCoRace.Location = New System.Drawing.Point(130, 543)
        Me.txtCoRace.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoRace.MaxLength = 50
        Me.txtCoRace.Name = "txtCoRace"
        Me.txtCoRace.Size = New System.Drawing.Size(137, 26)
        Me.txtCoRace.TabIndex = 15
        Me.txtCoRace.Visible = False
        'LabelX7
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX7.Location = New System.Drawing.Point(280, 543)
        Me.LabelX7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(40, 17)
        Me.LabelX7.TabIndex = 272
        Me.LabelX7.Text = "Height"
        Me.LabelX7.Visible = False
        'LabelX8
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX8.Location = New System.Drawing.Point(13, 543)
        Me.LabelX8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(33, 17)
        Me.LabelX8.TabIndex = 271
        Me.LabelX8.Text = "Race"
        Me.LabelX8.Visible = False
        'LabelX5
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX5.Location = New System.Drawing.Point(13, 358)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(36, 17)
        Me.LabelX5.TabIndex = 280
        Me.LabelX5.Text = "Notes"
        'txtCoNotes
        Me.txtCoNotes.BackColor = System.Drawing.Color.White
        Me.txtCoNotes.Border.Class = "TextBoxBorder"
        Me.txtCoNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoNotes.ForeColor = System.Drawing.Color.Black
        Me.txtCoNotes.Location = New System.Drawing.Point(130, 358)
        Me.txtCoNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoNotes.MaxLength = 5000
        Me.txtCoNotes.Multiline = True
        Me.txtCoNotes.Name = "txtCoNotes"
        Me.txtCoNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    End Sub


End Class
