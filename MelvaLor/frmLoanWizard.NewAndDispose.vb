' Holds the loan wizard form's state fields and its construction and teardown; Dispose frees the
' components container, then the base form.
Imports MelvaLor.Validations
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmLoanWizard
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    ' Primary Collections
    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so its length can be read before any reference
    ''' is added.
    ''' </summary>
    Public References() As ZaldaLia.LoanReference = New ZaldaLia.LoanReference() {}

    Public MinimumMode As Boolean = False
    Public AllowCustomerNameOverride As Boolean = False

    Private bInternal As Boolean = False

    Private bCustomerCancel As Boolean = False
    Private bTookPicture As Boolean = False
    Private bScannedID As Boolean = False
    Private bFingerPrint As Boolean = False

    Private iDevice As Integer = 0
    Private strRFID As String = ""
    Private bMAGRead As Boolean = False

    Private OFACVerified As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent must run first so designer controls exist before other form code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are freed only on explicit disposal, and the container may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base form still disposes if freeing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
