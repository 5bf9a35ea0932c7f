<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMakePayment
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents cboPayVia As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnProcess As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents grpRentalDetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtPayment As System.Windows.Forms.TextBox
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents txtLocationID As System.Windows.Forms.TextBox
    Friend WithEvents txtAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboPaymentFor As System.Windows.Forms.ComboBox
    Friend WithEvents txtPaymentFor As System.Windows.Forms.TextBox
    Friend WithEvents txtPayAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grpCreditCard As System.Windows.Forms.GroupBox
    Friend WithEvents chkSaveCreditCard As System.Windows.Forms.CheckBox
    Friend WithEvents lblNewCCCode As System.Windows.Forms.Label
    Friend WithEvents cboNewCCCardType As System.Windows.Forms.ComboBox
    Friend WithEvents lblNewCCExpireDate As System.Windows.Forms.Label
    Friend WithEvents txtNewCCCode As System.Windows.Forms.TextBox
    Friend WithEvents txtNewCCExpireDate As System.Windows.Forms.TextBox
    Friend WithEvents lblNewCCNumber As System.Windows.Forms.Label
    Friend WithEvents txtNewCCZip As System.Windows.Forms.TextBox
    Friend WithEvents txtNewCCState As System.Windows.Forms.TextBox
    Friend WithEvents lblNewCCCityStateZip As System.Windows.Forms.Label
    Friend WithEvents txtNewCCCity As System.Windows.Forms.TextBox
    Friend WithEvents lblNewCCAddress As System.Windows.Forms.Label
    Friend WithEvents txtNewCCAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblNewCCName As System.Windows.Forms.Label
    Friend WithEvents txtNewCCName As System.Windows.Forms.TextBox
    Friend WithEvents lblNewCCCardType As System.Windows.Forms.Label
    Friend WithEvents grpCheck As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtExpirationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPayTo As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblMakeCheckOut As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtNewCCNumber As DevComponents.DotNetBar.Controls.MaskedTextBoxAdv
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents SuperValidator1 As DevComponents.DotNetBar.Validator.SuperValidator
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents RequiredFieldValidator15 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator10 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator13 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator12 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator11 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator14 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator9 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator8 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator7 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator6 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator4 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator16 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator1 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator2 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator3 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator5 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents RequiredFieldValidator17 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
    Friend WithEvents lblRetention As System.Windows.Forms.Label
    Friend WithEvents txtRetentionAmount As System.Windows.Forms.TextBox
    Public CloseAfterPayment As Boolean = False
    Friend WithEvents cboOther As System.Windows.Forms.ComboBox
    Private Const MinFormHeight As Integer = 504
    Private Const MaxFormHeight As Integer = 691
    Friend WithEvents grpECheck As System.Windows.Forms.GroupBox

    Friend WithEvents chkSaveBankInfo As System.Windows.Forms.CheckBox
    Friend WithEvents lblBankAccountNo As System.Windows.Forms.Label
    Friend WithEvents txtBankAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents lblBankRoutingNo As System.Windows.Forms.Label
    Friend WithEvents txtBankRoutingNo As System.Windows.Forms.TextBox
    Friend WithEvents lblBankCheckName As System.Windows.Forms.Label
    Friend WithEvents txtBankCheckName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEmailTo As System.Windows.Forms.TextBox
    Private ActualCCNumber As String = ""
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Private bInternal As Boolean = False
End Class
