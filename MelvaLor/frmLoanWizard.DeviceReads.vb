' Handles reads from card, barcode, RFID and check devices on the loan wizard form. Successful
' stripe and barcode reads go to SetMagInfo. An RFID read is claimed for the customer being
' entered once the user confirms. A check read fills the bank fields only when its routing number
' matches a stored bank. Each handler logs exceptions with LogError instead of letting them
' escape.
Imports ZaldaLia

Partial Public Class frmLoanWizard
    Inherits System.Windows.Forms.Form

    Private WithEvents TCFingerprint As TCFingerprint.TCFingerprint

#Region " Event Subs "
    Public Sub CatchMAGRead(ByVal MAGInfo As TCReader.MagInfo)
        Try
            If MAGInfo.ReadStatus = TCReader.ReadStatus.Success Then
                SetMagInfo(MAGInfo)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Public Sub CatchBarCodeRead(ByVal BarInfo As TCReader.BarCodeInfo)
        Try
            If BarInfo.ReadStatus = TCReader.ReadStatus.Success Then
                ' Barcode data is passed to SetMagInfo just like stripe data, and failed reads are
                ' silently ignored.
                SetMagInfo(BarInfo)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
	Public Sub CatchRFIDRead(ByVal RFID As String)
		Try
			Dim objNewCustomer As New Customer(DataObject)
			Dim customers As Customer()
			Dim result As MsgBoxResult
			result = CType(MessageBox.Show("Do you wish to assign this RFID card to this customer?", "Assign New RFID Card?", MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
			If result = MsgBoxResult.No Then Return
			objNewCustomer.RFID = RFID

			' The search criteria are only the RFID on a blank Customer, so any result means
			' another customer already holds the card, and only the first result is offered for
			' release.
			customers = objNewCustomer.FindNoImages()
			If customers.Length > 0 Then
				result = CType(MessageBox.Show("Another customer has already been assigned this RFID card." & ControlChars.CrLf & ControlChars.CrLf & _
																				"Do you want to remove this RFID card from " & customers(0).FirstName & _
																				 " " & customers(0).LastName & "?", "Duplicate RFID Card", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2), MsgBoxResult)
				' Declining, which is the default button, leaves the old holder and strRFID
				' unchanged.
				If result = MsgBoxResult.No Then Return
				customers(0).RFID = ""
				customers(0).Update()
			End If
			' The card is only kept in strRFID here, and no record is saved for it in this method.
			strRFID = RFID
			MessageBox.Show("RFID card successfully assigned new customer", "RFID Card Assigned", MessageBoxButtons.OK, MessageBoxIcon.Information)

		Catch ex As Exception
			LogError(ex)
		End Try
	End Sub
    Public Sub CatchCheckRead(ByVal CheckInfo As TCReader.CheckInfo)
        Try

            Dim objBank As New Bank(DataObject)
            Dim banks As Bank()

            objBank.RoutingNo = CheckInfo.RoutingNumber
            banks = objBank.Find()

            ' An unknown routing number leaves every check field untouched, and with several
            ' matches the first bank's UID is used.
            If banks.Length > 0 Then
                txtBankRoutingNo.Text = CheckInfo.RoutingNumber
                txtBankAccountNo.Text = CheckInfo.AccountNumber
                txtBankCheckNo.Text = CheckInfo.CheckNumber
                SetBank(banks(0).UID)
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region


End Class
