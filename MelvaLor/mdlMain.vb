' Checks and renews the program's licence state at startup: a time-limited demo, a rental period,
' or a registration prompt, all recorded in the shared ExpireDate string. Expiry dates are
' encrypted with NortaViaHelper's 3DES methods and written both to config through SaveConfig and
' to StoreLocation.AddParams, so the two copies stay in step. ValidateDemo and ValidateRental read
' those copies. When the period has lapsed, they ask the user through frmDialog, frmRegister,
' frmMakePayment or ServiceCodeVerified, and they end the process when no renewal is made.
' UpdateRentalLicense writes the rental code that ValidateRental later splits and checks, and a
' separate helper builds a mail message describing the store.
Imports System.Data.Odbc
Imports System.IO
Imports System.Xml.XPath
Imports MelvaLor.ZaldaLia
Imports MelvaLor.NortaVia.NortaViaHelper
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.ServiceProcess
Imports MelvaLor.TCLocationBase
Imports MelvaLor.BridaTix

Partial Module mdlMain

    ''' <summary>
    ''' Module-wide helper that the extension-pack and emergency branches of ValidateDemo call as
    ''' NortaVia; the other methods create a local NortaViaHelper named sc instead.
    ''' </summary>
    Dim NortaVia As NortaVia.NortaViaHelper
    ''' <summary>
    ''' Set to False by ValidateRental when the stored rental code has no carriage-return separator,
    ''' so it holds fewer than two parts.
    ''' </summary>
    Public IsRENTAL As Boolean
    ''' <summary>
    ''' Current expiry as a date string, shared by ValidateDemo, ValidateRental and
    ''' UpdateRentalLicense. The value 12/31/1900 is assigned when the stored data cannot be used;
    ''' because it is in the past, the later Today &gt; expiry test treats the copy as expired.
    ''' </summary>
    Public ExpireDate As String
    ''' <summary>
    ''' Folder combined with ErrorLog.txt at the start of ValidateDemo, so it must be set before
    ''' that call because Path.Combine throws on Nothing.
    ''' </summary>
    Public CommonDataPath As String

    ''' <summary>
    ''' Builds a MailMessage describing the store: the subject is the company name and the body
    ''' lists the StoreLocation fields, one per line. Returns True once the body is set and False if
    ''' any step throws.
    ''' </summary>
    Public Function aTempSecure() As Boolean
        Try
            Dim strBody As String

            Dim ml As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage
            Dim strCompany As String = StoreLocation.CompanyName

            ' An empty company name would leave a blank subject, so the machine name identifies
            ' the store instead.
            If strCompany = "" Then
                strCompany = System.Windows.Forms.SystemInformation.ComputerName
            End If

            'http://technet.microsoft.com/en-us/library/bb381386.aspx

            With ml
                .From = New Net.Mail.MailAddress("noreply@vendor.example")
                .Subject = strCompany
                strBody = "From:" & strCompany
                strBody = strBody & "UID:" & StoreLocation.UID & vbCrLf
                strBody = strBody & "CompanyName:" & StoreLocation.CompanyName & vbCrLf
                strBody = strBody & "StoreNumber:" & StoreLocation.StoreNumber & vbCrLf
                strBody = strBody & "Address1:" & StoreLocation.Address1 & vbCrLf
                strBody = strBody & "Address2:" & StoreLocation.Address2 & vbCrLf
                strBody = strBody & "City:" & StoreLocation.City & vbCrLf
                strBody = strBody & "State:" & StoreLocation.State & vbCrLf
                strBody = strBody & "ZipCode:" & StoreLocation.ZipCode & vbCrLf
                strBody = strBody & "Phone:" & StoreLocation.Phone & vbCrLf
                strBody = strBody & "Fax:" & StoreLocation.Fax & vbCrLf
                strBody = strBody & "Owner1:" & StoreLocation.Owner1 & vbCrLf
                strBody = strBody & "Owner2:" & StoreLocation.Owner2 & vbCrLf
                strBody = strBody & "DrawerCount:" & CStr(StoreLocation.DrawerCount) & vbCrLf
                .Body = strBody
            End With

            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shown when the registration code does not fit this version. Returns True only when the user
    ''' picks Register and frmRegister closes with OK. Upgrade opens the upgrade web page with the
    ''' account number in the query string and returns False, and Cancel explains that the licensed
    ''' copy must be reinstalled. An exception is logged and, since no Return runs, the function
    ''' yields its default False.
    ''' </summary>
    Public Function RegisterProduct() As Boolean
        Try
            Dim d As New frmDialog
            d.Text = "Invalid Registration"

            d.Label1.Text = _
                "Your registration code is not valid for this version of MelvaLor." & vbNewLine & _
                vbNewLine & _
                "If you wish to upgrade or if you already qualify for a free upgrade under your current support contract, click on Upgrade."
            d.btn1.Text = "Register"
            d.btn2.Text = "Upgrade"
            d.btn3.Text = "Cancel"
            d.bAllowIconClick = True
            d.ShowDialog()
            ' Any dialog result other than these three drops out of the Select, so the function
            ' ends with its default False.
            Select Case d.DialogResult
                Case Windows.Forms.DialogResult.Yes 'Enter Code
                    Dim f As New frmRegister
                    f.StartPosition = FormStartPosition.CenterScreen
                    f.ShowDialog()
                    If f.DialogResult = Windows.Forms.DialogResult.OK Then Return True
                    Windows.Forms.MessageBox.Show( _
                        "You have chosen not to upgrade your copy of MelvaLor to this version." & vbNewLine & _
                        "Please uninstall this version and re-install your licensed copy to continue running MelvaLor.", _
                        "Upgrade Cancelled", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop _
                    )
                    Return False
                Case Windows.Forms.DialogResult.No 'Make Payment'
                    Dim p As New Process
                    ' Process.Start is shared and hands the URL to its default handler, normally
                    ' the web browser.
                    p = p.Start("http://www.vendor.example/tcupgradev3.asp?acct=" & StoreLocation.AccountNumber)
                    Return False
                Case Windows.Forms.DialogResult.Cancel
                    Windows.Forms.MessageBox.Show( _
                        "You have chosen not to upgrade your copy of MelvaLor to this version." & vbNewLine & _
                        "Please uninstall this version and re-install your licensed copy to continue running MelvaLor.", _
                        "Upgrade Cancelled", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop _
                    )
                    Return False
            End Select
        Catch ex As Exception
            LogError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Enforces the demo period. It recovers the expiry from StoreLocation.AddParams and grants 14
    ''' days on a first run. It then compares the hours remaining with a stored count to catch an
    ''' expiry that has grown. Once Today passes the expiry, it either ends the program or lets an
    ''' administrator extend or register. End stops the whole process, so no branch that uses it
    ''' returns to the caller.
    ''' </summary>
    Public Sub ValidateDemo(ByVal frmParent As Windows.Forms.Form)
        Dim err As New BridaTix.BridaTixHelper
        Dim errorlog As String = Path.Combine(CommonDataPath, "ErrorLog.txt")
        Dim sc As New NortaVia.NortaViaHelper
        Dim intVal As Integer
        ' AddParams holds the encrypted expiry; a decrypted value that is not a date sends control
        ' into the first-run logic below.
        Dim strExpire As String = sc.Decrypt3DES(StoreLocation.AddParams)
        Dim intExpireCount As Integer
        Dim intTotalDays As Int64
        Dim intDays As Int64
        Dim strError As String
        ExpireDate = strExpire
        strError = "ExpireDate-1: " & ExpireDate & vbNewLine
        If IsDate(ExpireDate) = True Then
        Else
            If IsNothing(ExpireDate) Then ExpireDate = ""
            strError = strError & "ExpireDate-2: " & ExpireDate & vbNewLine
            ' An empty expiry with FCVal5 below 1 counts as a first run. Any other unreadable
            ' value, or an empty one after a first run was recorded, is forced to 12/31/1900 so
            ' the demo reads as expired.
            If ExpireDate.Trim = "" Then
                strError = strError & "FCVal5: " & My.Settings.FCVal5 & vbNewLine
                ' Convert.ToInt16 throws on a non-numeric FCVal5, and nothing in this Sub catches
                ' the exception.
                intVal = Convert.ToInt16(My.Settings.FCVal5)
                strError = strError & "intVal: " & CStr(intVal) & vbNewLine
                If intVal < 1 Then
                    Dim datToday As Date = Today
                    ' Example: a first run on 3/1 sets the expiry to 3/15, stored encrypted both
                    ' in config and in AddParams so the copies agree.
                    Dim datExpire As Date = datToday.AddDays(14)
                    SaveConfig("ExpireDate", sc.Encrypt3DES(datExpire.ToShortDateString))
                    StoreLocation.AddParams = sc.Encrypt3DES(datExpire.ToShortDateString)
                    ExpireDate = datExpire.ToShortDateString
                    strError = strError & "ExpireDate-3: " & CStr(intVal) & vbNewLine
                    ' Raising FCVal5 to 1 or more makes any later empty expiry take the
                    ' forced-expired branch instead of granting another 14 days.
                    Dim intCount As Integer = intVal + 1
                    SaveConfig("FCVal5", intCount.ToString)
                Else
                    strError = strError & "intVal is < 1" & vbNewLine
                    ExpireDate = "12/31/1900"
                End If
            Else
                strError = strError & "ExpireDate NOT NULL" & vbNewLine
                ExpireDate = "12/31/1900"
            End If
        End If
        strError = strError & "FCVal4: " & My.Settings.FCVal4 & vbNewLine
        ' FCVal4 holds the encrypted number of hours from the last check to the expiry. When it is
        ' empty, on the first check or after an extension clears it, the current figure becomes
        ' the baseline.
        If My.Settings.FCVal4 = "" Then

            ' Today is midnight, so with date-only expiries the hour counts are multiples of 24;
            ' an expiry 14 days ahead gives 336.
            intTotalDays = DateDiff(DateInterval.Hour, Today, CDate(ExpireDate))
            SaveConfig("FCVal4", sc.Encrypt3DES(intTotalDays.ToString))
        Else
            intTotalDays = Convert.ToInt32(sc.Decrypt3DES(My.Settings.FCVal4))
        End If
        strError = strError & "intHours: " & CStr(intTotalDays) & vbNewLine
        ' Recomputes the hours left and allows 2 hours of slack before comparing with the stored
        ' count. Example: stored 336; a day later, 312 - 2 = 310 is not above 336, so 312 is
        ' saved. If the clock is then set back a day, 336 - 2 = 334 exceeds 312 and the expiry is
        ' forced to 12/31/1900.
        intDays = DateDiff(DateInterval.Hour, Today, CDate(ExpireDate))
        strError = strError & "CheckDays-1: " & CStr(intDays) & vbNewLine
        intDays = intDays - 2
        strError = strError & "CheckDays-2: " & CStr(intDays) & vbNewLine
        If intDays > intTotalDays Then
            strError = strError & "CheckDays is > intHours: " & vbNewLine
            ExpireDate = "12/31/1900"
        Else
            ' The fresh, unreduced count is stored so the next run compares against today's
            ' figure.
            intDays = DateDiff(DateInterval.Hour, Today, CDate(ExpireDate))
            SaveConfig("FCVal4", sc.Encrypt3DES(intDays.ToString))
        End If

        ' Until the calendar date passes the expiry, nothing is shown and the Sub returns
        ' silently.
        If Today > CDate(ExpireDate) Then
            ' Non-administrators can only be told to rerun as administrator; End terminates the
            ' process at once.
            If My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) = False Then

                MessageBox.Show(frmParent, "MelvaLor DEMO version has expired" & vbNewLine & "You must register your copy of MelvaLor with CyviNia" & vbNewLine & vbNewLine & "Only a Windows Administrator can register MelvaLor AVX." & vbNewLine & vbNewLine & "If you are already logged on as an administrator, try running MelvaLor by right-clicking on the MelvaLor AVX icon and choosing Run as Administrator.", "DEMO Expired", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
                Exit Sub
            Else
                strError = strError & "Today > ExpireDate" & vbNewLine
                Dim ans As Integer
                ans = MessageBox.Show(frmParent, "MelvaLor DEMO version has expired" & vbNewLine & "You must register your copy of MelvaLor with CyviNia" & vbNewLine & vbNewLine & "Would you like to register your product now?", "DEMO Expired", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

                ' Cancel ends the program. No shows the UID identifying this copy for an extension
                ' request and then ends. Yes goes on to the extend-or-register dialog.
                If ans = DialogResult.Cancel Then
                    End
                    Exit Sub
                ElseIf ans = DialogResult.No Then
                    MessageBox.Show(frmParent, "You may be eligible to receive an evaluation extension pack from CyviNia" & vbNewLine & "If you are interested in doing so, contact CyviNia at (555) 010-0199 to request one" & vbNewLine & "You will need the following product code when you call:" & vbNewLine & vbNewLine & StoreLocation.UID.ToUpper(), "DEMO Expired", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End
                Else
                    Dim d As New frmDialog
                    d.Text = "DEMO Expired"
                    d.Label1.Text = _
                        "Your evaluation period for MelvaLor has expired." & vbNewLine & _
                        "If you wish to continue using MelvaLor, please call your sale representative at (555) 010-0199 to register your product or to request an evaluation extension. Once you have spoken to a representative, choose the appropriate command below."
                    d.btn1.Text = "Evaluate"
                    d.btn2.Text = "Register"
                    d.btn3.Text = "Cancel"
                    d.bAllowIconClick = True
                    d.ShowDialog(frmParent)
                    ' The case comments mark Yes as the extension path and No as registration;
                    ' Abort is treated as a database-settings reset that restarts the application.
                    Select Case d.DialogResult
                        Case Windows.Forms.DialogResult.Yes 'Enter Extension Code
                            Dim msg1 As Microsoft.VisualBasic.MsgBoxResult = MsgBoxResult.No
                            msg1 = MessageBox.Show(frmParent, "Is this an emergency registration?", "Emergency Registration?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            ' No means a normal extension from a .fce pack file; Yes goes to the
                            ' emergency service-code check, which grants 5 days.
                            If msg1 = MsgBoxResult.No Then
                                Dim fOpen As New OpenFileDialog
                                fOpen.AddExtension = True
                                fOpen.CheckFileExists = True
                                fOpen.CheckPathExists = True
                                fOpen.DefaultExt = "fce"
                                fOpen.Filter = "Extension Packs (*.fce)|*.fce"
                                fOpen.Multiselect = False
                                fOpen.ShowDialog(frmParent)
                                ' A cancelled file dialog leaves FileName empty, which ends the
                                ' program.
                                If fOpen.FileName <> "" Then
                                    ' A pack holds two lines: the encrypted UID of the copy it was
                                    ' issued for and the encrypted new expiry date.
                                    Dim t As StreamReader = File.OpenText(fOpen.FileName)
                                    Dim s As String = t.ReadLine()
                                    Dim strDate As String = t.ReadLine()
                                    t.Close()
                                    s = NortaVia.Decrypt3DES(s)
                                    strDate = NortaVia.Decrypt3DES(strDate)
                                    ' The pack is accepted only if both lines decrypt to non-empty
                                    ' text, the date parses, the UID matches ignoring case and the
                                    ' new date is later than the current expiry. Every other
                                    ' outcome shows the same error and ends the program.
                                    If strDate <> "" And s <> "" Then
                                        If IsDate(strDate) = True And s.ToUpper = StoreLocation.UID.ToUpper Then
                                            If CDate(strDate) > CDate(ExpireDate) Then
                                                ExpireDate = strDate
                                                SaveConfig("ExpireDate", NortaVia.Encrypt3DES(strDate))
                                                StoreLocation.AddParams = NortaVia.Encrypt3DES(strDate)
                                                StoreLocation.Update()
                                                ' FCVal3 counts the extensions applied. Clearing
                                                ' FCVal4 lets the next run take a new hour baseline;
                                                ' without that, the larger hour count toward the
                                                ' later expiry would exceed the stored one and force
                                                ' expiry.
                                                SaveConfig("FCVal3", (Convert.ToInt16(My.Settings.FCVal3) + 1).ToString)
                                                SaveConfig("FCVal4", "")
                                                ' Leaving the Select returns to the caller with the
                                                ' extended expiry in place.
                                                Exit Select
                                            Else
                                                MessageBox.Show(frmParent, "The extension pack selected is invalid" & vbNewLine & "This DEMO cannot be extended with that extension pack", "Invalid Extension Pack", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                                End
                                            End If
                                        ElseIf s <> StoreLocation.UID Then
                                            MessageBox.Show(frmParent, "The extension pack selected is invalid" & vbNewLine & "This DEMO cannot be extended with that extension pack", "Invalid Extension Pack", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            End

                                        Else
                                            MessageBox.Show(frmParent, "The extension pack selected is invalid" & vbNewLine & "This DEMO cannot be extended with that extension pack", "Invalid Extension Pack", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                            End
                                        End If
                                    Else
                                        MessageBox.Show(frmParent, "The extension pack selected is invalid" & vbNewLine & "This DEMO cannot be extended with that extension pack", "Invalid Extension Pack", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        End
                                    End If
                                Else
                                    End
                                End If
                            ElseIf ServiceCodeVerified(frmParent) = ServiceCodeResult.Succeeded Then
                                ' The emergency path grants 5 days from today; the Date result is
                                ' converted to text when stored in ExpireDate.
                                ExpireDate = DateAdd(DateInterval.Day, 5, Today)
                                SaveConfig("ExpireDate", NortaVia.Encrypt3DES(ExpireDate))
                                StoreLocation.AddParams = NortaVia.Encrypt3DES(ExpireDate)
                                StoreLocation.Update()
                                SaveConfig("FCVal3", (Convert.ToInt16(My.Settings.FCVal3) + 1).ToString)
                                SaveConfig("FCVal4", "")
                            Else
                                End
                            End If
                        Case Windows.Forms.DialogResult.No 'Enter Registration Code
                            Dim f As New frmRegister
                            f.StartPosition = FormStartPosition.CenterScreen
                            f.ShowDialog(frmParent)
                            ' Both outcomes end the process, so a registration made here takes
                            ' effect only on the next start.
                            If f.DialogResult = Windows.Forms.DialogResult.OK Then
                                End
                            Else
                                End
                            End If
                        Case Windows.Forms.DialogResult.Cancel
                            End
                        Case Windows.Forms.DialogResult.Abort 'Change Database Settings
                            MessageBox.Show(frmParent, "Your database settings have been reset." & vbNewLine & "MelvaLor will now restart to allow you to make the necessary changes to your database settings." & vbNewLine & vbNewLine & "Press OK to continue.", "Database Settings Reset", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Restart closes and relaunches the application, so the reset settings
                            ' are read again at startup.
                            System.Windows.Forms.Application.Restart()
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' True when the current Windows user is in the built-in Administrator role, the same test
    ''' ValidateDemo applies before allowing registration.
    ''' </summary>
    Public Function IsUACAdmin() As Boolean
        If My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) = False Then
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Checks the rental period. StoreLocation.RentalCode holds two encrypted values separated by a
    ''' carriage return, in the layout UpdateRentalLicense writes, with the second being the date of
    ''' the last successful check. The expiry itself comes from GetExpirationDate. When the code has
    ''' fewer than two parts, the copy is treated as not rented.
    ''' </summary>
    Public Sub ValidateRental()
        Dim RentalCode As String = StoreLocation.RentalCode
        Dim RentalCodeX() As String = RentalCode.Split(vbCr)
        Dim sc As New NortaVia.NortaViaHelper
        If RentalCodeX.Length > 1 Then
            Dim Account As String = RentalCodeX(0)
            Dim Key As String = RentalCodeX(1)
            Dim datToday As Date = GetExpirationDate()
            ' The decrypted text is converted to Date implicitly; a value that is not a date
            ' throws here, and nothing in this Sub catches it.
            Dim datKey As Date = sc.Decrypt3DES(Key)
            ExpireDate = datToday
            ' Expired when today is before the last recorded check date, which happens when the
            ' clock is set back, or past the expiry. Example: with 3/10 stored, a clock showing
            ' 3/5 fails the first test even though 3/5 is before the expiry.
            If Today < datKey Or Today > datToday Then
                Dim d As New frmDialog
                d.Text = "DEMO Expired"
                d.Label1.Text = _
                    "Your rental period for MelvaLor has expired." & vbNewLine & _
                    "If you wish to continue using MelvaLor, please call your sale representative at (555) 010-0199 to renew your rental product. Once you have spoken to a representative, choose the appropriate command below."
                d.btn1.Text = "Enter Code"
                d.btn2.Text = "Make Payment"
                d.btn2.Visible = True
                d.btn3.Text = "Cancel"
                d.ShowDialog()
                Select Case d.DialogResult
                    Case Windows.Forms.DialogResult.Yes 'Enter Code
                        Dim msg1 As Microsoft.VisualBasic.MsgBoxResult
                        ' The default button is No, so pressing Enter leads to the normal service
                        ' code showing the account number, which renews for one month; the
                        ' emergency path gives 5 days.
                        msg1 = MessageBox.Show("Is this an emergency registration?", "Emergency Registration?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                        If msg1 = MsgBoxResult.Yes Then
                            If ServiceCodeVerified(Nothing) = ServiceCodeResult.Succeeded Then
                                ExpireDate = DateAdd(DateInterval.Day, 5, Today)
                                UpdateRentalLicense(CDate(ExpireDate))
                                MessageBox.Show("Emergency Renewal Sucessfull!", "Emergency Renewal Sucessfull", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                End
                            End If
                        Else
                            If ServiceCodeVerified(Nothing, "Please give your representative the numbers EXACTLY as it is shown below." & vbNewLine & "Account Number: " & StoreLocation.AccountNumber) = ServiceCodeResult.Succeeded Then
                                ExpireDate = DateAdd(DateInterval.Month, 1, Today)
                                UpdateRentalLicense(CDate(ExpireDate))
                                MessageBox.Show("Renewal Sucessfull!", "Renewal Sucessfull", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                End
                            End If
                        End If
                    ' Any result but Yes from the payment form ends the program.
                    Case Windows.Forms.DialogResult.No 'Make Payment
                        Dim f As New frmMakePayment
                        f.cboPaymentFor.Text = "Rental Payment"
                        f.CloseAfterPayment = True
                        f.ShowDialog()
                        If Not f.DialogResult = Windows.Forms.DialogResult.Yes Then End
                    ' Cancel shows an invalid-serial message and ends the program.
                    Case Windows.Forms.DialogResult.Cancel
                        MessageBox.Show("The serial number you entered is not valid" & vbNewLine & "Please enter a valid serial number", "Invalid Serial Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End
                End Select
            Else
                ' Within the period, the licence is rewritten with the same expiry, which moves
                ' the stored check date forward to today for the next comparison.
                ExpireDate = datToday
                UpdateRentalLicense(CDate(ExpireDate))
            End If
        Else
            ' With fewer than two parts nothing else is checked; ExpireDate keeps whatever value
            ' it already held and is saved below.
            IsRENTAL = False
        End If
        ' Every path that reaches here stores the encrypted expiry in config and in AddParams,
        ' matching what ValidateDemo reads.
        SaveConfig("ExpireDate", sc.Encrypt3DES(ExpireDate))
        StoreLocation.AddParams = sc.Encrypt3DES(ExpireDate)
    End Sub

    ''' <summary>
    ''' Writes a new rental licence and updates ExpireDate. It also clears the renewal reminder
    ''' setting so reminders start over, marks the registration code RENTAL and saves the store
    ''' record through StoreLocation.Update.
    ''' </summary>
    Public Sub UpdateRentalLicense(ByVal NewExpireDate As Date)
        Dim sc As New NortaVia.NortaViaHelper
        Dim dToday As Date = Today.ToShortDateString
        Dim strRentalCode As String = ""
        ' Chr(13) is the separator ValidateRental splits on. The second part must be today's date,
        ' because ValidateRental rejects any today earlier than it.
        strRentalCode = strRentalCode & sc.encrypt3des(NewExpireDate.ToShortDateString) & Chr(13)
        strRentalCode = strRentalCode & sc.encrypt3des(Today.ToShortDateString)
        ExpireDate = NewExpireDate
        SaveConfig("ExpireDate", sc.Encrypt3DES(ExpireDate))
        SaveUserConfig("RenewalReminer", "")
        StoreLocation.AddParams = sc.Encrypt3DES(ExpireDate)
        StoreLocation.RentalCode = strRentalCode
        StoreLocation.RegistrationCode = "RENTAL"
        StoreLocation.Update()
    End Sub

End Module
