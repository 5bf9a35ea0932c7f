' Declares the fields and disposal logic for a Windows Forms search window. The fields are its
' labels, text boxes, check boxes, link labels, expandable panels, tooltip and help provider.
' Every control field is declared Friend WithEvents, so any handler with a Handles clause for that
' field detaches from the old instance and attaches to the new one whenever the field is assigned.
' Dispose releases the component container before handing off to the base form. Two plain fields,
' a selected-column index and a public XObjects reference, carry state for the rest of the class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSearch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A true disposing flag means an explicit Dispose call, while false means finalization,
        ' when other managed objects may already be gone. So the container is touched only in the
        ' first case, and the Nothing check covers a form that never created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs for both values of disposing so the Form still releases its own
        ' handle and child controls. Skipping it would leak them even after components was cleaned
        ' up.
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because the field is WithEvents, replacing the panel list moves any Handles-clause event
    ''' wiring to the new instance rather than leaving it on the old one.
    ''' </summary>
    Friend WithEvents XPanderList1 As XPanderControl.XPanderList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' Like the other controls here, this text box is Friend, so code elsewhere in the same
    ''' assembly can read or set it directly.
    ''' </summary>
    Friend WithEvents txtBankMemo As System.Windows.Forms.TextBox
    Friend WithEvents chkOrphaned As System.Windows.Forms.CheckBox
    Friend WithEvents ctxMnuDeleteCompany As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkIncludeDeleted As System.Windows.Forms.CheckBox
    Friend WithEvents tt1 As System.Windows.Forms.ToolTip
    Friend WithEvents lnkOfficers As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkVehicles As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkReferences As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEmployers As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCoApplicants As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The vehicle and loan panels each pair with a same-named link label declared nearby. Only the
    ''' field declarations are present, so any link between them rests on code that assigns or
    ''' handles these fields.
    ''' </summary>
    Friend WithEvents xVehicle As XPanderControl.XPander
    Friend WithEvents txtMake As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents XPander2 As XPanderControl.XPander
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtVIN As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents lnkLoans As System.Windows.Forms.LinkLabel
    Friend WithEvents xLoans As XPanderControl.XPander
    Friend WithEvents txtBankAccountNo As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents XPander3 As XPanderControl.XPander
    Friend WithEvents txtLoanAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtLoanDate As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtLoanNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label

    ''' <summary>
    ''' This is an Integer field, so it reads 0 until some code assigns it. Code that treats it as a
    ''' column index sees the first column by default.
    ''' </summary>
    Private mIntSelectedCol As Integer

    ''' <summary>
    ''' This public reference starts as Nothing until a caller assigns it. Any member that
    ''' dereferences it before then would raise a NullReferenceException.
    ''' </summary>
    Public xObj As XObjects
End Class
