' Builds and tears down the loan customer form: the constructor runs the designer's
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up. It also declares form-level fields, which start as an empty array or False.
Option Strict Off
Option Explicit On

Imports MelvaLor.Classes.Validation
Imports MelvaLor.Drivers.Fingerprint
Imports MelvaLor.Drivers.MagneticCardReader
Imports MelvaLor.Drivers.Check21
Imports System.Math
Imports ZaldaLia.Enums
Imports ZaldaLia.Exceptions
Imports ZaldaLia.Data
Imports ZaldaLia.Managers
Imports System.Collections.Generic
Imports MelvaLor.Drivers.SmartField
Imports MelvaLor.Classes
Imports MelvaLor.Classes.Settings
Imports TCProcessor
Imports MelvaLor.Classes.NCR
Imports MelvaLor.Classes.PaymentProcessing
Imports MelvaLor.Classes.VELLEREL
Imports MelvaLor.Classes.Check21
Imports TCExtensionClasses
Imports MelvaLor.POS
Imports TCVideo
Imports MelvaLor.Classes.MoneyCard

Partial Public Class frmLoanCustomers
    Inherits DevComponents.DotNetBar.OfficeForm

    'Required by the Windows Form Designer

    Public References As ZaldaLia.LoanReference() = New ZaldaLia.LoanReference() {}

    Public AllowCustomerNameOverride As Boolean = False

    Dim bCustomerCancel As Boolean = False
    Dim bMAGRead As Boolean = False

    Dim OFACVerified As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's Dispose run even if releasing the component container
        ' throws.
        Try
            ' When disposing is False, the component container is left alone and only the base
            ' cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
