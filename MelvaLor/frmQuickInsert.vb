' A data-entry form records one check at a time, keyed by hand or filled from a scanner read. A
' scan parses the MICR line and hands it to CatchCheckRead, which fills the check fields and looks
' up the bank name by routing number. The Add button runs Validation, then SaveChanges, and calls
' ClearAll only when the save succeeds, so a failed save leaves the entry on screen. Load fills
' the status list, and Activated and FormClosed keep the shared frmActive name current.
Imports System.Data.Odbc
Public Class frmQuickInsert

    ''' <summary>
    ''' Public so a scan result can be pushed into the form. The four check fields are overwritten,
    ''' but txtBankName changes only when a bank matches, so it can still hold the previous name.
    ''' </summary>
    Public Sub CatchCheckRead(ByVal CheckInfo As TCReader.CheckInfo)

        txtRoutingNo.Text = CheckInfo.RoutingNumber
        txtAcctNo.Text = CheckInfo.AccountNumber
        txtCheckNo.Text = CheckInfo.CheckNumber
        txtCheckAmount.Text = CheckInfo.CheckAmount

        ' Search for matching Bank Routing #
        Dim bank As ZaldaLia.Bank = New ZaldaLia.Bank(mdlMain.DataObject)
        bank.RoutingNo = CheckInfo.RoutingNumber
        ' Only the first match is used, and an empty result leaves the bank name field as it was.
        Dim banks() As ZaldaLia.Bank = bank.Find()
        If banks.Length > 0 Then
            txtBankName.Text = banks(0).BankName
        End If

    End Sub

    ''' <summary>
    ''' Prepares the form for the next check after a save: the date becomes GetToday and the status
    ''' goes back to index 0. That index exists because Load adds one item before any save can run.
    ''' </summary>
    Private Sub ClearAll()
        txtRoutingNo.ResetText()
        txtAcctNo.ResetText()
        txtBankName.ResetText()
        txtCheckNo.ResetText()
        txtCheckDate.Value = GetToday()
        txtCheckAmount.ResetText()
        cboCheckStatus.SelectedIndex = 0
        txtCompanyName.ResetText()
        txtCustomerName.ResetText()
        txtNotes.ResetText()
        txtRoutingNo.Focus()
    End Sub


    ''' <summary>
    ''' Fields are checked in screen order, and the first empty one (after trimming) stops the
    ''' check, shows a message and takes the focus. Only emptiness is tested here; whether the
    ''' number and amount parse is left to SaveChanges.
    ''' </summary>
    Private Function Validation() As Boolean

        If txtRoutingNo.Text.Trim = "" Then
            MessageBox.Show("Invalid Routing Number", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtRoutingNo.Focus()
            Return False
        End If

        If txtAcctNo.Text.Trim = "" Then
            MessageBox.Show("Invalid Account Number", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtAcctNo.Focus()
            Return False
        End If

        If txtBankName.Text.Trim = "" Then
            MessageBox.Show("Invalid Bank Name", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtBankName.Focus()
            Return False
        End If

        If txtCheckNo.Text.Trim = "" Then
            MessageBox.Show("Invalid Check Number", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCheckNo.Focus()
            Return False
        End If

        If txtCheckAmount.Text.Trim = "" Then
            MessageBox.Show("Invalid Check Amount", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCheckAmount.Focus()
            Return False
        End If

        If cboCheckStatus.SelectedIndex = -1 Then
            MessageBox.Show("Invalid Check Status", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboCheckStatus.Focus()
            Return False
        End If

        If txtCompanyName.Text.Trim = "" Then
            MessageBox.Show("Invalid Company Name", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCompanyName.Focus()
            Return False
        End If

        If txtCustomerName.Text.Trim = "" Then
            MessageBox.Show("Invalid Customer Name", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCustomerName.Focus()
            Return False
        End If

        If Not IsDate(txtCheckDate.Value) Then
            MessageBox.Show("Invalid Date", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCheckDate.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True only if AddNew returns without throwing. Any exception, including a Convert
    ''' failure on badly typed text, is logged, shown and turned into False.
    ''' </summary>
    Private Function SaveChanges() As Boolean

        Try

            Dim checkRecord As ZaldaLia.CheckRecord = New ZaldaLia.CheckRecord(mdlMain.DataObject)
            checkRecord.RoutingNo = txtRoutingNo.Text
            checkRecord.AccountNo = txtAcctNo.Text
            checkRecord.BankName = txtBankName.Text
            ' Text such as "00123" becomes 123, so leading zeros are dropped, and non-numeric text
            ' throws into the Catch below.
            checkRecord.CheckNo = Convert.ToInt64(txtCheckNo.Text)
            checkRecord.CheckDate = txtCheckDate.Value
            ' Parsing follows the current culture, so "125.50" gives 125.5 where the period is the
            ' decimal separator.
            checkRecord.CheckAmount = Convert.ToDouble(txtCheckAmount.Text)

            ' Items are added as StatusTypes values, so the text is the enum name: BadCheck is
            ' an alias of Bad and shows as "Bad". Any other text leaves CurrentStatus unassigned here.
            Select Case cboCheckStatus.Text.ToLower()

                Case "pending"
                    checkRecord.CurrentStatus = ZaldaLia.CheckRecord.StatusTypes.Pending

                Case "bad_check", "badcheck", "bad"
                    checkRecord.CurrentStatus = ZaldaLia.CheckRecord.StatusTypes.BadCheck

            End Select

            checkRecord.CompanyName = txtCompanyName.Text
            checkRecord.CustomerName = txtCustomerName.Text
            ' The store UID gets a "QI-" prefix, so UID 7 gives "QI-7".
            checkRecord.LocationID = "QI-" & mdlMain.StoreLocation.UID
            checkRecord.UserID = mdlMain.UserSecurity.UserName
            checkRecord.DummyMode = mdlMain.StoreLocation.DummyMode
            checkRecord.Notes = txtNotes.Text
            checkRecord.Uploaded = False

            checkRecord.AddNew()

            Return True

        Catch ex As Exception
            LogError(ex)
            MessageBox.Show(ex.Message, "MelvaLor Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' SaveChanges catches its own errors, so this outer handler covers exceptions thrown by
    ''' Validation or ClearAll.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try

            If Validation() Then
                If SaveChanges() Then
                    ClearAll()
                End If
            End If

        Catch ex As System.Exception
            LogError(ex)
            MessageBox.Show(ex.Message, "MelvaLor Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmQuickInsert_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' frmActive holds the Name of the form currently active, and FormClosed empties it again
        ' after saving the theme.
        frmActive = Me.Name
    End Sub

    Private Sub frmQuickInsert_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveTheme(Me)
        frmActive = ""
    End Sub

    Private Sub frmQuickInsert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The enum value itself is added, so the list shows its name, and selecting index 0 means
        ' the status check in Validation passes without user input.
        cboCheckStatus.Items.Add(ZaldaLia.CheckRecord.StatusTypes.BadCheck)
        cboCheckStatus.SelectedIndex = 0
        ' The scan button shows only when ExcellaSTXPresent is true.
        btnScanCheck.Visible = ExcellaSTXPresent
        SetTheme(Me, CharacterCasing.Upper, MyTheme, False)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnScanCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanCheck.Click
        ' A read happens only when the configured port name contains "STX" or "ImageSafe";
        ' otherwise the click does nothing.
        If My.Settings.RS232Port.Contains("STX") Or My.Settings.RS232Port.Contains("ImageSafe") Then
            Dim CheckData As ZaldaLia.CheckReader = ChkReader.ProcessDocument
            ' A failed read or an unsuccessful MICR parse leaves the form untouched and shows no
            ' message.
            If CheckData.Result = ZaldaLia.CheckReader.Results.Success Then
                Dim CheckInfo As TCReader.CheckInfo = ParseMICRString(Me, CheckData.MICRData.RawMICRData)
                If CheckInfo.ReadStatus = TCReader.ReadStatus.Successful Then
                    ' Load the data into the screen
                    CatchCheckRead(CheckInfo)
                End If
            End If
        End If
    End Sub

End Class
