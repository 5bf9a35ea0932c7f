' Holds the setup form's constructor and four helpers, none of which calls another. LockScreen
' disables device, backup, location, database, favorites and fingerprint settings and hides two
' tabs for users outside the Windows Administrator role. ClearLocation blanks the location fields
' and restores the location-dependent options to fixed defaults. LoadLocations fills the shared
' Locations array and sizes LocationSwitcher to it. TestDBConnection and TestConnection both build
' login details from the database controls; only TestDBConnection also checks the network licence
' and records the result in bCheckConnection and mTempSystemAccess.
#Region " Imports "
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports MelvaLor.mdlMain
Imports MelvaLor.Gui
Imports Microsoft.PointOfService
Imports MelvaLor.Global_Variables

#End Region

#Region " Class frmSetup "

Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

#Region " Variables and Types "

#End Region

#Region " Constructor "

    ''' <summary>
    ''' bCheckConnection starts True, meaning the connection is still untested; TestDBConnection
    ''' sets it False only after a successful test.
    ''' </summary>
    Public Sub New()
        bCheckConnection = True
        Internal = False
        InitializeComponent()
    End Sub

#End Region

#Region " Methods "

    Private Sub LockScreen()
        ' Members of the Administrator role skip the whole block, so they keep every control as it
        ' was designed.
        Try
            'If the user is not in the Administrator group, disable options to make any changes.
            If Not My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) Then
                ' Each control is disabled rather than hidden, so its loaded value stays visible
                ' but cannot be edited.
                chkCheckUpdates.Enabled = False

                'Devices
                chkScanner.Enabled = False
                cboCOMPort.Enabled = False
                chkNetworkMode.Enabled = False
                lblDrawerCount.Enabled = False
                txtDrawerCount.Enabled = False
                lblBioServer.Enabled = False
                txtBioServer.Enabled = False
                lblBioPort.Enabled = False
                txtBioPort.Enabled = False
                lblBioProvider.Enabled = False
                cboBioProvider.Enabled = False
                lblUseBio.Enabled = False
                cboUseBio.Enabled = False

                'Backup
                lblBackupPath.Enabled = False
                btnLocateBackupDir.Enabled = False
                optXMLBackup.Enabled = False
                optFileBackup.Enabled = False

                '--- Location ---------------
                chkMyLocation.Enabled = False
                lblLocalIP.Enabled = False
                lblPublicIP.Enabled = False

                '--- DB/Network --------------
                lblDBServer.Enabled = False
                txtDBServer.Enabled = False
                optDBMySQL.Enabled = False
                optDBOracle.Enabled = False
                optDBv2000.Enabled = False
                optDBv2008.Enabled = False
                chkUseTrusted.Enabled = False
                lblDBName.Enabled = False
                txtDBName.Enabled = False
                lblDBUserName.Enabled = False
                txtDBUserName.Enabled = False
                lblDBPassword.Enabled = False
                txtDBPassword.Enabled = False
                lblDBPort.Enabled = False
                txtDBPort.Enabled = False
                btnCreateDatabase.Enabled = False
                btnAttachDB.Enabled = False
                btnClearDatabase.Enabled = False

                'Remove the tabs with sensitive data
                TabControl1.TabPages.Remove(tbPrinters)
                TabControl1.TabPages.Remove(tbCheckService)

                '--- Favorites ---------------
                chkDisplayFavorites.Enabled = False
                lblFavoritesPath.Enabled = False
                btnLocateFavoritesPath.Enabled = False

                '--- Fingerprinting ----------
                chkGetFingerprintForEachCheck.Enabled = False
                txtMinimumFingerprintAmountToPrintOnCheck.Enabled = False
                chkSuperimposeFingerprint.Enabled = False
                cboSuperimposeSide.Enabled = False

                '---- Admin Access Message
                lblAdminMode.Visible = True

                Exit Sub
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub ClearLocation()
        ' Any exception while resetting is logged and swallowed, so controls after the failing one
        ' keep their old values.
        Try
            txtStoreNo.ResetText()
            txtCompanyName.ResetText()
            txtAddress.ResetText()
            txtCity.ResetText()
            txtST.ResetText()
            txtZip.ResetText()
            txtPhone.ResetText()
            txtFax.ResetText()
            txtOwner1.ResetText()
            txtOwner2.ResetText()
            txtEmail.ResetText()
            txtEIN.ResetText()
            txtSEIN.ResetText()
            txtFinCENTIN.ResetText()
            txtPermitNo.ResetText()
            ' An index of -1 leaves the business type combo with no selection.
            cboBizType.SelectedIndex = -1
            txtRoutingNo.ResetText()
            txtAcctNo.ResetText()
            txtBankName.ResetText()
            txtBankAddress.ResetText()
            txtBankCity.ResetText()
            txtBankState.ResetText()
            txtBankZip.ResetText()

            'Reset most controls that have no purpose without a valid selected Location
            txtLogonPassword.ResetText()
            chkUseCheckGuard.Checked = False
            txtServiceID.ResetText()
            ' A cleared location gets the default service addresses back, not empty boxes.
            txtServiceURL.Text = "http://checkguard.example/checkguard.asmx"
            txtServiceUserID.ResetText()
            txtServicePassword.ResetText()
            ' Restores the fixed defaults: cached mode, zero drawers, a 7-day window for
            ' multi-check detection and a 1-day window for the company variant.
            optCached.Checked = True
            txtDrawerCount.Value = 0
            chkDummyMode.Checked = False
            chkUseCheck21.Checked = False
            txtCheck21URL.Text = "https://www.checkalt.net/UploadWeb/Upload.asmx"
            txtCheck21UserID.ResetText()
            txtCheck21Password.ResetText()
            chkCheck21TestMode.Checked = False
            chkAutoDetectMultiChecks.Checked = False
            txtAutoDetectMultiCheckDays.Value = 7
            chkAutoDetectMultiChecksFromCompany.Checked = False
            txtAutoDetectMultiCompanyCheckDays.Value = 1
            chkLogonPassword.Checked = False

            chkMyLocation.Checked = False
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub LoadLocations()
        Try
            ' The Location helper is built on the shared DataObject, so it reads from whichever
            ' database that object is connected to.
            Dim Location As New ZaldaLia.Location(DataObject)
            'Fill the Locations array
            Locations = Location.GetLocations()

            'Determine the number of Locations
            If Locations.Count > 0 Then
                ' The switcher works in zero-based indexes, so 3 locations give a range of 0 to 2,
                ' and position 0 selects the first.
                LocationSwitcher.Maximum = Locations.Length - 1
                LocationSwitcher.Value = 0
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the server answers; only when the chosen database also holds tables does
    ''' it read the corporate bump code and apply the network licence check.
    ''' </summary>
    Private Function TestDBConnection() As Boolean
        Try
            Dim oData As New PeldaLin.PeldaLinHelper, oSecurity As New NortaVia.NortaViaHelper
            Dim dbLogin As PeldaLin.PeldaLinHelper.eLoginInfo = New PeldaLin.PeldaLinHelper.eLoginInfo()

            dbLogin.Server = txtDBServer.Text
            dbLogin.UserName = txtDBUserName.Text
            dbLogin.Password = txtDBPassword.Text
            dbLogin.UseTrustedConnection = chkUseTrusted.Checked

            ' The SQL Server choices first connect to "master", so the server can be tested before
            ' the chosen database exists; the other types use the typed database name and a DSN.
            If optDBv2000.Checked Then
                dbLogin.Database = "master"
                dbLogin.DatabaseType = PeldaLin.PeldaLinHelper.eDataBaseType.SQL2K

                dbLogin.UseDSN = False
            ElseIf optDBv2008.Checked Then
                dbLogin.Database = "master"
                dbLogin.DatabaseType = PeldaLin.PeldaLinHelper.eDataBaseType.SQL2008

                dbLogin.UseDSN = False
            ElseIf optDBOracle.Checked Then
                dbLogin.Database = txtDBName.Text
                dbLogin.DatabaseType = PeldaLin.PeldaLinHelper.eDataBaseType.ORACLE

                dbLogin.UseDSN = True
            ElseIf optDBMySQL.Checked Then
                dbLogin.Database = txtDBName.Text
                dbLogin.DatabaseType = PeldaLin.PeldaLinHelper.eDataBaseType.MYSQL
                ' Only MySQL takes the typed port; Val reads leading digits, so "3306x" gives 3306
                ' and an empty box gives 0.
                dbLogin.ServerPort = CInt(Val(txtDBPort.Text))

                dbLogin.UseDSN = True
            ElseIf optDBSQLite.Checked Then
                dbLogin.Database = txtDBName.Text
                dbLogin.DatabaseType = PeldaLin.PeldaLinHelper.eDataBaseType.SQLITE
                ' If no database option is checked, the database name, type and DSN flag keep the
                ' defaults of a new eLoginInfo.
                dbLogin.ServerPort = 0

                dbLogin.UseDSN = True
            End If

            ' Any typed connection string is passed along for every database type.
            dbLogin.ConnectionString = txtConnectionString.Text

            oData.LoginInfo = dbLogin

            If oData.TestConnection Then
                'connection works so lets pull back the licensed system BumpCode and compare it against what is on the database
                dbLogin.Database = txtDBName.Text
                oData.LoginInfo = dbLogin
                If oData.TestConnection AndAlso oData.GetUserTables.Length > 0 Then
                    ' Only the first row of the Corporate = 1 query is read, and a missing row
                    ' leaves the bump code at 0.
                    Dim oLoc As DataSet = oData.ExecuteDataset(oData.GetConnectionString, "SELECT BumpCode FROM Location WHERE Corporate = 1")
                    Dim lngBumpcode As Long = 0
                    ' A null BumpCode makes CLng throw, which the Catch turns into a False result.
                    If oLoc.Tables(0).Rows.Count > 0 Then lngBumpcode = CLng(oLoc.Tables(0).Rows(0)(0))
                    If Not CheckNetworkDB(txtDBServer.Text, lngBumpcode) Then
                        MessageBox.Show("The server you are trying to connect to is not licensed to be used in a network environment." + vbCrLf + vbCrLf + _
                                        "Please contact CyviNia to learn how to get a network license.", "Database Connection Error", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)

                        ' A failed licence check marks the connection as unchecked again, even
                        ' though the server answered.
                        bCheckConnection = True

                        Return False
                    End If
                    bCheckConnection = False
                    ' The verified bump code is kept in mTempSystemAccess for use after the
                    ' connection is accepted.
                    mTempSystemAccess = lngBumpcode
                    Return True
                End If
                ' When the server answers but the named database does not, or holds no tables yet, this
                ' still returns True and marks the connection as checked, with no licence check and no
                ' bump code stored.
                bCheckConnection = False
                Return True
            Else
                ' No response from the server also marks the connection as unchecked.
                bCheckConnection = True
                Return False
            End If
        Catch ex As Exception
            ' An exception returns False after logging and leaves bCheckConnection as it was.
            LogError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This is a plain connection test against the named database, which must hold tables. It
    ''' does no licence check and leaves bCheckConnection untouched.
    ''' </summary>
    Private Function TestConnection() As Boolean
        ' Unlike TestDBConnection, this targets the named database from the start for every type.
        Try
            Dim oData As New PeldaLin.PeldaLinHelper, oSecurity As New NortaVia.NortaViaHelper
            Dim dbLogin As PeldaLin.PeldaLinHelper.eLoginInfo = New PeldaLin.PeldaLinHelper.eLoginInfo()

            dbLogin.Server = txtDBServer.Text
            dbLogin.Database = txtDBName.Text
            dbLogin.UserName = txtDBUserName.Text
            dbLogin.Password = txtDBPassword.Text

            ' SQL 2008 is the fallback when no database option is checked.
            Dim dbtype As DataBaseType = DataBaseType.SQL2008

            If optDBv2000.Checked Then
                dbtype = DataBaseType.SQL2K
                dbLogin.UseDSN = False
            ElseIf optDBv2008.Checked Then
                dbtype = DataBaseType.SQL2008
                dbLogin.UseDSN = False
            ElseIf optDBOracle.Checked Then
                dbtype = DataBaseType.ORACLE
                dbLogin.UseDSN = True
            ElseIf optDBMySQL.Checked Then
                dbtype = DataBaseType.MYSQL
                dbLogin.UseDSN = True
            ElseIf optDBSQLite.Checked Then
                dbtype = DataBaseType.SQLITE
                dbLogin.UseDSN = True
            End If

            dbLogin.DatabaseType = dbtype
            ' The typed port is sent for every database type, not only MySQL; Val makes an empty
            ' box 0.
            dbLogin.ServerPort = CInt(Val(txtDBPort.Text))

            dbLogin.UseTrustedConnection = chkUseTrusted.Checked
            dbLogin.ConnectionString = txtConnectionString.Text

            oData.LoginInfo = dbLogin
            oData.LoginInfo = dbLogin
            ' The database must answer and hold at least one user table; an empty but reachable
            ' database returns False.
            If oData.TestConnection AndAlso oData.GetUserTables.Length > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' After logging, the function falls through without a Return, so Visual Basic returns
            ' the Boolean default, False.
            LogError(ex)
        End Try
    End Function

#End Region

End Class

#End Region
