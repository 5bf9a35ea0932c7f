' Declares part of the frmFastCash form, bringing in the namespaces it uses and holding
' event-raising fields for ribbon menu buttons, an RFID component and embedded panel controls.
Imports System.Data.SqlClient
Imports MelvaLor.Data
Imports Microsoft.Win32
Imports TCProcessor
Imports TCDebug
Imports TCFileGrabber
Imports TelvoMex
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Wizard
Imports GXAPI
Imports PeldaLinAPI
Imports TCDevices
Imports TCLoanLib
Imports TCPictureTaking
Imports TCRFID
Imports CheckGuardAPI
Imports TCTips
Imports TCBarcode
Imports TCVideo.Forms
Imports TCLoyalty
Imports TCLoyaltyBase
Imports MelvaLor.POS

Partial Public Class frmFastCash
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Declared WithEvents, so assigning a new ButtonItem moves any Handles-bound handlers from the
    ''' old instance to the new one.
    ''' </summary>
    Private WithEvents mnuRestartSQLServer As DevComponents.DotNetBar.ButtonItem
    Private WithEvents mnuReIndexDatabase As DevComponents.DotNetBar.ButtonItem

#Region "Misc Objects"
    Private WithEvents RFID As TCRFID.TCRFID
    ''' <summary>
    ''' These panel fields are Public, unlike RFID, so code outside the form can reach them.
    ''' </summary>
    Public WithEvents frmMicroPOS As ctlMicroPOS
    Public WithEvents frmMiniPOS As ctlMiniPOS
    Public WithEvents frmReports As ctlPrintReports
    Public WithEvents frmGold As ctlGoldXChange
#End Region

End Class
