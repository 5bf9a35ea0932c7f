<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLoan
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.dtDate = New VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
        Me.txtLoanPayment = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.xlMicroSale = New XPanderControl.XPanderList
        Me.Label12 = New System.Windows.Forms.Label
        Me.pnlLoanDetails = New DevComponents.DotNetBar.PanelEx
        Me.lblLoanType = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblImageBackNone = New System.Windows.Forms.Label
        Me.picBack = New System.Windows.Forms.PictureBox
        Me.lblImageFrontNone = New System.Windows.Forms.Label
        Me.picFront = New System.Windows.Forms.PictureBox
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblInterestAmount = New System.Windows.Forms.Label
        Me.lblCheckNumber = New System.Windows.Forms.Label
        Me.lblLoanAmount = New System.Windows.Forms.Label
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lvInvoiceDetails = New System.Windows.Forms.ListView
        Me.colDateTime = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.colAmount = New System.Windows.Forms.ColumnHeader
        Me.lblRefNo = New System.Windows.Forms.Label
        Me.txtRefNo = New System.Windows.Forms.TextBox
        Me.cboPaymentType = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.cboCash = New DevComponents.Editors.ComboItem
        Me.cboCheck = New DevComponents.Editors.ComboItem
        Me.cboMoneyOrder = New DevComponents.Editors.ComboItem
        Me.cboCreditCard = New DevComponents.Editors.ComboItem
        Me.cboEFT = New DevComponents.Editors.ComboItem
        Me.cboPayrollDeduct = New DevComponents.Editors.ComboItem
        Me.cboWageAssign = New DevComponents.Editors.ComboItem
        Me.cboOther = New DevComponents.Editors.ComboItem
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblLateBalance = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLatePayment = New System.Windows.Forms.TextBox
        Me.lblLoanBalance = New System.Windows.Forms.Label
        Me.cboLoanNumber = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.btnClear = New DevComponents.DotNetBar.ButtonX
        Me.btnSaveNew = New DevComponents.DotNetBar.ButtonX
        Me.btnSavePrint = New DevComponents.DotNetBar.ButtonX
        Me.lblLoanFee = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        CType(Me.dtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xlMicroSale.SuspendLayout()
        Me.pnlLoanDetails.SuspendLayout()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(5, 45)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 17)
        Me.Label4.TabIndex = 1510
        Me.Label4.Text = "Last Name:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(4, 14)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 17)
        Me.Label5.TabIndex = 1511
        Me.Label5.Text = "First Name:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(4, 70)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 17)
        Me.Label6.TabIndex = 1512
        Me.Label6.Text = "Posting Date:"
        '
        'txtFirstName
        '
        Me.txtFirstName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtFirstName.Location = New System.Drawing.Point(134, 14)
        Me.txtFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(417, 16)
        Me.txtFirstName.TabIndex = 1
        '
        'txtLastName
        '
        Me.txtLastName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtLastName.Location = New System.Drawing.Point(134, 42)
        Me.txtLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(417, 16)
        Me.txtLastName.TabIndex = 2
        '
        'dtDate
        '
        Me.dtDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dtDate.CustomFormat = "MM/yyyy"
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtDate.Location = New System.Drawing.Point(134, 70)
        Me.dtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Offset = New System.Drawing.Size(3, 0)
        Me.dtDate.Size = New System.Drawing.Size(121, 16)
        Me.dtDate.TabIndex = 33
        Me.dtDate.TabKeyNavigationMode = VisualHint.SmartFieldPackEditor.FieldPackEditor.TabKeyNavigationModes.tabToNext
        Me.dtDate.Value = Nothing
        '
        'txtLoanPayment
        '
        Me.txtLoanPayment.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLoanPayment.Location = New System.Drawing.Point(134, 132)
        Me.txtLoanPayment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLoanPayment.Name = "txtLoanPayment"
        Me.txtLoanPayment.Size = New System.Drawing.Size(85, 15)
        Me.txtLoanPayment.TabIndex = 5
        Me.txtLoanPayment.Text = "$0.00"
        Me.txtLoanPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(4, 130)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 17)
        Me.Label1.TabIndex = 1532
        Me.Label1.Text = "Loan Payment:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(4, 98)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 17)
        Me.Label2.TabIndex = 1533
        Me.Label2.Text = "Loan Number:"
        '
        'xlMicroSale
        '
        Me.xlMicroSale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xlMicroSale.AutoScroll = True
        Me.xlMicroSale.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.xlMicroSale.Controls.Add(Me.Label12)
        Me.xlMicroSale.Controls.Add(Me.pnlLoanDetails)
        Me.xlMicroSale.Controls.Add(Me.Label11)
        Me.xlMicroSale.Controls.Add(Me.lvInvoiceDetails)
        Me.xlMicroSale.Controls.Add(Me.lblRefNo)
        Me.xlMicroSale.Controls.Add(Me.txtRefNo)
        Me.xlMicroSale.Controls.Add(Me.cboPaymentType)
        Me.xlMicroSale.Controls.Add(Me.Label9)
        Me.xlMicroSale.Controls.Add(Me.lblLateBalance)
        Me.xlMicroSale.Controls.Add(Me.Label7)
        Me.xlMicroSale.Controls.Add(Me.txtLatePayment)
        Me.xlMicroSale.Controls.Add(Me.lblLoanBalance)
        Me.xlMicroSale.Controls.Add(Me.cboLoanNumber)
        Me.xlMicroSale.Controls.Add(Me.btnClear)
        Me.xlMicroSale.Controls.Add(Me.btnSaveNew)
        Me.xlMicroSale.Controls.Add(Me.btnSavePrint)
        Me.xlMicroSale.Controls.Add(Me.Label2)
        Me.xlMicroSale.Controls.Add(Me.Label1)
        Me.xlMicroSale.Controls.Add(Me.txtLoanPayment)
        Me.xlMicroSale.Controls.Add(Me.dtDate)
        Me.xlMicroSale.Controls.Add(Me.txtLastName)
        Me.xlMicroSale.Controls.Add(Me.txtFirstName)
        Me.xlMicroSale.Controls.Add(Me.Label6)
        Me.xlMicroSale.Controls.Add(Me.Label5)
        Me.xlMicroSale.Controls.Add(Me.Label4)
        Me.xlMicroSale.Location = New System.Drawing.Point(0, 0)
        Me.xlMicroSale.Margin = New System.Windows.Forms.Padding(4)
        Me.xlMicroSale.Name = "xlMicroSale"
        Me.xlMicroSale.Size = New System.Drawing.Size(557, 668)
        Me.xlMicroSale.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(8, 253)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 17)
        Me.Label12.TabIndex = 1550
        Me.Label12.Text = "Loan Details:"
        '
        'pnlLoanDetails
        '
        Me.pnlLoanDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoanDetails.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlLoanDetails.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlLoanDetails.Controls.Add(Me.lblLoanFee)
        Me.pnlLoanDetails.Controls.Add(Me.Label21)
        Me.pnlLoanDetails.Controls.Add(Me.lblLoanType)
        Me.pnlLoanDetails.Controls.Add(Me.Label20)
        Me.pnlLoanDetails.Controls.Add(Me.lblImageBackNone)
        Me.pnlLoanDetails.Controls.Add(Me.picBack)
        Me.pnlLoanDetails.Controls.Add(Me.lblImageFrontNone)
        Me.pnlLoanDetails.Controls.Add(Me.picFront)
        Me.pnlLoanDetails.Controls.Add(Me.lblEndDate)
        Me.pnlLoanDetails.Controls.Add(Me.lblInterestAmount)
        Me.pnlLoanDetails.Controls.Add(Me.lblCheckNumber)
        Me.pnlLoanDetails.Controls.Add(Me.lblLoanAmount)
        Me.pnlLoanDetails.Controls.Add(Me.lblStartDate)
        Me.pnlLoanDetails.Controls.Add(Me.Label18)
        Me.pnlLoanDetails.Controls.Add(Me.Label19)
        Me.pnlLoanDetails.Controls.Add(Me.Label17)
        Me.pnlLoanDetails.Controls.Add(Me.Label16)
        Me.pnlLoanDetails.Controls.Add(Me.Label15)
        Me.pnlLoanDetails.Controls.Add(Me.Label14)
        Me.pnlLoanDetails.Controls.Add(Me.Label13)
        Me.pnlLoanDetails.Location = New System.Drawing.Point(10, 273)
        Me.pnlLoanDetails.Name = "pnlLoanDetails"
        Me.pnlLoanDetails.Size = New System.Drawing.Size(536, 155)
        Me.pnlLoanDetails.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlLoanDetails.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlLoanDetails.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlLoanDetails.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlLoanDetails.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlLoanDetails.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlLoanDetails.Style.GradientAngle = 90
        Me.pnlLoanDetails.TabIndex = 1549
        '
        'lblLoanType
        '
        Me.lblLoanType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLoanType.BackColor = System.Drawing.Color.Transparent
        Me.lblLoanType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLoanType.ForeColor = System.Drawing.Color.Red
        Me.lblLoanType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLoanType.Location = New System.Drawing.Point(398, 44)
        Me.lblLoanType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoanType.Name = "lblLoanType"
        Me.lblLoanType.Size = New System.Drawing.Size(128, 17)
        Me.lblLoanType.TabIndex = 1531
        Me.lblLoanType.Tag = "nc"
        Me.lblLoanType.Text = "PayDay Loan"
        Me.lblLoanType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(310, 44)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 17)
        Me.Label20.TabIndex = 1530
        Me.Label20.Text = "Loan Type:"
        '
        'lblImageBackNone
        '
        Me.lblImageBackNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImageBackNone.BackColor = System.Drawing.Color.White
        Me.lblImageBackNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblImageBackNone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblImageBackNone.Location = New System.Drawing.Point(442, 101)
        Me.lblImageBackNone.Name = "lblImageBackNone"
        Me.lblImageBackNone.Size = New System.Drawing.Size(84, 23)
        Me.lblImageBackNone.TabIndex = 1529
        Me.lblImageBackNone.Text = "NO IMAGE"
        Me.lblImageBackNone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblImageBackNone.Visible = False
        '
        'picBack
        '
        Me.picBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBack.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picBack.Location = New System.Drawing.Point(441, 100)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(87, 26)
        Me.picBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picBack.TabIndex = 1527
        Me.picBack.TabStop = False
        '
        'lblImageFrontNone
        '
        Me.lblImageFrontNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImageFrontNone.BackColor = System.Drawing.Color.White
        Me.lblImageFrontNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblImageFrontNone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblImageFrontNone.Location = New System.Drawing.Point(442, 72)
        Me.lblImageFrontNone.Name = "lblImageFrontNone"
        Me.lblImageFrontNone.Size = New System.Drawing.Size(84, 23)
        Me.lblImageFrontNone.TabIndex = 1528
        Me.lblImageFrontNone.Text = "NO IMAGE"
        Me.lblImageFrontNone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblImageFrontNone.Visible = False
        '
        'picFront
        '
        Me.picFront.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picFront.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(441, 71)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(86, 26)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picFront.TabIndex = 1526
        Me.picFront.TabStop = False
        '
        'lblEndDate
        '
        Me.lblEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEndDate.BackColor = System.Drawing.Color.Transparent
        Me.lblEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEndDate.ForeColor = System.Drawing.Color.Red
        Me.lblEndDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEndDate.Location = New System.Drawing.Point(401, 17)
        Me.lblEndDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(125, 17)
        Me.lblEndDate.TabIndex = 1525
        Me.lblEndDate.Tag = "nc"
        Me.lblEndDate.Text = "1/14/2014"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblInterestAmount
        '
        Me.lblInterestAmount.AutoSize = True
        Me.lblInterestAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblInterestAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblInterestAmount.ForeColor = System.Drawing.Color.Red
        Me.lblInterestAmount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInterestAmount.Location = New System.Drawing.Point(166, 102)
        Me.lblInterestAmount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInterestAmount.Name = "lblInterestAmount"
        Me.lblInterestAmount.Size = New System.Drawing.Size(53, 17)
        Me.lblInterestAmount.TabIndex = 1524
        Me.lblInterestAmount.Tag = "nc"
        Me.lblInterestAmount.Text = "0.00%"
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.AutoSize = True
        Me.lblCheckNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblCheckNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCheckNumber.ForeColor = System.Drawing.Color.Red
        Me.lblCheckNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCheckNumber.Location = New System.Drawing.Point(166, 74)
        Me.lblCheckNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(44, 17)
        Me.lblCheckNumber.TabIndex = 1523
        Me.lblCheckNumber.Tag = "nc"
        Me.lblCheckNumber.Text = "1000"
        '
        'lblLoanAmount
        '
        Me.lblLoanAmount.AutoSize = True
        Me.lblLoanAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblLoanAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLoanAmount.ForeColor = System.Drawing.Color.Red
        Me.lblLoanAmount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLoanAmount.Location = New System.Drawing.Point(166, 44)
        Me.lblLoanAmount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoanAmount.Name = "lblLoanAmount"
        Me.lblLoanAmount.Size = New System.Drawing.Size(49, 17)
        Me.lblLoanAmount.TabIndex = 1522
        Me.lblLoanAmount.Tag = "nc"
        Me.lblLoanAmount.Text = "$0.00"
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lblStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblStartDate.ForeColor = System.Drawing.Color.Red
        Me.lblStartDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStartDate.Location = New System.Drawing.Point(166, 17)
        Me.lblStartDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(72, 17)
        Me.lblStartDate.TabIndex = 1521
        Me.lblStartDate.Tag = "nc"
        Me.lblStartDate.Text = "1/1/2013"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(310, 105)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(124, 17)
        Me.Label18.TabIndex = 1518
        Me.Label18.Text = "Check Image Back"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(310, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(126, 17)
        Me.Label19.TabIndex = 1517
        Me.Label19.Text = "Check Image Front"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(9, 102)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(111, 17)
        Me.Label17.TabIndex = 1516
        Me.Label17.Text = "Interest Amount:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(9, 74)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 17)
        Me.Label16.TabIndex = 1515
        Me.Label16.Text = "Check Number:"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(310, 17)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 17)
        Me.Label15.TabIndex = 1514
        Me.Label15.Text = "End Date:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(9, 44)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 17)
        Me.Label14.TabIndex = 1513
        Me.Label14.Text = "Loan Amount:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(9, 17)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 17)
        Me.Label13.TabIndex = 1512
        Me.Label13.Text = "Start Date:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(8, 431)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 17)
        Me.Label11.TabIndex = 1548
        Me.Label11.Text = "History:"
        '
        'lvInvoiceDetails
        '
        Me.lvInvoiceDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvInvoiceDetails.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDateTime, Me.colDescription, Me.colAmount})
        Me.lvInvoiceDetails.FullRowSelect = True
        Me.lvInvoiceDetails.GridLines = True
        Me.lvInvoiceDetails.Location = New System.Drawing.Point(11, 452)
        Me.lvInvoiceDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.lvInvoiceDetails.MultiSelect = False
        Me.lvInvoiceDetails.Name = "lvInvoiceDetails"
        Me.lvInvoiceDetails.Size = New System.Drawing.Size(535, 160)
        Me.lvInvoiceDetails.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvInvoiceDetails.TabIndex = 1547
        Me.lvInvoiceDetails.TabStop = False
        Me.lvInvoiceDetails.UseCompatibleStateImageBehavior = False
        Me.lvInvoiceDetails.View = System.Windows.Forms.View.Details
        '
        'colDateTime
        '
        Me.colDateTime.Text = "Date/Time"
        Me.colDateTime.Width = 179
        '
        'colDescription
        '
        Me.colDescription.Text = "Description"
        Me.colDescription.Width = 271
        '
        'colAmount
        '
        Me.colAmount.Text = "Amount"
        Me.colAmount.Width = 79
        '
        'lblRefNo
        '
        Me.lblRefNo.AutoSize = True
        Me.lblRefNo.BackColor = System.Drawing.Color.Transparent
        Me.lblRefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblRefNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRefNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRefNo.Location = New System.Drawing.Point(7, 219)
        Me.lblRefNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRefNo.Name = "lblRefNo"
        Me.lblRefNo.Size = New System.Drawing.Size(56, 17)
        Me.lblRefNo.TabIndex = 1546
        Me.lblRefNo.Text = "Ref No:"
        '
        'txtRefNo
        '
        Me.txtRefNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtRefNo.Location = New System.Drawing.Point(134, 220)
        Me.txtRefNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.Size = New System.Drawing.Size(121, 16)
        Me.txtRefNo.TabIndex = 8
        '
        'cboPaymentType
        '
        Me.cboPaymentType.DisplayMember = "Text"
        Me.cboPaymentType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboPaymentType.FormattingEnabled = True
        Me.cboPaymentType.ItemHeight = 16
        Me.cboPaymentType.Items.AddRange(New Object() {Me.cboCash, Me.cboCheck, Me.cboMoneyOrder, Me.cboCreditCard, Me.cboEFT, Me.cboPayrollDeduct, Me.cboWageAssign, Me.cboOther})
        Me.cboPaymentType.Location = New System.Drawing.Point(134, 186)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Size = New System.Drawing.Size(121, 22)
        Me.cboPaymentType.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboPaymentType.TabIndex = 7
        '
        'cboCash
        '
        Me.cboCash.Text = "Cash"
        '
        'cboCheck
        '
        Me.cboCheck.Text = "Check"
        '
        'cboMoneyOrder
        '
        Me.cboMoneyOrder.Text = "Money Order"
        '
        'cboCreditCard
        '
        Me.cboCreditCard.Text = "Credit Card"
        '
        'cboEFT
        '
        Me.cboEFT.Text = "EFT / ACH"
        '
        'cboPayrollDeduct
        '
        Me.cboPayrollDeduct.Text = "Payroll Deduction"
        '
        'cboWageAssign
        '
        Me.cboWageAssign.Text = "Wage Assignment"
        '
        'cboOther
        '
        Me.cboOther.Text = "Other"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(5, 186)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 17)
        Me.Label9.TabIndex = 1543
        Me.Label9.Text = "Payment Type:"
        '
        'lblLateBalance
        '
        Me.lblLateBalance.AutoSize = True
        Me.lblLateBalance.BackColor = System.Drawing.Color.Transparent
        Me.lblLateBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblLateBalance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLateBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLateBalance.Location = New System.Drawing.Point(227, 157)
        Me.lblLateBalance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLateBalance.Name = "lblLateBalance"
        Me.lblLateBalance.Size = New System.Drawing.Size(145, 17)
        Me.lblLateBalance.TabIndex = 1542
        Me.lblLateBalance.Text = "(Late Balance: $0.00)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(5, 157)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 17)
        Me.Label7.TabIndex = 1541
        Me.Label7.Text = "Late Payment:"
        '
        'txtLatePayment
        '
        Me.txtLatePayment.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLatePayment.Location = New System.Drawing.Point(134, 159)
        Me.txtLatePayment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLatePayment.Name = "txtLatePayment"
        Me.txtLatePayment.Size = New System.Drawing.Size(85, 15)
        Me.txtLatePayment.TabIndex = 6
        Me.txtLatePayment.Text = "$0.00"
        Me.txtLatePayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLoanBalance
        '
        Me.lblLoanBalance.AutoSize = True
        Me.lblLoanBalance.BackColor = System.Drawing.Color.Transparent
        Me.lblLoanBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblLoanBalance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoanBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLoanBalance.Location = New System.Drawing.Point(227, 130)
        Me.lblLoanBalance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoanBalance.Name = "lblLoanBalance"
        Me.lblLoanBalance.Size = New System.Drawing.Size(149, 17)
        Me.lblLoanBalance.TabIndex = 1539
        Me.lblLoanBalance.Text = "(Loan Balance: $0.00)"
        '
        'cboLoanNumber
        '
        Me.cboLoanNumber.DisplayMember = "Text"
        Me.cboLoanNumber.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboLoanNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoanNumber.FormattingEnabled = True
        Me.cboLoanNumber.ItemHeight = 16
        Me.cboLoanNumber.Location = New System.Drawing.Point(134, 98)
        Me.cboLoanNumber.Name = "cboLoanNumber"
        Me.cboLoanNumber.Size = New System.Drawing.Size(121, 22)
        Me.cboLoanNumber.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cboLoanNumber.TabIndex = 4
        '
        'btnClear
        '
        Me.btnClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnClear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClear.Location = New System.Drawing.Point(11, 620)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(117, 42)
        Me.btnClear.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnClear.TabIndex = 11
        Me.btnClear.Text = "Clear No Save"
        '
        'btnSaveNew
        '
        Me.btnSaveNew.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSaveNew.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSaveNew.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveNew.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnSaveNew.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSaveNew.Location = New System.Drawing.Point(220, 620)
        Me.btnSaveNew.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(117, 42)
        Me.btnSaveNew.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSaveNew.TabIndex = 10
        Me.btnSaveNew.Text = "Save && New"
        '
        'btnSavePrint
        '
        Me.btnSavePrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSavePrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSavePrint.BackColor = System.Drawing.Color.Transparent
        Me.btnSavePrint.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnSavePrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSavePrint.Location = New System.Drawing.Point(429, 620)
        Me.btnSavePrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSavePrint.Name = "btnSavePrint"
        Me.btnSavePrint.Size = New System.Drawing.Size(117, 42)
        Me.btnSavePrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSavePrint.TabIndex = 9
        Me.btnSavePrint.Text = "Save && Print"
        '
        'lblLoanFee
        '
        Me.lblLoanFee.AutoSize = True
        Me.lblLoanFee.BackColor = System.Drawing.Color.Transparent
        Me.lblLoanFee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLoanFee.ForeColor = System.Drawing.Color.Red
        Me.lblLoanFee.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLoanFee.Location = New System.Drawing.Point(166, 128)
        Me.lblLoanFee.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLoanFee.Name = "lblLoanFee"
        Me.lblLoanFee.Size = New System.Drawing.Size(53, 17)
        Me.lblLoanFee.TabIndex = 1533
        Me.lblLoanFee.Tag = "nc"
        Me.lblLoanFee.Text = "0.00%"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(9, 128)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 17)
        Me.Label21.TabIndex = 1532
        Me.Label21.Text = "Loan Fee:"
        '
        'ctlLoan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.xlMicroSale)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlLoan"
        Me.Size = New System.Drawing.Size(557, 668)
        CType(Me.dtDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xlMicroSale.ResumeLayout(False)
        Me.xlMicroSale.PerformLayout()
        Me.pnlLoanDetails.ResumeLayout(False)
        Me.pnlLoanDetails.PerformLayout()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents dtDate As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
    Friend WithEvents txtLoanPayment As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents xlMicroSale As XPanderControl.XPanderList
    Friend WithEvents btnClear As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSaveNew As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSavePrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cboLoanNumber As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblRefNo As System.Windows.Forms.Label
    Friend WithEvents txtRefNo As System.Windows.Forms.TextBox
    Friend WithEvents cboPaymentType As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblLateBalance As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLatePayment As System.Windows.Forms.TextBox
    Friend WithEvents lblLoanBalance As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lvInvoiceDetails As System.Windows.Forms.ListView
    Friend WithEvents colDateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnlLoanDetails As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblInterestAmount As System.Windows.Forms.Label
    Friend WithEvents lblCheckNumber As System.Windows.Forms.Label
    Friend WithEvents lblLoanAmount As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents lblImageBackNone As System.Windows.Forms.Label
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents lblImageFrontNone As System.Windows.Forms.Label
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents cboCash As DevComponents.Editors.ComboItem
    Friend WithEvents cboCheck As DevComponents.Editors.ComboItem
    Friend WithEvents cboMoneyOrder As DevComponents.Editors.ComboItem
    Friend WithEvents cboCreditCard As DevComponents.Editors.ComboItem
    Friend WithEvents cboEFT As DevComponents.Editors.ComboItem
    Friend WithEvents cboPayrollDeduct As DevComponents.Editors.ComboItem
    Friend WithEvents cboWageAssign As DevComponents.Editors.ComboItem
    Friend WithEvents cboOther As DevComponents.Editors.ComboItem
    Friend WithEvents lblLoanType As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblLoanFee As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label

End Class
