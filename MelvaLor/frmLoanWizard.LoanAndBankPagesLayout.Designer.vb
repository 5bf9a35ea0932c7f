Partial Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanWizard))
        '
        'txtLoanFee
        '
        Me.txtLoanFee.Name = "txtLoanFee"
        Me.txtLoanFee.Size = New System.Drawing.Size(137, 26)
        Me.txtLoanFee.TabIndex = 3
        Me.txtLoanFee.Tag = "Label33"
        '
        'LabelX59
        '
        Me.LabelX59.AutoSize = True
        Me.LabelX59.BackColor = System.Drawing.Color.Transparent
        Me.LabelX59.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX59.Location = New System.Drawing.Point(13, 169)
        Me.LabelX59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX59.Name = "LabelX59"
        Me.LabelX59.Size = New System.Drawing.Size(57, 21)
        Me.LabelX59.TabIndex = 234
        Me.LabelX59.Text = "Loan Fee"
        '
        'txtLoanFrequency
        '
        Me.txtLoanFrequency.DisplayMember = "Text"
        Me.txtLoanFrequency.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtLoanFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtLoanFrequency.FormattingEnabled = True
        Me.txtLoanFrequency.ItemHeight = 20
        Me.txtLoanFrequency.Items.AddRange(New Object() {Me.cboDays, Me.cboWeeks, Me.cboMonths, Me.cboYears})
        Me.txtLoanFrequency.Location = New System.Drawing.Point(445, 170)
        Me.txtLoanFrequency.Name = "txtLoanFrequency"
        Me.txtLoanFrequency.Size = New System.Drawing.Size(114, 26)
        Me.txtLoanFrequency.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtLoanFrequency.TabIndex = 9
        '
        'cboDays
        '
        Me.cboDays.Text = "Days"
        '
        'cboWeeks
        '
        Me.cboWeeks.Text = "Weeks"
        '
        'cboMonths
        '
        Me.cboMonths.Text = "Months"
        '
        'cboYears
        '
        Me.cboYears.Text = "Years"
        '
        'txtLoanTerm
        '
        Me.txtLoanTerm.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtLoanTerm.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanTerm.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.txtLoanTerm.Location = New System.Drawing.Point(378, 170)
        Me.txtLoanTerm.MaxValue = 10000
        Me.txtLoanTerm.MinValue = 1
        Me.txtLoanTerm.Name = "txtLoanTerm"
        Me.txtLoanTerm.ShowUpDown = True
        Me.txtLoanTerm.Size = New System.Drawing.Size(61, 26)
        Me.txtLoanTerm.TabIndex = 8
        Me.txtLoanTerm.Value = 14
        '
        'LabelX57
        '
        Me.LabelX57.AutoSize = True
        Me.LabelX57.BackColor = System.Drawing.Color.Transparent
        Me.LabelX57.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX57.ForeColor = System.Drawing.Color.Red
        Me.LabelX57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX57.Location = New System.Drawing.Point(304, 170)
        Me.LabelX57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX57.Name = "LabelX57"
        Me.LabelX57.Size = New System.Drawing.Size(67, 21)
        Me.LabelX57.TabIndex = 231
        Me.LabelX57.Text = "Loan Term"
        '
        'txtLoanEndDate
        '
        Me.txtLoanEndDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtLoanEndDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtLoanEndDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtLoanEndDate.ButtonDropDown.Visible = True
        Me.txtLoanEndDate.IsPopupCalendarOpen = False
        Me.txtLoanEndDate.Location = New System.Drawing.Point(422, 76)
        '
        '
        '
        Me.txtLoanEndDate.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtLoanEndDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanEndDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtLoanEndDate.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.txtLoanEndDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.txtLoanEndDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtLoanEndDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.txtLoanEndDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLoanEndDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtLoanEndDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtLoanEndDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanEndDate.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtLoanEndDate.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtLoanEndDate.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtLoanEndDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.txtLoanEndDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtLoanEndDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtLoanEndDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanEndDate.MonthCalendar.TodayButtonVisible = True
        Me.txtLoanEndDate.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtLoanEndDate.Name = "txtLoanEndDate"
        Me.txtLoanEndDate.Size = New System.Drawing.Size(137, 26)
        Me.txtLoanEndDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtLoanEndDate.TabIndex = 7
        '
        'txtLoanStartDate
        '
        Me.txtLoanStartDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtLoanStartDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtLoanStartDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtLoanStartDate.ButtonDropDown.Visible = True
        Me.txtLoanStartDate.IsPopupCalendarOpen = False
        Me.txtLoanStartDate.Location = New System.Drawing.Point(130, 76)
        '
        '
        '
        Me.txtLoanStartDate.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtLoanStartDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanStartDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtLoanStartDate.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.txtLoanStartDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.txtLoanStartDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtLoanStartDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.txtLoanStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtLoanStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtLoanStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtLoanStartDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanStartDate.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtLoanStartDate.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtLoanStartDate.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtLoanStartDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.txtLoanStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtLoanStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtLoanStartDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanStartDate.MonthCalendar.TodayButtonVisible = True
        Me.txtLoanStartDate.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtLoanStartDate.Name = "txtLoanStartDate"
        Me.txtLoanStartDate.Size = New System.Drawing.Size(137, 26)
        Me.txtLoanStartDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtLoanStartDate.TabIndex = 5
        '
        'LabelX58
        '
        Me.LabelX58.AutoSize = True
        Me.LabelX58.BackColor = System.Drawing.Color.Transparent
        Me.LabelX58.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX58.Location = New System.Drawing.Point(13, 383)
        Me.LabelX58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX58.Name = "LabelX58"
        Me.LabelX58.Size = New System.Drawing.Size(79, 21)
        Me.LabelX58.TabIndex = 228
        Me.LabelX58.Text = "Loan History"
        '
        'lvLoanHistory
        '
        Me.lvLoanHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colLoanNumber, Me.colLoanDate, Me.colLoanAmount, Me.colLoadRemaining, Me.colStatus})
        Me.lvLoanHistory.Location = New System.Drawing.Point(130, 383)
        Me.lvLoanHistory.Name = "lvLoanHistory"
        Me.lvLoanHistory.Size = New System.Drawing.Size(529, 181)
        Me.lvLoanHistory.TabIndex = 226
        Me.lvLoanHistory.UseCompatibleStateImageBehavior = False
        Me.lvLoanHistory.View = System.Windows.Forms.View.Details
        '
        'colLoanNumber
        '
        Me.colLoanNumber.Text = "Number"
        Me.colLoanNumber.Width = 150
        '
        'colLoanDate
        '
        Me.colLoanDate.Text = "Date"
        Me.colLoanDate.Width = 100
        '
        'colLoanAmount
        '
        Me.colLoanAmount.Text = "Amount"
        Me.colLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colLoanAmount.Width = 100
        '
        'colLoadRemaining
        '
        Me.colLoadRemaining.Text = "Balance"
        Me.colLoadRemaining.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colLoadRemaining.Width = 100
        '
        'colStatus
        '
        Me.colStatus.Text = "Status"
        Me.colStatus.Width = 100
        '
        'txtLoanNumber
        '
        Me.txtLoanNumber.BackColor = System.Drawing.Color.White
        Me.txtLoanNumber.Border.Class = "TextBoxBorder"
        Me.txtLoanNumber.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanNumber.ForeColor = System.Drawing.Color.Black
        Me.txtLoanNumber.Location = New System.Drawing.Point(130, 45)
        Me.txtLoanNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLoanNumber.MaxLength = 50
        Me.txtLoanNumber.Name = "txtLoanNumber"
        Me.txtLoanNumber.Size = New System.Drawing.Size(137, 26)
        Me.txtLoanNumber.TabIndex = 1
        Me.txtLoanNumber.Tag = "Label33"
        '
        'LabelX63
        '
        Me.LabelX63.AutoSize = True
        Me.LabelX63.BackColor = System.Drawing.Color.Transparent
        Me.LabelX63.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX63.Location = New System.Drawing.Point(305, 76)
        Me.LabelX63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX63.Name = "LabelX63"
        Me.LabelX63.Size = New System.Drawing.Size(58, 21)
        Me.LabelX63.TabIndex = 207
        Me.LabelX63.Text = "End Date"
        '
        'LabelX64
        '
        Me.LabelX64.AutoSize = True
        Me.LabelX64.BackColor = System.Drawing.Color.Transparent
        Me.LabelX64.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX64.ForeColor = System.Drawing.Color.Red
        Me.LabelX64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX64.Location = New System.Drawing.Point(13, 76)
        Me.LabelX64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX64.Name = "LabelX64"
        Me.LabelX64.Size = New System.Drawing.Size(63, 21)
        Me.LabelX64.TabIndex = 206
        Me.LabelX64.Text = "Start Date"
        '
        'LabelX65
        '
        Me.LabelX65.AutoSize = True
        Me.LabelX65.BackColor = System.Drawing.Color.Transparent
        Me.LabelX65.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX65.ForeColor = System.Drawing.Color.Red
        Me.LabelX65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX65.Location = New System.Drawing.Point(13, 45)
        Me.LabelX65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX65.Name = "LabelX65"
        Me.LabelX65.Size = New System.Drawing.Size(86, 21)
        Me.LabelX65.TabIndex = 205
        Me.LabelX65.Text = "Loan Number"
        '
        'LabelX66
        '
        Me.LabelX66.AutoSize = True
        Me.LabelX66.BackColor = System.Drawing.Color.Transparent
        Me.LabelX66.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX66.Location = New System.Drawing.Point(280, 144)
        Me.LabelX66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX66.Name = "LabelX66"
        Me.LabelX66.Size = New System.Drawing.Size(0, 0)
        Me.LabelX66.TabIndex = 204
        '
        'LabelX67
        '
        Me.LabelX67.AutoSize = True
        Me.LabelX67.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX67.Location = New System.Drawing.Point(280, 144)
        Me.LabelX67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX67.Name = "LabelX67"
        Me.LabelX67.Size = New System.Drawing.Size(0, 0)
        Me.LabelX67.TabIndex = 203
        '
        'txtLoanAmount
        '
        Me.txtLoanAmount.BackColor = System.Drawing.Color.White
        Me.txtLoanAmount.Border.Class = "TextBoxBorder"
        Me.txtLoanAmount.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtLoanAmount.ForeColor = System.Drawing.Color.Black
        Me.txtLoanAmount.Location = New System.Drawing.Point(130, 138)
        Me.txtLoanAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLoanAmount.MaxLength = 50
        Me.txtLoanAmount.Name = "txtLoanAmount"
        Me.txtLoanAmount.Size = New System.Drawing.Size(137, 26)
        Me.txtLoanAmount.TabIndex = 2
        '
        'LabelX68
        '
        Me.LabelX68.AutoSize = True
        Me.LabelX68.BackColor = System.Drawing.Color.Transparent
        Me.LabelX68.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX68.ForeColor = System.Drawing.Color.Red
        Me.LabelX68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX68.Location = New System.Drawing.Point(13, 138)
        Me.LabelX68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX68.Name = "LabelX68"
        Me.LabelX68.Size = New System.Drawing.Size(85, 21)
        Me.LabelX68.TabIndex = 208
        Me.LabelX68.Text = "Loan Amount"
        '
        'XPander24
        '
        Me.XPander24.Animated = False
        Me.XPander24.AnimationTime = 100
        Me.XPander24.BackColor = System.Drawing.Color.Transparent
        Me.XPander24.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander24.CanToggle = False
        Me.XPander24.CaptionCurveRadius = 7
        Me.XPander24.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander24.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.None
        Me.XPander24.CaptionHeight = 25
        Me.XPander24.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander24.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander24.CaptionText = "Instructions"
        Me.XPander24.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander24.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander24.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander24.CollapsedHighlightImage = CType(resources.GetObject("XPander24.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander24.CollapsedImage = CType(resources.GetObject("XPander24.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander24.Controls.Add(Me.TextBoxX13)
        Me.XPander24.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander24.DrawBorder = False
        Me.XPander24.ExpandedHeight = 97
        Me.XPander24.ExpandedHighlightImage = CType(resources.GetObject("XPander24.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander24.ExpandedImage = CType(resources.GetObject("XPander24.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander24.Image = Nothing
        Me.XPander24.ImageOffset = 10
        Me.XPander24.Location = New System.Drawing.Point(0, 0)
        Me.XPander24.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander24.Name = "XPander24"
        Me.XPander24.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander24.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander24.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander24.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander24.ShowTooltips = True
        Me.XPander24.Size = New System.Drawing.Size(677, 97)
        Me.XPander24.TabIndex = 191
        Me.XPander24.Tag = "NC"
        Me.XPander24.TooltipText = Nothing
        '
        'TextBoxX13
        '
        Me.TextBoxX13.BackColor = System.Drawing.Color.White
        Me.TextBoxX13.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBoxX13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxX13.ForeColor = System.Drawing.Color.Black
        Me.TextBoxX13.Location = New System.Drawing.Point(0, 25)
        Me.TextBoxX13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxX13.Multiline = True
        Me.TextBoxX13.Name = "TextBoxX13"
        Me.TextBoxX13.ReadOnly = True
        Me.TextBoxX13.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxX13.Size = New System.Drawing.Size(677, 72)
        Me.TextBoxX13.TabIndex = 0
        Me.TextBoxX13.Text = resources.GetString("TextBoxX13.Text")
        '
        'wpBank
        '
        Me.wpBank.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wpBank.AntiAlias = False
        Me.wpBank.BackColor = System.Drawing.Color.Transparent
        Me.wpBank.Controls.Add(Me.XPander5)
        Me.wpBank.Controls.Add(Me.XPander6)
        Me.wpBank.InteriorPage = False
        Me.wpBank.Location = New System.Drawing.Point(0, 0)
        Me.wpBank.Name = "wpBank"
        Me.wpBank.Size = New System.Drawing.Size(677, 669)
        Me.wpBank.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpBank.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpBank.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpBank.TabIndex = 10
        '
        'XPander5
        '
        Me.XPander5.Animated = False
        Me.XPander5.AnimationTime = 100
        Me.XPander5.BackColor = System.Drawing.Color.Transparent
        Me.XPander5.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander5.CanToggle = False
        Me.XPander5.CaptionCurveRadius = 7
        Me.XPander5.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander5.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.None
        Me.XPander5.CaptionHeight = 25
        Me.XPander5.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander5.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander5.CaptionText = "Bank Information"
        Me.XPander5.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander5.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander5.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander5.CollapsedHighlightImage = CType(resources.GetObject("XPander5.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander5.CollapsedImage = CType(resources.GetObject("XPander5.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander5.Controls.Add(Me.btnScanPaystub)
        Me.XPander5.Controls.Add(Me.btnClearBank)
        Me.XPander5.Controls.Add(Me.LabelX71)
        Me.XPander5.Controls.Add(Me.txtBankCheckNo)
        Me.XPander5.Controls.Add(Me.btnScanCheck)
        Me.XPander5.Controls.Add(Me.LabelX26)
        Me.XPander5.Controls.Add(Me.txtBankNotes)
        Me.XPander5.Controls.Add(Me.txtBankMemo)
        Me.XPander5.Controls.Add(Me.Label23)
        Me.XPander5.Controls.Add(Me.btnFindBank)
        Me.XPander5.Controls.Add(Me.Label24)
        Me.XPander5.Controls.Add(Me.txtBankAccountNo)
        Me.XPander5.Controls.Add(Me.txtBankNSFCharge)
        Me.XPander5.Controls.Add(Me.Label25)
        Me.XPander5.Controls.Add(Me.Label26)
        Me.XPander5.Controls.Add(Me.txtBankRoutingNo)
        Me.XPander5.Controls.Add(Me.Label34)
        Me.XPander5.Controls.Add(Me.Label35)
        Me.XPander5.Controls.Add(Me.Label36)
        Me.XPander5.Controls.Add(Me.Label37)
        Me.XPander5.Controls.Add(Me.Label38)
        Me.XPander5.Controls.Add(Me.txtBankFax)
        Me.XPander5.Controls.Add(Me.txtBankPhone)
        Me.XPander5.Controls.Add(Me.txtBankZipCode)
        Me.XPander5.Controls.Add(Me.txtBankState)
        Me.XPander5.Controls.Add(Me.txtBankCity)
        Me.XPander5.Controls.Add(Me.txtBankAddress1)
        Me.XPander5.Controls.Add(Me.txtBankName)
        Me.XPander5.Controls.Add(Me.Label39)
        Me.XPander5.Controls.Add(Me.txtBankAddress2)
        Me.XPander5.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander5.DrawBorder = False
        Me.XPander5.ExpandedHeight = 571
        Me.XPander5.ExpandedHighlightImage = CType(resources.GetObject("XPander5.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander5.ExpandedImage = CType(resources.GetObject("XPander5.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander5.Image = Nothing
        Me.XPander5.ImageOffset = 10
        Me.XPander5.Location = New System.Drawing.Point(0, 97)
        Me.XPander5.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander5.Name = "XPander5"
        Me.XPander5.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander5.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander5.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander5.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander5.ShowTooltips = True
        Me.XPander5.Size = New System.Drawing.Size(677, 571)
        Me.XPander5.TabIndex = 192
        Me.XPander5.Tag = "NC"
        Me.XPander5.TooltipText = Nothing
        '
        'btnScanPaystub
        '
        Me.btnScanPaystub.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnScanPaystub.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnScanPaystub.Location = New System.Drawing.Point(484, 0)
        Me.btnScanPaystub.Name = "btnScanPaystub"
        Me.btnScanPaystub.Size = New System.Drawing.Size(95, 25)
        Me.btnScanPaystub.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnScanPaystub.TabIndex = 289
        Me.btnScanPaystub.Text = "Scan Pay Stub"
        '
        'btnClearBank
        '
        Me.btnClearBank.BackColor = System.Drawing.Color.White
        Me.btnClearBank.Image = My.Resources.Resources.x3d
        Me.btnClearBank.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearBank.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearBank.Location = New System.Drawing.Point(427, 0)
        Me.btnClearBank.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearBank.Name = "btnClearBank"
        Me.btnClearBank.Size = New System.Drawing.Size(53, 25)
        Me.btnClearBank.TabIndex = 288
        Me.btnClearBank.UseVisualStyleBackColor = False
        '
        'LabelX71
        '
        Me.LabelX71.AutoSize = True
        Me.LabelX71.BackColor = System.Drawing.Color.Transparent
        Me.LabelX71.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.LabelX71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX71.Location = New System.Drawing.Point(488, 45)
        Me.LabelX71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX71.Name = "LabelX71"
        Me.LabelX71.Size = New System.Drawing.Size(61, 21)
        Me.LabelX71.TabIndex = 287
        Me.LabelX71.Text = "Check No"
        '
        'txtBankCheckNo
        '
        Me.txtBankCheckNo.BackColor = System.Drawing.Color.White
        Me.txtBankCheckNo.Border.Class = "TextBoxBorder"
        Me.txtBankCheckNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankCheckNo.ForeColor = System.Drawing.Color.Black
        Me.txtBankCheckNo.Location = New System.Drawing.Point(562, 45)
        Me.txtBankCheckNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankCheckNo.MaxLength = 16
        Me.txtBankCheckNo.Name = "txtBankCheckNo"
        Me.txtBankCheckNo.Size = New System.Drawing.Size(97, 26)
        Me.txtBankCheckNo.TabIndex = 3
        Me.txtBankCheckNo.Tag = "Label20"
        '
        'btnScanCheck
        '
        Me.btnScanCheck.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnScanCheck.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnScanCheck.Location = New System.Drawing.Point(583, 0)
        Me.btnScanCheck.Name = "btnScanCheck"
        Me.btnScanCheck.Size = New System.Drawing.Size(91, 25)
        Me.btnScanCheck.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnScanCheck.TabIndex = 285
        Me.btnScanCheck.Text = "Scan Check"
        '
        'LabelX26
        '
        Me.LabelX26.AutoSize = True
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX26.Location = New System.Drawing.Point(13, 253)
        Me.LabelX26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.Size = New System.Drawing.Size(39, 21)
        Me.LabelX26.TabIndex = 284
        Me.LabelX26.Text = "Notes"
        '
        'txtBankNotes
        '
        Me.txtBankNotes.BackColor = System.Drawing.Color.White
        Me.txtBankNotes.Border.Class = "TextBoxBorder"
        Me.txtBankNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankNotes.ForeColor = System.Drawing.Color.Black
        Me.txtBankNotes.Location = New System.Drawing.Point(130, 253)
        Me.txtBankNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankNotes.MaxLength = 5000
        Me.txtBankNotes.Multiline = True
        Me.txtBankNotes.Name = "txtBankNotes"
        Me.txtBankNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBankNotes.Size = New System.Drawing.Size(529, 311)
        Me.txtBankNotes.TabIndex = 14
        '
        'txtBankMemo
        '
        Me.txtBankMemo.BackColor = System.Drawing.Color.White
        Me.txtBankMemo.Border.Class = "TextBoxBorder"
        Me.txtBankMemo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankMemo.ForeColor = System.Drawing.Color.Black
        Me.txtBankMemo.Location = New System.Drawing.Point(342, 222)
        Me.txtBankMemo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankMemo.MaxLength = 50
        Me.txtBankMemo.Name = "txtBankMemo"
        Me.txtBankMemo.Size = New System.Drawing.Size(317, 26)
        Me.txtBankMemo.TabIndex = 13
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(279, 222)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 21)
        Me.Label23.TabIndex = 119
        Me.Label23.Text = "Memo"
        '
        'btnFindBank
        '
        Me.btnFindBank.BackColor = System.Drawing.Color.White
        Me.btnFindBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnFindBank.Image = My.Resources.ImageResource16.search3
        Me.btnFindBank.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFindBank.Location = New System.Drawing.Point(629, 74)
        Me.btnFindBank.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFindBank.Name = "btnFindBank"
        Me.btnFindBank.Size = New System.Drawing.Size(32, 28)
        Me.btnFindBank.TabIndex = 141
        Me.btnFindBank.TabStop = False
        Me.btnFindBank.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(269, 45)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(51, 21)
        Me.Label24.TabIndex = 140
        Me.Label24.Text = "Acct No"
        '
        'txtBankAccountNo
        '
        Me.txtBankAccountNo.BackColor = System.Drawing.Color.White
        Me.txtBankAccountNo.Border.Class = "TextBoxBorder"
        Me.txtBankAccountNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankAccountNo.ForeColor = System.Drawing.Color.Black
        Me.txtBankAccountNo.Location = New System.Drawing.Point(343, 45)
        Me.txtBankAccountNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankAccountNo.MaxLength = 16
        Me.txtBankAccountNo.Name = "txtBankAccountNo"
        Me.txtBankAccountNo.Size = New System.Drawing.Size(137, 26)
        Me.txtBankAccountNo.TabIndex = 2
        Me.txtBankAccountNo.Tag = "Label20"
        '
        'txtBankNSFCharge
        '
        Me.txtBankNSFCharge.BackColor = System.Drawing.Color.White
        Me.txtBankNSFCharge.Border.Class = "TextBoxBorder"
        Me.txtBankNSFCharge.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankNSFCharge.ForeColor = System.Drawing.Color.Black
        Me.txtBankNSFCharge.Location = New System.Drawing.Point(130, 222)
        Me.txtBankNSFCharge.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankNSFCharge.MaxLength = 50
        Me.txtBankNSFCharge.Name = "txtBankNSFCharge"
        Me.txtBankNSFCharge.Size = New System.Drawing.Size(137, 26)
        Me.txtBankNSFCharge.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(13, 222)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 21)
        Me.Label25.TabIndex = 139
        Me.Label25.Text = "NSF Charge"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(13, 45)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 21)
        Me.Label26.TabIndex = 138
        Me.Label26.Text = "Routing Number"
        '
        'txtBankRoutingNo
        '
        Me.txtBankRoutingNo.BackColor = System.Drawing.Color.White
        Me.txtBankRoutingNo.Border.Class = "TextBoxBorder"
        Me.txtBankRoutingNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankRoutingNo.ForeColor = System.Drawing.Color.Black
        Me.txtBankRoutingNo.Location = New System.Drawing.Point(130, 45)
        Me.txtBankRoutingNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankRoutingNo.MaxLength = 9
        Me.txtBankRoutingNo.Name = "txtBankRoutingNo"
        Me.txtBankRoutingNo.Size = New System.Drawing.Size(127, 26)
        Me.txtBankRoutingNo.TabIndex = 1
        Me.txtBankRoutingNo.Tag = "Label19"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(279, 193)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 21)
        Me.Label34.TabIndex = 137
        Me.Label34.Text = "Fax"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(13, 193)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(75, 21)
        Me.Label35.TabIndex = 136
        Me.Label35.Text = "Main Phone"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(13, 134)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(62, 21)
        Me.Label36.TabIndex = 134
        Me.Label36.Text = "Address 2"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(13, 104)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(62, 21)
        Me.Label37.TabIndex = 133
        Me.Label37.Text = "Address 1"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(13, 75)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(72, 21)
        Me.Label38.TabIndex = 132
        Me.Label38.Text = "Bank Name"
        '
        'txtBankFax
        '
        Me.txtBankFax.BackColor = System.Drawing.Color.White
        Me.txtBankFax.Border.Class = "TextBoxBorder"
        Me.txtBankFax.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankFax.ForeColor = System.Drawing.Color.Black
        Me.txtBankFax.Location = New System.Drawing.Point(343, 193)
        Me.txtBankFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankFax.MaxLength = 50
        Me.txtBankFax.Name = "txtBankFax"
        Me.txtBankFax.Size = New System.Drawing.Size(137, 26)
        Me.txtBankFax.TabIndex = 11
        '
        'txtBankPhone
        '
        Me.txtBankPhone.BackColor = System.Drawing.Color.White
        Me.txtBankPhone.Border.Class = "TextBoxBorder"
        Me.txtBankPhone.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankPhone.ForeColor = System.Drawing.Color.Black
        Me.txtBankPhone.Location = New System.Drawing.Point(130, 193)
        Me.txtBankPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankPhone.MaxLength = 50
        Me.txtBankPhone.Name = "txtBankPhone"
    End Sub
End Class
