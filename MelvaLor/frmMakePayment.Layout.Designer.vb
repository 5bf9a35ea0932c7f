Partial Class frmMakePayment
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMakePayment))
        Me.cboPayVia = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnProcess = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.grpRentalDetails = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtBalance = New System.Windows.Forms.TextBox()
        Me.txtPayment = New System.Windows.Forms.TextBox()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.txtLocationID = New System.Windows.Forms.TextBox()
        Me.txtAccountNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboPaymentFor = New System.Windows.Forms.ComboBox()
        Me.txtPaymentFor = New System.Windows.Forms.TextBox()
        Me.txtPayAmount = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grpCreditCard = New System.Windows.Forms.GroupBox()
        Me.txtNewCCNumber = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.cboYear = New System.Windows.Forms.ComboBox()
        Me.cboMonth = New System.Windows.Forms.ComboBox()
        Me.chkSaveCreditCard = New System.Windows.Forms.CheckBox()
        Me.lblNewCCCode = New System.Windows.Forms.Label()
        Me.cboNewCCCardType = New System.Windows.Forms.ComboBox()
        Me.lblNewCCExpireDate = New System.Windows.Forms.Label()
        Me.txtNewCCCode = New System.Windows.Forms.TextBox()
        Me.txtNewCCExpireDate = New System.Windows.Forms.TextBox()
        Me.lblNewCCNumber = New System.Windows.Forms.Label()
        Me.txtNewCCZip = New System.Windows.Forms.TextBox()
        Me.txtNewCCState = New System.Windows.Forms.TextBox()
        Me.lblNewCCCityStateZip = New System.Windows.Forms.Label()
        Me.txtNewCCCity = New System.Windows.Forms.TextBox()
        Me.lblNewCCAddress = New System.Windows.Forms.Label()
        Me.txtNewCCAddress = New System.Windows.Forms.TextBox()
        Me.lblNewCCName = New System.Windows.Forms.Label()
        Me.txtNewCCName = New System.Windows.Forms.TextBox()
        Me.lblNewCCCardType = New System.Windows.Forms.Label()
        Me.grpCheck = New System.Windows.Forms.GroupBox()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.lblMakeCheckOut = New System.Windows.Forms.Label()
        Me.lblPayTo = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtExpirationDate = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuperValidator1 = New DevComponents.DotNetBar.Validator.SuperValidator()
        Me.RequiredFieldValidator16 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Payment Method is required.")
        Me.RequiredFieldValidator17 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Payment Type is required.")
        Me.RequiredFieldValidator15 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Payment For is required.")
        Me.RequiredFieldValidator10 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Card Number is required.")
        Me.RequiredFieldValidator13 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Expiration Year is required.")
        Me.RequiredFieldValidator12 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Expiration Month is required.")
        Me.RequiredFieldValidator11 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Card Type is required.")
        Me.RequiredFieldValidator14 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("CVV Code is required.")
        Me.RequiredFieldValidator9 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Billing Zip is required.")
        Me.RequiredFieldValidator8 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Billing State is required.")
        Me.RequiredFieldValidator7 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Billing State is required.")
        Me.RequiredFieldValidator6 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Billing Address is required.")
        Me.RequiredFieldValidator4 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Cardholder's name is required.")
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.txtRetentionAmount = New System.Windows.Forms.TextBox()
        Me.cboOther = New System.Windows.Forms.ComboBox()
        Me.txtBankAccountNo = New System.Windows.Forms.TextBox()
        Me.txtBankRoutingNo = New System.Windows.Forms.TextBox()
        Me.txtBankCheckName = New System.Windows.Forms.TextBox()
        Me.txtEmailTo = New System.Windows.Forms.TextBox()
        Me.RequiredFieldValidator1 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your error message here.")
        Me.RequiredFieldValidator2 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your error message here.")
        Me.RequiredFieldValidator3 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your error message here.")
        Me.RequiredFieldValidator5 = New DevComponents.DotNetBar.Validator.RequiredFieldValidator("Your error message here.")
        Me.lblRetention = New System.Windows.Forms.Label()
        Me.grpECheck = New System.Windows.Forms.GroupBox()
        Me.chkSaveBankInfo = New System.Windows.Forms.CheckBox()
        Me.lblBankAccountNo = New System.Windows.Forms.Label()
        Me.lblBankRoutingNo = New System.Windows.Forms.Label()
        Me.lblBankCheckName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.grpRentalDetails.SuspendLayout()
        Me.grpCreditCard.SuspendLayout()
        Me.grpCheck.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpECheck.SuspendLayout()
        Me.SuspendLayout()
        'cboPayVia
        Me.cboPayVia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayVia.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cboPayVia, True)
        Me.cboPayVia.Items.AddRange(New Object() {"Credit Card", "Electronic Check", "Mail Check"})
        Me.cboPayVia.Location = New System.Drawing.Point(144, 81)
        Me.cboPayVia.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPayVia.Name = "cboPayVia"
        Me.cboPayVia.Size = New System.Drawing.Size(193, 24)
        Me.cboPayVia.TabIndex = 2
        Me.SuperValidator1.SetValidator1(Me.cboPayVia, Me.RequiredFieldValidator16)
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 81)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Make Payment Via:"
        'btnProcess
        Me.btnProcess.Location = New System.Drawing.Point(428, 433)
        Me.btnProcess.Margin = New System.Windows.Forms.Padding(4)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(100, 28)
        Me.btnProcess.ForeColor = System.Drawing.Color.Red
        Me.btnProcess.Font = New System.Drawing.Font(Me.btnProcess.Font.FontFamily, Me.btnProcess.Font.Size, System.Drawing.FontStyle.Bold)
        Me.btnProcess.TabIndex = 20
        Me.btnProcess.Text = "Process"
        Me.btnProcess.UseVisualStyleBackColor = True
        'btnCancel
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(8, 433)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 28)
        Me.btnCancel.TabIndex = 23
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        'btnDetails
        Me.btnDetails.Location = New System.Drawing.Point(144, 433)
        Me.btnDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(100, 28)
        Me.btnDetails.TabIndex = 22
        Me.btnDetails.Text = "Hide Details"
        Me.btnDetails.UseVisualStyleBackColor = True
        'grpRentalDetails
        Me.grpRentalDetails.Controls.Add(Me.btnRefresh)
        Me.grpRentalDetails.Controls.Add(Me.txtBalance)
        Me.grpRentalDetails.Controls.Add(Me.txtPayment)
        Me.grpRentalDetails.Controls.Add(Me.txtType)
        Me.grpRentalDetails.Controls.Add(Me.txtLocationID)
        Me.grpRentalDetails.Controls.Add(Me.txtAccountNo)
        Me.grpRentalDetails.Controls.Add(Me.Label7)
        Me.grpRentalDetails.Controls.Add(Me.Label6)
        Me.grpRentalDetails.Controls.Add(Me.Label5)
        Me.grpRentalDetails.Controls.Add(Me.Label4)
        Me.grpRentalDetails.Controls.Add(Me.Label3)
        Me.grpRentalDetails.ForeColor = System.Drawing.Color.Blue
        Me.grpRentalDetails.Location = New System.Drawing.Point(8, 469)
        Me.grpRentalDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.grpRentalDetails.Name = "grpRentalDetails"
        Me.grpRentalDetails.Padding = New System.Windows.Forms.Padding(4)
        Me.grpRentalDetails.Size = New System.Drawing.Size(528, 178)
        Me.grpRentalDetails.TabIndex = 19
        Me.grpRentalDetails.TabStop = False
        Me.grpRentalDetails.Text = "Details"
        'btnRefresh
        Me.btnRefresh.Location = New System.Drawing.Point(412, 133)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(100, 28)
        Me.btnRefresh.TabIndex = 22
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        'txtBalance
        Me.txtBalance.Location = New System.Drawing.Point(173, 137)
        Me.txtBalance.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.ReadOnly = True
        Me.txtBalance.Size = New System.Drawing.Size(99, 22)
        Me.txtBalance.TabIndex = 521
        Me.txtBalance.TabStop = False
        Me.txtBalance.Text = (0.0).ToString("C2")
        Me.txtBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtPayment
        Me.txtPayment.Location = New System.Drawing.Point(173, 111)
        Me.txtPayment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.ReadOnly = True
        Me.txtPayment.Size = New System.Drawing.Size(99, 22)
        Me.txtPayment.TabIndex = 520
        Me.txtPayment.TabStop = False
        Me.txtPayment.Text = (0.0).ToString("C2")
        Me.txtPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtType
        Me.Highlighter1.SetHighlightOnFocus(Me.txtType, True)
        Me.txtType.Location = New System.Drawing.Point(173, 85)
        Me.txtType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtType.Name = "txtType"
        Me.txtType.ReadOnly = True
        Me.txtType.Size = New System.Drawing.Size(339, 22)
        Me.txtType.TabIndex = 20
        Me.SuperValidator1.SetValidator1(Me.txtType, Me.RequiredFieldValidator17)
        'txtLocationID
        Me.txtLocationID.Location = New System.Drawing.Point(173, 59)
        Me.txtLocationID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLocationID.Name = "txtLocationID"
        Me.txtLocationID.ReadOnly = True
        Me.txtLocationID.Size = New System.Drawing.Size(340, 22)
        Me.txtLocationID.TabIndex = 21
        Me.txtLocationID.TabStop = False
        'txtAccountNo
        Me.txtAccountNo.Location = New System.Drawing.Point(175, 34)
        Me.txtAccountNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccountNo.Name = "txtAccountNo"
        Me.txtAccountNo.ReadOnly = True
        Me.txtAccountNo.Size = New System.Drawing.Size(179, 22)
        Me.txtAccountNo.TabIndex = 517
        Me.txtAccountNo.TabStop = False
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 140)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 17)
        Me.Label7.TabIndex = 513
        Me.Label7.Text = "Balance Remaining"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 114)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 17)
        Me.Label6.TabIndex = 512
        Me.Label6.Text = "Payment Amount"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 89)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 17)
        Me.Label5.TabIndex = 511
        Me.Label5.Text = "Payment Type:"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 63)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 17)
        Me.Label4.TabIndex = 510
        Me.Label4.Text = "Location ID:"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 38)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 17)
        Me.Label3.TabIndex = 509
        Me.Label3.Text = "Account Number:"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 50)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 17)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Make Payment For:"
        'cboPaymentFor
        Me.cboPaymentFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentFor.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cboPaymentFor, True)
        Me.cboPaymentFor.Items.AddRange(New Object() {"Rental Payment", "Lease Payment", "MelvaLor AVX Purchase", "MelvaLor Lite Purchase", "New MelvaLor AVX Rental", "New MelvaLor AVX Lease", "New MelvaLor LITE Lease", "New CheckGuard Service", "CheckGuard Service Renewal", "CheckGuard Retention", "Annual Maintenance", "Other"})
        Me.cboPaymentFor.Location = New System.Drawing.Point(144, 48)
        Me.cboPaymentFor.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPaymentFor.Name = "cboPaymentFor"
        Me.cboPaymentFor.Size = New System.Drawing.Size(193, 24)
        Me.cboPaymentFor.TabIndex = 1
        Me.SuperValidator1.SetValidator1(Me.cboPaymentFor, Me.RequiredFieldValidator15)
        'txtPaymentFor
        Me.txtPaymentFor.Location = New System.Drawing.Point(345, 81)
        Me.txtPaymentFor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPaymentFor.Name = "txtPaymentFor"
        Me.txtPaymentFor.Size = New System.Drawing.Size(182, 22)
        Me.txtPaymentFor.TabIndex = 4
        Me.txtPaymentFor.Visible = False
        'txtPayAmount
        Me.txtPayAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Highlighter1.SetHighlightOnFocus(Me.txtPayAmount, True)
        Me.txtPayAmount.Location = New System.Drawing.Point(423, 114)
        Me.txtPayAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPayAmount.Name = "txtPayAmount"
        Me.txtPayAmount.ReadOnly = True
        Me.txtPayAmount.Size = New System.Drawing.Size(99, 23)
        Me.txtPayAmount.TabIndex = 6
        Me.txtPayAmount.Text = (0.0).ToString("C2")
        Me.txtPayAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(393, 118)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 17)
        Me.Label9.TabIndex = 522
        Me.Label9.Text = "for:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        'grpCreditCard
        Me.grpCreditCard.Controls.Add(Me.txtNewCCNumber)
        Me.grpCreditCard.Controls.Add(Me.cboYear)
        Me.grpCreditCard.Controls.Add(Me.cboMonth)
        Me.grpCreditCard.Controls.Add(Me.chkSaveCreditCard)
        Me.grpCreditCard.Controls.Add(Me.lblNewCCCode)
        Me.grpCreditCard.Controls.Add(Me.cboNewCCCardType)
        Me.grpCreditCard.Controls.Add(Me.lblNewCCExpireDate)
        Me.grpCreditCard.Controls.Add(Me.txtNewCCCode)
        Me.grpCreditCard.Controls.Add(Me.txtNewCCExpireDate)
        Me.grpCreditCard.Controls.Add(Me.lblNewCCNumber)
        Me.grpCreditCard.Controls.Add(Me.txtNewCCZip)
        Me.grpCreditCard.Controls.Add(Me.txtNewCCState)
        Me.grpCreditCard.Controls.Add(Me.lblNewCCCityStateZip)
        Me.grpCreditCard.Controls.Add(Me.txtNewCCCity)
        Me.grpCreditCard.Controls.Add(Me.lblNewCCAddress)
        Me.grpCreditCard.Controls.Add(Me.txtNewCCAddress)
        Me.grpCreditCard.Controls.Add(Me.lblNewCCName)
        Me.grpCreditCard.Controls.Add(Me.txtNewCCName)
        Me.grpCreditCard.Controls.Add(Me.lblNewCCCardType)
        Me.grpCreditCard.Location = New System.Drawing.Point(8, 160)
        Me.grpCreditCard.Margin = New System.Windows.Forms.Padding(4)
        Me.grpCreditCard.Name = "grpCreditCard"
        Me.grpCreditCard.Padding = New System.Windows.Forms.Padding(4)
        Me.grpCreditCard.Size = New System.Drawing.Size(528, 224)
        Me.grpCreditCard.TabIndex = 6
        Me.grpCreditCard.TabStop = False
        Me.grpCreditCard.Text = "Payment via Credit Card"
        'txtNewCCNumber
        Me.txtNewCCNumber.BackgroundStyle.Class = "TextBoxBorder"
        Me.txtNewCCNumber.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNewCCNumber.ButtonClear.Visible = True
        Me.txtNewCCNumber.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtNewCCNumber.FocusHighlightEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNewCCNumber, True)
        Me.txtNewCCNumber.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.txtNewCCNumber.Location = New System.Drawing.Point(178, 137)
        Me.txtNewCCNumber.Name = "txtNewCCNumber"
        Me.txtNewCCNumber.Size = New System.Drawing.Size(176, 22)
        Me.txtNewCCNumber.Style = CType(8, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.txtNewCCNumber.TabIndex = 14
        Me.txtNewCCNumber.Text = ""
        Me.txtNewCCNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNewCCNumber.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.SuperValidator1.SetValidator1(Me.txtNewCCNumber, Me.RequiredFieldValidator10)
        'cboYear
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cboYear, True)
        Me.cboYear.Location = New System.Drawing.Point(253, 164)
        Me.cboYear.Margin = New System.Windows.Forms.Padding(4)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(101, 24)
        Me.cboYear.TabIndex = 16
        Me.SuperValidator1.SetValidator1(Me.cboYear, Me.RequiredFieldValidator13)
        'cboMonth
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cboMonth, True)
        Me.cboMonth.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboMonth.Location = New System.Drawing.Point(178, 164)
        Me.cboMonth.Margin = New System.Windows.Forms.Padding(4)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(67, 24)
        Me.cboMonth.TabIndex = 15
        Me.SuperValidator1.SetValidator1(Me.cboMonth, Me.RequiredFieldValidator12)
        'chkSaveCreditCard
        Me.chkSaveCreditCard.AutoSize = True
        Me.chkSaveCreditCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveCreditCard.ForeColor = System.Drawing.Color.Blue
        Me.chkSaveCreditCard.Location = New System.Drawing.Point(285, 193)
        Me.chkSaveCreditCard.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveCreditCard.Name = "chkSaveCreditCard"
        Me.chkSaveCreditCard.Size = New System.Drawing.Size(229, 21)
        Me.chkSaveCreditCard.TabIndex = 18
        Me.chkSaveCreditCard.Text = "Save my credit card information"
        Me.chkSaveCreditCard.UseVisualStyleBackColor = True
        'lblNewCCCode
        Me.lblNewCCCode.AutoSize = True
        Me.lblNewCCCode.Location = New System.Drawing.Point(5, 197)
        Me.lblNewCCCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewCCCode.Name = "lblNewCCCode"
        Me.lblNewCCCode.Size = New System.Drawing.Size(72, 17)
        Me.lblNewCCCode.TabIndex = 524
        Me.lblNewCCCode.Text = "CVV Code"
        'cboNewCCCardType
        Me.cboNewCCCardType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNewCCCardType.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cboNewCCCardType, True)
        Me.cboNewCCCardType.Items.AddRange(New Object() {"American Express", "Discover", "MasterCard", "Visa"})
        Me.cboNewCCCardType.Location = New System.Drawing.Point(176, 25)
        Me.cboNewCCCardType.Margin = New System.Windows.Forms.Padding(4)
        Me.cboNewCCCardType.Name = "cboNewCCCardType"
        Me.cboNewCCCardType.Size = New System.Drawing.Size(177, 24)
        Me.cboNewCCCardType.TabIndex = 8
        Me.SuperValidator1.SetValidator1(Me.cboNewCCCardType, Me.RequiredFieldValidator11)
        'lblNewCCExpireDate
        Me.lblNewCCExpireDate.AutoSize = True
        Me.lblNewCCExpireDate.Location = New System.Drawing.Point(5, 170)
        Me.lblNewCCExpireDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewCCExpireDate.Name = "lblNewCCExpireDate"
        Me.lblNewCCExpireDate.Size = New System.Drawing.Size(104, 17)
        Me.lblNewCCExpireDate.TabIndex = 515
        Me.lblNewCCExpireDate.Text = "Expiration Date"
        'txtNewCCCode
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNewCCCode, True)
        Me.txtNewCCCode.Location = New System.Drawing.Point(176, 193)
        Me.txtNewCCCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewCCCode.MaxLength = 4
        Me.txtNewCCCode.Name = "txtNewCCCode"
        Me.txtNewCCCode.Size = New System.Drawing.Size(97, 22)
        Me.txtNewCCCode.TabIndex = 17
        Me.txtNewCCCode.Tag = "lblNewCCCode"
        Me.SuperValidator1.SetValidator1(Me.txtNewCCCode, Me.RequiredFieldValidator14)
        'txtNewCCExpireDate
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNewCCExpireDate, True)
        Me.txtNewCCExpireDate.Location = New System.Drawing.Point(415, 137)
        Me.txtNewCCExpireDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewCCExpireDate.Name = "txtNewCCExpireDate"
        Me.txtNewCCExpireDate.Size = New System.Drawing.Size(97, 22)
        Me.txtNewCCExpireDate.TabIndex = 522
        Me.txtNewCCExpireDate.Tag = "lblNewCCExpireDate"
        Me.txtNewCCExpireDate.Visible = False
        'lblNewCCNumber
        Me.lblNewCCNumber.AutoSize = True
        Me.lblNewCCNumber.Location = New System.Drawing.Point(5, 142)
        Me.lblNewCCNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewCCNumber.Name = "lblNewCCNumber"
        Me.lblNewCCNumber.Size = New System.Drawing.Size(96, 17)
        Me.lblNewCCNumber.TabIndex = 514
        Me.lblNewCCNumber.Tag = "lblNewCCNumber"
        Me.lblNewCCNumber.Text = "Card Number:"
        'txtNewCCZip
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNewCCZip, True)
        Me.txtNewCCZip.Location = New System.Drawing.Point(423, 111)
        Me.txtNewCCZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewCCZip.Name = "txtNewCCZip"
        Me.txtNewCCZip.Size = New System.Drawing.Size(89, 22)
        Me.txtNewCCZip.TabIndex = 13
        Me.txtNewCCZip.Tag = "lblNewCCCityStateZip"
        Me.SuperValidator1.SetValidator1(Me.txtNewCCZip, Me.RequiredFieldValidator9)
        'txtNewCCState
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNewCCState, True)
        Me.txtNewCCState.Location = New System.Drawing.Point(360, 111)
        Me.txtNewCCState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewCCState.Name = "txtNewCCState"
        Me.txtNewCCState.Size = New System.Drawing.Size(53, 22)
        Me.txtNewCCState.TabIndex = 12
        Me.txtNewCCState.Tag = "lblNewCCCityStateZip"
        Me.SuperValidator1.SetValidator1(Me.txtNewCCState, Me.RequiredFieldValidator8)
        'lblNewCCCityStateZip
        Me.lblNewCCCityStateZip.AutoSize = True
        Me.lblNewCCCityStateZip.Location = New System.Drawing.Point(5, 114)
        Me.lblNewCCCityStateZip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewCCCityStateZip.Name = "lblNewCCCityStateZip"
        Me.lblNewCCCityStateZip.Size = New System.Drawing.Size(145, 17)
        Me.lblNewCCCityStateZip.TabIndex = 512
        Me.lblNewCCCityStateZip.Text = "Billing City, State, Zip:"
        'txtNewCCCity
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNewCCCity, True)
        Me.txtNewCCCity.Location = New System.Drawing.Point(176, 111)
        Me.txtNewCCCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewCCCity.Name = "txtNewCCCity"
        Me.txtNewCCCity.Size = New System.Drawing.Size(177, 22)
        Me.txtNewCCCity.TabIndex = 11
        Me.txtNewCCCity.Tag = "lblNewCCCityStateZip"
        Me.SuperValidator1.SetValidator1(Me.txtNewCCCity, Me.RequiredFieldValidator7)
        'lblNewCCAddress
        Me.lblNewCCAddress.AutoSize = True
        Me.lblNewCCAddress.Location = New System.Drawing.Point(5, 87)
        Me.lblNewCCAddress.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewCCAddress.Name = "lblNewCCAddress"
        Me.lblNewCCAddress.Size = New System.Drawing.Size(105, 17)
        Me.lblNewCCAddress.TabIndex = 511
        Me.lblNewCCAddress.Text = "Billing Address:"
        'txtNewCCAddress
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNewCCAddress, True)
        Me.txtNewCCAddress.Location = New System.Drawing.Point(176, 84)
        Me.txtNewCCAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewCCAddress.Name = "txtNewCCAddress"
        Me.txtNewCCAddress.Size = New System.Drawing.Size(336, 22)
        Me.txtNewCCAddress.TabIndex = 10
        Me.txtNewCCAddress.Tag = "lblNewCCAddress"
        Me.SuperValidator1.SetValidator1(Me.txtNewCCAddress, Me.RequiredFieldValidator6)
        'lblNewCCName
        Me.lblNewCCName.AutoSize = True
        Me.lblNewCCName.Location = New System.Drawing.Point(4, 62)
        Me.lblNewCCName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewCCName.Name = "lblNewCCName"
        Me.lblNewCCName.Size = New System.Drawing.Size(123, 17)
        Me.lblNewCCName.TabIndex = 510
        Me.lblNewCCName.Text = "Cardholder Name:"
        'txtNewCCName
        Me.Highlighter1.SetHighlightOnFocus(Me.txtNewCCName, True)
        Me.txtNewCCName.Location = New System.Drawing.Point(176, 58)
        Me.txtNewCCName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewCCName.Name = "txtNewCCName"
        Me.txtNewCCName.Size = New System.Drawing.Size(337, 22)
        Me.txtNewCCName.TabIndex = 9
        Me.txtNewCCName.Tag = "lblNewCCName"
        Me.SuperValidator1.SetValidator1(Me.txtNewCCName, Me.RequiredFieldValidator4)
        'lblNewCCCardType
        Me.lblNewCCCardType.AutoSize = True
        Me.lblNewCCCardType.Location = New System.Drawing.Point(5, 28)
        Me.lblNewCCCardType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewCCCardType.Name = "lblNewCCCardType"
        Me.lblNewCCCardType.Size = New System.Drawing.Size(78, 17)
        Me.lblNewCCCardType.TabIndex = 508
        Me.lblNewCCCardType.Text = "Card Type:"
        'grpCheck
        Me.grpCheck.Controls.Add(Me.lblWarning)
        Me.grpCheck.Controls.Add(Me.lblMakeCheckOut)
        Me.grpCheck.Controls.Add(Me.lblPayTo)
        Me.grpCheck.Controls.Add(Me.Label11)
        Me.grpCheck.Location = New System.Drawing.Point(8, 160)
        Me.grpCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.grpCheck.Name = "grpCheck"
        Me.grpCheck.Padding = New System.Windows.Forms.Padding(4)
        Me.grpCheck.Size = New System.Drawing.Size(528, 224)
        Me.grpCheck.TabIndex = 524
        Me.grpCheck.TabStop = False
        Me.grpCheck.Text = "Payment via Check"
        'lblWarning
        Me.lblWarning.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.Red
        Me.lblWarning.Location = New System.Drawing.Point(9, 177)
        Me.lblWarning.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(503, 43)
        Me.lblWarning.TabIndex = 3
        Me.lblWarning.Text = "*** NOTE: Be sure to include your account number (123456789) on your check!"
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lblMakeCheckOut
        Me.lblMakeCheckOut.AutoSize = True
        Me.lblMakeCheckOut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMakeCheckOut.Location = New System.Drawing.Point(99, 154)
        Me.lblMakeCheckOut.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMakeCheckOut.Name = "lblMakeCheckOut"
        Me.lblMakeCheckOut.Size = New System.Drawing.Size(308, 18)
        Me.lblMakeCheckOut.TabIndex = 2
        Me.lblMakeCheckOut.Text = "Make the check out in the amount of: $0.00"
        'lblPayTo
        Me.lblPayTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayTo.ForeColor = System.Drawing.Color.Blue
        Me.lblPayTo.Location = New System.Drawing.Point(9, 44)
        Me.lblPayTo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPayTo.Name = "lblPayTo"
        Me.lblPayTo.Size = New System.Drawing.Size(503, 97)
        Me.lblPayTo.TabIndex = 1
        Me.lblPayTo.Text = "Example Payee Company"
        Me.lblPayTo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(37, 22)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(406, 17)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "To pay by check, please make out your check to the following:"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(4, 119)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 17)
        Me.Label10.TabIndex = 525
        Me.Label10.Text = "Next Payment Due:"
        'dtExpirationDate
        Me.dtExpirationDate.Enabled = False
        Me.dtExpirationDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtExpirationDate.Location = New System.Drawing.Point(144, 114)
        Me.dtExpirationDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtExpirationDate.Name = "dtExpirationDate"
        Me.dtExpirationDate.Size = New System.Drawing.Size(245, 23)
        Me.dtExpirationDate.TabIndex = 5
        'Label12
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(4, 9)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(539, 18)
        Me.Label12.TabIndex = 527
        Me.Label12.Text = "*** All payments are secured via 128-bit digital encryption ***"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'tt1
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        'SuperValidator1
        Me.SuperValidator1.ContainerControl = Me
        Me.SuperValidator1.ErrorProvider = Me.ErrorProvider1
        Me.SuperValidator1.Highlighter = Me.Highlighter1
        Me.SuperValidator1.LicenseKey = "YOUR-LICENSE-KEY"
        'RequiredFieldValidator16
        Me.RequiredFieldValidator16.ErrorMessage = "Payment Method is required."
        Me.RequiredFieldValidator16.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator17
        Me.RequiredFieldValidator17.ErrorMessage = "Payment Type is required."
        Me.RequiredFieldValidator17.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator15
        Me.RequiredFieldValidator15.ErrorMessage = "Payment For is required."
        Me.RequiredFieldValidator15.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator10
        Me.RequiredFieldValidator10.ErrorMessage = "Card Number is required."
        Me.RequiredFieldValidator10.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator13
        Me.RequiredFieldValidator13.ErrorMessage = "Expiration Year is required."
        Me.RequiredFieldValidator13.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator12
        Me.RequiredFieldValidator12.ErrorMessage = "Expiration Month is required."
        Me.RequiredFieldValidator12.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator11
        Me.RequiredFieldValidator11.ErrorMessage = "Card Type is required."
        Me.RequiredFieldValidator11.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator14
        Me.RequiredFieldValidator14.ErrorMessage = "CVV Code is required."
        Me.RequiredFieldValidator14.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator9
        Me.RequiredFieldValidator9.ErrorMessage = "Billing Zip is required."
        Me.RequiredFieldValidator9.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator8
        Me.RequiredFieldValidator8.ErrorMessage = "Billing State is required."
        Me.RequiredFieldValidator8.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator7
        Me.RequiredFieldValidator7.ErrorMessage = "Billing State is required."
        Me.RequiredFieldValidator7.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator6
        Me.RequiredFieldValidator6.ErrorMessage = "Billing Address is required."
        Me.RequiredFieldValidator6.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator4
        Me.RequiredFieldValidator4.ErrorMessage = "Cardholder's name is required."
        Me.RequiredFieldValidator4.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'ErrorProvider1
        Me.ErrorProvider1.ContainerControl = Me
        Me.ErrorProvider1.Icon = CType(resources.GetObject("ErrorProvider1.Icon"), System.Drawing.Icon)
        'Highlighter1
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.LicenseKey = "YOUR-LICENSE-KEY"
        'txtRetentionAmount
        Me.txtRetentionAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Highlighter1.SetHighlightOnFocus(Me.txtRetentionAmount, True)
        Me.txtRetentionAmount.Location = New System.Drawing.Point(423, 140)
        Me.txtRetentionAmount.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRetentionAmount.Name = "txtRetentionAmount"
        Me.txtRetentionAmount.Size = New System.Drawing.Size(99, 23)
        Me.txtRetentionAmount.TabIndex = 7
        Me.txtRetentionAmount.Text = (0.0).ToString("C2")
        Me.txtRetentionAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRetentionAmount.Visible = False
        'cboOther
        Me.cboOther.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOther.FormattingEnabled = True
        Me.Highlighter1.SetHighlightOnFocus(Me.cboOther, True)
        Me.cboOther.Items.AddRange(New Object() {"Unspecified"})
        Me.cboOther.Location = New System.Drawing.Point(345, 47)
        Me.cboOther.Margin = New System.Windows.Forms.Padding(4)
        Me.cboOther.Name = "cboOther"
        Me.cboOther.Size = New System.Drawing.Size(182, 24)
        Me.cboOther.TabIndex = 3
        Me.SuperValidator1.SetValidator1(Me.cboOther, Me.RequiredFieldValidator15)
        Me.cboOther.Visible = False
        'txtBankAccountNo
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankAccountNo, True)
        Me.txtBankAccountNo.Location = New System.Drawing.Point(175, 133)
        Me.txtBankAccountNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankAccountNo.Name = "txtBankAccountNo"
        Me.txtBankAccountNo.Size = New System.Drawing.Size(177, 22)
        Me.txtBankAccountNo.TabIndex = 9
        Me.txtBankAccountNo.Tag = "lblNewCCCityStateZip"
        Me.SuperValidator1.SetValidator1(Me.txtBankAccountNo, Me.RequiredFieldValidator7)
        'txtBankRoutingNo
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankRoutingNo, True)
        Me.txtBankRoutingNo.Location = New System.Drawing.Point(175, 106)
        Me.txtBankRoutingNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankRoutingNo.MaxLength = 9
        Me.txtBankRoutingNo.Name = "txtBankRoutingNo"
        Me.txtBankRoutingNo.Size = New System.Drawing.Size(177, 22)
        Me.txtBankRoutingNo.TabIndex = 8
        Me.txtBankRoutingNo.Tag = "lblNewCCAddress"
        Me.SuperValidator1.SetValidator1(Me.txtBankRoutingNo, Me.RequiredFieldValidator6)
        'txtBankCheckName
        Me.Highlighter1.SetHighlightOnFocus(Me.txtBankCheckName, True)
        Me.txtBankCheckName.Location = New System.Drawing.Point(175, 80)
        Me.txtBankCheckName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBankCheckName.Name = "txtBankCheckName"
        Me.txtBankCheckName.Size = New System.Drawing.Size(336, 22)
        Me.txtBankCheckName.TabIndex = 7
        Me.txtBankCheckName.Tag = "lblNewCCName"
        Me.SuperValidator1.SetValidator1(Me.txtBankCheckName, Me.RequiredFieldValidator4)
        'txtEmailTo
        Me.Highlighter1.SetHighlightOnFocus(Me.txtEmailTo, True)
        Me.txtEmailTo.Location = New System.Drawing.Point(179, 392)
        Me.txtEmailTo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmailTo.Name = "txtEmailTo"
        Me.txtEmailTo.Size = New System.Drawing.Size(340, 22)
        Me.txtEmailTo.TabIndex = 19
        'RequiredFieldValidator1
        Me.RequiredFieldValidator1.ErrorMessage = "Your error message here."
        Me.RequiredFieldValidator1.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator2
        Me.RequiredFieldValidator2.ErrorMessage = "Your error message here."
        Me.RequiredFieldValidator2.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator3
        Me.RequiredFieldValidator3.ErrorMessage = "Your error message here."
        Me.RequiredFieldValidator3.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'RequiredFieldValidator5
        Me.RequiredFieldValidator5.ErrorMessage = "Your error message here."
        Me.RequiredFieldValidator5.HighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        'lblRetention
        Me.lblRetention.AutoSize = True
        Me.lblRetention.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetention.ForeColor = System.Drawing.Color.Red
        Me.lblRetention.Location = New System.Drawing.Point(354, 143)
        Me.lblRetention.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRetention.Name = "lblRetention"
        Me.lblRetention.Size = New System.Drawing.Size(68, 17)
        Me.lblRetention.TabIndex = 529
        Me.lblRetention.Text = "retention:"
        Me.lblRetention.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblRetention.Visible = False
        'grpECheck
        Me.grpECheck.Controls.Add(Me.chkSaveBankInfo)
        Me.grpECheck.Controls.Add(Me.lblBankAccountNo)
        Me.grpECheck.Controls.Add(Me.txtBankAccountNo)
        Me.grpECheck.Controls.Add(Me.lblBankRoutingNo)
        Me.grpECheck.Controls.Add(Me.txtBankRoutingNo)
        Me.grpECheck.Controls.Add(Me.lblBankCheckName)
        Me.grpECheck.Controls.Add(Me.txtBankCheckName)
        Me.grpECheck.Location = New System.Drawing.Point(8, 160)
        Me.grpECheck.Margin = New System.Windows.Forms.Padding(4)
        Me.grpECheck.Name = "grpECheck"
        Me.grpECheck.Padding = New System.Windows.Forms.Padding(4)
        Me.grpECheck.Size = New System.Drawing.Size(528, 224)
        Me.grpECheck.TabIndex = 6
        Me.grpECheck.TabStop = False
        Me.grpECheck.Text = "Payment via Electronic Check"
        'chkSaveBankInfo
        Me.chkSaveBankInfo.AutoSize = True
        Me.chkSaveBankInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaveBankInfo.ForeColor = System.Drawing.Color.Blue
        Me.chkSaveBankInfo.Location = New System.Drawing.Point(175, 165)
        Me.chkSaveBankInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveBankInfo.Name = "chkSaveBankInfo"
        Me.chkSaveBankInfo.Size = New System.Drawing.Size(193, 21)
        Me.chkSaveBankInfo.TabIndex = 16
        Me.chkSaveBankInfo.Text = "Save my bank information"
        Me.chkSaveBankInfo.UseVisualStyleBackColor = True
        'lblBankAccountNo
        Me.lblBankAccountNo.AutoSize = True
        Me.lblBankAccountNo.Location = New System.Drawing.Point(4, 136)
        Me.lblBankAccountNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBankAccountNo.Name = "lblBankAccountNo"
        Me.lblBankAccountNo.Size = New System.Drawing.Size(117, 17)
        Me.lblBankAccountNo.TabIndex = 512
        Me.lblBankAccountNo.Text = "Account Number:"
        'lblBankRoutingNo
        Me.lblBankRoutingNo.AutoSize = True
        Me.lblBankRoutingNo.Location = New System.Drawing.Point(4, 109)
        Me.lblBankRoutingNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBankRoutingNo.Name = "lblBankRoutingNo"
        Me.lblBankRoutingNo.Size = New System.Drawing.Size(115, 17)
        Me.lblBankRoutingNo.TabIndex = 511
        Me.lblBankRoutingNo.Text = "Routing Number:"
        'lblBankCheckName
        Me.lblBankCheckName.AutoSize = True
        Me.lblBankCheckName.Location = New System.Drawing.Point(3, 84)
        Me.lblBankCheckName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBankCheckName.Name = "lblBankCheckName"
        Me.lblBankCheckName.Size = New System.Drawing.Size(112, 17)
        Me.lblBankCheckName.TabIndex = 510
        Me.lblBankCheckName.Text = "Name on Check:"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 396)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 17)
        Me.Label2.TabIndex = 533
        Me.Label2.Tag = ""
        Me.Label2.Text = "Email Receipt To:"
        'btnHelp
        Me.btnHelp.Location = New System.Drawing.Point(315, 433)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(100, 28)
        Me.btnHelp.TabIndex = 21
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        'frmMakePayment
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(544, 654)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEmailTo)
        Me.Controls.Add(Me.cboOther)
        Me.Controls.Add(Me.lblRetention)
        Me.Controls.Add(Me.txtRetentionAmount)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dtExpirationDate)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPayAmount)
        Me.Controls.Add(Me.txtPaymentFor)
        Me.Controls.Add(Me.cboPaymentFor)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.grpRentalDetails)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboPayVia)
        Me.Controls.Add(Me.grpCreditCard)
        Me.Controls.Add(Me.grpCheck)
        Me.Controls.Add(Me.grpECheck)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(10, MinFormHeight)
        Me.Name = "frmMakePayment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Make Payment"
        Me.grpRentalDetails.ResumeLayout(False)
        Me.grpRentalDetails.PerformLayout()
        Me.grpCreditCard.ResumeLayout(False)
        Me.grpCreditCard.PerformLayout()
        Me.grpCheck.ResumeLayout(False)
        Me.grpCheck.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpECheck.ResumeLayout(False)
        Me.grpECheck.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
