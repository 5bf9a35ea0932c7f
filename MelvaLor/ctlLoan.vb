' Shows one loan's details and check images for a payment transaction, and can reset that display
' to blank. ClearAll and SetTransactionData both clear the main form's transaction first, then
' either blank every field or fill them from the loan reloaded by UID. ReplaceImage is the only
' place the picture boxes change. It keeps track of which images were loaded from disk so that
' they can be disposed later. bNameChanged records typing in either name box, and leaving that box
' then refreshes the main form's customer list once.
Imports ZaldaLia
Public Class ctlLoan

    Private bNameChanged As Boolean = False
    ''' <summary>
    ''' Holds the front image only when it was loaded from a file and is owned by this control; it
    ''' is Nothing when the shown image came from the loan object.
    ''' </summary>
    Private imgFrontFile As Image = Nothing
    Private imgBackFile As Image = Nothing

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Called on load and by the Clear button; it blanks every field and resets the name-edit flag.
    ''' </summary>
    Public Sub ClearAll()
        frmMelvaLor.ClearTransaction()

        txtFirstName.Text = ""
        txtLastName.Text = ""
        dtDate.Value = Today()

        cboLoanNumber.Items.Clear()
        CurrentLoan = Nothing

        txtLoanPayment.Text = "$0.00"
        txtLatePayment.Text = "$0.00"

        cboPaymentType.SelectedIndex = -1

        txtRefNo.Text = ""

        lblStartDate.Text = "N/A"
        lblEndDate.Text = "N/A"
        lblLoanAmount.Text = "N/A"
        lblCheckNumber.Text = "N/A"
        lblInterestAmount.Text = "N/A"
        lblLoanType.Text = "N/A"
        lblLoanFee.Text = "N/A"
        lblLoanBalance.Text = "(Loan Balance: $0.00)"
        lblLateBalance.Text = "(Late Balance: $0.00)"

        lblImageFrontNone.Visible = True
        lblImageBackNone.Visible = True

        bNameChanged = False

        txtFirstName.Focus()
    End Sub

    Public Sub SetTransactionData(ByVal Loan As Loan)
        frmMelvaLor.ClearTransaction()

        ' Reloads the record by UID, so the screen shows stored values rather than those of the
        ' instance passed in.
        Loan = Loan.GetLoan(Loan.UID)

        txtFirstName.Text = Loan.Customer.FirstName
        txtLastName.Text = Loan.Customer.LastName
        dtDate.Value = Today()

        cboLoanNumber.Items.Clear()

        txtLoanPayment.Text = Loan.TotalLoanRepayment

        txtLatePayment.Text = "$0.00"

        cboPaymentType.SelectedIndex = -1

        txtRefNo.Text = ""

        lblStartDate.Text = Loan.LoanDate
        lblEndDate.Text = Loan.EndDate
        lblLoanAmount.Text = Loan.LoanAmount.ToString("C2")
        lblCheckNumber.Text = Loan.BankCheckNo
        lblInterestAmount.Text = FormatCurrencyOrPercent(Loan.InterestCharge, 3)
        ' Enum names become labels by swapping underscores for spaces; a member named A_B shows as
        ' "A B".
        lblLoanType.Text = Loan.LoanType.ToString.Replace("_", " ")
        lblLoanFee.Text = FormatCurrencyOrPercent(Loan.LoanFee, 3)
        lblLoanBalance.Text = "(Loan Balance: " & Loan.TotalLoanRepayment.ToString("C2") & ")"
        lblLateBalance.Text = "(Late Balance: $0.00)"

        If Not IsNothing(Loan.CheckImageS1) Then
            ReplaceImage(picFront, imgFrontFile, Loan.CheckImageS1, False)
            lblImageFrontNone.Visible = False
        Else
            lblImageFrontNone.Visible = True
        End If
        ' When the setting is 1 and the backup flag is set, an existing file at the stored path
        ' replaces the in-memory image and is marked as owned.
        If My.Settings.ImageStoringType = 1 And My.Settings.BackupFSIncludeCheckRecords Then
            If Loan.CheckImageS1Path <> "" Then
                If IO.File.Exists(Loan.CheckImageS1Path) Then
                    ReplaceImage(picFront, imgFrontFile, LoadImageFile(Loan.CheckImageS1Path), True)
                    lblImageFrontNone.Visible = False
                End If
            End If
        End If

        If Not IsNothing(Loan.CheckImageS2) Then
            ReplaceImage(picBack, imgBackFile, Loan.CheckImageS2, False)
            lblImageBackNone.Visible = False
        Else
            lblImageBackNone.Visible = True
        End If
        If My.Settings.ImageStoringType = 1 And My.Settings.BackupFSIncludeCheckRecords Then
            If Loan.CheckImageS2Path <> "" Then
                If IO.File.Exists(Loan.CheckImageS2Path) Then
                    ReplaceImage(picBack, imgBackFile, LoadImageFile(Loan.CheckImageS2Path), True)
                    lblImageBackNone.Visible = False
                End If
            End If
        End If
        ' Reset after filling the names so a later Leave doesn't refresh the customer list for the
        ' loan just loaded.
        bNameChanged = False

        txtFirstName.Focus()
    End Sub

    ''' <summary>
    ''' Copies the image into a new Bitmap so the stream and source image can be closed without
    ''' invalidating the result, which releases the file.
    ''' </summary>
    Private Function LoadImageFile(ByVal sPath As String) As Image
        Using fs As New IO.FileStream(sPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            Using img As Image = Image.FromStream(fs)
                Return New Bitmap(img)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Example: a file image is on the front and the next loan carries only CheckImageS1; the file
    ''' bitmap is disposed and imgFile becomes Nothing, while loan images are never disposed here.
    ''' </summary>
    Private Sub ReplaceImage(ByVal pic As PictureBox, ByRef imgFile As Image, ByVal img As Image, ByVal bFromFile As Boolean)
        Dim imgOld As Image = imgFile
        pic.Image = img
        imgFile = If(bFromFile, img, Nothing)
        If imgOld IsNot Nothing AndAlso imgOld IsNot img Then imgOld.Dispose()
    End Sub

    ''' <summary>
    ''' Handles both name boxes, and refreshes only after typing; errors are logged rather than
    ''' raised.
    ''' </summary>
    Private Sub txtFirstName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.Leave, txtLastName.Leave
        Try
            If bNameChanged = True Then
                frmMelvaLor.GetCustomerList()
                bNameChanged = False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress, txtLastName.KeyPress
        ' Tab and Enter are ignored, so moving through the boxes without typing triggers no
        ' refresh.
        If e.KeyChar <> ControlChars.Tab And e.KeyChar <> ControlChars.Cr Then
            bNameChanged = True
        End If
    End Sub

    Private Sub ctlLoan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearAll()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearAll()

        txtFirstName.Focus()
    End Sub

    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged

    End Sub
End Class
