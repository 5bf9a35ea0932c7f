' Declares the field half of a main form for check cashing, built on a DotNetBar Office 2007
' ribbon form. It holds the check, fee, customer and transaction-list controls, the gold, loan and
' export navigation panels, the timers, and the per-transaction state that the rest of the partial
' class works on. The Imports lets ZaldaLia types be named without their namespace. Nothing here
' assigns a value, so every field starts at its type's default until set: Nothing for references,
' strings and arrays, zero for numbers, and False for booleans.
Imports MelvaLor.ZaldaLia

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' In designer-built forms this container collects non-visual components so that disposing the
    ''' form can release them together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field lets methods subscribe with Handles clauses. Assigning a new object to
    ''' the field moves those handlers to it, and setting the field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents picRefreshTransactions As System.Windows.Forms.PictureBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    ''' <summary>
    ''' The list is paired with the column headers colTimeCashed, colName, colCompany, colAmount and
    ''' colCheckAmount declared around it. The order in which the columns show is set by the view's
    ''' Columns collection, not by the order these fields are declared.
    ''' </summary>
    Friend WithEvents lvTransactions As System.Windows.Forms.ListView
    Friend WithEvents colTimeCashed As System.Windows.Forms.ColumnHeader
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCompany As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtDate As VisualHint.SmartFieldPackEditor.DateTimePack.DateTimePicker
    Friend WithEvents lblExpectedFee As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboCheckType As System.Windows.Forms.ComboBox
    Friend WithEvents txtConductor As System.Windows.Forms.TextBox
    Friend WithEvents btnMasterCard As System.Windows.Forms.Button
    Friend WithEvents lnkVerifyCheck As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The String fields ExpectedFee and ActualFee declared further down are separate from these
    ''' text boxes. Changing one does not change the other, so code that needs them to agree must
    ''' copy the value itself.
    ''' </summary>
    Friend WithEvents txtExpectedFee As System.Windows.Forms.TextBox
    Friend WithEvents txtActualFee As System.Windows.Forms.TextBox
    Friend WithEvents lblActualFee As System.Windows.Forms.Label
    Friend WithEvents txtOtherCharge As System.Windows.Forms.TextBox
    Friend WithEvents cboTable As System.Windows.Forms.ComboBox
    Friend WithEvents lblWarningText As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents txtAmountDue As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtCheckFee As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtCheckNo As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lnkViewCustomer As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkViewCustHistory As System.Windows.Forms.LinkLabel
    Friend WithEvents P1 As CustomProgressBar.CustomProgressBar
    ''' <summary>
    ''' ButtonItem fields are DotNetBar ribbon and menu items, not Windows Forms controls. They
    ''' still raise Click events, which the WithEvents declaration lets Handles clauses bind to.
    ''' </summary>
    Friend WithEvents btnScanCheck As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnScan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTakePicture As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents navPanelLinks As DevComponents.DotNetBar.NavigationPanePanel
    Friend WithEvents btnLinks As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnScanFinger As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbLogOut As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' The NavigationPanePanel fields declared in this block are the panel type this NavigationPane
    ''' hosts.
    ''' </summary>
    Friend WithEvents navExport As DevComponents.DotNetBar.NavigationPane
    Friend WithEvents navPanelMSMoney As DevComponents.DotNetBar.NavigationPanePanel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents mnuGold As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents navPanelGoldStats As DevComponents.DotNetBar.NavigationPanePanel
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPlatinum As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtTotalSilver As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtTotalGold As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalling As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalTransactions As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents btnGoldStats As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents colCheckAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRequestTechSupport As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRequestTechnicalSupport As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuSendC21Transactions As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lnkWrongMaker As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCredit As System.Windows.Forms.Button
    Friend WithEvents lnkTakePicture As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkScanID As System.Windows.Forms.LinkLabel
    Friend WithEvents btnMakePayment As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuCreateElectronicCTR As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuCustomAction As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuMultipleCTRReports As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuLoan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbManageCheckCashingCustomer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbManageLoanCustomer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbManageGoldCustomer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents navPanelLoanStats As DevComponents.DotNetBar.NavigationPanePanel
    Friend WithEvents btnLoanStats As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label

    ''' <summary>
    ''' frmLoan is typed as the ctlLoan class, not a form. It is declared WithEvents so that any
    ''' events ctlLoan raises can be bound with Handles.
    ''' </summary>
    Friend WithEvents frmLoan As ctlLoan
    Private strCompanyID As String ' used to hold selected company throughout transaction
    Private strBankID As String
    Private strCustomerID As String
    ''' <summary>
    ''' Double is binary floating point, so a fee such as 0.10 is stored only approximately.
    ''' Comparing fee totals for exact equality can fail by a tiny fraction.
    ''' </summary>
    Private dblFeeAmount As Double
    Private intTop As Integer
    Private strRawMICR As String
    Private DoNotPrompt As Boolean
    Private VerifyResult As String
    Private CaptureResult As String
    Private ExpectedFee As String
    Private ActualFee As String
    Private bNameChanged As Boolean
    ''' <summary>
    ''' The field starts at zero, which is also the index of the first column. A value of 0
    ''' therefore cannot by itself mean that no column has been chosen.
    ''' </summary>
    Private mIntSelectedCol As Integer

    ''' <summary>
    ''' These ZaldaLia objects are public fields, so any code holding the form can read or replace
    ''' them directly, with no event or check when they change.
    ''' </summary>
    Public Customer As ZaldaLia.Customer
    Public Loan As ZaldaLia.Loan
    Public Company As ZaldaLia.Company
    Public Maker As ZaldaLia.Company
    Public Bank As ZaldaLia.Bank
    Public Check As ZaldaLia.Check
    Public CustomerBanks As ZaldaLia.CustomerBanks
    Public Transaction As ZaldaLia.Transaction
    Friend WithEvents tcRE As TCRecordsExport.TCRecordsExport
    ''' <summary>
    ''' Because CurXObject is typed Object, each member used on it needs a cast or late binding, and
    ''' a wrong runtime type fails only when the call runs.
    ''' </summary>
    Private CurXObject As Object
    Private picCheckImageS1 As Image
    Private picCheckImageS2 As Image
    ''' <summary>
    ''' Windows Forms controls may be touched only from the thread that created them. Work run on
    ''' these Thread fields must therefore reach the controls through Invoke or BeginInvoke.
    ''' </summary>
    Private UpdateThrd As Threading.Thread
    Private thdABA As Threading.Thread
    Private thdDataPreLoader As Threading.Thread
    Private ImportingABA As Boolean
    ''' <summary>
    ''' In VB.NET, Long is a 64-bit signed integer.
    ''' </summary>
    Private hwnd As Long

    Private Oph As Integer
    Private Opw As Integer
    Private Oph2 As Integer
    Private Opw2 As Integer
    Private dblTotal As Double
    ''' <summary>
    ''' The array is declared without bounds, so it stays Nothing until it is assigned or ReDim'd.
    ''' Reading its Length or an element before then throws a NullReferenceException.
    ''' </summary>
    Private TransIDs() As String

    ''' <summary>
    ''' These two ListView fields are not declared WithEvents, so their events cannot be bound with
    ''' Handles and need AddHandler instead.
    ''' </summary>
    Public MultiCheckList As ListView
    Public OtherChargeList As ListView
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may update controls
    ''' directly. A slow handler stalls the whole form until it returns.
    ''' </summary>
    Friend WithEvents tmrOffline As System.Windows.Forms.Timer
    Friend WithEvents tmrCheckSTX As System.Windows.Forms.Timer
    Friend WithEvents tmrUpdateStatus As System.Windows.Forms.Timer
    Friend WithEvents tmrStatus As System.Windows.Forms.Timer
    Friend WithEvents tmrDataPreLoader As System.Windows.Forms.Timer
    Friend WithEvents tmrDateTimeUpdate As System.Windows.Forms.Timer
    ''' <summary>
    ''' Like the lists above, these keyboard controls are plain private fields without WithEvents.
    ''' </summary>
    Private virtualKeyboard As DevComponents.DotNetBar.Keyboard.KeyboardControl
    Private virtualNumPad As DevComponents.DotNetBar.Keyboard.KeyboardControl
End Class
