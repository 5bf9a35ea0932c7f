Partial Class frmLoanCustomers
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanCustomers))
        '
        'Label42
        '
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
        Me.txtCustEmpSupervisor.Size = New System.Drawing.Size(383, 22)
        Me.txtCustEmpSupervisor.TabIndex = 226
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label40.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(13, 198)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(35, 17)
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
        Me.txtCustEmpEmail.Size = New System.Drawing.Size(529, 22)
        Me.txtCustEmpEmail.TabIndex = 224
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label41.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(275, 166)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(21, 17)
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
        Me.txtCustEmpExt.Size = New System.Drawing.Size(137, 22)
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
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtCustEmpStartDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpStartDate.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtCustEmpStartDate.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtCustEmpStartDate.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCustEmpStartDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.txtCustEmpStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCustEmpStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.txtCustEmpStartDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpStartDate.MonthCalendar.TodayButtonVisible = True
        Me.txtCustEmpStartDate.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtCustEmpStartDate.Name = "txtCustEmpStartDate"
        Me.txtCustEmpStartDate.Size = New System.Drawing.Size(137, 22)
        Me.txtCustEmpStartDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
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
        '
        '
        '
        Me.Label45.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(13, 283)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(61, 17)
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
        Me.txtCustEmpName.Size = New System.Drawing.Size(498, 22)
        Me.txtCustEmpName.TabIndex = 187
        Me.txtCustEmpName.Tag = "Label33"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label46.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(280, 283)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(49, 17)
        Me.Label46.TabIndex = 212
        Me.Label46.Text = "Position"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label47.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(13, 227)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(50, 17)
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
        Me.txtCustEmpPosition.Size = New System.Drawing.Size(315, 22)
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
        Me.txtCustEmpWebsite.Size = New System.Drawing.Size(529, 22)
        Me.txtCustEmpWebsite.TabIndex = 197
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label48.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(457, 166)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(62, 17)
        Me.Label48.TabIndex = 210
        Me.Label48.Text = "Office Fax"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label49.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(13, 166)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(78, 17)
        Me.Label49.TabIndex = 209
        Me.Label49.Text = "Office Phone"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label50.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(13, 104)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(61, 17)
        Me.Label50.TabIndex = 207
        Me.Label50.Text = "Address 2"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label51.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(13, 75)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(61, 17)
        Me.Label51.TabIndex = 206
        Me.Label51.Text = "Address 1"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label52.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(13, 45)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(96, 17)
        Me.Label52.TabIndex = 205
        Me.Label52.Text = "Employer Name"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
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
        '
        '
        '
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
        Me.txtCustEmpFax.Size = New System.Drawing.Size(137, 22)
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
        Me.txtCustEmpPhone.Size = New System.Drawing.Size(137, 22)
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
        Me.txtCustEmpZipCode.Size = New System.Drawing.Size(137, 22)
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
        Me.txtCustEmpState.Size = New System.Drawing.Size(56, 22)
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
        Me.txtCustEmpCity.Size = New System.Drawing.Size(317, 22)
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
        Me.txtCustEmpAddress2.Size = New System.Drawing.Size(529, 22)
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
        Me.txtCustEmpAddress1.Size = New System.Drawing.Size(529, 22)
        Me.txtCustEmpAddress1.TabIndex = 189
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label55.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(13, 134)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(88, 17)
        Me.Label55.TabIndex = 208
        Me.Label55.Text = "City, State, Zip"
        '
        'tbCustomerEmployer
        '
        Me.tbCustomerEmployer.AttachedControl = Me.TabControlPanel2
        Me.tbCustomerEmployer.Name = "tbCustomerEmployer"
        Me.tbCustomerEmployer.Text = "Customer Employer"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuTasks, Me.mnuPrint, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(691, 28)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuFind, Me.mnuSave, Me.mnuDelete, Me.ToolStripMenuItem1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(44, 24)
        Me.mnuFile.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Image = CType(resources.GetObject("mnuNew.Image"), System.Drawing.Image)
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNew.Size = New System.Drawing.Size(187, 24)
        Me.mnuNew.Text = "&New"
        '
        'mnuFind
        '
        Me.mnuFind.Image = CType(resources.GetObject("mnuFind.Image"), System.Drawing.Image)
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuFind.Size = New System.Drawing.Size(187, 24)
        Me.mnuFind.Text = "&Find..."
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(187, 24)
        Me.mnuSave.Text = "&Save"
        '
        'mnuDelete
        '
        Me.mnuDelete.Enabled = False
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(187, 24)
        Me.mnuDelete.Text = "&Delete"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(184, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(187, 24)
        Me.mnuExit.Text = "&Exit"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowPicture, Me.mnuShowExternalImage, Me.mnuShowFingerprint, Me.ToolStripMenuItem4, Me.mnuWizardMode, Me.ToolStripMenuItem6, Me.mnuViewHistory, Me.mnuViewCustomerNotes})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(53, 24)
        Me.mnuView.Text = "&View"
        '
        'mnuShowPicture
        '
        Me.mnuShowPicture.Enabled = False
        Me.mnuShowPicture.Image = CType(resources.GetObject("mnuShowPicture.Image"), System.Drawing.Image)
        Me.mnuShowPicture.Name = "mnuShowPicture"
        Me.mnuShowPicture.Size = New System.Drawing.Size(192, 24)
        Me.mnuShowPicture.Text = "View &Picture"
        '
        'mnuShowExternalImage
        '
        Me.mnuShowExternalImage.Enabled = False
        Me.mnuShowExternalImage.Image = CType(resources.GetObject("mnuShowExternalImage.Image"), System.Drawing.Image)
        Me.mnuShowExternalImage.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.mnuShowExternalImage.Name = "mnuShowExternalImage"
        Me.mnuShowExternalImage.Size = New System.Drawing.Size(192, 24)
        Me.mnuShowExternalImage.Text = "View &ID Card"
        '
        'mnuShowFingerprint
        '
        Me.mnuShowFingerprint.Enabled = False
        Me.mnuShowFingerprint.Image = CType(resources.GetObject("mnuShowFingerprint.Image"), System.Drawing.Image)
        Me.mnuShowFingerprint.Name = "mnuShowFingerprint"
        Me.mnuShowFingerprint.Size = New System.Drawing.Size(192, 24)
        Me.mnuShowFingerprint.Text = "View &Fingerprint"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(189, 6)
        '
        'mnuWizardMode
        '
        Me.mnuWizardMode.Image = CType(resources.GetObject("mnuWizardMode.Image"), System.Drawing.Image)
        Me.mnuWizardMode.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.mnuWizardMode.Name = "mnuWizardMode"
        Me.mnuWizardMode.Size = New System.Drawing.Size(192, 24)
        Me.mnuWizardMode.Text = "Wizard Mode"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(189, 6)
        '
        'mnuViewHistory
        '
        Me.mnuViewHistory.Enabled = False
        Me.mnuViewHistory.Image = CType(resources.GetObject("mnuViewHistory.Image"), System.Drawing.Image)
        Me.mnuViewHistory.Name = "mnuViewHistory"
        Me.mnuViewHistory.Size = New System.Drawing.Size(192, 24)
        Me.mnuViewHistory.Text = "Customer &History"
        '
        'mnuViewCustomerNotes
        '
        Me.mnuViewCustomerNotes.Enabled = False
        Me.mnuViewCustomerNotes.Image = My.Resources.Resources.viewcustnotes
        Me.mnuViewCustomerNotes.Name = "mnuViewCustomerNotes"
        Me.mnuViewCustomerNotes.Size = New System.Drawing.Size(192, 24)
        Me.mnuViewCustomerNotes.Text = "Customer &Notes"
        '
        'mnuTasks
        '
        Me.mnuTasks.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScanMAG, Me.mnuScanID, Me.mnuScanFingerprint, Me.mnuTakePhoto, Me.ToolStripSeparator2, Me.mnuRemove, Me.ToolStripSeparator1, Me.mnuAddNote})
        Me.mnuTasks.Name = "mnuTasks"
        Me.mnuTasks.Size = New System.Drawing.Size(56, 24)
        Me.mnuTasks.Text = "&Tasks"
        '
        'mnuScanMAG
        '
        Me.mnuScanMAG.Image = CType(resources.GetObject("mnuScanMAG.Image"), System.Drawing.Image)
        Me.mnuScanMAG.Name = "mnuScanMAG"
        Me.mnuScanMAG.Size = New System.Drawing.Size(228, 24)
        Me.mnuScanMAG.Text = "Scan ID &MAG Stripe"
        '
        'mnuScanID
        '
        Me.mnuScanID.Image = My.Resources.Resources.ImagerScan
        Me.mnuScanID.Name = "mnuScanID"
        Me.mnuScanID.Size = New System.Drawing.Size(228, 24)
        Me.mnuScanID.Text = "Scan &ID Card"
        '
        'mnuScanFingerprint
        '
        Me.mnuScanFingerprint.Image = CType(resources.GetObject("mnuScanFingerprint.Image"), System.Drawing.Image)
        Me.mnuScanFingerprint.Name = "mnuScanFingerprint"
        Me.mnuScanFingerprint.Size = New System.Drawing.Size(228, 24)
        Me.mnuScanFingerprint.Text = "Scan &Fingerprint..."
        '
        'mnuTakePhoto
        '
        Me.mnuTakePhoto.Image = CType(resources.GetObject("mnuTakePhoto.Image"), System.Drawing.Image)
        Me.mnuTakePhoto.Name = "mnuTakePhoto"
        Me.mnuTakePhoto.Size = New System.Drawing.Size(228, 24)
        Me.mnuTakePhoto.Text = "Take Customer &Photo..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(225, 6)
        '
        'mnuRemove
        '
        Me.mnuRemove.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRemoveIDCard, Me.mnuRemoveFingerprint, Me.mnuRemoveCustomerPhoto, Me.mnuRemoveRFIDCard})
        Me.mnuRemove.Image = CType(resources.GetObject("mnuRemove.Image"), System.Drawing.Image)
        Me.mnuRemove.Name = "mnuRemove"
        Me.mnuRemove.Size = New System.Drawing.Size(228, 24)
        Me.mnuRemove.Text = "&Remove"
        '
        'mnuRemoveIDCard
        '
        Me.mnuRemoveIDCard.Enabled = False
        Me.mnuRemoveIDCard.Image = My.Resources.Resources.ImagerScan
        Me.mnuRemoveIDCard.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.mnuRemoveIDCard.Name = "mnuRemoveIDCard"
        Me.mnuRemoveIDCard.Size = New System.Drawing.Size(184, 24)
        Me.mnuRemoveIDCard.Text = "&ID Card"
        '
        'mnuRemoveFingerprint
        '
        Me.mnuRemoveFingerprint.Enabled = False
        Me.mnuRemoveFingerprint.Image = CType(resources.GetObject("mnuRemoveFingerprint.Image"), System.Drawing.Image)
        Me.mnuRemoveFingerprint.Name = "mnuRemoveFingerprint"
        Me.mnuRemoveFingerprint.Size = New System.Drawing.Size(184, 24)
        Me.mnuRemoveFingerprint.Text = "&Fingerprint"
        '
        'mnuRemoveCustomerPhoto
        '
        Me.mnuRemoveCustomerPhoto.Enabled = False
        Me.mnuRemoveCustomerPhoto.Image = CType(resources.GetObject("mnuRemoveCustomerPhoto.Image"), System.Drawing.Image)
        Me.mnuRemoveCustomerPhoto.Name = "mnuRemoveCustomerPhoto"
        Me.mnuRemoveCustomerPhoto.Size = New System.Drawing.Size(184, 24)
        Me.mnuRemoveCustomerPhoto.Text = "Customer &Photo"
        '
        'mnuRemoveRFIDCard
        '
        Me.mnuRemoveRFIDCard.Enabled = False
        Me.mnuRemoveRFIDCard.Name = "mnuRemoveRFIDCard"
        Me.mnuRemoveRFIDCard.Size = New System.Drawing.Size(184, 24)
        Me.mnuRemoveRFIDCard.Text = "RFID Card"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'mnuAddNote
        '
        Me.mnuAddNote.Enabled = False
        Me.mnuAddNote.Image = My.Resources.Resources.custnote
        Me.mnuAddNote.Name = "mnuAddNote"
        Me.mnuAddNote.Size = New System.Drawing.Size(228, 24)
        Me.mnuAddNote.Text = "&Add Customer Note"
        '
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGovernmentReports, Me.mnuPrintCustomerReport, Me.mnuPrintCustomerList})
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(51, 24)
        Me.mnuPrint.Text = "&Print"
        '
        'mnuGovernmentReports
        '
        Me.mnuGovernmentReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintSAR})
        Me.mnuGovernmentReports.Name = "mnuGovernmentReports"
        Me.mnuGovernmentReports.Size = New System.Drawing.Size(214, 24)
        Me.mnuGovernmentReports.Text = "&Government Reports"
        '
        'mnuPrintSAR
        '
        Me.mnuPrintSAR.Name = "mnuPrintSAR"
        Me.mnuPrintSAR.Size = New System.Drawing.Size(249, 24)
        Me.mnuPrintSAR.Text = "&Suspicious Activity Report"
        '
        'mnuPrintCustomerReport
        '
        Me.mnuPrintCustomerReport.Name = "mnuPrintCustomerReport"
        Me.mnuPrintCustomerReport.Size = New System.Drawing.Size(214, 24)
        Me.mnuPrintCustomerReport.Text = "Customer Report"
        '
        'mnuPrintCustomerList
        '
        Me.mnuPrintCustomerList.Name = "mnuPrintCustomerList"
        Me.mnuPrintCustomerList.Size = New System.Drawing.Size(214, 24)
        Me.mnuPrintCustomerList.Text = "Customer List"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.mnuELearning, Me.ToolStripMenuItem2, Me.mnuAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(53, 24)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'mnuContents
        '
        Me.mnuContents.Image = CType(resources.GetObject("mnuContents.Image"), System.Drawing.Image)
        Me.mnuContents.Name = "mnuContents"
        Me.mnuContents.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuContents.Size = New System.Drawing.Size(260, 24)
        Me.mnuContents.Text = "&Contents"
        '
        'mnuELearning
        '
        Me.mnuELearning.Image = CType(resources.GetObject("mnuELearning.Image"), System.Drawing.Image)
        Me.mnuELearning.Name = "mnuELearning"
        Me.mnuELearning.Size = New System.Drawing.Size(260, 24)
        Me.mnuELearning.Text = "MelvaLor E-Learning Center"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(257, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Image = CType(resources.GetObject("mnuAbout.Image"), System.Drawing.Image)
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(260, 24)
        Me.mnuAbout.Text = "&About MelvaLor..."
        '
        'btnOK
        '
        Me.btnOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOK.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnOK.Location = New System.Drawing.Point(357, 640)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 36)
        Me.btnOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnOK.TabIndex = 197
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnCancel.Location = New System.Drawing.Point(472, 640)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 36)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnCancel.TabIndex = 196
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnApply.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnApply.Location = New System.Drawing.Point(586, 640)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(104, 36)
        Me.btnApply.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnApply.TabIndex = 195
        Me.btnApply.Text = "Apply"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmLoanCustomers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 678)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLoanCustomers"
        Me.Text = "Customer Management"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel7.ResumeLayout(False)
        Me.TabControlPanel7.PerformLayout()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.XPander2.ResumeLayout(False)
        Me.XPander2.PerformLayout()
        CType(Me.txtCustHeightIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustHeightFT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustIDExpirationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel5.ResumeLayout(False)
        Me.XPander9.ResumeLayout(False)
        Me.XPander9.PerformLayout()
        Me.TabControlPanel6.ResumeLayout(False)
        Me.XPander19.ResumeLayout(False)
        Me.TabControlPanel4.ResumeLayout(False)
        Me.XPander15.ResumeLayout(False)
        Me.XPander15.PerformLayout()
        CType(Me.txtCoEmpStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.XPander3.ResumeLayout(False)
        Me.XPander3.PerformLayout()
        CType(Me.txtCoHeightIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCoHeightFT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCoDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCoIDExpirationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.XPander7.ResumeLayout(False)
        Me.XPander7.PerformLayout()
        CType(Me.txtCustEmpStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
