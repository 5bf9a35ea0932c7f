Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Customers, search and history in the started program: the customer screen's own buttons and
''' menus, with the dialogs they open answered as a clerk would.
''' </summary>
Public Class CustomerTests
    Implements IClassFixture(Of StartedProgram), IDisposable
    ''' <summary>
    ''' The shared fixture. Its Errors list collects error-window texts, and its Watchdog timer is
    ''' paused while these tests run.
    ''' </summary>
    Private ReadOnly Program As StartedProgram
    ''' <summary>
    ''' The program's own data object, so the SQL checks below read the same database the screens
    ''' write to.
    ''' </summary>
    Private ReadOnly Data As PeldaLin.PeldaLinHelper = MelvaLor.mdlMain.DataObject
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, and its ticks keep arriving while a modal
    ''' dialog runs its own message loop. That is how a PerformClick that opens a dialog and blocks
    ''' still gets the dialog answered, every 20 ms.
    ''' </summary>
    Private WithEvents Answer As New Timer With {.Interval = 20}
    ''' <summary>
    ''' Stopped by the constructor and started again by Dispose.
    ''' </summary>
    Private ReadOnly Watchdog As Timer
    ''' <summary>The captions of the message boxes shown.</summary>
    Private ReadOnly Messages As New List(Of String)
    ''' <summary>Message boxes answered No by their caption; every other question is answered Yes.</summary>
    Private ReadOnly AnswerNo As New List(Of String)
    ''' <summary>What is typed into an input box or a note.</summary>
    Private Typed As String = ""
    ''' <summary>What the search screen is asked for when another screen opens it as a picker.</summary>
    Private SearchFirstName As String = ""
    ''' <summary>The size the notes screen opened at when nothing was to be typed into it.</summary>
    Private NoteSize As Drawing.Size
    ''' <summary>The picture screen whose Take Picture button was pressed.</summary>
    Private Pictured As Form
    ''' <summary>The text of the report previews shown.</summary>
    Private Previewed As String = ""

    ''' <summary>
    ''' xUnit builds a new instance for every test, so Messages, AnswerNo, Typed and SearchFirstName
    ''' start empty each time, while the StartedProgram fixture is shared by the whole class.
    ''' </summary>
    Public Sub New(ByVal program As StartedProgram)
        Me.Program = program
        Assert.True(program.Started)
        Watchdog = program.Watchdog
        Watchdog.Stop()
        ' Clearing earlier errors lets each test's closing Assert.Empty(Program.Errors) see only
        ' what its own steps raised.
        program.Errors.Clear()
        ' Points the module's main-form reference at the main window's default instance before any
        ' screen is opened.
        MelvaLor.mdlMain.frmMelvaLor = MelvaLor.My.MyProject.Forms.frmFastCash
        MelvaLor.mdlMain.DisableShutdownPrompts = True
        ' Answering starts last, once the fixture state above is set.
        Answer.Start()
    End Sub

    ''' <summary>
    ''' Answering stops first, so no tick acts on windows while they close.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Answer.Stop()
        ' ToArray takes a snapshot because closing a form removes it from OpenForms during the
        ' loop. Only customer, wizard and history screens are closed here. That covers screens a
        ' test never closed, such as the ones from SavedCustomer in the transfer test, and screens
        ' left open by a test that failed before its Close.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If TypeOf f Is MelvaLor.frmCustomers Or TypeOf f Is MelvaLor.frmCustomerWizard Or TypeOf f Is MelvaLor.frmHistory Then f.Close()
        Next
        Watchdog.Start()
    End Sub

    ''' <summary>
    ''' Walks every open window on each tick, and the first branch that fits decides the answer, so
    ''' branch order matters. The picture screen and the notes screen each appear twice, and the
    ''' narrower case comes first. Error windows and pickers are handled whether or not they are
    ''' modal. All other branches act only on modal windows, which block the PerformClick that
    ''' opened them until a tick sets their DialogResult or presses one of their buttons.
    ''' </summary>
    Private Sub Answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            ' The error text goes to Program.Errors, which is how each test's closing assertion
            ' notices an error window.
            If TypeOf f Is MelvaLor.frmNewError Then
                Program.Errors.Add(CType(f, MelvaLor.frmNewError).txtError.Text)
                f.DialogResult = DialogResult.OK
            ElseIf TypeOf f Is MelvaLor.frmSelect Then
                ' A picker is confirmed with OK only when the screen already has a row selected;
                ' otherwise it is cancelled.
                f.DialogResult = If(CType(f, MelvaLor.frmSelect).lvSelect.SelectedItems.Count > 0, DialogResult.OK, DialogResult.Cancel)
            ElseIf TypeOf f Is MelvaLor.frmSearch AndAlso f.Modal Then
                ' A modal search is a picker opened by another screen. The name in SearchFirstName
                ' is searched and the first result, if any, is chosen. OK is returned even when
                ' nothing was found.
                Dim s As MelvaLor.frmSearch = CType(f, MelvaLor.frmSearch)
                s.txtCustomerFirst.Text = SearchFirstName
                s.btnSearch.PerformClick()
                If s.lvResults.Items.Count > 0 Then s.lvResults.Items(0).Selected = True
                f.DialogResult = DialogResult.OK
            ElseIf TypeOf f Is MelvaLor.frmPicture AndAlso f.Modal AndAlso Not CType(f, MelvaLor.frmPicture).btnTakePicture.Enabled Then
                Messages.Add("Picture shown")
                f.DialogResult = DialogResult.Cancel
            ElseIf TypeOf f Is MelvaLor.frmOFACResults AndAlso f.Modal Then
                ' The first-column text of every row in the watch-list results becomes a message,
                ' so a test can assert on a matched name.
                Messages.AddRange(CType(f, MelvaLor.frmOFACResults).lvResults.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                f.DialogResult = DialogResult.Cancel
            ElseIf TypeOf f Is MelvaLor.frmCustomerDocsManager AndAlso f.Modal Then
                ' Add one document, then close.
                If f IsNot Pictured Then Pictured = f : f.BeginInvoke(New Action(AddressOf CType(f, MelvaLor.frmCustomerDocsManager).btnAdd.PerformClick)) Else f.DialogResult = DialogResult.OK
            ElseIf TypeOf f Is MelvaLor.frmAddDocument AndAlso f.Modal Then
                ' The document manager shares Pictured with the picture screen. On the first tick
                ' that sees it, the manager is remembered and its Add click is queued to run after
                ' the tick. A later tick that finds it still open closes it with OK. On the
                ' add-document screen that the click opens, the name from Typed is entered and a
                ' scan is made only while no image is loaded. Add is pressed on every tick the
                ' screen stays open.
                Dim d As MelvaLor.frmAddDocument = CType(f, MelvaLor.frmAddDocument)
                If d.picImage.Image Is Nothing Then
                    d.txtDocumentName.Text = Typed
                    d.btnScan.PerformClick()
                End If
                d.btnAdd.PerformClick()
            ElseIf TypeOf f Is MelvaLor.frmPicture AndAlso f.Modal Then
                ' Clicked once, after this tick, so that the tick answers the questions it asks.
                If f IsNot Pictured Then Pictured = f : f.BeginInvoke(New Action(AddressOf CType(f, MelvaLor.frmPicture).btnTakePicture.PerformClick))
            ElseIf TypeOf f Is MelvaLor.frmNote AndAlso f.Modal AndAlso Typed = "" Then
                ' Reached only when Typed is empty, meaning the notes are being viewed rather than
                ' added to. The size is recorded for the notes test and the screen is cancelled.
                NoteSize = f.Size
                f.DialogResult = DialogResult.Cancel
            ElseIf TypeOf f Is MelvaLor.frmNote AndAlso f.Modal Then
                ' With text in Typed, the note is filled in and whichever of OK, Save or Add turns
                ' up first in the control tree is pressed.
                CType(f, MelvaLor.frmNote).txtNote.Text = Typed
                FindButton(f, "OK", "Save", "Add").PerformClick()
            ElseIf f.Modal AndAlso FindViewerPage(f) IsNot Nothing Then
                Previewed &= FindViewerPage(f).Text
                f.DialogResult = DialogResult.Cancel
            ElseIf f.Modal Then
                ' Every remaining modal caption is recorded, including ones that are then
                ' cancelled.
                Messages.Add(f.Text)
                Dim box As TextBox = FindTextBox(f)
                ' Forms whose type is named MessageBoxForm are treated as message boxes. A caption
                ' listed in AnswerNo gets No. Otherwise the answer is Yes where a Yes button
                ' exists, and OK for a box that has only OK.
                If f.GetType.Name = "MessageBoxForm" Then
                    f.DialogResult = If(AnswerNo.Contains(f.Text), DialogResult.No, If(FindButton(f, "Yes") Is Nothing, DialogResult.OK, DialogResult.Yes))
                ElseIf box IsNot Nothing AndAlso FindButton(f, "OK") IsNot Nothing Then
                    box.Text = Typed
                    FindButton(f, "OK").PerformClick()
                Else
                    ' Any other modal window is cancelled so that it does not hold up the click
                    ' that opened it.
                    f.DialogResult = DialogResult.Cancel
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Searches depth-first through nested containers for the first button whose caption, with
    ''' &amp; mnemonic markers removed and case ignored, is one of texts; "&amp;Yes" matches "Yes".
    ''' Returns Nothing when no button matches.
    ''' </summary>
    Private Shared Function FindButton(ByVal parent As Control, ByVal ParamArray texts() As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso texts.Contains(c.Text.Replace("&", ""), StringComparer.OrdinalIgnoreCase) Then Return CType(c, Button)
            Dim inner As Button = FindButton(c, texts)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first TextBox directly inside the first report viewer found depth-first, which
    ''' holds the page text read into Previewed. Returns Nothing when there is no viewer; a viewer
    ''' with no direct TextBox child makes First throw.
    ''' </summary>
    Private Shared Function FindViewerPage(ByVal parent As Control) As TextBox
        For Each c As Control In parent.Controls
            If TypeOf c Is CrystalDecisions.Windows.Forms.CrystalReportViewer Then Return c.Controls.OfType(Of TextBox).First
            Dim inner As TextBox = FindViewerPage(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first enabled, writable TextBox in depth-first order, skipping read-only and
    ''' disabled boxes; Nothing if there is none.
    ''' </summary>
    Private Shared Function FindTextBox(ByVal parent As Control) As TextBox
        For Each c As Control In parent.Controls
            If TypeOf c Is TextBox AndAlso c.Enabled AndAlso Not CType(c, TextBox).ReadOnly Then Return CType(c, TextBox)
            Dim inner As TextBox = FindTextBox(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Private Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Return Data.ExecuteScalar(Data.GetConnectionString, sql, values)
    End Function

    ''' <summary>
    ''' Used for COUNT(*) queries; CInt turns the returned number into an Integer.
    ''' </summary>
    Private Function Count(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Return CInt(Scalar(sql, values))
    End Function

    ''' <summary>The customer screen, opened as the main window's Manage Customers button does, with a new individual typed in.</summary>
    Private Function NewCustomerScreen(ByVal first As String, ByVal last As String) As MelvaLor.frmCustomers
        ' Shown non-modally. DoEvents then runs the messages queued by Show before any field is
        ' filled.
        Dim f As New MelvaLor.frmCustomers
        f.Show()
        Application.DoEvents()
        f.txtCustFirst.Text = first
        f.txtCustLast.Text = last
        ' Every screen built here gets the same address and city, so only the name, and whatever a
        ' test adds, tells the customers apart.
        f.txtCustAdd1.Text = "7 Test Lane"
        f.txtCustCity.Text = "Springfield"
        Return f
    End Function

    Private Function SavedCustomer(ByVal first As String, ByVal last As String) As MelvaLor.frmCustomers
        ' Presses Apply once; the assertion fails right here if the save left no Customer on the
        ' screen.
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen(first, last)
        f.btnApply.PerformClick()
        Assert.NotNull(f.Customer)
        Return f
    End Function

    <Fact>
    Public Sub ACustomerWithCompanyAndBankIsSavedAndFoundBySearch()
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Rosalind", "Testerly")
        f.txtCompanyName.Text = "ACME SAMPLE PAYROLL INC"
        f.txtBankRoutingNo.Text = "999888773"
        f.txtBankName.Text = "FIRST SAMPLE BANK"
        f.txtCompanyAccountNo.Text = "123456789"
        f.btnApply.PerformClick()

        Dim uid As String = f.Customer.UID
        Assert.Equal("Rosalind", Scalar("SELECT CustomerFirst FROM Customers WHERE CustomerID = @p0", uid))
        ' Exactly one CustBanks row must tie this customer to a bank with the typed routing number
        ' and a company with the typed name, carrying the typed account number. Joining all three
        ' tables shows the screen linked them together.
        Assert.Equal(1, Count("SELECT COUNT(*) FROM CustBanks cb INNER JOIN Banks b ON cb.BankID = b.BankID INNER JOIN Company c ON cb.CompanyID = c.CompanyID WHERE cb.CustomerID = @p0 AND cb.AcctNo = '123456789' AND b.RoutingNo = '999888773' AND c.CompanyName = 'ACME SAMPLE PAYROLL INC'", uid))
        f.Close()

        Dim s As New MelvaLor.frmSearch
        ' Switches the screen to customer search before the first name is typed.
        s.SearchCustomers()
        s.txtCustomerFirst.Text = "Rosalind"
        s.btnSearch.PerformClick()
        ' Each result row carries the record ID in its Tag.
        Assert.Contains(uid, s.lvResults.Items.Cast(Of ListViewItem).Select(Function(i) i.Tag.ToString))
        s.Close()

        ' Opened again with the customer, the screen shows its company, bank and account.
        Dim again As New MelvaLor.frmCustomers
        ' The customer is assigned before Show, so the screen fills its fields from it while
        ' loading.
        again.Customer = New ZaldaLia.Customer(Data).GetCustomer(uid)
        again.Show()
        Application.DoEvents()
        Assert.Equal("ACME SAMPLE PAYROLL INC", again.txtCompanyName.Text)
        Assert.Equal("FIRST SAMPLE BANK", again.txtBankName.Text)
        Assert.Equal("123456789", again.txtCompanyAccountNo.Text)
        again.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub ADateOfBirthTypedIntoTheBoxIsSavedAsTyped()
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Dora", "Typedate")
        f.dtDOB.Focus()
        ' Each digit is sent as the key-down and key-press pair a keyboard produces, through the
        ' control's protected handlers. Keys.D0 plus the digit's value gives the digit key; for
        ' example, '3' becomes Keys.D3. Typed as month, day and year, "03151980" must be stored as
        ' 15 March 1980.
        For Each digit As Char In "03151980"
            Raise(f.dtDOB, "OnKeyDown", New KeyEventArgs(Keys.D0 + CInt(Char.GetNumericValue(digit))))
            Raise(f.dtDOB, "OnKeyPress", New KeyPressEventArgs(digit))
        Next
        f.btnApply.PerformClick()
        Assert.Equal(New Date(1980, 3, 15), CDate(Scalar("SELECT DOB FROM Customers WHERE CustomerID = @p0", f.Customer.UID)))
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub ACustomerIsDeletedAndUndeleted()
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Delia", "Gonewell")
        f.txtCompanyName.Text = "GONEWELL PAYROLL"
        f.txtBankRoutingNo.Text = "999888773"
        f.txtCompanyAccountNo.Text = "555444333"
        f.btnApply.PerformClick()
        Dim uid As String = f.Customer.UID
        ' After a save, the delete item must be enabled.
        Assert.True(f.mnuDelete.Enabled)
        f.mnuDelete.PerformClick()
        ' The confirmation is answered Yes because its caption is not in AnswerNo.
        Assert.Contains("Confirm Delete", Messages)
        ' Deleting deactivates rather than removes: the customer and its bank link stay in the
        ' database with Active false, and the screen is cleared.
        Assert.False(CBool(Scalar("SELECT Active FROM Customers WHERE CustomerID = @p0", uid)))
        Assert.False(CBool(Scalar("SELECT Active FROM CustBanks WHERE CustomerID = @p0", uid)))
        Assert.Equal("", f.txtCustFirst.Text)
        f.Close()

        ' Found again, a deleted customer is brought back from the same menu item.
        f = New MelvaLor.frmCustomers
        f.Show()
        ' SetCustomer loads the deleted customer by its ID, and the same menu item then reads
        ' Undelete Customer.
        f.SetCustomer(uid)
        Assert.Equal("Undelete Customer", f.mnuDelete.Text)
        f.mnuDelete.PerformClick()
        Assert.True(CBool(Scalar("SELECT Active FROM Customers WHERE CustomerID = @p0", uid)))
        ' Its bank account, deactivated with it, comes back too.
        Assert.True(CBool(Scalar("SELECT Active FROM CustBanks WHERE CustomerID = @p0", uid)))
        Assert.Equal("Delia", f.txtCustFirst.Text)
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub ACustomerEnteredAfterADeleteIsANewRecord()
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Gina", "Gonebefore")
        f.txtCompanyName.Text = "GONEBEFORE PAYROLL"
        f.btnApply.PerformClick()
        ' The deleted customer's object is kept, so its rows can be checked after the screen is
        ' reused.
        Dim deleted As ZaldaLia.Customer = f.Customer
        f.mnuDelete.PerformClick()
        ' The cleared screen is reused for someone else. Apply must create a new record rather
        ' than overwrite the deleted one: the IDs differ, and the old last name and company name
        ' stay as they were saved.
        f.txtCustFirst.Text = "Nadia"
        f.txtCustLast.Text = "Newafter"
        f.txtCompanyName.Text = "NEWAFTER WORKS"
        f.btnApply.PerformClick()
        Assert.NotEqual(deleted.UID, f.Customer.UID)
        Assert.Equal("Gonebefore", Scalar("SELECT CustomerLast FROM Customers WHERE CustomerID = @p0", deleted.UID))
        Assert.Equal("GONEBEFORE PAYROLL", Scalar("SELECT CompanyName FROM Company WHERE CompanyID = @p0", deleted.CompanyID))
        Assert.True(CBool(Scalar("SELECT Active FROM Customers WHERE CustomerID = @p0", f.Customer.UID)))
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TypingAnOfficersIDNumberShowsThatOfficer()
        ' A company whose name sorts first is added, so the check fails if the screen shows the
        ' first company on file instead of the one whose ID matches.
        Call New ZaldaLia.Company(Data) With {.CompanyName = "AAA FIRST ON FILE"}.AddNew()
        Dim officer As New ZaldaLia.Company(Data) With {.CompanyName = "Ivan Idnumber", .IDNumber = "K7730041", .CompanyType = ZaldaLia.Company.CompanyTypes.Officer}
        officer.AddNew()
        Dim f As New MelvaLor.frmCustomers
        f.Show()
        f.optCompany.Checked = True
        ' In company mode, the officer's name must appear in txtCompanyName as soon as the ID is
        ' typed, with no button pressed.
        f.txtOfficerIDNo.Text = "K7730041"
        Assert.Equal("Ivan Idnumber", f.txtCompanyName.Text)
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub VerifyCustomerShowsTheResultsOfAPersonOnTheIdentityList()
        ' The current access flags and store are kept, so the Finally block can restore the flags
        ' and the store's setting even when a step throws.
        Dim access As Long = NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access
        Dim store As ZaldaLia.Location = MelvaLor.mdlMain.StoreLocation
        Try
            ' A store that bought ID verification, its service at the web services' stand-in.
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = access Or NortaVia.NortaViaHelper.eSystemOptions.UseIDVerification
            store.UseCheckGuard = True
            ' When the environment variable is set, it replaces the default service address; the
            ' page name is appended in either case.
            store.ServiceURL = If(Environment.GetEnvironmentVariable("MELVALOR_WS_URL"), "http://127.0.0.1:18733/") & "checkguard.asmx"
            ' The start copies the page's template from the program's folder, which under the test host is not the one it starts from.
            Dim template As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "CyviNia", "CheckGuard", "idverifytemplate.htm")
            ' The template is copied only when it is absent, so an existing file is kept.
            If Not IO.File.Exists(template) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "idverifytemplate.htm"), template)
            Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Mary", "Sampleton")
            f.txtCustAdd1.Text = "12 Maple Ave"
            f.txtCustST.Text = "ST"
            f.txtCustZip.Text = "00001"
            f.txtSSN.Text = "999-00-0001"
            ' The link is clicked through its protected OnLinkClicked with its first link, as a
            ' clerk's click would be.
            Raise(f.lnkVerifyCustomer, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.lnkVerifyCustomer.Links(0)))
            f.Close()
        Finally
            NortaVia.NortaViaHelper.FCSecurity.SYSTEM_Access = access
            store.UseCheckGuard = False
        End Try
        ' The results window's caption is recorded by the tick's general modal branch. These
        ' assertions run after the settings are restored.
        Assert.Contains("ID Verify Results", Messages)
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub RefusalsShowTheirMessageAndSaveNothing()
        ' No last name.
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Nolast", "")
        ' Three attempts are made on the same screen, each with a single fault, and each must be
        ' refused with one Validation Failed box.
        f.btnApply.PerformClick()
        ' A routing number without its account number.
        f.txtCustLast.Text = "Routingonly"
        f.txtBankRoutingNo.Text = "999888773"
        f.btnApply.PerformClick()
        ' A routing number that is not nine digits.
        f.txtCompanyAccountNo.Text = "42"
        ' The account number is now given, so only the five-digit routing number is at fault.
        f.txtBankRoutingNo.Text = "12345"
        f.btnApply.PerformClick()
        ' A count of exactly 3 shows that each refusal produced one box and that none of the three
        ' saved a record.
        Assert.Equal(3, Messages.Where(Function(m) m = "Validation Failed").Count)
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Customers WHERE CustomerFirst = 'Nolast'"))
        f.Close()

        ' A name on the watch list, not overridden.
        AnswerNo.Add("OFAC Validation Failure")
        ' The watch-list question is answered No, so the match is not overridden and the save is
        ' refused.
        MelvaLor.mdlMain.InetConnected = True
        f = NewCustomerScreen("Boris", "Listedman")
        f.btnApply.PerformClick()
        Assert.Contains("OFAC Validation Failure", Messages)
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Customers WHERE CustomerLast = 'Listedman'"))
        f.Close()

        ' A name on the Do-Not-Cash list.
        Dim dnc As New ZaldaLia.DNCList(Data) With {.MatchText = "Carl Nocash", .MatchType = ZaldaLia.DNCList.Types.Customer, .Prevent = True}
        ' The entry matches by customer name with Prevent set. Apply must then save nothing, which
        ' is checked by the row count rather than by a caption.
        dnc.Add()
        f = NewCustomerScreen("Carl", "Nocash")
        f.btnApply.PerformClick()
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Customers WHERE CustomerLast = 'Nocash'"))
        f.Close()
    End Sub

    <Fact>
    Public Sub TheWizardSavesACustomerWithCompanyAndBank()
        Dim w As New MelvaLor.frmCustomerWizard
        w.Show()
        Application.DoEvents()
        w.txtCustFirst.Text = "Wilma"
        w.txtCustLast.Text = "Wizardly"
        w.txtBankRoutingNo.Text = "999888761"
        w.txtBankName.Text = "SECOND EXAMPLE SAVINGS"
        w.txtCompanyAccountNo.Text = "777"
        w.txtCompanyName.Text = "WIZARD WORKS"
        ' Finish and then Next are pressed in that order. The wizard must end with DialogResult OK
        ' and exactly one customer row joined to the typed account and company.
        w.btnFinish.PerformClick()
        w.btnNext.PerformClick()
        Assert.Equal(DialogResult.OK, w.DialogResult)
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Customers cu INNER JOIN CustBanks cb ON cb.CustomerID = cu.CustomerID INNER JOIN Company c ON cb.CompanyID = c.CompanyID WHERE cu.CustomerLast = 'Wizardly' AND cb.AcctNo = '777' AND c.CompanyName = 'WIZARD WORKS'"))
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub ANoteIsAddedAndPopsUpWhenTheCustomerIsShown()
        Dim f As MelvaLor.frmCustomers = SavedCustomer("Nora", "Notesworth")
        Dim uid As String = f.Customer.UID
        Typed = "Asks for large bills"
        ' The add item opens the notes screen; the tick fills it from Typed and presses its OK,
        ' Save or Add button.
        f.mnuAddNote.PerformClick()
        Assert.Equal("Asks for large bills", Scalar("SELECT Note FROM CustomerNotes WHERE CustomerUID = @p0", uid))
        ' Viewed after the small Add window, the notes open at their own size.
        Typed = ""
        ' With Typed empty, the tick records the size of the notes screen and cancels it.
        f.mnuViewCustomerNotes.PerformClick()
        ' Opened for viewing, the notes screen must be 505 by 404, not the size of the smaller Add
        ' window.
        Assert.Equal(New Drawing.Size(505, 404), NoteSize)
        f.Close()

        Dim again As New MelvaLor.frmCustomers
        again.Customer = New ZaldaLia.Customer(Data).GetCustomer(uid)
        again.Show()
        ' The note popup may appear after Show returns, so messages are pumped for up to 3 seconds
        ' until a balloon window is open.
        Dim until As Date = Now.AddSeconds(3)
        Do Until Application.OpenForms.OfType(Of DevComponents.DotNetBar.Balloon).Any Or Now > until
            Application.DoEvents()
        Loop
        ' Single requires exactly one balloon, and its first child control holds the note text.
        Dim popup As DevComponents.DotNetBar.Balloon = Application.OpenForms.OfType(Of DevComponents.DotNetBar.Balloon).Single
        Assert.Contains("Asks for large bills", popup.Controls(0).Text)
        again.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheStateTypedNamesTheIDsIssuer()
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Ivy", "Statesman")
        ' The state is typed one letter at a time, as a clerk would; after the second letter the
        ' issuer box must name that state.
        f.txtCustST.Text = "I"
        f.txtCustST.Text = "IL"
        Assert.Equal("State of Illinois", f.cboIssuedBy.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub StoreCreditAndTheDailyLimitAreSetAndRemoved()
        Dim f As MelvaLor.frmCustomers = SavedCustomer("Cyrus", "Creditson")
        Dim uid As String = f.Customer.UID
        ' Each menu item opens an input box, which the tick fills from Typed. "125.50" must be
        ' stored as 125.5, compared to 2 decimal places.
        Typed = "125.50"
        f.mnuSetCustomerCredit.PerformClick()
        Typed = "900"
        f.mnuSetMaxDailyLimit.PerformClick()
        Assert.Equal(125.5, CDbl(Scalar("SELECT Credit FROM Customers WHERE CustomerID = @p0", uid)), 2)
        Assert.Equal(900.0, CDbl(Scalar("SELECT MaxDailyLimit FROM Customers WHERE CustomerID = @p0", uid)), 2)
        ' Both remove items are confirmed with Yes, and both columns must read 0 afterwards.
        f.mnuRemoveCustomerCredit.PerformClick()
        f.mnuRemoveMaxDailyLimit.PerformClick()
        Assert.Equal(0.0, CDbl(Scalar("SELECT Credit FROM Customers WHERE CustomerID = @p0", uid)), 2)
        Assert.Equal(0.0, CDbl(Scalar("SELECT MaxDailyLimit FROM Customers WHERE CustomerID = @p0", uid)), 2)
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub AnOfficerIsCopiedToTheCheckMakerAndSaved()
        Dim f As New MelvaLor.frmCustomers
        f.Show()
        f.optCompany.Checked = True
        ' In company mode, the first-name box holds the company name and txtCompanyName holds the
        ' officer, as the later query confirms.
        f.txtCustFirst.Text = "OFFICER HOLDINGS"
        f.txtCompanyName.Text = "Olga Officer"
        f.txtCompanyCity.Text = "Springfield"
        f.mnuCopyOfficerToMaker.PerformClick()
        Assert.Equal("Olga Officer", f.txtMakerName.Text)
        f.btnApply.PerformClick()
        Dim uid As String = f.Customer.UID
        ' The bank link's MakerID must point to a company record named after the officer.
        Assert.Equal("Olga Officer", Scalar("SELECT c.CompanyName FROM CustBanks cb INNER JOIN Company c ON cb.MakerID = c.CompanyID WHERE cb.CustomerID = @p0", uid))
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub APhotoIsTakenOnTheWebcamSavedAndRemoved()
        ' A blank 40 by 30 PNG is written into a devices folder beside the running binaries, and
        ' the Camera setting names the webcam.
        Dim folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
        IO.Directory.CreateDirectory(folder)
        Using bmp As New Drawing.Bitmap(40, 30)
            bmp.Save(IO.Path.Combine(folder, "webcam.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        MelvaLor.My.MySettings.Default.Item("Camera") = "Webcam"
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Paula", "Portrait")
        ' Take Picture opens the picture screen modally, and the tick presses its button once. The
        ' image file is deleted only after the click returns.
        f.btnTakePicture.PerformClick()
        IO.File.Delete(IO.Path.Combine(folder, "webcam.png"))
        Assert.True(f.mnuRemoveCustomerPhoto.Enabled)
        f.btnApply.PerformClick()
        Dim uid As String = f.Customer.UID
        ' The stored picture must be non-empty bytes. After removal, the column must read as an
        ' empty byte array.
        Assert.True(CType(Scalar("SELECT Picture FROM Customers WHERE CustomerID = @p0", uid), Byte()).Length > 0)
        f.mnuRemoveCustomerPhoto.PerformClick()
        Assert.Empty(CType(Scalar("SELECT Picture FROM Customers WHERE CustomerID = @p0", uid), Byte()))
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub OfficersAreConvertedToMakers()
        Dim f As New MelvaLor.frmCustomers
        f.Show()
        f.optCompany.Checked = True
        f.txtCustFirst.Text = "CONVERT HOLDINGS"
        f.txtCompanyName.Text = "Carl Converter"
        ' A company customer is saved with its officer in the company name box.
        f.btnApply.PerformClick()
        Dim uid As String = f.Customer.UID
        f.Close()
        ' The conversion as the main window's button runs it once the service code is answered.
        MelvaLor.mdlMain.ConvertOfficersToMakers(New DevComponents.DotNetBar.Controls.ProgressBarX)
        ' After conversion, the bank link's company name must start with the customer's company
        ' name, and the officer must have become its maker.
        Assert.StartsWith("CONVERT HOLDINGS", Scalar("SELECT c.CompanyName FROM CustBanks cb INNER JOIN Company c ON cb.CompanyID = c.CompanyID WHERE cb.CustomerID = @p0", uid).ToString)
        Assert.Equal("Carl Converter", Scalar("SELECT c.CompanyName FROM CustBanks cb INNER JOIN Company c ON cb.MakerID = c.CompanyID WHERE cb.CustomerID = @p0", uid))
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub TheCustomerListAndReportArePrinted()
        ' Report printing and the program's folder are pointed at this test host.
        MelvaLor.My.MySettings.Default.Item("ReportPrinter") = "Reports"
        MelvaLor.mdlMain.ApplicationPath = AppDomain.CurrentDomain.BaseDirectory
        ' The test data source names its own database.
        MelvaLor.mdlMain.Database = ""
        ' Setting Database to an empty string before the save leaves the database name to the test
        ' data source.
        Dim f As MelvaLor.frmCustomers = SavedCustomer("Priya", "Printwell")
        f.mnuPrintCustomerList.PerformClick()
        ' The errors are compared as one joined string, so a failure prints their texts right
        ' after the first report.
        Assert.Equal("", String.Join("|", Program.Errors))
        Assert.Contains("Printwell", Previewed)
        ' Previewed is cleared so that the next assertion sees only the customer report.
        Previewed = ""
        f.mnuPrintCustomerReport.PerformClick()
        Assert.Contains("Printwell", Previewed)
        ' A name saved by another test in this class must not appear, which shows the report
        ' covers only the current customer.
        Assert.DoesNotContain("Rosalind", Previewed)
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub HistoryShowsTheCustomersChecksAndChangesTheConductor()
        Dim from As MelvaLor.frmCustomers = SavedCustomer("Hector", "Historian")
        Dim fromUID As String = from.Customer.UID
        from.Close()

        ' A check and its transaction are written directly for the saved customer, with the
        ' conductor the history must show.
        Dim chk As New ZaldaLia.Check(Data) With {.CheckNo = 4711, .TransDate = Now, .TransAmount = 250, .TotalAmount = 245, .CheckType = "Payroll"}
        chk.AddNew()
        Dim t As New ZaldaLia.Transaction(Data)
        t.Customer = New ZaldaLia.Customer(Data).GetCustomer(fromUID)
        t.Check = chk
        t.TransDate = Now
        t.Conductor = "Hector Historian"
        t.AddNew()

        Dim h As New MelvaLor.frmHistory
        ' Loaded before Show, so the list is already filled when the window appears.
        h.GetHistoryByCustomer(fromUID)
        h.Show()
        Assert.Equal("", String.Join("|", Program.Errors))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Transactions WHERE CustomerID = @p0", fromUID))
        ' The second column holds the check number.
        Assert.Equal("4711", h.lvHistory.Items(0).SubItems(1).Text)
        ' Selecting the row fills the conductor box.
        h.lvHistory.Items(0).Selected = True
        Assert.Equal("Hector Historian", h.txtConductor.Text)

        Typed = "Hal Historian"
        ' The input box is answered with Typed; both the stored row and the box must change.
        h.mnuChangeConductor.PerformClick()
        Assert.Equal("Hal Historian", Scalar("SELECT Conductor FROM Transactions WHERE TransID = @p0", t.UID))
        Assert.Equal("Hal Historian", h.txtConductor.Text)

        ' A note added from History reaches the transaction.
        Typed = "Paid in twenties"
        ' Add opens the notes screen, filled from Typed. The comparison is in upper case so it
        ' does not depend on the case in which the note is stored.
        h.btnAdd.PerformClick()
        Assert.Contains("PAID IN TWENTIES", Scalar("SELECT Note FROM Transactions WHERE TransID = @p0", t.UID).ToString.ToUpper)
        h.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub HistoryTransfersACheckToACustomerPickedInTheSearch()
        ' The customer screens opened by SavedCustomer here stay open until Dispose closes them.
        Dim toUID As String = SavedCustomer("Tessa", "Transferee").Customer.UID
        Dim chk As New ZaldaLia.Check(Data) With {.CheckNo = 4712, .TransDate = Now, .TransAmount = 90, .TotalAmount = 88, .CheckType = "Payroll"}
        chk.AddNew()
        Dim t As New ZaldaLia.Transaction(Data)
        t.Customer = New ZaldaLia.Customer(Data).GetCustomer(SavedCustomer("Frida", "Fromwell").Customer.UID)
        t.Check = chk
        t.TransDate = Now
        t.AddNew()

        Dim h As New MelvaLor.frmHistory
        h.GetHistoryByCustomer(t.Customer.UID)
        h.Show()
        h.lvHistory.Items(0).Selected = True
        ' The transfer opens the search screen as a modal picker. The tick searches for this first
        ' name and chooses the first result.
        SearchFirstName = "Tessa"
        h.mnuTransferCheckTo.PerformClick()
        ' The transaction's CustomerID must now be the picked customer's.
        Assert.Equal(toUID, Scalar("SELECT CustomerID FROM Transactions WHERE TransID = @p0", t.UID).ToString)
        h.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub HistoryFlagsTheSelectedCheckGoodBadAndPendingButNotAVoidedOne()
        Dim customer As ZaldaLia.Customer = New ZaldaLia.Customer(Data).GetCustomer(SavedCustomer("Flora", "Flagg").Customer.UID)
        Dim trans As New List(Of ZaldaLia.Transaction)
        For Each no As Integer In New Integer() {4713, 4714}
            Dim chk As New ZaldaLia.Check(Data) With {.CheckNo = no, .TransDate = Now, .TransAmount = 80, .TotalAmount = 78, .CheckType = "Payroll"}
            chk.AddNew()
            ' TransDate is offset by no - 4714 minutes, so check 4713 is dated one minute before
            ' 4714. That makes 4714 the newest, and trans(0), check 4713, is listed second.
            Dim t As New ZaldaLia.Transaction(Data) With {.Customer = customer, .Check = chk, .TransDate = Now.AddMinutes(no - 4714)}
            t.AddNew()
            trans.Add(t)
        Next

        Dim h As New MelvaLor.frmHistory
        h.GetHistoryByCustomer(customer.UID)
        h.Show()
        ' The newest, 4714, is listed first; each flag shows the history again.
        Dim flags() As ToolStripMenuItem = {h.mnuFlagGood, h.mnuFlagBad, h.mnuFlagPending}
        ' The shown texts and stored status codes are paired by position with the three flag
        ' items.
        Dim shown() As String = {"Good", "Bad", "Pending"}
        Dim statuses() As Integer = {50, 5, 0}
        For i As Integer = 0 To 2
            ' The row is selected again each round because flagging reloads the list.
            h.lvHistory.Items(1).Selected = True
            flags(i).PerformClick()
            Assert.Equal(statuses(i), CInt(Scalar("SELECT CurrentStatus FROM Transactions WHERE TransID = @p0", trans(0).UID)))
            Assert.Equal(shown(i), h.lvHistory.Items(1).SubItems(5).Text)
        Next

        ' A voided check keeps its status.
        h.lvHistory.Items(0).Selected = True
        ' The void confirmation is answered Yes. Flagging the voided check afterwards must bring
        ' up an Invalid Procedure box and leave its stored status at 99.
        h.mnuVoidTransaction.PerformClick()
        h.lvHistory.Items(0).Selected = True
        h.mnuFlagGood.PerformClick()
        Assert.Equal(99, CInt(Scalar("SELECT CurrentStatus FROM Transactions WHERE TransID = @p0", trans(1).UID)))
        Assert.Contains("Invalid Procedure", Messages)
        h.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub AnIDScanSwipeAndFingerprintAreSavedAndRemoved()
        ' Images for the ID scanner and the fingerprint reader, and a text file holding the swipe,
        ' are written to the devices folder.
        Dim folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
        IO.Directory.CreateDirectory(folder)
        Using bmp As New Drawing.Bitmap(50, 32)
            bmp.Save(IO.Path.Combine(folder, "idcard.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        Using bmp As New Drawing.Bitmap(16, 16)
            ' The fingerprint image gets one pixel of random colour.
            bmp.SetPixel(3, 5, Drawing.Color.FromArgb(New Random().Next))
            bmp.Save(IO.Path.Combine(folder, "fingerprint.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        IO.File.WriteAllText(IO.Path.Combine(folder, "swipe.txt"), "%TXAUSTIN^SWIPEWELL$SAMUEL$Q^100 MAIN ST^?" & ";6360151234567=2104197301159?" & "%!!787011234" & Space(18) & "M600?")
        ' These settings name the scanner, the magnetic reader and the fingerprint provider used
        ' by the buttons below.
        MelvaLor.My.MySettings.Default.Item("Scanner") = "STX.STX001"
        MelvaLor.My.MySettings.Default.Item("MSRReader") = "ImageSafe.ImageSafe001"
        MelvaLor.My.MySettings.Default.Item("BioProvider") = "2"
        Dim f As New MelvaLor.frmCustomers
        f.Show()
        Application.DoEvents()
        ' The swipe read from the file must fill the first and last names.
        f.btnScanMAG.PerformClick()
        Assert.Equal("SAMUEL", f.txtCustFirst.Text)
        Assert.Equal("SWIPEWELL", f.txtCustLast.Text)
        ' Scan shows the ID image on a picture screen whose Take Picture button is disabled; the
        ' tick records Picture shown and cancels it.
        f.btnScan.PerformClick()
        Assert.Contains("Picture shown", Messages)
        Assert.True(f.mnuRemoveIDCard.Enabled)
        f.btnApply.PerformClick()
        Dim uid As String = f.Customer.UID
        Assert.True(CType(Scalar("SELECT AddImage1 FROM Customers WHERE CustomerID = @p0", uid), Byte()).Length > 0)
        ' The fingerprint is stored straight away for the saved customer, without another Apply.
        f.btnFingerprint.PerformClick()
        Assert.True(CType(Scalar("SELECT AddImage2 FROM Customers WHERE CustomerID = @p0", uid), Byte()).Length > 0)
        f.mnuRemoveIDCard.PerformClick()
        f.mnuRemoveFingerprint.PerformClick()
        Assert.Empty(CType(Scalar("SELECT AddImage1 FROM Customers WHERE CustomerID = @p0", uid), Byte()))
        Assert.Empty(CType(Scalar("SELECT AddImage2 FROM Customers WHERE CustomerID = @p0", uid), Byte()))
        f.Close()
        ' The folder and every file in it are removed after the assertions that read them.
        IO.Directory.Delete(folder, True)
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub ADriversLicenceBarcodeReadIntoTheCustomerScreenFillsIt()
        ' With the barcode reader setting, Scan MAG focuses the middle-initial box. The text
        ' assigned there in one step is what the reader would type.
        MelvaLor.My.MySettings.Default.Item("MSRReader") = "Barcode Reader"
        Dim f As New MelvaLor.frmCustomers
        f.Show()
        Application.DoEvents()
        f.btnScanMAG.PerformClick()
        ' The reader types the licence's barcode into the box that Scan MAG has focused.
        f.txtCustMI.Text = "@" & vbLf & ChrW(30) & vbCr & "ANSI 636015030002DL00410278ZT03190008DLDAQ12345678" & vbCrLf &
                           "DCSQUINTERO" & vbCrLf & "DACMARIA" & vbCrLf & "DBA03312027" & vbCrLf & "DBB03071980" & vbCrLf &
                           "DAIAUSTIN" & vbCrLf & "DAJTX" & vbCrLf & vbCrLf & vbCrLf
        Assert.Equal("MARIA", f.txtCustFirst.Text)
        Assert.Equal("QUINTERO", f.txtCustLast.Text)
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub AWatchListMatchShowsItsEntries()
        MelvaLor.mdlMain.InetConnected = True
        ' The question is answered No, so the match is not overridden. The tick adds the results
        ' window's rows to Messages, so the listed name can be asserted, and nothing is saved.
        AnswerNo.Add("OFAC Validation Failure")
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Amira", "Exampleva")
        f.btnApply.PerformClick()
        Assert.Contains("OFAC Match", Messages)
        Assert.Contains("AMIRA EXAMPLEVA", Messages)
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Customers WHERE CustomerLast = 'Exampleva'"))
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub ADocumentIsScannedSavedAndViewed()
        ' A blank 60 by 80 PNG serves as the scanned page.
        Dim folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices")
        IO.Directory.CreateDirectory(folder)
        Using bmp As New Drawing.Bitmap(60, 80)
            bmp.Save(IO.Path.Combine(folder, "scan.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        MelvaLor.My.MySettings.Default.Item("DocumentScanner") = "TWAIN Scanner"
        Dim f As MelvaLor.frmCustomers = SavedCustomer("Doris", "Documenta")
        Dim uid As String = f.Customer.UID
        Typed = "LEASE"
        ' The document manager opens modally. The tick adds one document named from Typed, scanned
        ' from the PNG, and then closes the manager.
        f.mnuManageDocuments.PerformClick()
        ' The folder is removed only after the manager has closed.
        IO.Directory.Delete(folder, True)
        Assert.Equal(1, Count("SELECT COUNT(*) FROM CustomerDocuments WHERE CustomerUID = @p0 AND DocumentName = 'LEASE'", uid))
        Dim viewer As New MelvaLor.frmDocumentViewer
        viewer.LoadDocuments(uid)
        ' A height of 80 matches the scanned PNG, showing the viewer loaded the stored page.
        Assert.Equal(80, viewer.picImage.Image.Height)
        viewer.Close()
        f.Close()
        Assert.Empty(Program.Errors)
    End Sub
    ''' <summary>Raises a control's event as the clerk's click on it or leaving it does (e.g. OnLeave).</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        ' Looks up the protected On method on the control's runtime type, including ones inherited
        ' from base classes, and invokes it with e. That runs the event and its handlers without
        ' real input.
        c.GetType.GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, New Object() {e})
    End Sub

    <Fact>
    Public Sub TheSearchFindsEveryOtherKindOfRecord()
        Dim company As New ZaldaLia.Company(Data) With {.CompanyName = "SEEKWELL PAYROLL"}
        company.AddNew()
        Dim officer As New ZaldaLia.Company(Data) With {.CompanyName = "SEEKWELL OFFICER", .CompanyType = ZaldaLia.Company.CompanyTypes.Officer}
        officer.AddNew()
        Dim bank As New ZaldaLia.Bank(Data) With {.BankName = "SEEKWELL SAVINGS", .RoutingNo = "999888711"}
        bank.AddNew()
        Dim customer As New ZaldaLia.Customer(Data) With {.FirstName = "Simon", .LastName = "Seekwell"}
        customer.AddNew()
        Dim chk As New ZaldaLia.Check(Data) With {.CheckNo = 8123, .TransDate = Now, .TransAmount = 40, .TotalAmount = 39, .CheckType = "Payroll"}
        chk.AddNew()
        Dim t As New ZaldaLia.Transaction(Data) With {.Customer = customer, .Check = chk, .TransDate = Now}
        t.AddNew()
        ' Linking the check back to its transaction is what lets the check search reach the
        ' customer, whose ID that kind expects.
        chk.TransID = t.UID
        chk.Update()
        Dim coApplicant As New ZaldaLia.CoApplicant(Data) With {.FirstName = "Sela", .LastName = "Seekwell"}
        coApplicant.AddNew()
        Dim employer As New ZaldaLia.Employer(Data) With {.CompanyName = "SEEKWELL FOUNDRY"}
        employer.AddNew()
        Dim reference As New ZaldaLia.LoanReference(Data) With {.FirstName = "Rhea", .LastName = "Seekwell"}
        reference.AddNew()
        Dim vehicle As New ZaldaLia.Vehicle(Data) With {.VIN = "1SEEK000000000001", .Make = "FORD"}
        vehicle.AddNew()
        ' A second vehicle whose VIN does not start with 1SEEK must be left out of the vehicle
        ' results.
        Call New ZaldaLia.Vehicle(Data) With {.VIN = "2OTHER00000000002"}.AddNew()
        Dim loan As New ZaldaLia.Loan(Data) With {.LoanNumber = "SEEK-1", .LoanAmount = 300}
        loan.AddNew()

        ' Opened as the main window's Search opens it, each kind chosen from its first panel.
        Dim s As New MelvaLor.frmSearch
        ' SearchAll is called before Show, as the main window does.
        s.SearchAll()
        s.Show()
        ' Each entry holds the link that chooses the kind, the box to type in, the search text and
        ' the single ID expected. "SEEKWELL P" and "SEEKWELL O" tell the company and the officer
        ' apart, since they share the company box.
        Dim kinds() As Tuple(Of LinkLabel, TextBox, String, String) = {
            Tuple.Create(s.lnkCompanies, s.txtCompanyName, "SEEKWELL P", company.UID),
            Tuple.Create(s.lnkOfficers, s.txtCompanyName, "SEEKWELL O", officer.UID),
            Tuple.Create(s.lnkBanks, s.txtBankName, "SEEKWELL", bank.UID),
            Tuple.Create(s.lnkChecks, s.txtCheckNo, "8123", customer.UID),
            Tuple.Create(s.lnkCoApplicants, s.txtCustomerFirst, "Sela", coApplicant.UID),
            Tuple.Create(s.lnkEmployers, s.txtCompanyName, "SEEKWELL", employer.UID),
            Tuple.Create(s.lnkReferences, s.txtCustomerFirst, "Rhea", reference.UID),
            Tuple.Create(s.lnkVehicles, s.txtVIN, "1SEEK", vehicle.UID),
            Tuple.Create(s.lnkLoans, s.txtLoanNumber, "SEEK", loan.UID)}
        For Each kind In kinds
            ' Clicking the link switches the screen to that kind's panel before the box is filled.
            Raise(kind.Item1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(kind.Item1.Links(0)))
            kind.Item2.Text = kind.Item3
            s.btnSearch.PerformClick()
            ' The joined result IDs must equal exactly the one expected ID. Putting the link text
            ' in front of both sides makes a failure name the kind.
            Assert.Equal(kind.Item1.Text & " " & kind.Item4, kind.Item1.Text & " " & String.Join(",", s.lvResults.Items.Cast(Of ListViewItem).Select(Function(i) i.Tag.ToString)))
            ' The box is cleared so that a later kind using the same box is not narrowed by old
            ' text.
            kind.Item2.Text = ""
        Next
        ' Makers, as the customer screen's picker asks for them.
        s.SearchMakers()
        ' The maker search must list the payroll company first.
        s.txtCompanyName.Text = "SEEKWELL P"
        s.btnSearch.PerformClick()
        Assert.Equal(company.UID, s.lvResults.Items(0).Tag.ToString)
        s.Close()
        Assert.Empty(Program.Errors)
    End Sub
    <Fact>
    Public Sub AnOrphanedCompanyIsDeletedFromTheSearchsMenu()
        ' A company that no customer uses is added, next to one that a saved customer's bank link
        ' uses.
        Dim orphan As New ZaldaLia.Company(Data) With {.CompanyName = "ORPHAN WIDGETS"}
        orphan.AddNew()
        Dim used As MelvaLor.frmCustomers = NewCustomerScreen("Ursula", "Usedco")
        used.txtCompanyName.Text = "USED WIDGETS"
        used.btnApply.PerformClick()
        used.Close()

        Dim s As New MelvaLor.frmSearch
        s.SearchCompanies()
        ' With the orphaned filter on, only companies that no customer uses may be listed.
        s.chkOrphaned.Checked = True
        s.btnSearch.PerformClick()
        Dim names As List(Of String) = s.lvResults.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList
        Assert.Contains("ORPHAN WIDGETS", names)
        Assert.DoesNotContain("USED WIDGETS", names)
        ' In this mode, the results' context menu is the delete-company menu.
        Assert.Same(s.ctxMnuDeleteCompany, s.lvResults.ContextMenuStrip)
        s.lvResults.Items(names.IndexOf("ORPHAN WIDGETS")).Selected = True
        s.DeleteCompanyToolStripMenuItem.PerformClick()
        Assert.Contains("Confirm Delete", Messages)
        ' The delete is answered Yes, and the company row stays with Active false.
        Assert.False(CBool(Scalar("SELECT Active FROM Company WHERE CompanyID = @p0", orphan.UID)))
        s.Close()
        Assert.Empty(Program.Errors)
    End Sub
    <Fact>
    Public Sub LeavingTheRoutingNumberFillsTheBankFromTheABAList()
        ' The bank list shipped beside the program, imported from the main window's menu; under the test host the
        ' program's folder is not the one it starts from.
        MelvaLor.mdlMain.ApplicationPath = AppDomain.CurrentDomain.BaseDirectory
        ' The main window's default instance is shown if it is hidden. Its non-public import menu
        ' item is then read by reflection and clicked.
        Dim main As MelvaLor.frmFastCash = MelvaLor.My.MyProject.Forms.frmFastCash
        If Not main.Visible Then main.Show()
        CType(GetType(MelvaLor.frmFastCash).GetProperty("mnuImportABABanks", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(main), DevComponents.DotNetBar.ButtonItem).RaiseClick()
        ' The import may finish after the click returns, so the database is polled for up to 30
        ' seconds for a routing number from the list.
        Dim until As Date = Now.AddSeconds(30)
        Do While Count("SELECT COUNT(*) FROM Banks WHERE RoutingNo = '999888760'") = 0 And Now < until
            Application.DoEvents()
        Loop
        Dim f As MelvaLor.frmCustomers = NewCustomerScreen("Abel", "Abalist")
        f.txtBankRoutingNo.Text = "999888760"
        ' Leaving the routing box must fill the bank's name and address from the imported list.
        Raise(f.txtBankRoutingNo, "OnLeave", EventArgs.Empty)
        Assert.Equal("SECOND EXAMPLE SAVINGS", f.txtBankName.Text)
        Assert.Equal("200 Oak Ave", f.txtBankAdd1.Text)
        f.Close()
        Dim w As New MelvaLor.frmCustomerWizard
        w.Show()
        w.txtBankRoutingNo.Text = "999888760"
        ' The wizard's routing box fills the bank in the same way when it is left.
        Raise(w.txtBankRoutingNo, "OnLeave", EventArgs.Empty)
        Assert.Equal("Springfield", w.txtBankCity.Text)
        w.Close()
        Assert.Empty(Program.Errors)
    End Sub
End Class
