' Declares, as one part of the partial frmSetup form class, the setup form's controls and its
' private working state. The controls are DotNetBar validators, check boxes, buttons, labels, a
' picture box, a combo box, text boxes and a super tooltip. Each control is declared Friend
' WithEvents, so methods with Handles clauses bind to its events, and assigning a new instance to
' the field moves those bindings to it. The private fields hold the current location, the array of
' all locations, the selected list view column index and several flags that any member of the
' class can read or change.
Imports DevComponents.DotNetBar
Imports Microsoft.Win32

Imports MelvaLor.ZaldaLia.Utilities
Imports MelvaLor.PeldaLin
Imports MelvaLor.TCExtensionClasses
Imports MelvaLor.GlobalSettings
Imports MelvaLor.TCProductBase
Imports MelvaLor.TCLocationBase
Imports System.Net.Sockets
Imports MelvaLor.TCCheck21
Imports MelvaLor.TrueImageViewing_TLB
Imports System.Windows.Forms.MessageBoxButtons
Imports DevComponents.DotNetBar.Controls
Imports System.Data.Odbc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSetup
  Inherits System.Windows.Forms.Form

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' The validators are not declared in the order of their numeric suffixes, so find each one by
  ''' its full name rather than by its position in this list.
  ''' </summary>
  Friend WithEvents RegularExpressionValidator3 As DevComponents.DotNetBar.Validator.RegularExpressionValidator
  Friend WithEvents RequiredFieldValidator5 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
  Friend WithEvents RequiredFieldValidator7 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
  Friend WithEvents RegularExpressionValidator4 As DevComponents.DotNetBar.Validator.RegularExpressionValidator
  Friend WithEvents RequiredFieldValidator11 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
  Friend WithEvents RequiredFieldValidator10 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
  Friend WithEvents RequiredFieldValidator9 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
  Friend WithEvents RequiredFieldValidator8 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
  Friend WithEvents chkAlwaysSelectOfficer As System.Windows.Forms.CheckBox
  Friend WithEvents btnClearLogo As System.Windows.Forms.Button
  Friend WithEvents btnBrowseLogo As System.Windows.Forms.Button
  Friend WithEvents Label90 As System.Windows.Forms.Label
  Friend WithEvents picLogo As System.Windows.Forms.PictureBox
  Friend WithEvents chkAlwaysSelectCompany As System.Windows.Forms.CheckBox
  Friend WithEvents chkDoNotDisplayCheckImage As System.Windows.Forms.CheckBox
  Friend WithEvents RequiredFieldValidator6 As DevComponents.DotNetBar.Validator.RequiredFieldValidator
  Friend WithEvents lnkRefreshCheckGuard As System.Windows.Forms.LinkLabel
  Friend WithEvents chkTouchScreen As System.Windows.Forms.CheckBox
  Friend WithEvents chkIncludeNumbersOnKeyboard As System.Windows.Forms.CheckBox
  Friend WithEvents chkUseNCC As System.Windows.Forms.CheckBox
  Friend WithEvents chkDisableOFAC As System.Windows.Forms.CheckBox
  Friend WithEvents chkDocScannerUI As System.Windows.Forms.CheckBox
  Friend WithEvents Label92 As System.Windows.Forms.Label
  Friend WithEvents cboDocScanner As System.Windows.Forms.ComboBox
  Friend WithEvents txtFinCENTIN As System.Windows.Forms.TextBox
  Friend WithEvents Label93 As System.Windows.Forms.Label
  Friend WithEvents chkCheck21TestMode As System.Windows.Forms.CheckBox
  Friend WithEvents txtCurrencySymbol As System.Windows.Forms.TextBox
  Friend WithEvents Label94 As System.Windows.Forms.Label
  Friend WithEvents txtFinCENTCC As System.Windows.Forms.TextBox
  Friend WithEvents Label95 As System.Windows.Forms.Label
  ''' <summary>
  ''' One SuperTooltip component can give rich tooltips to many controls on the form, so this single
  ''' field can serve several controls.
  ''' </summary>
  Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip

#Region "Member Declarations"

    ' Holds a reference to the location we are working with
    Private CurrentLocation As ZaldaLia.Location
    ''' <summary>
    ''' As a Boolean field with no initializer it starts as False until code in the class sets it.
    ''' </summary>
    Private bCheckConnection As Boolean
    ' Index of the selected column in the listview
    Private mIntSelectedCol As Integer = -1
    ' All locations
    Private Locations() As ZaldaLia.Location
    ''' <summary>
    ''' This flag also starts as False, because it has no initializer.
    ''' </summary>
    Private Internal As Boolean
    ''' <summary>
    ''' At class level, Dim declares a Private field. Being a Long, it holds a 64-bit integer and
    ''' starts at 0.
    ''' </summary>
    Dim mTempSystemAccess As Long
#End Region

End Class
