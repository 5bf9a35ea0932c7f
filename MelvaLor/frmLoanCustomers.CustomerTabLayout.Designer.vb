Partial Class frmLoanCustomers
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanCustomers))
        Me.txtCustRace.MaxLength = 50
        Me.txtCustRace.Name = "txtCustRace"
        Me.txtCustRace.Size = New System.Drawing.Size(137, 26)
        Me.txtCustRace.TabIndex = 16
        Me.txtCustRace.Visible = False
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX2.Location = New System.Drawing.Point(280, 531)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(40, 17)
        Me.LabelX2.TabIndex = 228
        Me.LabelX2.Text = "Height"
        Me.LabelX2.Visible = False
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX1.Location = New System.Drawing.Point(13, 531)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(33, 17)
        Me.LabelX1.TabIndex = 227
        Me.LabelX1.Text = "Race"
        Me.LabelX1.Visible = False
        '
        'LabelX62
        '
        Me.LabelX62.AutoSize = True
        Me.LabelX62.BackColor = System.Drawing.Color.Transparent
        Me.LabelX62.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX62.Location = New System.Drawing.Point(281, 170)
        Me.LabelX62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX62.Name = "LabelX62"
        Me.LabelX62.Size = New System.Drawing.Size(102, 17)
        Me.LabelX62.TabIndex = 242
        Me.LabelX62.Text = "Payment Amount"
        '
        'txtCustPaymentAmount
        '
        Me.txtCustPaymentAmount.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustPaymentAmount.Border.Class = "TextBoxBorder"
        Me.txtCustPaymentAmount.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustPaymentAmount.ForeColor = System.Drawing.Color.Black
        Me.txtCustPaymentAmount.Location = New System.Drawing.Point(398, 170)
        Me.txtCustPaymentAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustPaymentAmount.MaxLength = 50
        Me.txtCustPaymentAmount.Name = "txtCustPaymentAmount"
        Me.txtCustPaymentAmount.Size = New System.Drawing.Size(115, 22)
        Me.txtCustPaymentAmount.TabIndex = 11
        '
        'optCustRent
        '
        Me.optCustRent.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCustRent.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCustRent.Checked = True
        Me.optCustRent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optCustRent.CheckValue = "Y"
        Me.optCustRent.Location = New System.Drawing.Point(201, 170)
        Me.optCustRent.Name = "optCustRent"
        Me.optCustRent.Size = New System.Drawing.Size(65, 23)
        Me.optCustRent.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.optCustRent.TabIndex = 10
        Me.optCustRent.Text = "Rent"
        '
        'optCustOwn
        '
        Me.optCustOwn.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optCustOwn.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optCustOwn.Location = New System.Drawing.Point(130, 170)
        Me.optCustOwn.Name = "optCustOwn"
        Me.optCustOwn.Size = New System.Drawing.Size(65, 23)
        Me.optCustOwn.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.optCustOwn.TabIndex = 9
        Me.optCustOwn.Text = "Own"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelX4.Location = New System.Drawing.Point(13, 361)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(36, 17)
        Me.LabelX4.TabIndex = 236
        Me.LabelX4.Text = "Notes"
        '
        'txtCustNotes
        '
        Me.txtCustNotes.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustNotes.Border.Class = "TextBoxBorder"
        Me.txtCustNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustNotes.ForeColor = System.Drawing.Color.Black
        Me.txtCustNotes.Location = New System.Drawing.Point(130, 361)
        Me.txtCustNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustNotes.MaxLength = 5000
        Me.txtCustNotes.Multiline = True
        Me.txtCustNotes.Name = "txtCustNotes"
        Me.txtCustNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCustNotes.Size = New System.Drawing.Size(529, 203)
        Me.txtCustNotes.TabIndex = 24
        '
        'txtCustSSN
        '
        Me.txtCustSSN.BackgroundStyle.Class = "TextBoxBorder"
        Me.txtCustSSN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustSSN.ButtonClear.Visible = True
        Me.txtCustSSN.Location = New System.Drawing.Point(130, 264)
        Me.txtCustSSN.Mask = "###-##-####"
        Me.txtCustSSN.Name = "txtCustSSN"
        Me.txtCustSSN.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtCustSSN.Size = New System.Drawing.Size(137, 25)
        Me.txtCustSSN.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.txtCustSSN.TabIndex = 17
        Me.txtCustSSN.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(13, 235)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 17)
        Me.Label5.TabIndex = 225
        Me.Label5.Text = "Email"
        '
        'txtCustEmail
        '
        Me.txtCustEmail.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustEmail.Border.Class = "TextBoxBorder"
        Me.txtCustEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustEmail.ForeColor = System.Drawing.Color.Black
        Me.txtCustEmail.Location = New System.Drawing.Point(130, 232)
        Me.txtCustEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustEmail.MaxLength = 50
        Me.txtCustEmail.Name = "txtCustEmail"
        Me.txtCustEmail.Size = New System.Drawing.Size(531, 22)
        Me.txtCustEmail.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(489, 203)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 17)
        Me.Label4.TabIndex = 223
        Me.Label4.Text = "Cell"
        '
        'txtCustCell
        '
        Me.txtCustCell.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustCell.Border.Class = "TextBoxBorder"
        Me.txtCustCell.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustCell.ForeColor = System.Drawing.Color.Black
        Me.txtCustCell.Location = New System.Drawing.Point(522, 200)
        Me.txtCustCell.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustCell.MaxLength = 50
        Me.txtCustCell.Name = "txtCustCell"
        Me.txtCustCell.Size = New System.Drawing.Size(137, 22)
        Me.txtCustCell.TabIndex = 15
        '
        'txtCustDOB
        '
        '
        '
        '
        Me.txtCustDOB.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCustDOB.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustDOB.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtCustDOB.ButtonDropDown.Visible = True
        Me.txtCustDOB.IsPopupCalendarOpen = False
        Me.txtCustDOB.Location = New System.Drawing.Point(344, 264)
        '
        '
        '
        Me.txtCustDOB.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCustDOB.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustDOB.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtCustDOB.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.txtCustDOB.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.txtCustDOB.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCustDOB.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtCustDOB.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCustDOB.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtCustDOB.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtCustDOB.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustDOB.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtCustDOB.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtCustDOB.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCustDOB.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.txtCustDOB.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCustDOB.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.txtCustDOB.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustDOB.MonthCalendar.TodayButtonVisible = True
        Me.txtCustDOB.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtCustDOB.Name = "txtCustDOB"
        Me.txtCustDOB.Size = New System.Drawing.Size(137, 22)
        Me.txtCustDOB.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.txtCustDOB.TabIndex = 18
        '
        'txtCustIDExpirationDate
        '
        '
        '
        '
        Me.txtCustIDExpirationDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.txtCustIDExpirationDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustIDExpirationDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.txtCustIDExpirationDate.ButtonDropDown.Visible = True
        Me.txtCustIDExpirationDate.CustomFormat = "MM/yyyy"
        Me.txtCustIDExpirationDate.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.txtCustIDExpirationDate.IsPopupCalendarOpen = False
        Me.txtCustIDExpirationDate.Location = New System.Drawing.Point(541, 296)
        '
        '
        '
        Me.txtCustIDExpirationDate.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCustIDExpirationDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustIDExpirationDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.txtCustIDExpirationDate.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.txtCustIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.txtCustIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCustIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.txtCustIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCustIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.txtCustIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.txtCustIDExpirationDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustIDExpirationDate.MonthCalendar.DisplayMonth = New Date(2012, 12, 1, 0, 0, 0, 0)
        Me.txtCustIDExpirationDate.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.txtCustIDExpirationDate.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.txtCustIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.txtCustIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.txtCustIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.txtCustIDExpirationDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustIDExpirationDate.MonthCalendar.TodayButtonVisible = True
        Me.txtCustIDExpirationDate.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.txtCustIDExpirationDate.Name = "txtCustIDExpirationDate"
        Me.txtCustIDExpirationDate.Size = New System.Drawing.Size(118, 22)
        Me.txtCustIDExpirationDate.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.txtCustIDExpirationDate.TabIndex = 22
        '
        'btnFindCustomer
        '
        Me.btnFindCustomer.BackColor = System.Drawing.Color.White
        Me.btnFindCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnFindCustomer.Image = Global.MelvaLor.My.Resources.ImageResource16.search3
        Me.btnFindCustomer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFindCustomer.Location = New System.Drawing.Point(631, 44)
        Me.btnFindCustomer.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFindCustomer.Name = "btnFindCustomer"
        Me.btnFindCustomer.Size = New System.Drawing.Size(30, 28)
        Me.btnFindCustomer.TabIndex = 219
        Me.btnFindCustomer.TabStop = False
        Me.btnFindCustomer.UseVisualStyleBackColor = False
        '
        'lblDLExpireDate
        '
        Me.lblDLExpireDate.AutoSize = True
        Me.lblDLExpireDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDLExpireDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDLExpireDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDLExpireDate.Location = New System.Drawing.Point(489, 296)
        Me.lblDLExpireDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDLExpireDate.Name = "lblDLExpireDate"
        Me.lblDLExpireDate.Size = New System.Drawing.Size(46, 17)
        Me.lblDLExpireDate.TabIndex = 216
        Me.lblDLExpireDate.Text = "Expires"
        '
        'lblIssuedBy
        '
        Me.lblIssuedBy.AutoSize = True
        Me.lblIssuedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblIssuedBy.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIssuedBy.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblIssuedBy.Location = New System.Drawing.Point(13, 328)
        Me.lblIssuedBy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIssuedBy.Name = "lblIssuedBy"
        Me.lblIssuedBy.Size = New System.Drawing.Size(76, 17)
        Me.lblIssuedBy.TabIndex = 215
        Me.lblIssuedBy.Text = "ID Issued By"
        '
        'txtCustIDIssuedBy
        '
        Me.txtCustIDIssuedBy.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCustIDIssuedBy.ItemHeight = 20
        Me.txtCustIDIssuedBy.Items.AddRange(New Object() {"", "DMV", "SSA"})
        Me.txtCustIDIssuedBy.Location = New System.Drawing.Point(130, 327)
        Me.txtCustIDIssuedBy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustIDIssuedBy.MaxLength = 50
        Me.txtCustIDIssuedBy.Name = "txtCustIDIssuedBy"
        Me.txtCustIDIssuedBy.Size = New System.Drawing.Size(137, 26)
        Me.txtCustIDIssuedBy.TabIndex = 23
        '
        'txtCustSex
        '
        Me.txtCustSex.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCustSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCustSex.ItemHeight = 20
        Me.txtCustSex.Items.AddRange(New Object() {"", "Male", "Female"})
        Me.txtCustSex.Location = New System.Drawing.Point(522, 264)
        Me.txtCustSex.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustSex.Name = "txtCustSex"
        Me.txtCustSex.Size = New System.Drawing.Size(137, 26)
        Me.txtCustSex.TabIndex = 19
        '
        'lblSex
        '
        Me.lblSex.AutoSize = True
        Me.lblSex.BackColor = System.Drawing.Color.Transparent
        Me.lblSex.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSex.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSex.Location = New System.Drawing.Point(489, 265)
        Me.lblSex.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSex.Name = "lblSex"
        Me.lblSex.Size = New System.Drawing.Size(25, 17)
        Me.lblSex.TabIndex = 214
        Me.lblSex.Text = "Sex"
        '
        'lblDOB
        '
        Me.lblDOB.AutoSize = True
        Me.lblDOB.BackColor = System.Drawing.Color.Transparent
        Me.lblDOB.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDOB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDOB.Location = New System.Drawing.Point(280, 264)
        Me.lblDOB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Size = New System.Drawing.Size(31, 17)
        Me.lblDOB.TabIndex = 213
        Me.lblDOB.Text = "DOB"
        '
        'txtCustFirstName
        '
        Me.txtCustFirstName.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustFirstName.Border.Class = "TextBoxBorder"
        Me.txtCustFirstName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustFirstName.ForeColor = System.Drawing.Color.Black
        Me.txtCustFirstName.Location = New System.Drawing.Point(130, 45)
        Me.txtCustFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustFirstName.MaxLength = 50
        Me.txtCustFirstName.Name = "txtCustFirstName"
        Me.txtCustFirstName.Size = New System.Drawing.Size(240, 22)
        Me.txtCustFirstName.TabIndex = 2
        Me.txtCustFirstName.Tag = "Label33"
        '
        'txtCustIDType
        '
        Me.txtCustIDType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.txtCustIDType.ItemHeight = 20
        Me.txtCustIDType.Location = New System.Drawing.Point(344, 296)
        Me.txtCustIDType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustIDType.MaxLength = 50
        Me.txtCustIDType.Name = "txtCustIDType"
        Me.txtCustIDType.Size = New System.Drawing.Size(137, 26)
        Me.txtCustIDType.TabIndex = 21
        '
        'lblIDNo
        '
        Me.lblIDNo.AutoSize = True
        Me.lblIDNo.BackColor = System.Drawing.Color.Transparent
        Me.lblIDNo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblIDNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblIDNo.Location = New System.Drawing.Point(13, 296)
        Me.lblIDNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIDNo.Name = "lblIDNo"
        Me.lblIDNo.Size = New System.Drawing.Size(65, 17)
        Me.lblIDNo.TabIndex = 212
        Me.lblIDNo.Text = "ID Number"
        '
        'lblSSN
        '
        Me.lblSSN.AutoSize = True
        Me.lblSSN.BackColor = System.Drawing.Color.Transparent
        Me.lblSSN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSSN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSSN.Location = New System.Drawing.Point(13, 264)
        Me.lblSSN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Size = New System.Drawing.Size(29, 17)
        Me.lblSSN.TabIndex = 211
        Me.lblSSN.Text = "SSN"
        '
        'txtCustIDNumber
        '
        Me.txtCustIDNumber.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustIDNumber.Border.Class = "TextBoxBorder"
        Me.txtCustIDNumber.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustIDNumber.ForeColor = System.Drawing.Color.Black
        Me.txtCustIDNumber.Location = New System.Drawing.Point(130, 296)
        Me.txtCustIDNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustIDNumber.MaxLength = 50
        Me.txtCustIDNumber.Name = "txtCustIDNumber"
        Me.txtCustIDNumber.Size = New System.Drawing.Size(201, 22)
        Me.txtCustIDNumber.TabIndex = 20
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(281, 203)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 17)
        Me.Label28.TabIndex = 210
        Me.Label28.Text = "Work"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(13, 203)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 17)
        Me.Label29.TabIndex = 209
        Me.Label29.Text = "Home Phone"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(13, 107)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 17)
        Me.Label31.TabIndex = 207
        Me.Label31.Text = "Address 2"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(13, 76)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(61, 17)
        Me.Label32.TabIndex = 206
        Me.Label32.Text = "Address 1"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(13, 45)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(97, 17)
        Me.Label33.TabIndex = 205
        Me.Label33.Text = "Customer Name"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(280, 144)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(0, 0)
        Me.Label27.TabIndex = 204
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(280, 144)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 0)
        Me.Label6.TabIndex = 203
        '
        'txtCustWork
        '
        Me.txtCustWork.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustWork.Border.Class = "TextBoxBorder"
        Me.txtCustWork.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustWork.ForeColor = System.Drawing.Color.Black
        Me.txtCustWork.Location = New System.Drawing.Point(344, 200)
        Me.txtCustWork.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustWork.MaxLength = 50
        Me.txtCustWork.Name = "txtCustWork"
        Me.txtCustWork.Size = New System.Drawing.Size(137, 22)
        Me.txtCustWork.TabIndex = 14
        '
        'txtCustPhone
        '
        Me.txtCustPhone.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustPhone.Border.Class = "TextBoxBorder"
        Me.txtCustPhone.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustPhone.ForeColor = System.Drawing.Color.Black
        Me.txtCustPhone.Location = New System.Drawing.Point(130, 200)
        Me.txtCustPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustPhone.MaxLength = 50
        Me.txtCustPhone.Name = "txtCustPhone"
        Me.txtCustPhone.Size = New System.Drawing.Size(137, 22)
        Me.txtCustPhone.TabIndex = 13
        '
        'txtCustZipCode
        '
        Me.txtCustZipCode.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustZipCode.Border.Class = "TextBoxBorder"
        Me.txtCustZipCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustZipCode.ForeColor = System.Drawing.Color.Black
        Me.txtCustZipCode.Location = New System.Drawing.Point(522, 138)
        Me.txtCustZipCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustZipCode.MaxLength = 50
        Me.txtCustZipCode.Name = "txtCustZipCode"
        Me.txtCustZipCode.Size = New System.Drawing.Size(137, 22)
        Me.txtCustZipCode.TabIndex = 8
        '
        'txtCustState
        '
        Me.txtCustState.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustState.Border.Class = "TextBoxBorder"
        Me.txtCustState.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustState.ForeColor = System.Drawing.Color.Black
        Me.txtCustState.Location = New System.Drawing.Point(457, 138)
        Me.txtCustState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustState.MaxLength = 50
        Me.txtCustState.Name = "txtCustState"
        Me.txtCustState.Size = New System.Drawing.Size(56, 22)
        Me.txtCustState.TabIndex = 7
        '
        'txtCustCity
        '
        Me.txtCustCity.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustCity.Border.Class = "TextBoxBorder"
        Me.txtCustCity.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustCity.ForeColor = System.Drawing.Color.Black
        Me.txtCustCity.Location = New System.Drawing.Point(130, 138)
        Me.txtCustCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustCity.MaxLength = 50
        Me.txtCustCity.Name = "txtCustCity"
        Me.txtCustCity.Size = New System.Drawing.Size(317, 22)
        Me.txtCustCity.TabIndex = 6
        '
        'txtCustAddress2
        '
        Me.txtCustAddress2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustAddress2.Border.Class = "TextBoxBorder"
        Me.txtCustAddress2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustAddress2.ForeColor = System.Drawing.Color.Black
        Me.txtCustAddress2.Location = New System.Drawing.Point(130, 107)
        Me.txtCustAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustAddress2.MaxLength = 50
        Me.txtCustAddress2.Name = "txtCustAddress2"
        Me.txtCustAddress2.Size = New System.Drawing.Size(529, 22)
        Me.txtCustAddress2.TabIndex = 5
        '
        'txtCustAddress1
        '
        Me.txtCustAddress1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustAddress1.Border.Class = "TextBoxBorder"
        Me.txtCustAddress1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtCustAddress1.Location = New System.Drawing.Point(130, 76)
        Me.txtCustAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustAddress1.MaxLength = 50
        Me.txtCustAddress1.Name = "txtCustAddress1"
        Me.txtCustAddress1.Size = New System.Drawing.Size(529, 22)
        Me.txtCustAddress1.TabIndex = 4
        '
        'txtCustLastName
        '
        Me.txtCustLastName.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustLastName.Border.Class = "TextBoxBorder"
        Me.txtCustLastName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustLastName.ForeColor = System.Drawing.Color.Black
        Me.txtCustLastName.Location = New System.Drawing.Point(372, 45)
        Me.txtCustLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustLastName.MaxLength = 50
        Me.txtCustLastName.Name = "txtCustLastName"
        Me.txtCustLastName.Size = New System.Drawing.Size(259, 22)
        Me.txtCustLastName.TabIndex = 3
        Me.txtCustLastName.Tag = "Label33"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(13, 138)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 17)
        Me.Label30.TabIndex = 208
        Me.Label30.Text = "City, State, Zip"
        '
        'txtCustMI
        '
        Me.txtCustMI.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCustMI.Border.Class = "TextBoxBorder"
        Me.txtCustMI.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCustMI.ForeColor = System.Drawing.Color.Black
        Me.txtCustMI.Location = New System.Drawing.Point(158, 469)
        Me.txtCustMI.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCustMI.MaxLength = 50
        Me.txtCustMI.Name = "txtCustMI"
        Me.txtCustMI.Size = New System.Drawing.Size(259, 22)
        Me.txtCustMI.TabIndex = 248
        Me.txtCustMI.Tag = "Label33"
        '
        'tbCustomer
        '
        Me.tbCustomer.AttachedControl = Me.TabControlPanel1
        Me.tbCustomer.Name = "tbCustomer"
        Me.tbCustomer.Text = "Customer"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.XPander9)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(689, 574)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 5
        Me.TabControlPanel5.TabItem = Me.tbReferences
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
        Me.XPander9.CaptionFormatFlag = XPanderControl.XPander.FormatFlag.NoWrap
        Me.XPander9.CaptionHeight = 25
        Me.XPander9.CaptionLeftColor = System.Drawing.Color.White
        Me.XPander9.CaptionRightColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.XPander9.CaptionText = "References"
        Me.XPander9.CaptionTextAlign = XPanderControl.XPander.CaptionTextAlignment.Left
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
        Me.XPander9.Location = New System.Drawing.Point(1, 1)
        Me.XPander9.Margin = New System.Windows.Forms.Padding(4)
    End Sub

End Class
