<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtProductID As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegister))
        Me.txtProductID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnEmailRegistration = New System.Windows.Forms.Button()
        Me.txtAccountNumber = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tt1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnLocate = New System.Windows.Forms.Button()
        Me.btnPurchase = New System.Windows.Forms.Button()
        Me.txtSerialNumber = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.txtRentalDropDown = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'txtProductID
        '
        Me.txtProductID.BackColor = System.Drawing.SystemColors.Control
        Me.txtProductID.Location = New System.Drawing.Point(10, 104)
        Me.txtProductID.Name = "txtProductID"
        Me.txtProductID.ReadOnly = True
        Me.txtProductID.Size = New System.Drawing.Size(316, 22)
        Me.txtProductID.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Tag = "nc"
        Me.Label1.Text = "Your Product ID Is:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(402, 37)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "nc"
        Me.Label2.Text = "Enter Your Serial Number OR Choose RENTAL from the list if you are a rental custo" & _
            "mer:"
        '
        'btnRegister
        '
        Me.btnRegister.Enabled = False
        Me.btnRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegister.ForeColor = System.Drawing.Color.Green
        Me.btnRegister.Location = New System.Drawing.Point(331, 213)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(77, 28)
        Me.btnRegister.TabIndex = 2
        Me.btnRegister.Text = "Register"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(8, 213)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 28)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnEmailRegistration
        '
        Me.btnEmailRegistration.Location = New System.Drawing.Point(92, 213)
        Me.btnEmailRegistration.Name = "btnEmailRegistration"
        Me.btnEmailRegistration.Size = New System.Drawing.Size(139, 28)
        Me.btnEmailRegistration.TabIndex = 4
        Me.btnEmailRegistration.Text = "Email Registration"
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Location = New System.Drawing.Point(14, 38)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.ReadOnly = True
        Me.txtAccountNumber.Size = New System.Drawing.Size(173, 22)
        Me.txtAccountNumber.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(14, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(173, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Tag = "nc"
        Me.Label3.Text = "Your Account Number is:"
        '
        'tt1
        '
        Me.tt1.IsBalloon = True
        Me.tt1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tt1.ToolTipTitle = "What's This?"
        '
        'btnLocate
        '
        Me.btnLocate.Location = New System.Drawing.Point(331, 5)
        Me.btnLocate.Name = "btnLocate"
        Me.btnLocate.Size = New System.Drawing.Size(77, 27)
        Me.btnLocate.TabIndex = 8
        Me.btnLocate.Text = "Locate..."
        '
        'btnPurchase
        '
        Me.btnPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPurchase.ForeColor = System.Drawing.Color.Blue
        Me.btnPurchase.Location = New System.Drawing.Point(237, 213)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(87, 28)
        Me.btnPurchase.TabIndex = 9
        Me.btnPurchase.Text = "Purchase"
        '
        'txtSerialNumber
        '
        '
        '
        '
        Me.txtSerialNumber.BackgroundStyle.Class = "TextBoxBorder"
        Me.txtSerialNumber.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSerialNumber.ButtonClear.Visible = True
        Me.txtSerialNumber.ButtonDropDown.Visible = True
        Me.txtSerialNumber.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.txtSerialNumber.DropDownControl = Me.txtRentalDropDown
        Me.txtSerialNumber.Location = New System.Drawing.Point(10, 181)
        Me.txtSerialNumber.Mask = ">AAAA-AAAA-AAAA-AAAA-AAAA"
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtSerialNumber.Size = New System.Drawing.Size(398, 22)
        Me.txtSerialNumber.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtSerialNumber.TabIndex = 10
        Me.txtSerialNumber.Text = ""
        Me.txtSerialNumber.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txtRentalDropDown
        '
        Me.txtRentalDropDown.FormattingEnabled = True
        Me.txtRentalDropDown.ItemHeight = 16
        Me.txtRentalDropDown.Items.AddRange(New Object() {"RENTAL"})
        Me.txtRentalDropDown.Location = New System.Drawing.Point(10, 248)
        Me.txtRentalDropDown.Name = "txtRentalDropDown"
        Me.txtRentalDropDown.Size = New System.Drawing.Size(398, 20)
        Me.txtRentalDropDown.TabIndex = 11
        Me.txtRentalDropDown.Visible = False
        '
        'frmRegister
        '
        Me.AcceptButton = Me.btnRegister
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(416, 258)
        Me.Controls.Add(Me.txtRentalDropDown)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.btnPurchase)
        Me.Controls.Add(Me.btnLocate)
        Me.Controls.Add(Me.txtAccountNumber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnEmailRegistration)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtProductID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "nc"
        Me.Text = "Register MelvaLor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEmailRegistration As System.Windows.Forms.Button
    Friend WithEvents txtAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnLocate As System.Windows.Forms.Button
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents txtSerialNumber As DevComponents.DotNetBar.Controls.MaskedTextBoxAdv
    Friend WithEvents txtRentalDropDown As System.Windows.Forms.ListBox
End Class
