' Declares the controls and form-level state for a customer entry form. The form has two XPander
' panels, one with a person's name, address, phone, ID and SSN fields and one with company
' address, phone and fax fields. The fields hold images, Customer, Company and Bank objects, lists
' of companies and banks with position indexes, boolean flags, and on-screen keyboard controls.
' The controls are declared WithEvents, so handlers elsewhere in the partial class can attach to
' them with Handles clauses.
#Region " Imports "

Imports System.Drawing.Image
Imports System.Math
Imports System.Data.OleDb
Imports MelvaLor.Data.Functions
Imports MelvaLor.UI.Forms
Imports MelvaLor.Data.MISC_Funcs
Imports MelvaLor.Globals
Imports Microsoft.Win32
Imports DevComponents.DotNetBar.Keyboard
Imports DevComponents.DotNetBar.SuperGrid
Imports MelvaLor.Forms
Imports VisualHint.SmartFieldPackEditor.DateTimePack
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports TCFingerprint

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Collapsible XPander panel that groups the person's name, address, phone, ID and SSN
    ''' controls.
    ''' </summary>
    Friend WithEvents xCustomer As XPanderControl.XPander
    ''' <summary>
    ''' The optCompany and optIndividual radio buttons form a pair, so checking one unchecks the
    ''' other when both share a parent container.
    ''' </summary>
    Friend WithEvents optCompany As System.Windows.Forms.RadioButton
    Friend WithEvents optIndividual As System.Windows.Forms.RadioButton
    Friend WithEvents txtCustFirst As System.Windows.Forms.TextBox
    Friend WithEvents btnFingerprint As System.Windows.Forms.Button
    Friend WithEvents cboIDType As System.Windows.Forms.ComboBox
    Friend WithEvents btnShowPicture As System.Windows.Forms.Button
    Friend WithEvents btnTakePicture As System.Windows.Forms.Button
    Friend WithEvents lblIDNo As System.Windows.Forms.Label
    Friend WithEvents lblSSN As System.Windows.Forms.Label
    Friend WithEvents txtIDNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSSN As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCustWork As System.Windows.Forms.TextBox
    Friend WithEvents txtCustPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtCustZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCustST As System.Windows.Forms.TextBox
    Friend WithEvents txtCustCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCustAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustLast As System.Windows.Forms.TextBox
    Friend WithEvents txtCustMI As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' Second XPander panel holding the company address and phone fields, with buttons to find,
    ''' add, step to the next, clear and delete a company.
    ''' </summary>
    Friend WithEvents xCompany As XPanderControl.XPander
    Friend WithEvents btnFindCompany As System.Windows.Forms.Button
    Friend WithEvents cboTable As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDelCompany As System.Windows.Forms.Button
    Friend WithEvents btnClearCompany As System.Windows.Forms.Button
    Friend WithEvents btnNextCompany As System.Windows.Forms.Button
    Friend WithEvents btnNewCompany As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblMakerName As System.Windows.Forms.Label
    Friend WithEvents txtCompanyFax As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyST As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyAdd2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Balloon-style tooltip component shared by the form, declared WithEvents like the controls.
    ''' </summary>
    Friend WithEvents TT As BalloonToolTips


#Region "Globals"
    'DEFINE GLOBALS
    Public strCurCustomerID As String
    ''' <summary>
    ''' Image fields start as Nothing until assigned; Image is IDisposable, so a replaced image is
    ''' not released until it is disposed.
    ''' </summary>
    Private CustPicture As Image
    Private AddImage1 As Image
    Private Fingerprint As Image
    ''' <summary>
    ''' Boolean state flags default to False when the form is created.
    ''' </summary>
    Private bSetDefaults As Boolean
    ''' <summary>
    ''' This is distinct from the public Customer field even though both hold a
    ''' ZaldaLia.Customer.
    ''' </summary>
    Private oCustomer As ZaldaLia.Customer
    Private bInternal As Boolean
    Private bInNewBankAdd As Boolean
    Private bMAGRead As Boolean
    Private OFACVerified As Boolean

    ''' <summary>
    ''' Two separate on-screen keyboard instances, one full keyboard and one numeric pad;
    ''' keyboardQuadrant is an Integer that starts at 0.
    ''' </summary>
    Private virtualKeyboard As KeyboardControl
    Private virtualNumPad As KeyboardControl
    Private keyboardQuadrant As Integer
    ''' <summary>
    ''' Dim at class level makes this field Private, the same as the explicitly Private fields
    ''' around it.
    ''' </summary>
    Dim CheckMaker As ZaldaLia.Company
#End Region

#Region " Properties "
    ''' <summary>
    ''' Public, so code outside the form can set or read this customer object directly.
    ''' </summary>
    Public Customer As ZaldaLia.Customer
    Private Bank As ZaldaLia.Bank
    Private Company As ZaldaLia.Company
    Private CustBank As ZaldaLia.CustomerBanks
    ''' <summary>
    ''' Untyped ArrayLists, so items come back as Object and must be cast to their real type;
    ''' CurrentCompany and CurrentBank are integer positions that start at 0.
    ''' </summary>
    Private MultiCompanies As ArrayList
    Private MultiBanks As ArrayList
    Private CurrentCompany As Integer
    Private CurrentBank As Integer

    ''' <summary>
    ''' Starts as False like the other boolean flags; strFIR starts as Nothing until a value is
    ''' assigned.
    ''' </summary>
    Private bChangeConductor As Boolean
    Private strFIR As String 'Fingerprint image
#End Region

End Class
'End of frmCustomers class.


''End of Namespace statement.
