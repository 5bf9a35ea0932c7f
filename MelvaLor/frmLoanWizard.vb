' Declares, as one piece of a partial Windows Forms form, the WithEvents controls for customer,
' co-applicant, employment, reference, bank, vehicle and loan entry, plus the fields that carry
' the data and images gathered. The controls mix DotNetBar labels, text boxes and combo boxes with
' standard buttons, link labels, a list view and a timer. Public fields hold one instance of each
' ZaldaLia entity type and several images, so any code holding a reference to the form can read or
' replace them without touching the controls. Nothing is initialized here, so every field starts
' as Nothing until assigned.
Imports System.Data.SqlClient
Imports System.IO
Imports DevComponents.DotNetBar

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are declared WithEvents, any method whose Handles clause names one is rebound
    ''' automatically when the field gets a new control, and setting a field to Nothing detaches
    ''' those handlers.
    ''' </summary>
    Friend WithEvents LabelX79 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtVehicleModel As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents XPander26 As XPanderControl.XPander
    Friend WithEvents TextBoxX23 As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' Despite its txt prefix this is a combo box; the two ComboItem fields that follow are
    ''' separate references that a selected item can be compared against.
    ''' </summary>
    Friend WithEvents txtLoanType As DevComponents.DotNetBar.Controls.ComboBoxEx
    ''' <summary>
    ''' Both of these are combo items, not a column or a box; the prefixes do not match the types.
    ''' </summary>
    Friend WithEvents colPaydayLoan As DevComponents.Editors.ComboItem
    Friend WithEvents cboTitleLoan As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX80 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lnkCancel As System.Windows.Forms.LinkLabel
    Friend WithEvents btnClearCustomer As System.Windows.Forms.Button
    Friend WithEvents btnScanMAG As System.Windows.Forms.Button
    Friend WithEvents lnkVerifyCustomer As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSwipeCard As System.Windows.Forms.Label
    Friend WithEvents lnkVerifyCoApplicant As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The three ColumnHeader fields declared next belong with this list view.
    ''' </summary>
    Friend WithEvents lvDocuments As System.Windows.Forms.ListView
    Friend WithEvents colDocumentName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateAdded As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents LabelX71 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtBankCheckNo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCustMI As DevComponents.DotNetBar.Controls.TextBoxX
    ''' <summary>
    ''' Its Tick event can only be handled through a Handles clause on this field, and it raises
    ''' nothing until it is enabled or started.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnClearCustomerPicture As System.Windows.Forms.Button
    Friend WithEvents btnClearCustomerEmployment As System.Windows.Forms.Button
    Friend WithEvents btnClearCoApplicant As System.Windows.Forms.Button
    Friend WithEvents btnClearCoApplicantEmployment As System.Windows.Forms.Button
    Friend WithEvents btnClearReference As System.Windows.Forms.Button
    Friend WithEvents btnClearCustomerID As System.Windows.Forms.Button
    Friend WithEvents btnClearFingerprint As System.Windows.Forms.Button
    Friend WithEvents btnClearLoan As System.Windows.Forms.Button
    Friend WithEvents btnClearBank As System.Windows.Forms.Button
    Friend WithEvents btnClearVehicle As System.Windows.Forms.Button
    Friend WithEvents btnFindVehicle As System.Windows.Forms.Button
    Friend WithEvents LabelX81 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtLoanNotes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblDPR As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX89 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblAPR As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX82 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnScanTitle As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnImportPicture As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnScanPaystub As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX83 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCustLengthAtResidence As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX84 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCoLengthAtResidence As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX85 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtVehicleTagNumber As DevComponents.DotNetBar.Controls.TextBoxX

    ''' <summary>
    ''' These entity fields are public and start as Nothing, so callers must check for Nothing
    ''' before reading members.
    ''' </summary>
    Public Customer As ZaldaLia.Customer
    Public CustomerEmployer As ZaldaLia.Employer
    Public CoApplicant As ZaldaLia.CoApplicant
    Public CoApplicantEmployer As ZaldaLia.Employer
    Public Reference As ZaldaLia.LoanReference
    Public Loan As ZaldaLia.Loan
    Public Bank As ZaldaLia.Bank
    Public Vehicle As ZaldaLia.Vehicle
    ''' <summary>
    ''' Unlike the entity fields, this capture object, the picture box, the stream and the integer
    ''' are private and reachable only from inside the class.
    ''' </summary>
    Private cam As TCVideo.Capture
    Private picBox As System.Windows.Forms.PictureBox
    Private PicStream As System.IO.MemoryStream
    Private hHwnd As Integer
    ''' <summary>
    ''' The images come in S1 and S2 pairs plus two single images; each stays Nothing until
    ''' assigned.
    ''' </summary>
    Public picCheckImageS1 As System.Drawing.Image
    Public picCheckImageS2 As System.Drawing.Image
    Public picTitleS1 As System.Drawing.Image
    Public picTitleS2 As System.Drawing.Image
    Public picVehiclePicture As System.Drawing.Image
    Public picPayStubPicture As System.Drawing.Image
    ''' <summary>
    ''' This string has no link to txtBankCheckNo here, so keeping the two in step takes an explicit
    ''' copy.
    ''' </summary>
    Public CheckNo As String

End Class
