Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Loans in the started program: the loan wizard, the loan customers screen and the loan panel of
''' the main window, with the dialogs they open answered as a clerk would.
''' </summary>
Public Class LoanTests
    Implements IClassFixture(Of StartedProgram), IDisposable
    Private ReadOnly Program As StartedProgram
    Private ReadOnly Main As MelvaLor.frmFastCash
    ''' <summary>
    ''' xUnit builds the StartedProgram fixture before this class, so StartUp has already set
    ''' DataObject when this initializer runs.
    ''' </summary>
    Private ReadOnly Data As PeldaLin.PeldaLinHelper = MelvaLor.mdlMain.DataObject
    ''' <summary>
    ''' A Forms timer ticks on the UI thread, also inside the message loop of a modal ShowDialog,
    ''' which is how it answers dialogs that would otherwise block the test.
    ''' </summary>
    Private WithEvents Answer As New Timer With {.Interval = 20}
    ''' <summary>
    ''' The fixture's own timer cancels every modal form, so it is stopped for each test and
    ''' restarted in Dispose, leaving Answer to choose the replies.
    ''' </summary>
    Private ReadOnly Watchdog As Timer
    ''' <summary>
    ''' Captions of every modal form that Answer_Tick answered, for the tests to assert on.
    ''' </summary>
    Private ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Captions answered No (or Cancel for other forms) instead of the default reply.
    ''' </summary>
    Private ReadOnly AnswerNo As New List(Of String)

    Public Sub New(ByVal program As StartedProgram)
        Me.Program = program
        Assert.True(program.Started)
        Watchdog = program.Watchdog
        Watchdog.Stop()
        Main = MelvaLor.My.MyProject.Forms.frmFastCash
        ' Code that reaches the main window through frmMelvaLor must find this instance.
        MelvaLor.mdlMain.frmMelvaLor = Main
        MelvaLor.mdlMain.DisableShutdownPrompts = True
        If Not Main.Visible Then Main.Show()
        ' Lets the shown window finish loading before the test drives it.
        Application.DoEvents()
        Answer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answer.Stop()
        ' OpenForms is copied with ToArray because disposing a form removes it from that
        ' collection during the loop; disposing the loan screens keeps one test's leftovers out of
        ' the next.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If TypeOf f Is MelvaLor.frmLoanWizard Or TypeOf f Is MelvaLor.frmLoanCustomers Then f.Dispose()
        Next
        Watchdog.Start()
    End Sub

    Private Sub Answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answer.Tick
        ' The copy lets forms close while the loop still runs.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If TypeOf f Is MelvaLor.frmNewError Then
                Program.Errors.Add(CType(f, MelvaLor.frmNewError).txtError.Text)
                f.DialogResult = DialogResult.OK
            ElseIf f.Modal AndAlso Not TypeOf f Is MelvaLor.frmLoanWizard Then
                Messages.Add(f.Text)
                If f.GetType.Name = "MessageBoxForm" AndAlso Not AnswerNo.Contains(f.Text) Then
                    ' Forms of type MessageBoxForm are treated as message boxes: a caption ending
                    ' in ? or the caption OFAC Match gets Yes, any other gets OK; a caption listed
                    ' in AnswerNo gets No, and a modal form that is not a message box gets Cancel.
                    f.DialogResult = If(f.Text.EndsWith("?") OrElse f.Text = "OFAC Match", DialogResult.Yes, DialogResult.OK)
                Else
                    f.DialogResult = If(f.GetType.Name = "MessageBoxForm", DialogResult.No, DialogResult.Cancel)
                End If
            End If
        Next
    End Sub

    Private Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        ' The tests refer to the first value as @p0, as in the customer lookups below.
        Return Data.ExecuteScalar(Data.GetConnectionString, sql, values)
    End Function

    ''' <summary>A wizard on the summary page holding a payday loan of $500 at 15% and a $10 fee over 14 days.</summary>
    Private Function FilledWizard(ByVal First As String, ByVal Last As String, ByVal LoanNumber As String) As MelvaLor.frmLoanWizard
        Dim w As New MelvaLor.frmLoanWizard
        w.Show()
        Application.DoEvents()
        w.txtCustFirstName.Text = First
        w.txtCustLastName.Text = Last
        w.txtRefFirstName.Text = "Rita"
        w.txtRefLastName.Text = "Reference"
        w.txtRefHome.Text = "555-0101"
        w.txtRefRelationship.Text = "Friend"
        ' Add Reference is clicked with the references page showing, as a clerk would.
        w.Wizard1.SelectedPage = w.wpReferences
        w.btnAddReference.PerformClick()
        w.txtLoanNumber.Text = LoanNumber
        w.txtLoanStartDate.Value = Today
        ' Index 0 counts the term in days: a term of 14 gives an end date of Today plus 14, as the
        ' first test asserts.
        w.txtLoanFrequency.SelectedIndex = 0
        w.txtLoanTerm.Value = 14
        w.txtLoanAmount.Text = "500"
        w.txtLoanRate.Text = "15%"
        w.txtLoanFee.Text = "10"
        w.txtBankRoutingNo.Text = "011000015"
        w.txtBankAccountNo.Text = "12345678"
        w.txtBankName.Text = "First Sample Bank"
        w.Wizard1.SelectedPage = w.wpSummary
        Return w
    End Function

    ''' <summary>Types the keys into a date box as a clerk does.</summary>
    Private Shared Sub TypeInto(ByVal box As Control, ByVal typed As String)
        Dim hidden As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        box.Focus()
        For Each key As Char In typed
            box.GetType.GetMethod("OnKeyDown", hidden).Invoke(box, New Object() {New KeyEventArgs(If(key = "/"c, Keys.Divide, Keys.D0 + CInt(Char.GetNumericValue(key))))})
            box.GetType.GetMethod("OnKeyPress", hidden).Invoke(box, New Object() {New KeyPressEventArgs(key)})
        Next
    End Sub

    Private Shared Function FinishButton(ByVal parent As Control) As Button
        ' Depth-first search of the control tree; the first button captioned Finish wins, and
        ' Nothing comes back when there is none.
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text = "Finish" Then Return CType(c, Button)
            Dim inner As Button = FinishButton(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub TheWizardMakesALoanForACustomerWithItsReferences()
        Dim w As MelvaLor.frmLoanWizard = FilledWizard("Lena", "Borrower", "L-1001")
        FinishButton(w.Wizard1).PerformClick()
        Application.DoEvents()

        Dim customer As String = CStr(Scalar("SELECT CustomerID FROM Customers WHERE CustomerLast = 'Borrower'"))
        ' 585 is the 500 lent plus 15% of it (75) plus the 10 fee.
        Assert.Equal(CDbl(585), CDbl(Scalar("SELECT TotalLoanRepayment FROM Loan WHERE LoanNumber = 'L-1001' AND CustomerUID = @p0", customer)))
        Assert.Equal(14, CInt(Scalar("SELECT LoanTerm FROM Loan WHERE LoanNumber = 'L-1001'")))
        Assert.Equal(Today.AddDays(14), CDate(Scalar("SELECT EndDate FROM Loan WHERE LoanNumber = 'L-1001'")).Date)
        Assert.Equal("Friend", CStr(Scalar("SELECT Relationship FROM LoanReference WHERE ReferenceUID = @p0 AND LastName = 'Reference'", customer)))
        Assert.Equal("011000015", CStr(Scalar("SELECT RoutingNo FROM Banks WHERE BankName = 'First Sample Bank'")))
        Assert.Empty(Program.Errors)

        ' A second loan of the same customer, with an employer typed for a co-applicant who isn't.
        w = FilledWizard("Lena", "Borrower", "L-1002")
        ' Ties the second loan to the existing customer, so the asserts below expect still one
        ' customer row and one new loan.
        w.SetCustomer(customer)
        w.txtCoEmpName.Text = "Acme"
        FinishButton(w.Wizard1).PerformClick()
        Application.DoEvents()
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Customers WHERE CustomerID = @p0", customer)))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Loan WHERE LoanNumber = 'L-1002' AND CustomerUID = @p0", customer)))
    End Sub

    <Fact>
    Public Sub AWatchListedNameOrAMissingLoanNumberSavesNothing()
        ' The watch-list failure box is answered No, and the wizard is expected to go back to its
        ' customer page.
        AnswerNo.Add("OFAC Validation Failure")
        MelvaLor.mdlMain.InetConnected = True
        Dim w As MelvaLor.frmLoanWizard = FilledWizard("Boris", "Listedman", "L-2001")
        FinishButton(w.Wizard1).PerformClick()
        Assert.Contains("OFAC Validation Failure", Messages)
        Assert.Same(w.wpCustomer, w.Wizard1.SelectedPage)

        ' An empty loan number fails validation and sends the wizard back to its loan details
        ' page.
        w = FilledWizard("Nora", "Nonumber", "")
        FinishButton(w.Wizard1).PerformClick()
        Assert.Contains("Failed Validation", Messages)
        Assert.Same(w.wpLoanDetails, w.Wizard1.SelectedPage)
        ' Neither refused attempt may leave a customer or a loan behind.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Customers WHERE CustomerLast IN ('Listedman', 'Nonumber')")))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Loan WHERE LoanNumber = 'L-2001'")))
    End Sub

    <Fact>
    Public Sub ATypedIDExpiryIsSavedAsItsMonthAndYearAndShownAgain()
        Dim w As MelvaLor.frmLoanWizard = FilledWizard("Ida", "Expiring", "L-4001")
        w.Wizard1.SelectedPage = w.wpCustomer
        ' Typed key by key, because the box takes the month and year from keystrokes.
        TypeInto(w.txtCustIDExpirationDate, "09/2029")
        w.Wizard1.SelectedPage = w.wpSummary
        FinishButton(w.Wizard1).PerformClick()
        Application.DoEvents()
        Dim uid As String = CStr(Scalar("SELECT CustomerID FROM Customers WHERE CustomerLast = 'Expiring'"))
        Dim saved As Date = CDate(New ZaldaLia.Customer(Data).GetCustomer(uid).DLExpireDate)
        ' The wizard saves a date whose month and year are the typed ones.
        Assert.Equal(New Integer() {9, 2029}, New Integer() {saved.Month, saved.Year})

        ' Loan Customer Management shows it, and keeps another typed into its box as month and year.
        Dim f As New MelvaLor.frmLoanCustomers
        f.Show()
        f.SetCustomer(uid)
        Assert.Equal("09/2029", f.txtCustIDExpirationDate.Text)
        TypeInto(f.txtCustIDExpirationDate, "06/2031")
        f.btnApply.PerformClick()
        f.Dispose()
        ' The customers screen reads back the typed text 06/2031.
        Assert.Equal("06/2031", New ZaldaLia.Customer(Data).GetCustomer(uid).DLExpireDate)
        f = New MelvaLor.frmLoanCustomers
        f.Show()
        f.SetCustomer(uid)
        Assert.Equal("06/2031", f.txtCustIDExpirationDate.Text)
        f.Dispose()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheLoanFiguresFollowTheRateTheFeeAndTheFrequency()
        Dim w As New MelvaLor.frmLoanWizard
        w.Show()
        w.txtLoanStartDate.Value = New Date(2024, 1, 31)
        w.txtLoanAmount.Text = "1000"
        w.txtLoanRate.Text = "10%"
        w.txtLoanFee.Text = ""
        w.txtLoanFrequency.SelectedIndex = 1
        w.txtLoanTerm.Value = 2
        ' Index 1 counts the term in weeks: 2 weeks after 31 January is 14 February.
        Assert.Equal(New Date(2024, 2, 14), w.txtLoanEndDate.Value.Date)
        ' $100 over 14 days: 0.7143% a day, 260.71% a year.
        Assert.Equal("0.7143%", w.lblDPR.Text)
        Assert.Equal("260.71%", w.lblAPR.Text)
        w.txtLoanFrequency.SelectedIndex = 2
        ' Index 2 counts months: 2 months after 31 January is 31 March.
        Assert.Equal(New Date(2024, 3, 31), w.txtLoanEndDate.Value.Date)
        w.txtLoanFrequency.SelectedIndex = 3
        ' Index 3 counts years: 2 years after 31 January 2024 is 31 January 2026.
        Assert.Equal(New Date(2026, 1, 31), w.txtLoanEndDate.Value.Date)
        ' A rate without "%" is an amount: $20 over the two years.
        w.txtLoanRate.Text = "20"
        ' The two years run from 31 January 2024 to 31 January 2026, 731 days with the leap day,
        ' so the APR is 20 / 1000 / 731 × 100 × 365, about 1.00%.
        Assert.Equal((20 / 1000 / 731 * 100 * 365).ToString("N2") & "%", w.lblAPR.Text)
        ' LoanCharge is shared: 15% of 200 is 30.
        Assert.Equal(CDbl(30), MelvaLor.frmLoanWizard.LoanCharge(200, "15%"))
        w.Dispose()
    End Sub

    <Fact>
    Public Sub TheLoanCustomersScreenSavesAndFindsTheCoApplicantAndReferences()
        Dim f As New MelvaLor.frmLoanCustomers
        f.Show()
        f.txtCustFirstName.Text = "Carla"
        f.txtCustLastName.Text = "Loancustomer"
        f.txtCustEmpName.Text = "Sample Works"
        f.txtCoFirstName.Text = "Cody"
        f.txtCoLastName.Text = "Coapplicant"
        f.txtRefFirstName.Text = "Rob"
        f.txtRefLastName.Text = "Refer"
        f.TabControl1.SelectedTab = f.tbReferences
        f.btnAddReference.PerformClick()
        f.TabControl1.SelectedTab = f.tbCustomer
        f.btnApply.PerformClick()
        ' Apply fills strCurCustomerID with the saved customer's ID, which the reopened screen
        ' loads below.
        Dim uid As String = f.strCurCustomerID
        Assert.False(String.IsNullOrEmpty(uid))
        f.Dispose()

        f = New MelvaLor.frmLoanCustomers
        f.Show()
        f.SetCustomer(uid)
        Assert.Equal("Cody", f.txtCoFirstName.Text)
        Assert.Equal("Sample Works", f.txtCustEmpName.Text)
        Assert.Equal(1, f.lvReferences.Items.Count)
        ' Clear empties the customer fields on the screen.
        f.btnClearCustomer.PerformClick()
        Assert.Equal("", f.txtCustFirstName.Text)
        f.Dispose()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub APaymentInTheLoanPanelLowersTheBalanceAndShowsInTheStatistics()
        Dim customer As New ZaldaLia.Customer(Data) With {.FirstName = "Paula", .LastName = "Payer"}
        customer.AddNew()
        ' Written straight to the data layer, so the panel starts with a balance of 230.
        Dim loan As New ZaldaLia.Loan(Data) With {.CustomerUID = customer.UID, .LoanNumber = "L-3001", .LoanAmount = 200, .TotalLoanRepayment = 230, .LocationID = MelvaLor.mdlMain.StoreLocation.UID}
        loan.AddNew()

        ' Saved so the Finally block restores it and later tests see the original access.
        Dim access As Long = NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access
        Try
            ' A store that bought the loans module.
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = access Or 65536
            ' Re-applies the changed access to the main window's menus before the loan panel is
            ' opened.
            Main.SetScreenSecurity()
            Main.mnuLoan.RaiseClick()
            Assert.True(Main.frmLoan.Visible)
            Dim panel As MelvaLor.ctlLoan = Main.frmLoan
            panel.SetCustomer(customer)
            Assert.Equal("L-3001", panel.cboLoanNumber.Text)
            Assert.Equal("(Loan Balance: " & 230.0.ToString("C2") & ")", panel.lblLoanBalance.Text)

            ' No payment type: refused, nothing taken.
            panel.txtLoanPayment.Text = "100"
            panel.btnSaveNew.PerformClick()
            ' With no payment type chosen, the balance stays at 230.
            Assert.Equal(CDbl(230), MelvaLor.ctlLoan.LoanBalance(loan))

            panel.cboPaymentType.SelectedIndex = 0
            panel.txtLatePayment.Text = "5"
            panel.btnSaveNew.PerformClick()
            ' The 100 payment lowers the balance from 230 to 130, while the 5 late payment does
            ' not lower it but adds to the invoice total, 105.
            Assert.Equal(CDbl(130), MelvaLor.ctlLoan.LoanBalance(loan))
            Assert.Equal(CDbl(105), CDbl(Scalar("SELECT Total FROM Invoices WHERE Description = 'LOAN PAYMENT -- LOAN NO: L-3001'")))
            ' A saved payment clears the panel, which is why the next payment finds no loan.
            Assert.Equal("", panel.txtFirstName.Text)
            ' The main window's collected-today figure shows the whole 105 taken.
            Assert.Equal(105.0.ToString("C2"), Main.TextBox14.Text)
            Assert.Equal("Collected Today:", Main.Label56.Text)

            ' The cleared panel has no loan: a payment typed into it is refused and writes no invoice.
            panel.txtLoanPayment.Text = "5"
            panel.cboPaymentType.SelectedIndex = 0
            panel.btnSaveNew.PerformClick()
            Assert.Contains("No Loan Selected", Messages)
            ' Still one invoice: the refused payment wrote none.
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Invoices WHERE Description = 'LOAN PAYMENT -- LOAN NO: L-3001'")))
        Finally
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = access
            Main.SetScreenSecurity()
        End Try
        Assert.Empty(Program.Errors)
    End Sub
End Class
