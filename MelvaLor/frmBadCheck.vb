Public Class frmBadCheck

    Public FromHistory As Boolean
    Private picImage1 As Image
    Private picImage2 As Image
    ' The check whose record a failed save has added already, so a retry adds it only once.
    Private strRecordedCheckUID As String = ""

    Public Sub CatchCheckRead(ByVal CheckInfo As TCReader.CheckInfo)
        Try
            txtBankRoutingNo.Text = CheckInfo.RoutingNumber
            txtAcctNo.Text = CheckInfo.AccountNumber
            txtCheckNo.Text = CheckInfo.CheckNumber
            picImage1 = CheckInfo.CheckImageS1
            picImage2 = CheckInfo.CheckImageS2

            ' LookupCheck is called with no sender, so the scanned numbers are matched at once
            ' without leaving a box.
            DisplayCheckImage(Me, picImage1, picImage2)
            'Lookup the check information automatically
            LookupCheck(Nothing, Nothing)
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    Private Sub ClearAll()
        txtBankRoutingNo.ResetText()
        txtAcctNo.ResetText()
        txtCheckNo.ResetText()
        cboReason.SelectedIndex = -1
        txtComments.ResetText()
        lblCheckInfo.ResetText()
        ' Dropping the images stops the next check from picking up this check's images.
        picImage1 = Nothing
        picImage2 = Nothing
        strRecordedCheckUID = ""
        chkAccept.Checked = False
        txtBankRoutingNo.Focus()
    End Sub

    Public Sub LookupCheck(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBankRoutingNo.Leave, txtAcctNo.Leave, txtCheckNo.Leave
        Try
            Dim oldTrans As ZaldaLia.Transaction() = Nothing
            Dim mySearch As ZaldaLia.Transaction
            Dim strMsg As String
            Dim strResponse As String
            ' Leaving any of the three boxes re-locks the confirmation, so an edit after a match
            ' needs a fresh match before OK or Apply work again.
            chkAccept.Checked = False
            chkAccept.Enabled = False

            If txtBankRoutingNo.Text.Trim <> "" And txtAcctNo.Text.Trim <> "" And txtCheckNo.Text.Trim <> "" Then
                mySearch = New ZaldaLia.Transaction(DataObject)

                mySearch.Bank.RoutingNo = txtBankRoutingNo.Text
                mySearch.CustomerBanks.AccountNumber = txtAcctNo.Text
                ' A non-numeric check number throws here; the catch logs it, and chkAccept stays
                ' disabled because it was turned off above.
                mySearch.Check.CheckNo = Convert.ToInt64(txtCheckNo.Text)
                mySearch.TransDate = Nothing

                oldTrans = mySearch.Find()
                ' Only the first match is used when several transactions share these numbers.
                If oldTrans.Length > 0 Then
                    'Found this check and therefore know the customer identity...display their information
                    strMsg = oldTrans(0).Customer.FirstName + " " + oldTrans(0).Customer.LastName
                    strMsg &= vbNewLine & oldTrans(0).Company.CompanyName
                    strMsg &= vbNewLine & oldTrans(0).Bank.BankName
                    ' Proper case changes only the displayed text, not any stored value.
                    strMsg = StrConv(strMsg, VbStrConv.ProperCase)
                    lblCheckInfo.Text = strMsg
                    chkAccept.Enabled = True
                    'Set the focus to the reason comboe box so tehre is
                    'less of a chance they have used bad data for the 
                    'comments box
                    cboReason.Focus()
                Else
                    strResponse = TranslateText("No check matching that information was found" & _
                                                vbNewLine & _
                                                "Please re-check the information above")
                    MsgBox(strResponse, MsgBoxStyle.Critical)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' OK and Apply are usable only while the customer has been confirmed.
    ''' </summary>
    Private Sub chkAccept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAccept.CheckedChanged
        If chkAccept.Checked = True Then
            btnOK.Enabled = True
            btnApply.Enabled = True
        Else
            btnOK.Enabled = False
            btnApply.Enabled = False
        End If
    End Sub

    Private Sub SaveChanges(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnApply.Click
        Dim tran As ZaldaLia.Transaction
        Try
            Dim sMsg As String
            Dim oldTrans As ZaldaLia.Transaction()
            Dim myCR As ZaldaLia.CheckRecord
            Dim strCheckGuardFile As String
            tran = New ZaldaLia.Transaction(DataObject)
            If cboReason.SelectedIndex = -1 Then
                sMsg = TranslateText("You must select a reason code to process this check as bad")
                MsgBox(sMsg, MsgBoxStyle.Critical)
                cboReason.Focus()
                Return
            ElseIf cboReason.SelectedIndex = 5 And txtComments.Text.Trim = "" Then
                sMsg = TranslateText("You must specificy a comment if selecting a reason code 6 - Other")
                MsgBox(sMsg, MsgBoxStyle.Critical)
                txtComments.Focus()
                Return
            End If

            ' DefaultButton2 makes No the default, so pressing Enter at this prompt does not flag
            ' the check.
            Dim intResponse As Integer = MsgBox(TranslateText("WARNING") + ":" & vbNewLine & _
                                               TranslateText("Completing this action will mark this customer's check as BAD") + "." & vbNewLine & _
                                               TranslateText("Doing so can damage the credibility of this customer, company and/or associated bank") + "." & _
                                               vbNewLine & vbNewLine & _
                                               TranslateText("ARE YOU SURE YOU WISH TO FLAG THIS CHECK AS BAD") + "?" & _
                                               "", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2)

            If intResponse = MsgBoxResult.No Then
                Return
            End If
            tran.Bank.RoutingNo = txtBankRoutingNo.Text
            tran.CustomerBanks.AccountNumber = txtAcctNo.Text
            tran.Check.CheckNo = Convert.ToInt64(txtCheckNo.Text)
            tran.TransDate = Nothing

            ' The check is found again from the current text boxes, so the record follows what is
            ' on screen now, not the earlier lookup.
            oldTrans = tran.Find()
            If oldTrans.Length > 0 Then
                myCR = New ZaldaLia.CheckRecord(DataObject)
                'Too many properties on the transaction class seem to not set correctly, so we're going to manually do this stuff here
                myCR.CheckUID = oldTrans(0).Check.UID
                myCR.AccountNo = txtAcctNo.Text
                myCR.BankName = oldTrans(0).Bank.BankName
                myCR.CheckDate = oldTrans(0).TransDate
                myCR.CheckNo = Convert.ToInt64(txtCheckNo.Text)
                myCR.CheckAmount = oldTrans(0).Check.TransAmount
                myCR.CompanyName = oldTrans(0).Company.CompanyName
                myCR.CurrentStatus = ZaldaLia.CheckRecord.StatusTypes.Bad
                myCR.CustomerName = oldTrans(0).Customer.FirstName.Trim & " " & oldTrans(0).Customer.LastName.Trim
                myCR.LocationID = StoreLocation.UID
                ' Only the reason text goes on the check record; the free comments go in the
                ' transaction note below.
                myCR.Notes = cboReason.Text
                myCR.RoutingNo = txtBankRoutingNo.Text
                myCR.UserID = UserSecurity.UserName
                myCR.DummyMode = StoreLocation.DummyMode
                ' The check record is added before images, status and note are saved; if a later
                ' step throws, the catch leaves the form open and a retry does not add it again.
                If strRecordedCheckUID <> myCR.CheckUID Then
                    myCR.AddNew()
                    strRecordedCheckUID = myCR.CheckUID
                End If

                'We must account for whether we are storing images in file system, and if so, the UNC path gets stored on the DB
                If My.Settings.ImageStoringType = 0 Then 'Store in DB
                    If Not IsNothing(picImage1) Or Not IsNothing(picImage2) Then
                        If Not IsNothing(picImage1) Then
                            oldTrans(0).Check.BadCheckImageS1 = picImage1
                        End If
                        If Not IsNothing(picImage2) Then
                            oldTrans(0).Check.BadCheckImageS2 = picImage2
                        End If
                        'Update only if we changed something
                        oldTrans(0).Check.Update()
                    End If
                Else ' Store in File System
                    'we must account for whether we are expecting to store images with check records
                    'if image records are being stored in the DB, then we already know to save them to the
                    'oldTrans(0).Check property...
                    If My.Settings.BackupFSIncludeCheckRecords = False Then
                        'If we have images, set those but no longer store local file paths
                        If Not IsNothing(picImage1) Then
                            oldTrans(0).Check.BadCheckImageS1 = picImage1
                        End If
                        If Not IsNothing(picImage2) Then
                            oldTrans(0).Check.BadCheckImageS2 = picImage2
                        End If
                        oldTrans(0).Check.Update()
                    Else ' store in file system with check records
                        'we can now save out to file only if images exist
                        'these are "S3" and "S4" for check records as the fronts and backs will be "S1" and "S2"
                        'we'll keep these as Tiff compression to keep with our file types
                        If Not IsNothing(picImage1) Then
                            oldTrans(0).Check.BadCheckImageS1Path = SaveImageToFileStore(ImageTypes.CheckRecord, _
                                                                                           Imaging.ImageFormat.Tiff, _
                                                                                           oldTrans(0), _
                                                                                           picImage1, "S3")
                        End If
                        If Not IsNothing(picImage2) Then
                            oldTrans(0).Check.BadCheckImageS2Path = SaveImageToFileStore(ImageTypes.CheckRecord, _
                                                                                           Imaging.ImageFormat.Tiff, _
                                                                                           oldTrans(0), _
                                                                                           picImage2, "S4")
                        End If
                        'Save all changes that might have occured
                        oldTrans(0).Check.Update()
                    End If
                End If
                'Update the status of the transaction to bad
                oldTrans(0).CurrentStatus = ZaldaLia.Transaction.StatusTypes.Bad
                oldTrans(0).Update()
                'Add a note about why
                oldTrans(0).Note = "[" & GetToday(True) & "] " & vbNewLine & _
                                    cboReason.Text & vbNewLine & _
                                    txtComments.Text.Trim()
                oldTrans(0).AddNote()
                'Write out CheckGuard File
                If InetConnected And WorkingOffline = False Then
                    strCheckGuardFile = IO.Path.Combine(CommonDataPath, "CheckGuard.xml")
                    ProcessCheckGuard(strCheckGuardFile, oldTrans(0), _
                                        oldTrans(0).Customer, _
                                        oldTrans(0).Check, _
                                        oldTrans(0).Bank, _
                                        oldTrans(0).CustomerBanks, _
                                        oldTrans(0).Company, _
                                        oldTrans(0).Note, True)
                End If
                ' Clearing unchecks chkAccept, which disables OK and Apply through its handler.
                ClearAll()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                ' Setting DialogResult closes the form only when it was shown with ShowDialog;
                ' when FromHistory is set it is closed explicitly.
                If FromHistory Then
                    Me.Close()
                End If
            Else
                'This shouldn't happen(never should've been able to switch)
            End If
        Catch ex As Exception
            ' A DialogResult of None keeps a form shown with ShowDialog open after a failure, so
            ' the cashier can retry.
            LogError(ex)
            Me.DialogResult = Windows.Forms.DialogResult.None
        End Try
    End Sub

    Private Sub frmBadCheck_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveTheme(Me)
        frmActive = ""
    End Sub

    Private Sub frmBadCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        frmActive = Me.Name
        ' The scan button shows only when ExcellaSTXPresent is set.
        btnScanCheck.Visible = ExcellaSTXPresent

        ' The position of each reason matters: SaveChanges checks index 5 for "Other".
        cboReason.Items.Add(TranslateText("1 - NSF"))
        cboReason.Items.Add(TranslateText("2 - Stop Payment"))
        cboReason.Items.Add(TranslateText("3 - Forgery"))
        cboReason.Items.Add(TranslateText("4 - Stolen"))
        cboReason.Items.Add(TranslateText("5 - Uncollected Funds"))
        cboReason.Items.Add(TranslateText("6 - Other"))
        XPander1.CaptionText = ""
        SetTheme(Me, CharacterCasing.Upper, False)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmBadCheck_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' The shared frmBadChecks reference is dropped once this form closes.
        frmBadChecks = Nothing
    End Sub

    Private Sub btnScanCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanCheck.Click
        Try
            ' Scanning runs only for port settings naming STX or ImageSafe; other settings do
            ' nothing here.
            If My.Settings.RS232Port.Contains("STX") Or My.Settings.RS232Port.Contains("ImageSafe") Then
                Dim rc As ZaldaLia.CheckReader = ChkReader.ProcessDocument()
                If rc.Result = ZaldaLia.CheckReader.Results.SUCCESS Then
                    Dim ci As TCReader.CheckInfo = ParseMICRString(Me, rc.MICRData.RawMICRData)
                    CatchCheckRead(ci)
                Else
                    'Display the image stuff to the new image boxes 
                    picImage1 = rc.MICRData.ImageS1
                    picImage2 = rc.MICRData.ImageS2

                    DisplayCheckImage(Me, picImage1, picImage2)
                End If
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
