' Declares the state of a DotNetBar Office-style form for editing a loan customer: the controls it
' lays out and the records it works on. Imports ZaldaLia lets that namespace's types be written
' unqualified. The controls sit in Friend WithEvents fields, so any Handles clause naming one of
' them is wired up as soon as the field is assigned, and is rewired if the field is reassigned.
' Public fields hold the customer, the customer's employer, a co-applicant with its own employer,
' and a loan reference, so code outside the form can hand these objects in or read them back.
' Private fields keep captured images, a fingerprint component and two on-screen keyboards, and
' each starts as Nothing until assigned.
Imports ZaldaLia

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLoanCustomers
    Inherits DevComponents.DotNetBar.OfficeForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Text inputs and a find button for a reference's contact details: first and last name, two
    ''' address lines, city, state, zip code, and cell, home and work numbers. Being Friend, they
    ''' can be reached from anywhere in the assembly, not just this form.
    ''' </summary>
    Friend WithEvents txtRefCell As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnFindReference As System.Windows.Forms.Button
    Friend WithEvents txtRefFirstName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX39 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX40 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX41 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX42 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX43 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX44 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX45 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRefWork As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRefHome As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRefZipCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRefState As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRefCity As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRefAddress2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRefAddress1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRefLastName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX46 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' Tab item and its tab panel; in DotNetBar each TabItem is paired with a TabControlPanel that
    ''' holds the controls shown when the tab is selected.
    ''' </summary>
    Friend WithEvents tbReferences As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel6 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents XPander19 As XPanderControl.XPander
    ''' <summary>
    ''' List view with three column headers for a document's name, date added and description.
    ''' </summary>
    Friend WithEvents lvDocuments As System.Windows.Forms.ListView
    Friend WithEvents colDocumentName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateAdded As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ButtonX followed by five ButtonItem fields; a DotNetBar ButtonX can carry ButtonItem
    ''' sub-items that open as a drop-down, each raising its own Click.
    ''' </summary>
    Friend WithEvents btnScanDocument As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnScanDocumentViaPictureCamera As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnScanDocumentViaCheckImageScanner As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnScanDocumentViaIDScanner As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnScanDocumentViaDocumentScanner As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnScanDocumentImportFile As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tbDocuments As DevComponents.DotNetBar.TabItem
    ''' <summary>
    ''' Menu strip fields for File, View, Tasks, Print and Help, each with its entries; the
    ''' ToolStripSeparator fields only draw divider lines between entries and raise no useful
    ''' events.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowPicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowExternalImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowFingerprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuWizardMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuViewHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewCustomerNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTasks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScanMAG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScanID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScanFingerprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTakePhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveIDCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveFingerprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveCustomerPhoto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemoveRFIDCard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAddNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGovernmentReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintSAR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintCustomerReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintCustomerList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuELearning As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' OK, Cancel and Apply buttons; as WithEvents fields, their Click handlers can be bound with
    ''' Handles clauses instead of AddHandler.
    ''' </summary>
    Friend WithEvents btnOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnApply As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TabControlPanel7 As DevComponents.DotNetBar.TabControlPanel
    ''' <summary>
    ''' Search tab content: three text boxes with their labels, a search button, and ListView1,
    ''' whose five column headers are declared right after it.
    ''' </summary>
    Friend WithEvents tbSearch As DevComponents.DotNetBar.TabItem
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextBoxX1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX56 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX57 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBoxX3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCity As System.Windows.Forms.ColumnHeader
    Friend WithEvents colState As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPhone As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly; it raises nothing until Enabled is set or Start is called.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Public so code outside the form can set or read the current customer's ID; like any String
    ''' field it starts as Nothing.
    ''' </summary>
    Public strCurCustomerID As String

    ''' <summary>
    ''' Images held in memory by the form; each is Nothing until assigned, so code that reads them
    ''' has to allow for that.
    ''' </summary>
    Private CustPicture As Image
    Private AddImage1 As Image
    Private Fingerprint As Image

    ''' <summary>
    ''' Written in full so the field binds to the ZaldaLia type, whatever else named Customer is
    ''' in scope inside namespace MelvaLor.
    ''' </summary>
    Public Customer As ZaldaLia.Customer
    ''' <summary>
    ''' One Employer type serves both the customer's employer and, below, the co-applicant's
    ''' employer, in two separate fields.
    ''' </summary>
    Public CustomerEmployer As Employer
    Public CoApplicant As CoApplicant
    Public CoApplicantEmployer As Employer
    Public Reference As LoanReference
    ''' <summary>
    ''' Dim at class level makes this Private. Because it is WithEvents, assigning a new instance
    ''' detaches Handles-clause handlers from the old object and attaches them to the new one. The
    ''' field name repeats the qualifier of its own type.
    ''' </summary>
    Dim WithEvents TCFingerprint As TCFingerprint.TCFingerprint
    ''' <summary>
    ''' Private flag that starts as False.
    ''' </summary>
    Dim bInternal As Boolean

    ''' <summary>
    ''' Two DotNetBar keyboard controls, by name one full keyboard and one number pad; both stay
    ''' Nothing until created.
    ''' </summary>
    Dim virtualKeyboard As DevComponents.DotNetBar.Keyboard.KeyboardControl
    Dim virtualNumPad As DevComponents.DotNetBar.Keyboard.KeyboardControl
End Class
