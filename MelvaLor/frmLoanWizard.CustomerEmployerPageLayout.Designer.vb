Partial Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanWizard))
        '
        'wpCustomerEmployer
        '
        Me.wpCustomerEmployer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.wpCustomerEmployer.AntiAlias = False
        Me.wpCustomerEmployer.BackColor = System.Drawing.Color.Transparent
        Me.wpCustomerEmployer.Controls.Add(Me.XPander7)
        Me.wpCustomerEmployer.Controls.Add(Me.XPander8)
        Me.wpCustomerEmployer.InteriorPage = False
        Me.wpCustomerEmployer.Location = New System.Drawing.Point(0, 0)
        Me.wpCustomerEmployer.Name = "wpCustomerEmployer"
        Me.wpCustomerEmployer.Size = New System.Drawing.Size(677, 669)
        Me.wpCustomerEmployer.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCustomerEmployer.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCustomerEmployer.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCustomerEmployer.TabIndex = 11
        '
        'XPander7
        '
        Me.XPander7.Animated = False
        Me.XPander7.AnimationTime = 100
        Me.XPander7.BackColor = System.Drawing.Color.Transparent
        Me.XPander7.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander7.CanToggle = False
        Me.XPander7.CaptionCurveRadius = 7
        Me.XPander7.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander7.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.None
        Me.XPander7.CaptionHeight = 25
        Me.XPander7.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander7.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander7.CaptionText = "Customer Employment Information"
        Me.XPander7.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander7.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander7.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander7.CollapsedHighlightImage = CType(resources.GetObject("XPander7.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander7.CollapsedImage = CType(resources.GetObject("XPander7.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander7.Controls.Add(Me.btnClearCustomerEmployment)
        Me.XPander7.Controls.Add(Me.LabelX25)
        Me.XPander7.Controls.Add(Me.txtCustEmpNotes)
        Me.XPander7.Controls.Add(Me.txtCustEmpPayFrequency)
        Me.XPander7.Controls.Add(Me.Label44)
        Me.XPander7.Controls.Add(Me.Label43)
        Me.XPander7.Controls.Add(Me.txtCustEmpIncome)
        Me.XPander7.Controls.Add(Me.Label42)
        Me.XPander7.Controls.Add(Me.txtCustEmpSupervisor)
        Me.XPander7.Controls.Add(Me.Label40)
        Me.XPander7.Controls.Add(Me.txtCustEmpEmail)
        Me.XPander7.Controls.Add(Me.Label41)
        Me.XPander7.Controls.Add(Me.txtCustEmpExt)
        Me.XPander7.Controls.Add(Me.txtCustEmpStartDate)
        Me.XPander7.Controls.Add(Me.btnFindCustEmployer)
        Me.XPander7.Controls.Add(Me.Label45)
        Me.XPander7.Controls.Add(Me.txtCustEmpName)
        Me.XPander7.Controls.Add(Me.Label46)
        Me.XPander7.Controls.Add(Me.Label47)
        Me.XPander7.Controls.Add(Me.txtCustEmpPosition)
        Me.XPander7.Controls.Add(Me.txtCustEmpWebsite)
        Me.XPander7.Controls.Add(Me.Label48)
        Me.XPander7.Controls.Add(Me.Label49)
        Me.XPander7.Controls.Add(Me.Label50)
        Me.XPander7.Controls.Add(Me.Label51)
        Me.XPander7.Controls.Add(Me.Label52)
        Me.XPander7.Controls.Add(Me.Label53)
        Me.XPander7.Controls.Add(Me.Label54)
        Me.XPander7.Controls.Add(Me.txtCustEmpFax)
        Me.XPander7.Controls.Add(Me.txtCustEmpPhone)
        Me.XPander7.Controls.Add(Me.txtCustEmpZipCode)
        Me.XPander7.Controls.Add(Me.txtCustEmpState)
        Me.XPander7.Controls.Add(Me.txtCustEmpCity)
        Me.XPander7.Controls.Add(Me.txtCustEmpAddress2)
        Me.XPander7.Controls.Add(Me.txtCustEmpAddress1)
        Me.XPander7.Controls.Add(Me.Label55)
        Me.XPander7.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander7.DrawBorder = False
        Me.XPander7.ExpandedHeight = 571
        Me.XPander7.ExpandedHighlightImage = CType(resources.GetObject("XPander7.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander7.ExpandedImage = CType(resources.GetObject("XPander7.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander7.Image = Nothing
        Me.XPander7.ImageOffset = 10
        Me.XPander7.Location = New System.Drawing.Point(0, 97)
        Me.XPander7.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander7.Name = "XPander7"
        Me.XPander7.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander7.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander7.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander7.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander7.ShowTooltips = True
        Me.XPander7.Size = New System.Drawing.Size(677, 571)
        Me.XPander7.TabIndex = 192
        Me.XPander7.Tag = "NC"
        Me.XPander7.TooltipText = Nothing
        '
        'btnClearCustomerEmployment
        '
        Me.btnClearCustomerEmployment.BackColor = System.Drawing.Color.White
        Me.btnClearCustomerEmployment.Image = My.Resources.Resources.x3d
        Me.btnClearCustomerEmployment.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClearCustomerEmployment.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClearCustomerEmployment.Location = New System.Drawing.Point(624, 0)
        Me.btnClearCustomerEmployment.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearCustomerEmployment.Name = "btnClearCustomerEmployment"
        Me.btnClearCustomerEmployment.Size = New System.Drawing.Size(53, 25)
        Me.btnClearCustomerEmployment.TabIndex = 283
        Me.btnClearCustomerEmployment.UseVisualStyleBackColor = False
        '
        'LabelX25
        '
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX25.Location = New System.Drawing.Point(13, 374)
        Me.LabelX25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(39, 21)
        Me.LabelX25.TabIndex = 282
        Me.LabelX25.Text = "Notes"
        '
        'txtCustEmpNotes
        '
        Me.txtCustEmpNotes.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpNotes.Border.Class = "TextBoxBorder"
        Me.txtCustEmpNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpNotes.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpNotes.Location = New System.Drawing.Point(130, 374)
        Me.txtCustEmpNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpNotes.MaxLength = 5000
        Me.txtCustEmpNotes.Multiline = True
        Me.txtCustEmpNotes.Name = "txtCustEmpNotes"
        Me.txtCustEmpNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCustEmpNotes.Size = New System.Drawing.Size(529, 190)
        Me.txtCustEmpNotes.TabIndex = 281
        '
        'txtCustEmpPayFrequency
        '
        Me.txtCustEmpPayFrequency.DisplayMember = "Text"
        Me.txtCustEmpPayFrequency.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCustEmpPayFrequency.FormattingEnabled = True
        Me.txtCustEmpPayFrequency.ItemHeight = 20
        Me.txtCustEmpPayFrequency.Location = New System.Drawing.Point(385, 342)
        Me.txtCustEmpPayFrequency.Name = "txtCustEmpPayFrequency"
        Me.txtCustEmpPayFrequency.Size = New System.Drawing.Size(128, 26)
        Me.txtCustEmpPayFrequency.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCustEmpPayFrequency.TabIndex = 231
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(280, 345)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(90, 21)
        Me.Label44.TabIndex = 230
        Me.Label44.Text = "Pay Frequency"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(13, 345)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(47, 21)
        Me.Label43.TabIndex = 229
        Me.Label43.Text = "Income"
        '
        'txtCustEmpIncome
        '
        Me.txtCustEmpIncome.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpIncome.Border.Class = "TextBoxBorder"
        Me.txtCustEmpIncome.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpIncome.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpIncome.Location = New System.Drawing.Point(130, 342)
        Me.txtCustEmpIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpIncome.MaxLength = 50
        Me.txtCustEmpIncome.Name = "txtCustEmpIncome"
        Me.txtCustEmpIncome.Size = New System.Drawing.Size(137, 26)
        Me.txtCustEmpIncome.TabIndex = 228
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(13, 314)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(66, 21)
        Me.Label42.TabIndex = 227
        Me.Label42.Text = "Supervisor"
        '
        'txtCustEmpSupervisor
        '
        Me.txtCustEmpSupervisor.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpSupervisor.Border.Class = "TextBoxBorder"
        Me.txtCustEmpSupervisor.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpSupervisor.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpSupervisor.Location = New System.Drawing.Point(130, 311)
        Me.txtCustEmpSupervisor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpSupervisor.MaxLength = 50
        Me.txtCustEmpSupervisor.Name = "txtCustEmpSupervisor"
        Me.txtCustEmpSupervisor.Size = New System.Drawing.Size(383, 26)
        Me.txtCustEmpSupervisor.TabIndex = 226
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(13, 198)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(35, 21)
        Me.Label40.TabIndex = 225
        Me.Label40.Text = "Email"
        '
        'txtCustEmpEmail
        '
        Me.txtCustEmpEmail.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpEmail.Border.Class = "TextBoxBorder"
        Me.txtCustEmpEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpEmail.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpEmail.Location = New System.Drawing.Point(130, 195)
        Me.txtCustEmpEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpEmail.MaxLength = 50
        Me.txtCustEmpEmail.Name = "txtCustEmpEmail"
        Me.txtCustEmpEmail.Size = New System.Drawing.Size(529, 26)
        Me.txtCustEmpEmail.TabIndex = 224
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(275, 166)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(20, 21)
        Me.Label41.TabIndex = 223
        Me.Label41.Text = "Ext"
        '
        'txtCustEmpExt
        '
        Me.txtCustEmpExt.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpExt.Border.Class = "TextBoxBorder"
        Me.txtCustEmpExt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpExt.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpExt.Location = New System.Drawing.Point(308, 163)
        Me.txtCustEmpExt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpExt.MaxLength = 50
        Me.txtCustEmpExt.Name = "txtCustEmpExt"
        Me.txtCustEmpExt.Size = New System.Drawing.Size(137, 26)
        Me.txtCustEmpExt.TabIndex = 222
        '
        'txtCustEmpStartDate
        '
        '
        '
        '
        Me.txtCustEmpStartDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCustEmpStartDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtCustEmpStartDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtCustEmpStartDate.ButtonDropDown.Visible = True
        Me.txtCustEmpStartDate.IsPopupCalendarOpen = False
        Me.txtCustEmpStartDate.Location = New System.Drawing.Point(130, 280)
        '
        '
        '
        Me.txtCustEmpStartDate.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCustEmpStartDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpStartDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtCustEmpStartDate.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpStartDate.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtCustEmpStartDate.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtCustEmpStartDate.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCustEmpStartDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.CalendarDayBackground
        Me.txtCustEmpStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCustEmpStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.CalendarBackground
        Me.txtCustEmpStartDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpStartDate.MonthCalendar.TodayButtonVisible = True
        Me.txtCustEmpStartDate.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtCustEmpStartDate.Name = "txtCustEmpStartDate"
        Me.txtCustEmpStartDate.Size = New System.Drawing.Size(137, 26)
        Me.txtCustEmpStartDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCustEmpStartDate.TabIndex = 221
        '
        'btnFindCustEmployer
        '
        Me.btnFindCustEmployer.BackColor = System.Drawing.Color.White
        Me.btnFindCustEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnFindCustEmployer.Image = My.Resources.ImageResource16.search3
        Me.btnFindCustEmployer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFindCustEmployer.Location = New System.Drawing.Point(629, 44)
        Me.btnFindCustEmployer.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFindCustEmployer.Name = "btnFindCustEmployer"
        Me.btnFindCustEmployer.Size = New System.Drawing.Size(32, 28)
        Me.btnFindCustEmployer.TabIndex = 219
        Me.btnFindCustEmployer.TabStop = False
        Me.btnFindCustEmployer.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(13, 283)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(63, 21)
        Me.Label45.TabIndex = 213
        Me.Label45.Text = "Start Date"
        '
        'txtCustEmpName
        '
        Me.txtCustEmpName.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpName.Border.Class = "TextBoxBorder"
        Me.txtCustEmpName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpName.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpName.Location = New System.Drawing.Point(130, 45)
        Me.txtCustEmpName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpName.MaxLength = 50
        Me.txtCustEmpName.Name = "txtCustEmpName"
        Me.txtCustEmpName.Size = New System.Drawing.Size(498, 26)
        Me.txtCustEmpName.TabIndex = 187
        Me.txtCustEmpName.Tag = "Label33"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(280, 283)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(51, 21)
        Me.Label46.TabIndex = 212
        Me.Label46.Text = "Position"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(13, 227)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(52, 21)
        Me.Label47.TabIndex = 211
        Me.Label47.Text = "Website"
        '
        'txtCustEmpPosition
        '
        Me.txtCustEmpPosition.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpPosition.Border.Class = "TextBoxBorder"
        Me.txtCustEmpPosition.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpPosition.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpPosition.Location = New System.Drawing.Point(344, 280)
        Me.txtCustEmpPosition.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpPosition.MaxLength = 50
        Me.txtCustEmpPosition.Name = "txtCustEmpPosition"
        Me.txtCustEmpPosition.Size = New System.Drawing.Size(315, 26)
        Me.txtCustEmpPosition.TabIndex = 198
        '
        'txtCustEmpWebsite
        '
        Me.txtCustEmpWebsite.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpWebsite.Border.Class = "TextBoxBorder"
        Me.txtCustEmpWebsite.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpWebsite.Location = New System.Drawing.Point(130, 227)
        Me.txtCustEmpWebsite.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpWebsite.MaxLength = 50
        Me.txtCustEmpWebsite.Name = "txtCustEmpWebsite"
        Me.txtCustEmpWebsite.Size = New System.Drawing.Size(529, 26)
        Me.txtCustEmpWebsite.TabIndex = 197
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(457, 166)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(62, 21)
        Me.Label48.TabIndex = 210
        Me.Label48.Text = "Office Fax"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(13, 166)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(81, 21)
        Me.Label49.TabIndex = 209
        Me.Label49.Text = "Office Phone"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(13, 104)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(62, 21)
        Me.Label50.TabIndex = 207
        Me.Label50.Text = "Address 2"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(13, 75)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(62, 21)
        Me.Label51.TabIndex = 206
        Me.Label51.Text = "Address 1"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(13, 45)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(99, 21)
        Me.Label52.TabIndex = 205
        Me.Label52.Text = "Employer Name"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label53.Location = New System.Drawing.Point(280, 140)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(0, 0)
        Me.Label53.TabIndex = 204
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label54.Location = New System.Drawing.Point(280, 140)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(0, 0)
        Me.Label54.TabIndex = 203
        '
        'txtCustEmpFax
        '
        Me.txtCustEmpFax.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpFax.Border.Class = "TextBoxBorder"
        Me.txtCustEmpFax.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpFax.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpFax.Location = New System.Drawing.Point(520, 163)
        Me.txtCustEmpFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpFax.MaxLength = 50
        Me.txtCustEmpFax.Name = "txtCustEmpFax"
        Me.txtCustEmpFax.Size = New System.Drawing.Size(137, 26)
        Me.txtCustEmpFax.TabIndex = 195
        '
        'txtCustEmpPhone
        '
        Me.txtCustEmpPhone.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpPhone.Border.Class = "TextBoxBorder"
        Me.txtCustEmpPhone.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpPhone.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpPhone.Location = New System.Drawing.Point(130, 163)
        Me.txtCustEmpPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpPhone.MaxLength = 50
        Me.txtCustEmpPhone.Name = "txtCustEmpPhone"
        Me.txtCustEmpPhone.Size = New System.Drawing.Size(137, 26)
        Me.txtCustEmpPhone.TabIndex = 194
        '
        'txtCustEmpZipCode
        '
        Me.txtCustEmpZipCode.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpZipCode.Border.Class = "TextBoxBorder"
        Me.txtCustEmpZipCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpZipCode.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpZipCode.Location = New System.Drawing.Point(522, 134)
        Me.txtCustEmpZipCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpZipCode.MaxLength = 50
        Me.txtCustEmpZipCode.Name = "txtCustEmpZipCode"
        Me.txtCustEmpZipCode.Size = New System.Drawing.Size(137, 26)
        Me.txtCustEmpZipCode.TabIndex = 193
        '
        'txtCustEmpState
        '
        Me.txtCustEmpState.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpState.Border.Class = "TextBoxBorder"
        Me.txtCustEmpState.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpState.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpState.Location = New System.Drawing.Point(457, 134)
        Me.txtCustEmpState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpState.MaxLength = 50
        Me.txtCustEmpState.Name = "txtCustEmpState"
        Me.txtCustEmpState.Size = New System.Drawing.Size(56, 26)
        Me.txtCustEmpState.TabIndex = 192
        '
        'txtCustEmpCity
        '
        Me.txtCustEmpCity.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpCity.Border.Class = "TextBoxBorder"
        Me.txtCustEmpCity.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpCity.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpCity.Location = New System.Drawing.Point(130, 134)
        Me.txtCustEmpCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpCity.MaxLength = 50
        Me.txtCustEmpCity.Name = "txtCustEmpCity"
        Me.txtCustEmpCity.Size = New System.Drawing.Size(317, 26)
        Me.txtCustEmpCity.TabIndex = 191
        '
        'txtCustEmpAddress2
        '
        Me.txtCustEmpAddress2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpAddress2.Border.Class = "TextBoxBorder"
        Me.txtCustEmpAddress2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpAddress2.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpAddress2.Location = New System.Drawing.Point(130, 104)
        Me.txtCustEmpAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpAddress2.MaxLength = 50
        Me.txtCustEmpAddress2.Name = "txtCustEmpAddress2"
        Me.txtCustEmpAddress2.Size = New System.Drawing.Size(529, 26)
        Me.txtCustEmpAddress2.TabIndex = 190
        '
        'txtCustEmpAddress1
        '
        Me.txtCustEmpAddress1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmpAddress1.Border.Class = "TextBoxBorder"
        Me.txtCustEmpAddress1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpAddress1.Location = New System.Drawing.Point(130, 75)
        Me.txtCustEmpAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpAddress1.MaxLength = 50
        Me.txtCustEmpAddress1.Name = "txtCustEmpAddress1"
        Me.txtCustEmpAddress1.Size = New System.Drawing.Size(529, 26)
        Me.txtCustEmpAddress1.TabIndex = 189
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(13, 134)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(89, 21)
        Me.Label55.TabIndex = 208
        Me.Label55.Text = "City, State, Zip"
        '
        'XPander8
        '
        Me.XPander8.Animated = False
        Me.XPander8.AnimationTime = 100
        Me.XPander8.BackColor = System.Drawing.Color.Transparent
        Me.XPander8.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander8.CanToggle = False
        Me.XPander8.CaptionCurveRadius = 7
        Me.XPander8.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander8.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.None
        Me.XPander8.CaptionHeight = 25
        Me.XPander8.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander8.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander8.CaptionText = "Instructions"
        Me.XPander8.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
        Me.XPander8.CaptionTextColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.XPander8.CaptionTextHighlightColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.XPander8.CollapsedHighlightImage = CType(resources.GetObject("XPander8.CollapsedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander8.CollapsedImage = CType(resources.GetObject("XPander8.CollapsedImage"), System.Drawing.Bitmap)
        Me.XPander8.Controls.Add(Me.TextBox31)
        Me.XPander8.Dock = System.Windows.Forms.DockStyle.Top
        Me.XPander8.DrawBorder = False
        Me.XPander8.ExpandedHeight = 97
        Me.XPander8.ExpandedHighlightImage = CType(resources.GetObject("XPander8.ExpandedHighlightImage"), System.Drawing.Bitmap)
        Me.XPander8.ExpandedImage = CType(resources.GetObject("XPander8.ExpandedImage"), System.Drawing.Bitmap)
        Me.XPander8.Image = Nothing
        Me.XPander8.ImageOffset = 10
        Me.XPander8.Location = New System.Drawing.Point(0, 0)
        Me.XPander8.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander8.Name = "XPander8"
        Me.XPander8.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander8.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander8.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander8.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander8.ShowTooltips = True
        Me.XPander8.Size = New System.Drawing.Size(677, 97)
        Me.XPander8.TabIndex = 191
        Me.XPander8.Tag = "NC"
        Me.XPander8.TooltipText = Nothing
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.Color.White
        Me.TextBox31.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextBox31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(0, 25)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.Multiline = True
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox31.Size = New System.Drawing.Size(677, 72)
        Me.TextBox31.TabIndex = 0
        Me.TextBox31.Text = resources.GetString("TextBox31.Text")
        '
        'wpCoBuyer
        '
        Me.wpCoBuyer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.wpCoBuyer.AntiAlias = False
        Me.wpCoBuyer.BackColor = System.Drawing.Color.Transparent
        Me.wpCoBuyer.Controls.Add(Me.XPander3)
        Me.wpCoBuyer.Controls.Add(Me.XPander4)
        Me.wpCoBuyer.InteriorPage = False
        Me.wpCoBuyer.Location = New System.Drawing.Point(0, 0)
        Me.wpCoBuyer.Name = "wpCoBuyer"
        Me.wpCoBuyer.Size = New System.Drawing.Size(677, 669)
        Me.wpCoBuyer.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCoBuyer.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCoBuyer.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.wpCoBuyer.TabIndex = 9
        '
        'XPander3
        '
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
    End Sub

End Class
