<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashRegister
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashRegister))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.btnStoreCredit = New DevComponents.DotNetBar.ButtonX
        Me.lblTotal = New DevComponents.DotNetBar.LabelX
        Me.btnFinish = New DevComponents.DotNetBar.ButtonX
        Me.lblCalculator = New DevComponents.DotNetBar.LabelX
        Me.btnC = New DevComponents.DotNetBar.ButtonX
        Me.btnEquals = New DevComponents.DotNetBar.ButtonX
        Me.btnPercent = New DevComponents.DotNetBar.ButtonX
        Me.btnDivide = New DevComponents.DotNetBar.ButtonX
        Me.btnTimes = New DevComponents.DotNetBar.ButtonX
        Me.btnPeriod = New DevComponents.DotNetBar.ButtonX
        Me.btn00 = New DevComponents.DotNetBar.ButtonX
        Me.btn100Dollars = New DevComponents.DotNetBar.ButtonX
        Me.btn50Dollars = New DevComponents.DotNetBar.ButtonX
        Me.btn20Dollars = New DevComponents.DotNetBar.ButtonX
        Me.btn10Dollars = New DevComponents.DotNetBar.ButtonX
        Me.btn5Dollars = New DevComponents.DotNetBar.ButtonX
        Me.btnMinus = New DevComponents.DotNetBar.ButtonX
        Me.btn0 = New DevComponents.DotNetBar.ButtonX
        Me.btnPlus = New DevComponents.DotNetBar.ButtonX
        Me.btn3 = New DevComponents.DotNetBar.ButtonX
        Me.btn2 = New DevComponents.DotNetBar.ButtonX
        Me.btn1 = New DevComponents.DotNetBar.ButtonX
        Me.btn6 = New DevComponents.DotNetBar.ButtonX
        Me.btn5 = New DevComponents.DotNetBar.ButtonX
        Me.btn4 = New DevComponents.DotNetBar.ButtonX
        Me.btn9 = New DevComponents.DotNetBar.ButtonX
        Me.btn8 = New DevComponents.DotNetBar.ButtonX
        Me.btn7 = New DevComponents.DotNetBar.ButtonX
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.btnStoreCredit)
        Me.PanelEx1.Controls.Add(Me.lblTotal)
        Me.PanelEx1.Controls.Add(Me.btnFinish)
        Me.PanelEx1.Controls.Add(Me.lblCalculator)
        Me.PanelEx1.Controls.Add(Me.btnC)
        Me.PanelEx1.Controls.Add(Me.btnEquals)
        Me.PanelEx1.Controls.Add(Me.btnPercent)
        Me.PanelEx1.Controls.Add(Me.btnDivide)
        Me.PanelEx1.Controls.Add(Me.btnTimes)
        Me.PanelEx1.Controls.Add(Me.btnPeriod)
        Me.PanelEx1.Controls.Add(Me.btn00)
        Me.PanelEx1.Controls.Add(Me.btn100Dollars)
        Me.PanelEx1.Controls.Add(Me.btn50Dollars)
        Me.PanelEx1.Controls.Add(Me.btn20Dollars)
        Me.PanelEx1.Controls.Add(Me.btn10Dollars)
        Me.PanelEx1.Controls.Add(Me.btn5Dollars)
        Me.PanelEx1.Controls.Add(Me.btnMinus)
        Me.PanelEx1.Controls.Add(Me.btn0)
        Me.PanelEx1.Controls.Add(Me.btnPlus)
        Me.PanelEx1.Controls.Add(Me.btn3)
        Me.PanelEx1.Controls.Add(Me.btn2)
        Me.PanelEx1.Controls.Add(Me.btn1)
        Me.PanelEx1.Controls.Add(Me.btn6)
        Me.PanelEx1.Controls.Add(Me.btn5)
        Me.PanelEx1.Controls.Add(Me.btn4)
        Me.PanelEx1.Controls.Add(Me.btn9)
        Me.PanelEx1.Controls.Add(Me.btn8)
        Me.PanelEx1.Controls.Add(Me.btn7)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(584, 415)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'btnStoreCredit
        '
        Me.btnStoreCredit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnStoreCredit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnStoreCredit.ColorTable = DevComponents.DotNetBar.eButtonColor.MagentaWithBackground
        Me.btnStoreCredit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStoreCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStoreCredit.Location = New System.Drawing.Point(425, 287)
        Me.btnStoreCredit.Name = "btnStoreCredit"
        Me.btnStoreCredit.Size = New System.Drawing.Size(152, 57)
        Me.btnStoreCredit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnStoreCredit.TabIndex = 51
        Me.btnStoreCredit.TabStop = False
        Me.btnStoreCredit.Tag = ""
        Me.btnStoreCredit.Text = "Store Credit"
        Me.btnStoreCredit.Visible = False
        '
        'lblTotal
        '
        Me.lblTotal.BackgroundStyle.Class = ""
        Me.lblTotal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 32.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Red
        Me.lblTotal.Location = New System.Drawing.Point(3, 4)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(336, 88)
        Me.lblTotal.TabIndex = 50
        Me.lblTotal.Text = "Total: $2,425.49"
        '
        'btnFinish
        '
        Me.btnFinish.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFinish.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinish.Location = New System.Drawing.Point(425, 350)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(152, 57)
        Me.btnFinish.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnFinish.TabIndex = 49
        Me.btnFinish.TabStop = False
        Me.btnFinish.Text = "Finish"
        '
        'lblCalculator
        '
        Me.lblCalculator.BackColor = System.Drawing.Color.White
        Me.lblCalculator.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblCalculator.BackgroundStyle.BorderBottomWidth = 2
        Me.lblCalculator.BackgroundStyle.BorderColor = System.Drawing.Color.Black
        Me.lblCalculator.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblCalculator.BackgroundStyle.BorderLeftWidth = 2
        Me.lblCalculator.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblCalculator.BackgroundStyle.BorderRightWidth = 2
        Me.lblCalculator.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblCalculator.BackgroundStyle.BorderTopWidth = 2
        Me.lblCalculator.BackgroundStyle.Class = ""
        Me.lblCalculator.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblCalculator.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalculator.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCalculator.Location = New System.Drawing.Point(345, 4)
        Me.lblCalculator.Name = "lblCalculator"
        Me.lblCalculator.Size = New System.Drawing.Size(231, 88)
        Me.lblCalculator.TabIndex = 48
        Me.lblCalculator.Text = "2,425.56"
        Me.lblCalculator.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnC
        '
        Me.btnC.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnC.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnC.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC.Location = New System.Drawing.Point(13, 98)
        Me.btnC.Name = "btnC"
        Me.btnC.Size = New System.Drawing.Size(73, 57)
        Me.btnC.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnC.TabIndex = 47
        Me.btnC.TabStop = False
        Me.btnC.Tag = "c"
        Me.btnC.Text = "C"
        '
        'btnEquals
        '
        Me.btnEquals.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnEquals.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnEquals.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEquals.Location = New System.Drawing.Point(266, 350)
        Me.btnEquals.Name = "btnEquals"
        Me.btnEquals.Size = New System.Drawing.Size(152, 57)
        Me.btnEquals.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnEquals.TabIndex = 46
        Me.btnEquals.TabStop = False
        Me.btnEquals.Tag = "="
        Me.btnEquals.Text = "="
        '
        'btnPercent
        '
        Me.btnPercent.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPercent.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPercent.Location = New System.Drawing.Point(345, 161)
        Me.btnPercent.Name = "btnPercent"
        Me.btnPercent.Size = New System.Drawing.Size(73, 57)
        Me.btnPercent.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnPercent.TabIndex = 45
        Me.btnPercent.TabStop = False
        Me.btnPercent.Tag = "%"
        Me.btnPercent.Text = "%"
        '
        'btnDivide
        '
        Me.btnDivide.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDivide.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnDivide.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDivide.Location = New System.Drawing.Point(345, 224)
        Me.btnDivide.Name = "btnDivide"
        Me.btnDivide.Size = New System.Drawing.Size(73, 57)
        Me.btnDivide.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnDivide.TabIndex = 44
        Me.btnDivide.TabStop = False
        Me.btnDivide.Tag = "/"
        Me.btnDivide.Text = "÷"
        '
        'btnTimes
        '
        Me.btnTimes.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTimes.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimes.Location = New System.Drawing.Point(345, 287)
        Me.btnTimes.Name = "btnTimes"
        Me.btnTimes.Size = New System.Drawing.Size(73, 57)
        Me.btnTimes.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnTimes.TabIndex = 43
        Me.btnTimes.TabStop = False
        Me.btnTimes.Tag = "*"
        Me.btnTimes.Text = "X"
        '
        'btnPeriod
        '
        Me.btnPeriod.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPeriod.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPeriod.Location = New System.Drawing.Point(170, 350)
        Me.btnPeriod.Name = "btnPeriod"
        Me.btnPeriod.Size = New System.Drawing.Size(73, 57)
        Me.btnPeriod.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnPeriod.TabIndex = 42
        Me.btnPeriod.TabStop = False
        Me.btnPeriod.Tag = "."
        Me.btnPeriod.Text = "."
        '
        'btn00
        '
        Me.btn00.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn00.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn00.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn00.Location = New System.Drawing.Point(12, 350)
        Me.btn00.Name = "btn00"
        Me.btn00.Size = New System.Drawing.Size(73, 57)
        Me.btn00.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn00.TabIndex = 41
        Me.btn00.TabStop = False
        Me.btn00.Tag = "00"
        Me.btn00.Text = "00"
        '
        'btn100Dollars
        '
        Me.btn100Dollars.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn100Dollars.BackgroundImage = My.Resources.Resources.hundred_dollar_bill
        Me.btn100Dollars.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn100Dollars.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn100Dollars.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn100Dollars.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn100Dollars.Location = New System.Drawing.Point(424, 224)
        Me.btn100Dollars.Name = "btn100Dollars"
        Me.btn100Dollars.Size = New System.Drawing.Size(152, 57)
        Me.btn100Dollars.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn100Dollars.TabIndex = 40
        Me.btn100Dollars.TabStop = False
        Me.btn100Dollars.Tag = "100.00"
        Me.btn100Dollars.Text = "$100"
        '
        'btn50Dollars
        '
        Me.btn50Dollars.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn50Dollars.BackgroundImage = My.Resources.Resources.fifty_dollar_bill
        Me.btn50Dollars.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn50Dollars.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn50Dollars.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn50Dollars.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn50Dollars.Location = New System.Drawing.Point(424, 161)
        Me.btn50Dollars.Name = "btn50Dollars"
        Me.btn50Dollars.Size = New System.Drawing.Size(153, 57)
        Me.btn50Dollars.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn50Dollars.TabIndex = 39
        Me.btn50Dollars.TabStop = False
        Me.btn50Dollars.Tag = "50.00"
        Me.btn50Dollars.Text = "$50"
        '
        'btn20Dollars
        '
        Me.btn20Dollars.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn20Dollars.BackgroundImage = My.Resources.Resources.twenty_dollar_bill
        Me.btn20Dollars.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn20Dollars.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn20Dollars.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn20Dollars.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn20Dollars.Location = New System.Drawing.Point(425, 98)
        Me.btn20Dollars.Name = "btn20Dollars"
        Me.btn20Dollars.Size = New System.Drawing.Size(152, 57)
        Me.btn20Dollars.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn20Dollars.TabIndex = 38
        Me.btn20Dollars.TabStop = False
        Me.btn20Dollars.Tag = "20.00"
        Me.btn20Dollars.Text = "$20"
        '
        'btn10Dollars
        '
        Me.btn10Dollars.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn10Dollars.BackgroundImage = My.Resources.Resources.ten_dollar_bill
        Me.btn10Dollars.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn10Dollars.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn10Dollars.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn10Dollars.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn10Dollars.Location = New System.Drawing.Point(268, 98)
        Me.btn10Dollars.Name = "btn10Dollars"
        Me.btn10Dollars.Size = New System.Drawing.Size(151, 57)
        Me.btn10Dollars.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn10Dollars.TabIndex = 37
        Me.btn10Dollars.TabStop = False
        Me.btn10Dollars.Tag = "10.00"
        Me.btn10Dollars.Text = "$10"
        '
        'btn5Dollars
        '
        Me.btn5Dollars.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn5Dollars.BackgroundImage = My.Resources.Resources.five_dollar_bill
        Me.btn5Dollars.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn5Dollars.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn5Dollars.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn5Dollars.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn5Dollars.Location = New System.Drawing.Point(92, 98)
        Me.btn5Dollars.Name = "btn5Dollars"
        Me.btn5Dollars.Size = New System.Drawing.Size(152, 57)
        Me.btn5Dollars.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn5Dollars.TabIndex = 36
        Me.btn5Dollars.TabStop = False
        Me.btn5Dollars.Tag = "5.00"
        Me.btn5Dollars.Text = "$5"
        '
        'btnMinus
        '
        Me.btnMinus.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnMinus.BackColor = System.Drawing.Color.Transparent
        Me.btnMinus.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus.Location = New System.Drawing.Point(266, 161)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Size = New System.Drawing.Size(73, 57)
        Me.btnMinus.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnMinus.TabIndex = 35
        Me.btnMinus.TabStop = False
        Me.btnMinus.Tag = "-"
        Me.btnMinus.Text = "-"
        '
        'btn0
        '
        Me.btn0.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn0.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn0.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn0.Location = New System.Drawing.Point(91, 350)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(73, 57)
        Me.btn0.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn0.TabIndex = 34
        Me.btn0.TabStop = False
        Me.btn0.Tag = "0"
        Me.btn0.Text = "0"
        '
        'btnPlus
        '
        Me.btnPlus.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPlus.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus.Location = New System.Drawing.Point(266, 224)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(73, 120)
        Me.btnPlus.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnPlus.TabIndex = 33
        Me.btnPlus.TabStop = False
        Me.btnPlus.Tag = "+"
        Me.btnPlus.Text = "+"
        '
        'btn3
        '
        Me.btn3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn3.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.Location = New System.Drawing.Point(170, 287)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(73, 57)
        Me.btn3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn3.TabIndex = 32
        Me.btn3.TabStop = False
        Me.btn3.Tag = "3"
        Me.btn3.Text = "3"
        '
        'btn2
        '
        Me.btn2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn2.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.Location = New System.Drawing.Point(91, 287)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(73, 57)
        Me.btn2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn2.TabIndex = 31
        Me.btn2.TabStop = False
        Me.btn2.Tag = "2"
        Me.btn2.Text = "2"
        '
        'btn1
        '
        Me.btn1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn1.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1.Location = New System.Drawing.Point(12, 287)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(73, 57)
        Me.btn1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn1.TabIndex = 30
        Me.btn1.TabStop = False
        Me.btn1.Tag = "1"
        Me.btn1.Text = "1"
        '
        'btn6
        '
        Me.btn6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn6.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn6.Location = New System.Drawing.Point(170, 224)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(73, 57)
        Me.btn6.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn6.TabIndex = 29
        Me.btn6.TabStop = False
        Me.btn6.Tag = "6"
        Me.btn6.Text = "6"
        '
        'btn5
        '
        Me.btn5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn5.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn5.Location = New System.Drawing.Point(91, 224)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(73, 57)
        Me.btn5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn5.TabIndex = 28
        Me.btn5.TabStop = False
        Me.btn5.Tag = "5"
        Me.btn5.Text = "5"
        '
        'btn4
        '
        Me.btn4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn4.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4.Location = New System.Drawing.Point(12, 224)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(73, 57)
        Me.btn4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn4.TabIndex = 27
        Me.btn4.TabStop = False
        Me.btn4.Tag = "4"
        Me.btn4.Text = "4"
        '
        'btn9
        '
        Me.btn9.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn9.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn9.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn9.Location = New System.Drawing.Point(170, 161)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(73, 57)
        Me.btn9.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn9.TabIndex = 26
        Me.btn9.TabStop = False
        Me.btn9.Tag = "9"
        Me.btn9.Text = "9"
        '
        'btn8
        '
        Me.btn8.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn8.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn8.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn8.Location = New System.Drawing.Point(91, 161)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(73, 57)
        Me.btn8.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn8.TabIndex = 25
        Me.btn8.TabStop = False
        Me.btn8.Tag = "8"
        Me.btn8.Text = "8"
        '
        'btn7
        '
        Me.btn7.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn7.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btn7.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn7.Location = New System.Drawing.Point(12, 161)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(73, 57)
        Me.btn7.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn7.TabIndex = 24
        Me.btn7.TabStop = False
        Me.btn7.Tag = "7"
        Me.btn7.Text = "7"
        '
        'frmCashRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 415)
        Me.Controls.Add(Me.PanelEx1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCashRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enter Payment"
        Me.PanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblCalculator As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnC As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnEquals As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPercent As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDivide As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTimes As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPeriod As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn00 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn100Dollars As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn50Dollars As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn20Dollars As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn10Dollars As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn5Dollars As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnMinus As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn0 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPlus As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn9 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn8 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn7 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnFinish As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblTotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnStoreCredit As DevComponents.DotNetBar.ButtonX
End Class
