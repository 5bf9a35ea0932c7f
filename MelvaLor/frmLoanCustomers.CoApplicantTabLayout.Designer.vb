Partial Class frmLoanCustomers
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanCustomers))
        'txtCoNotes
        Me.txtCoNotes.Size = New System.Drawing.Size(529, 206)
        Me.txtCoNotes.TabIndex = 23
        'txtCoSSN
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
        'LabelX9
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX9.Location = New System.Drawing.Point(13, 239)
        Me.LabelX9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(35, 17)
        Me.LabelX9.TabIndex = 270
        Me.LabelX9.Text = "Email"
        'txtCoEmail
        Me.txtCoEmail.BackColor = System.Drawing.Color.White
        Me.txtCoEmail.Border.Class = "TextBoxBorder"
        Me.txtCoEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoEmail.ForeColor = System.Drawing.Color.Black
        Me.txtCoEmail.Location = New System.Drawing.Point(130, 236)
        Me.txtCoEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoEmail.MaxLength = 50
        Me.txtCoEmail.Name = "txtCoEmail"
        Me.txtCoEmail.Size = New System.Drawing.Size(529, 22)
        Me.txtCoEmail.TabIndex = 15
        'LabelX10
        Me.LabelX10.AutoSize = True
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX10.Location = New System.Drawing.Point(489, 207)
        Me.LabelX10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(25, 17)
        Me.LabelX10.TabIndex = 268
        Me.LabelX10.Text = "Cell"
        'txtCoCell
        Me.txtCoCell.BackColor = System.Drawing.Color.White
        Me.txtCoCell.Border.Class = "TextBoxBorder"
        Me.txtCoCell.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoCell.ForeColor = System.Drawing.Color.Black
        Me.txtCoCell.Location = New System.Drawing.Point(522, 204)
        Me.txtCoCell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoCell.MaxLength = 50
        Me.txtCoCell.Name = "txtCoCell"
        Me.txtCoCell.Size = New System.Drawing.Size(137, 22)
        Me.txtCoCell.TabIndex = 14
        'txtCoDOB
        Me.txtCoDOB.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCoDOB.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoDOB.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtCoDOB.ButtonDropDown.Visible = True
        Me.txtCoDOB.IsPopupCalendarOpen = False
        Me.txtCoDOB.Location = New System.Drawing.Point(344, 268)
        Me.txtCoDOB.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        Me.txtCoDOB.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoDOB.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtCoDOB.MonthCalendar.ClearButtonVisible = True
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtCoDOB.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoDOB.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtCoDOB.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtCoDOB.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        Me.txtCoDOB.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtCoDOB.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoDOB.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.txtCoDOB.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoDOB.MonthCalendar.TodayButtonVisible = True
        Me.txtCoDOB.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtCoDOB.Name = "txtCoDOB"
        Me.txtCoDOB.Size = New System.Drawing.Size(137, 22)
        Me.txtCoDOB.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCoDOB.TabIndex = 17
        'txtCoIDExpirationDate
        Me.txtCoIDExpirationDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCoIDExpirationDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoIDExpirationDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtCoIDExpirationDate.ButtonDropDown.Visible = True
        Me.txtCoIDExpirationDate.CustomFormat = "MM/yyyy"
        Me.txtCoIDExpirationDate.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.txtCoIDExpirationDate.IsPopupCalendarOpen = False
        Me.txtCoIDExpirationDate.Location = New System.Drawing.Point(541, 296)
        Me.txtCoIDExpirationDate.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        Me.txtCoIDExpirationDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoIDExpirationDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtCoIDExpirationDate.MonthCalendar.ClearButtonVisible = True
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtCoIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoIDExpirationDate.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtCoIDExpirationDate.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtCoIDExpirationDate.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        Me.txtCoIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtCoIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCoIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.txtCoIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoIDExpirationDate.MonthCalendar.TodayButtonVisible = True
        Me.txtCoIDExpirationDate.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtCoIDExpirationDate.Name = "txtCoIDExpirationDate"
        Me.txtCoIDExpirationDate.Size = New System.Drawing.Size(118, 22)
        Me.txtCoIDExpirationDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCoIDExpirationDate.TabIndex = 21
        'btnFindCoApplicant
        Me.btnFindCoApplicant.BackColor = System.Drawing.Color.White
        Me.btnFindCoApplicant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnFindCoApplicant.Image = My.Resources.ImageResource16.search3
        Me.btnFindCoApplicant.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFindCoApplicant.Location = New System.Drawing.Point(631, 43)
        Me.btnFindCoApplicant.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFindCoApplicant.Name = "btnFindCoApplicant"
        Me.btnFindCoApplicant.Size = New System.Drawing.Size(30, 29)
        Me.btnFindCoApplicant.TabIndex = 264
        Me.btnFindCoApplicant.TabStop = False
        Me.btnFindCoApplicant.UseVisualStyleBackColor = False
        'LabelX11
        Me.LabelX11.AutoSize = True
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX11.Location = New System.Drawing.Point(489, 296)
        Me.LabelX11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(46, 17)
        Me.LabelX11.TabIndex = 263
        Me.LabelX11.Text = "Expires"
        'LabelX12
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX12.Location = New System.Drawing.Point(13, 328)
        Me.LabelX12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(76, 17)
        Me.LabelX12.TabIndex = 262
        Me.LabelX12.Text = "ID Issued By"
        'txtCoIDIssuedBy
        Me.txtCoIDIssuedBy.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCoIDIssuedBy.ItemHeight = 20
        Me.txtCoIDIssuedBy.Items.AddRange(New Object() {"", "DMV", "SSA"})
        Me.txtCoIDIssuedBy.Location = New System.Drawing.Point(130, 327)
        Me.txtCoIDIssuedBy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoIDIssuedBy.MaxLength = 50
        Me.txtCoIDIssuedBy.Name = "txtCoIDIssuedBy"
        Me.txtCoIDIssuedBy.Size = New System.Drawing.Size(137, 26)
        Me.txtCoIDIssuedBy.TabIndex = 22
        'txtCoSex
        Me.txtCoSex.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCoSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCoSex.ItemHeight = 20
        Me.txtCoSex.Items.AddRange(New Object() {"", "Male", "Female"})
        Me.txtCoSex.Location = New System.Drawing.Point(522, 268)
        Me.txtCoSex.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoSex.Name = "txtCoSex"
        Me.txtCoSex.Size = New System.Drawing.Size(137, 26)
        Me.txtCoSex.TabIndex = 18
        'LabelX13
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX13.Location = New System.Drawing.Point(489, 269)
        Me.LabelX13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(25, 17)
        Me.LabelX13.TabIndex = 261
        Me.LabelX13.Text = "Sex"
        'LabelX14
        Me.LabelX14.AutoSize = True
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX14.Location = New System.Drawing.Point(280, 268)
        Me.LabelX14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(31, 17)
        Me.LabelX14.TabIndex = 260
        Me.LabelX14.Text = "DOB"
        'txtCoFirstName
        Me.txtCoFirstName.BackColor = System.Drawing.Color.White
        Me.txtCoFirstName.Border.Class = "TextBoxBorder"
        Me.txtCoFirstName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoFirstName.ForeColor = System.Drawing.Color.Black
        Me.txtCoFirstName.Location = New System.Drawing.Point(130, 45)
        Me.txtCoFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoFirstName.MaxLength = 50
        Me.txtCoFirstName.Name = "txtCoFirstName"
        Me.txtCoFirstName.Size = New System.Drawing.Size(240, 22)
        Me.txtCoFirstName.TabIndex = 1
        Me.txtCoFirstName.Tag = "Label33"
        'txtCoIDType
        Me.txtCoIDType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCoIDType.ItemHeight = 20
        Me.txtCoIDType.Location = New System.Drawing.Point(344, 296)
        Me.txtCoIDType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoIDType.MaxLength = 50
        Me.txtCoIDType.Name = "txtCoIDType"
        Me.txtCoIDType.Size = New System.Drawing.Size(137, 26)
        Me.txtCoIDType.TabIndex = 20
        'LabelX15
        Me.LabelX15.AutoSize = True
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX15.Location = New System.Drawing.Point(13, 296)
        Me.LabelX15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(65, 17)
        Me.LabelX15.TabIndex = 259
        Me.LabelX15.Text = "ID Number"
        'LabelX16
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX16.Location = New System.Drawing.Point(13, 268)
        Me.LabelX16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(29, 17)
        Me.LabelX16.TabIndex = 258
        Me.LabelX16.Text = "SSN"
        'txtCoIDNumber
        Me.txtCoIDNumber.BackColor = System.Drawing.Color.White
        Me.txtCoIDNumber.Border.Class = "TextBoxBorder"
        Me.txtCoIDNumber.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoIDNumber.ForeColor = System.Drawing.Color.Black
        Me.txtCoIDNumber.Location = New System.Drawing.Point(130, 296)
        Me.txtCoIDNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoIDNumber.MaxLength = 50
        Me.txtCoIDNumber.Name = "txtCoIDNumber"
        Me.txtCoIDNumber.Size = New System.Drawing.Size(201, 22)
        Me.txtCoIDNumber.TabIndex = 19
        'LabelX17
        Me.LabelX17.AutoSize = True
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX17.Location = New System.Drawing.Point(281, 207)
        Me.LabelX17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(33, 17)
        Me.LabelX17.TabIndex = 257
        Me.LabelX17.Text = "Work"
        'LabelX18
        Me.LabelX18.AutoSize = True
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX18.Location = New System.Drawing.Point(13, 207)
        Me.LabelX18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(78, 17)
        Me.LabelX18.TabIndex = 256
        Me.LabelX18.Text = "Home Phone"
        'LabelX19
        Me.LabelX19.AutoSize = True
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX19.Location = New System.Drawing.Point(13, 107)
        Me.LabelX19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(61, 17)
        Me.LabelX19.TabIndex = 254
        Me.LabelX19.Text = "Address 2"
        'LabelX20
        Me.LabelX20.AutoSize = True
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX20.Location = New System.Drawing.Point(13, 76)
        Me.LabelX20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.Size = New System.Drawing.Size(61, 17)
        Me.LabelX20.TabIndex = 253
        Me.LabelX20.Text = "Address 1"
        'LabelX21
        Me.LabelX21.AutoSize = True
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.LabelX21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX21.Location = New System.Drawing.Point(13, 45)
        Me.LabelX21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.Size = New System.Drawing.Size(85, 17)
        Me.LabelX21.TabIndex = 252
        Me.LabelX21.Text = "Co-App Name"
        'LabelX22
        Me.LabelX22.AutoSize = True
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX22.Location = New System.Drawing.Point(280, 144)
        Me.LabelX22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.Size = New System.Drawing.Size(0, 0)
        Me.LabelX22.TabIndex = 251
        'LabelX23
        Me.LabelX23.AutoSize = True
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX23.Location = New System.Drawing.Point(280, 144)
        Me.LabelX23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.Size = New System.Drawing.Size(0, 0)
        Me.LabelX23.TabIndex = 250
        'txtCoWork
        Me.txtCoWork.BackColor = System.Drawing.Color.White
        Me.txtCoWork.Border.Class = "TextBoxBorder"
        Me.txtCoWork.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoWork.ForeColor = System.Drawing.Color.Black
        Me.txtCoWork.Location = New System.Drawing.Point(344, 204)
        Me.txtCoWork.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoWork.MaxLength = 50
        Me.txtCoWork.Name = "txtCoWork"
        Me.txtCoWork.Size = New System.Drawing.Size(137, 22)
        Me.txtCoWork.TabIndex = 13
        'txtCoPhone
        Me.txtCoPhone.BackColor = System.Drawing.Color.White
        Me.txtCoPhone.Border.Class = "TextBoxBorder"
        Me.txtCoPhone.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoPhone.ForeColor = System.Drawing.Color.Black
        Me.txtCoPhone.Location = New System.Drawing.Point(130, 204)
        Me.txtCoPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoPhone.MaxLength = 50
        Me.txtCoPhone.Name = "txtCoPhone"
        Me.txtCoPhone.Size = New System.Drawing.Size(137, 22)
        Me.txtCoPhone.TabIndex = 12
        'txtCoZipCode
        Me.txtCoZipCode.BackColor = System.Drawing.Color.White
        Me.txtCoZipCode.Border.Class = "TextBoxBorder"
        Me.txtCoZipCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoZipCode.ForeColor = System.Drawing.Color.Black
        Me.txtCoZipCode.Location = New System.Drawing.Point(522, 138)
        Me.txtCoZipCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoZipCode.MaxLength = 50
        Me.txtCoZipCode.Name = "txtCoZipCode"
        Me.txtCoZipCode.Size = New System.Drawing.Size(137, 22)
        Me.txtCoZipCode.TabIndex = 7
        'txtCoState
        Me.txtCoState.BackColor = System.Drawing.Color.White
        Me.txtCoState.Border.Class = "TextBoxBorder"
        Me.txtCoState.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoState.ForeColor = System.Drawing.Color.Black
        Me.txtCoState.Location = New System.Drawing.Point(457, 138)
        Me.txtCoState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoState.MaxLength = 50
        Me.txtCoState.Name = "txtCoState"
        Me.txtCoState.Size = New System.Drawing.Size(56, 22)
        Me.txtCoState.TabIndex = 6
        'txtCoCity
        Me.txtCoCity.BackColor = System.Drawing.Color.White
        Me.txtCoCity.Border.Class = "TextBoxBorder"
        Me.txtCoCity.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoCity.ForeColor = System.Drawing.Color.Black
        Me.txtCoCity.Location = New System.Drawing.Point(130, 138)
        Me.txtCoCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoCity.MaxLength = 50
        Me.txtCoCity.Name = "txtCoCity"
        Me.txtCoCity.Size = New System.Drawing.Size(317, 22)
        Me.txtCoCity.TabIndex = 5
        'txtCoAddress2
        Me.txtCoAddress2.BackColor = System.Drawing.Color.White
        Me.txtCoAddress2.Border.Class = "TextBoxBorder"
        Me.txtCoAddress2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoAddress2.ForeColor = System.Drawing.Color.Black
        Me.txtCoAddress2.Location = New System.Drawing.Point(130, 107)
        Me.txtCoAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoAddress2.MaxLength = 50
        Me.txtCoAddress2.Name = "txtCoAddress2"
        Me.txtCoAddress2.Size = New System.Drawing.Size(529, 22)
        Me.txtCoAddress2.TabIndex = 4
        'txtCoAddress1
        Me.txtCoAddress1.BackColor = System.Drawing.Color.White
        Me.txtCoAddress1.Border.Class = "TextBoxBorder"
        Me.txtCoAddress1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtCoAddress1.Location = New System.Drawing.Point(130, 76)
        Me.txtCoAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoAddress1.MaxLength = 50
        Me.txtCoAddress1.Name = "txtCoAddress1"
        Me.txtCoAddress1.Size = New System.Drawing.Size(529, 22)
        Me.txtCoAddress1.TabIndex = 3
        'txtCoLastName
        Me.txtCoLastName.BackColor = System.Drawing.Color.White
        Me.txtCoLastName.Border.Class = "TextBoxBorder"
        Me.txtCoLastName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCoLastName.ForeColor = System.Drawing.Color.Black
        Me.txtCoLastName.Location = New System.Drawing.Point(372, 45)
        Me.txtCoLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoLastName.MaxLength = 50
        Me.txtCoLastName.Name = "txtCoLastName"
        Me.txtCoLastName.Size = New System.Drawing.Size(259, 22)
        Me.txtCoLastName.TabIndex = 2
        Me.txtCoLastName.Tag = "Label33"
        'LabelX24
        Me.LabelX24.AutoSize = True
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX24.Location = New System.Drawing.Point(13, 138)
        Me.LabelX24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.Size = New System.Drawing.Size(88, 17)
        Me.LabelX24.TabIndex = 255
        Me.LabelX24.Text = "City, State, Zip"
        'tbCoApplicant
        Me.tbCoApplicant.AttachedControl = Me.TabControlPanel3
        Me.tbCoApplicant.Name = "tbCoApplicant"
        Me.tbCoApplicant.Text = "Co-Applicant"
        'TabControlPanel2
        Me.TabControlPanel2.Controls.Add(Me.XPander7)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(689, 574)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.tbCustomerEmployer
        'XPander7
        Me.XPander7.Animated = False
        Me.XPander7.AnimationTime = 100
        Me.XPander7.BackColor = System.Drawing.Color.Transparent
        Me.XPander7.BorderStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.XPander7.CanToggle = False
        Me.XPander7.CaptionCurveRadius = 7
        Me.XPander7.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.XPander7.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.Left
        Me.XPander7.CaptionHeight = 25
        Me.XPander7.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander7.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander7.CaptionText = "Customer Employment Information"
        Me.XPander7.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.CenterLeft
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
        Me.XPander7.Location = New System.Drawing.Point(1, 1)
        Me.XPander7.Margin = New System.Windows.Forms.Padding(4)
        Me.XPander7.Name = "XPander7"
        Me.XPander7.Padding = New System.Windows.Forms.Padding(0, 25, 0, 0)
        Me.XPander7.PaneBottomRightColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.XPander7.PaneOutlineColor = System.Drawing.Color.White
        Me.XPander7.PaneTopLeftColor = System.Drawing.Color.White
        Me.XPander7.ShowTooltips = True
        Me.XPander7.Size = New System.Drawing.Size(687, 571)
        Me.XPander7.TabIndex = 193
        Me.XPander7.Tag = "NC"
        Me.XPander7.TooltipText = Nothing
        'btnClearCustomerEmployment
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
        'LabelX25
        Me.LabelX25.AutoSize = True
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX25.Location = New System.Drawing.Point(13, 374)
        Me.LabelX25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.Size = New System.Drawing.Size(36, 17)
        Me.LabelX25.TabIndex = 282
        Me.LabelX25.Text = "Notes"
        'txtCustEmpNotes
        Me.txtCustEmpNotes.BackColor = System.Drawing.Color.White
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
        'txtCustEmpPayFrequency
        Me.txtCustEmpPayFrequency.DisplayMember = "Text"
        Me.txtCustEmpPayFrequency.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCustEmpPayFrequency.FormattingEnabled = True
        Me.txtCustEmpPayFrequency.ItemHeight = 20
        Me.txtCustEmpPayFrequency.Location = New System.Drawing.Point(385, 342)
        Me.txtCustEmpPayFrequency.Name = "txtCustEmpPayFrequency"
        Me.txtCustEmpPayFrequency.Size = New System.Drawing.Size(128, 26)
        Me.txtCustEmpPayFrequency.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtCustEmpPayFrequency.TabIndex = 231
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(280, 345)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(90, 17)
        Me.Label44.TabIndex = 230
        Me.Label44.Text = "Pay Frequency"
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(13, 345)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(45, 17)
        Me.Label43.TabIndex = 229
        Me.Label43.Text = "Income"
        'txtCustEmpIncome
        Me.txtCustEmpIncome.BackColor = System.Drawing.Color.White
        Me.txtCustEmpIncome.Border.Class = "TextBoxBorder"
        Me.txtCustEmpIncome.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmpIncome.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmpIncome.Location = New System.Drawing.Point(130, 342)
        Me.txtCustEmpIncome.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmpIncome.MaxLength = 50
        Me.txtCustEmpIncome.Name = "txtCustEmpIncome"
        Me.txtCustEmpIncome.Size = New System.Drawing.Size(137, 22)
        Me.txtCustEmpIncome.TabIndex = 228
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(13, 314)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(65, 17)
    End Sub

End Class
