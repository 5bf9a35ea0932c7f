' Collects shared module-level helpers: a one-time conversion that turns type-2 customers into
' company records, seeding of two default charge items, per-user config and registry paths, file
' and folder pickers, rental-license date codes and renewal reminders, and a 1-bit image
' converter. The conversion is self-contained. It builds new records first, remembers the ids of
' the records they replace, and deletes those only after every customer is processed. The reminder
' and expiration routines share the module's ExpireDate, StoreLocation and CorporateLocation
' state. They use frmMelvaLor as the owner window for their dialogs. Most routines log failures
' through LogError and return an empty or False result instead of throwing.
#Region "Namespaces"
Imports System.IO
Imports System.IO.Ports
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports TCProcessor
Imports TCRecordsExport
Imports TCExtensionClasses
Imports MelvaLor.TCInHouse
#End Region

Partial Module mdlMain

#Region "Declarations and Constants"

    ''' <summary>
    ''' Default web service endpoint for renewal lookups, used by GetExpirationDate when the
    ''' registry holds no override.
    ''' </summary>
    Public Const RenewURL As String = "https://secure.example/process.asmx"

    ''' <summary>
    ''' Main form instance, passed as owner to the reminder and payment dialogs so they stay modal
    ''' over it.
    ''' </summary>
    Public frmMelvaLor As frmFastCash

    ''' <summary>
    ''' Supplies the CustomerID sent with the rental pay-date request in GetExpirationDate.
    ''' </summary>
    Public CorporateLocation As ZaldaLia.Location

#End Region

#Region "Data Conversion Routines"

    'Converts officers to makers
    Public Sub ConvertOfficersToMakers(ByVal pb As DevComponents.DotNetBar.Controls.ProgressBarX)
        Try
            Dim CustomerData As DataSet
            Dim sqlSelect As String
            Dim numRecs As Integer
            Dim counter As Integer
            Dim i As Integer
            Dim strID() As String
            Dim strCoID() As String

            ' CustomerType = 2 selects the records being converted; ordering by first name only
            ' fixes the order in which the progress counter walks them.
            sqlSelect = "SELECT CustomerID FROM Customers WHERE CustomerType = 2 ORDER BY CustomerFirst"
            CustomerData = DataObject.ExecuteDataset(DataObject.GetConnectionString, sqlSelect)
            ' numRecs holds the last row index, not the count. The bar is sized and shown only
            ' when at least two rows exist. With a single row, Maximum keeps its previous value,
            ' so the counter <= Maximum check keeps Value in range.
            numRecs = CustomerData.Tables(0).Rows.Count - 1
            counter = 0

            If numRecs > 0 Then
                pb.Maximum = numRecs + 1
                pb.Visible = True
            End If

            ' ReDim to -1 gives zero-length arrays, so GetUpperBound returns -1 and the deletion
            ' loops below run zero times when nothing was converted.
            ReDim strID(-1)
            ReDim strCoID(-1)

            For i = 0 To CustomerData.Tables(0).Rows.Count - 1
                counter = counter + 1
                Application.DoEvents()
                If counter <= pb.Maximum Then pb.Value = counter
                pb.TextVisible = True
                pb.Text = "Converting record " & counter & " of " & pb.Maximum
                pb.Refresh()
                Application.DoEvents()

                'Get the person's record
                Dim CardHolder As New ZaldaLia.Customer(DataObject)
                CardHolder = CardHolder.GetCustomer(CStr(CustomerData.Tables(0).Rows(i).Item(0)))

                If Not IsNothing(CardHolder) Then

                    ' The new company copies the customer's identity, contact, fee and image
                    ' fields; its UID after AddNew becomes the CompanyID for every re-created link
                    ' of this customer.
                    Dim Company As New ZaldaLia.Company(DataObject)

                    'Add the maker
                    Company.CompanyName = CardHolder.FirstName & " " & CardHolder.LastName
                    Company.Address1 = CardHolder.Address1
                    Company.Address2 = CardHolder.Address2
                    Company.City = CardHolder.City
                    Company.State = CardHolder.State
                    Company.ZipCode = CardHolder.ZipCode
                    Company.Phone = CardHolder.HomePhone
                    Company.Fax = CardHolder.WorkPhone
                    Company.DummyMode = CardHolder.DummyMode
                    Company.Active = CardHolder.Active
                    Company.FeeTable = CardHolder.FeeTable
                    Company.IDNumber = CardHolder.IDNumber
                    Company.IDType = CardHolder.IDType
                    Company.IssuedBy = CardHolder.IssuedBy
                    Company.DOB = CardHolder.DOB
                    Company.DLExpireDate = CardHolder.DLExpireDate
                    Company.Sex = CardHolder.Sex
                    Company.SSN = CardHolder.SSN
                    Company.DefaultConductor = CardHolder.DefaultConductor
                    Company.Picture = CardHolder.Picture
                    Company.PicturePath = CardHolder.PicturePath
                    Company.AdditionalImage1 = CardHolder.AdditionalImage1
                    Company.AdditionalImage1Path = CardHolder.AdditionalImage1Path
                    Company.AddNew()
                    Dim NewCompID As String = Company.UID

                    'Get links from officers to companies
                    Dim Links As New ZaldaLia.CustomerBanks(DataObject)
                    Links.CustomerID = CardHolder.UID
                    ' Each CustomerBanks row links this customer to an old company record; each
                    ' such row is re-created against the new company and the original is queued
                    ' for deletion.
                    Dim Customers As ZaldaLia.CustomerBanks() = Links.Find
                    Dim OldCompany As ZaldaLia.Company = Nothing

                    Dim ii As Integer
                    For ii = 0 To Customers.GetUpperBound(0)

                        Dim CompanyID As String = NewCompID
                        Dim BankID As String = Customers(ii).BankID
                        Dim AccountNumber As String = Customers(ii).AccountNumber
                        Dim Memo As String = Customers(ii).Memo
                        Dim MakerID As String = ""

                        ' A link whose old company cannot be loaded is skipped entirely: it is
                        ' neither copied nor queued for deletion.
                        Dim oldC As New ZaldaLia.Company(DataObject)
                        oldC = oldC.GetCompanyNoImages(Customers(ii).CompanyID)

                        If Not IsNothing(oldC) Then
                            ' The old company is copied as a Payee without images, and its new UID
                            ' goes into the link's MakerID. A separate payee is created for every
                            ' link, even when two links point at the same old company.
                            OldCompany = New ZaldaLia.Company(DataObject)
                            OldCompany.CompanyName = oldC.CompanyName
                            OldCompany.Address1 = oldC.Address1
                            OldCompany.Address2 = oldC.Address2
                            OldCompany.City = oldC.City
                            OldCompany.State = oldC.State
                            OldCompany.ZipCode = oldC.ZipCode
                            OldCompany.Phone = oldC.Phone
                            OldCompany.Fax = oldC.Fax
                            OldCompany.CompanyType = ZaldaLia.Company.CompanyTypes.Payee
                            OldCompany.AddNew()
                            MakerID = OldCompany.UID

                            ' The original link's UID is saved before the object is mutated below,
                            ' so the deletion pass can still find the old row by id.
                            If strID.Length = 0 Then
                                ReDim Preserve strID(0)
                            Else
                                ReDim Preserve strID(strID.GetUpperBound(0) + 1)
                            End If
                            strID(strID.GetUpperBound(0)) = Customers(ii).UID

                            ' The same link object is repointed at the new company and payee, and
                            ' AddNew stores it as a new row. The BankID, AccountNumber and Memo
                            ' values captured at the top of the loop are written back unchanged.
                            Customers(ii).CustomerID = CardHolder.UID
                            Customers(ii).CompanyID = CompanyID
                            Customers(ii).BankID = BankID
                            Customers(ii).MakerID = MakerID
                            Customers(ii).AccountNumber = AccountNumber
                            Customers(ii).Memo = Memo
                            Customers(ii).AddNew()

                            If strCoID.Length = 0 Then
                                ReDim Preserve strCoID(0)
                            Else
                                ReDim Preserve strCoID(strCoID.GetUpperBound(0) + 1)
                            End If
                            ' Old company ids may repeat when several links shared one company.
                            ' The later lookup returns nothing for an already deleted id, and that
                            ' case is skipped.
                            strCoID(strCoID.GetUpperBound(0)) = oldC.UID

                            'Make sure this data is not deleted by a customer delete
                            Dim success As Boolean = DataObject.ExecuteNonQuery(DataObject.GetConnectionString, "UPDATE Transactions SET CompanyID = '" & Replace(NewCompID, "'", "''") & "' WHERE CompanyID = '" & Replace(oldC.UID, "'", "''") & "'")
                            If Not success Then Throw DataObject.LastDataError.GetException
                        End If

                    Next

                    ' Images now live on the new company, so they are cleared from the customer
                    ' record to avoid keeping two copies.
                    CardHolder.Picture = Nothing
                    CardHolder.PicturePath = ""
                    CardHolder.AdditionalImage1 = Nothing
                    CardHolder.AdditionalImage1Path = ""
                    CardHolder.Update()

                End If

            Next

            ' Deletion runs only after all customers are converted. An exception anywhere above
            ' jumps to the Catch and skips both passes, so originals stay alongside their copies.
            pb.Maximum = strID.GetUpperBound(0) + 1
            pb.Value = 0
            ' This pass removes the original link rows by the UIDs saved above.
            For i = 0 To strID.GetUpperBound(0)
                Application.DoEvents()
                pb.Text = "Deleting Orphaned Companies (" & pb.Value + 1 & " of " & pb.Maximum & ")"
                pb.Value += 1
                Dim u As New ZaldaLia.CustomerBanks(DataObject)
                u = u.GetCustomerBank(strID(i))
                If Not IsNothing(u) Then
                    u.Delete(True)
                End If
                Application.DoEvents()
            Next

            pb.Maximum = strCoID.GetUpperBound(0) + 1
            pb.Value = 0
            ' This pass removes the old company records whose transactions were already moved to
            ' the new companies.
            For i = 0 To strCoID.GetUpperBound(0)
                Application.DoEvents()
                pb.Text = "Deleting Orphaned Officers (" & pb.Value + 1 & " of " & pb.Maximum & ")"
                pb.Value += 1
                Dim oldC As New ZaldaLia.Company(DataObject)
                oldC = oldC.GetCompanyNoImages(strCoID(i))
                If Not IsNothing(oldC) Then
                    oldC.Delete(oldC, True)
                End If
                Application.DoEvents()
            Next

            pb.Value = 0

        Catch ex As Exception
            LogError(ex)
        End Try

        ' Runs after the Try block, so the bar is hidden whether the conversion finished or
        ' failed.
        pb.Visible = False

    End Sub

    ''' <summary>
    ''' Ensures two named charge items exist, using a fresh data helper built from GetDataLogin
    ''' rather than the module's shared DataObject.
    ''' </summary>
    Public Sub SetupMasterCardDefaults()
        Try
            Dim DataObject As New PeldaLin.PeldaLinHelper
            DataObject.LoginInfo = GetDataLogin()

            Dim OtherCharges() As ZaldaLia.OtherChargesList
            Dim t As New ZaldaLia.OtherChargesList(DataObject)
            t.ItemName = "MASTERCARD PURCHASE"
            OtherCharges = t.Find()
            ' Find matches on ItemName. When nothing matches, the same search object, which
            ' already carries the name, is filled in and inserted, so an existing item keeps its
            ' own description and price.
            If OtherCharges.Length = 0 Then
                t.ItemName = "MASTERCARD PURCHASE"
                t.ItemDescription = "Prepaid MasterCard Purchase".ToUpper
                t.DefaultPrice = 15
                t.AddNew()
            End If

            ' A new instance is used so no field set for the first item leaks into the second.
            t = New ZaldaLia.OtherChargesList(DataObject)
            OtherCharges = Nothing
            t.ItemName = "MASTERCARD LOAD"
            OtherCharges = t.Find()
            If OtherCharges.Length = 0 Then
                t.ItemName = "MASTERCARD LOAD"
                t.ItemDescription = "Money Loaded on MasterCard".ToUpper
                t.DefaultPrice = 0
                t.AddNew()
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

#End Region

#Region "Registry"

    Public Function GetConfigurationPath() As String
        Try
            Dim Path As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            Path = System.IO.Path.Combine(Path, My.Application.Info.CompanyName.Replace(" ", "_"))

            ' Dir$ with a trailing backslash lists the folder's contents; only the first entry it
            ' returns is used.
            If Dir$(Path & "\", FileAttribute.Directory) <> "" Then
                Path = System.IO.Path.Combine(Path, Dir$(Path & "\", FileAttribute.Directory))
            End If

            Path = System.IO.Path.Combine(Path, My.Application.Info.Version.ToString)
            Path = System.IO.Path.Combine(Path, "user.config")

            Return Path
        Catch ex As Exception
            LogError(ex)
        End Try

        Return ""

    End Function

    Public Function GetSystemDir() As String
        Try
            Return System.Environment.SystemDirectory
        Catch ex As Exception
            LogError(ex)
        End Try

        Return ""

    End Function
#End Region

#Region "Drawers"

    ''' <summary>
    ''' If GetDrawer finds nothing, calling CloseDrawer on the result raises a null reference, which
    ''' is only logged.
    ''' </summary>
    Public Sub CloseDrawer(ByVal strDrawerID As String)
        Try
            Dim drw As New ZaldaLia.Drawer(DataObject)
            drw = drw.GetDrawer(strDrawerID)
            drw.CloseDrawer()
        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

#End Region

#Region "Dialog Boxes"

    ''' <summary>
    ''' Each overload fills in defaults and calls the fullest one. An empty start folder falls back
    ''' to CommonDataPath; Combine with an empty second part returns that path unchanged.
    ''' </summary>
    Public Function OpenFilePath() As String
        Try
            OpenFilePath = OpenFilePath(System.IO.Path.Combine(mdlMain.CommonDataPath, ""))
        Catch ex As Exception
            LogError(ex)
            OpenFilePath = ""
        End Try
    End Function

    Public Function OpenFilePath(ByVal StartupPath As String) As String
        Try
            OpenFilePath = OpenFilePath(StartupPath, "All Files (*.*)|*.*")
        Catch ex As Exception
            LogError(ex)
            OpenFilePath = ""
        End Try
    End Function

    Public Function OpenFilePath(ByVal StartupPath As String, ByVal filter As String) As String
        Try
            If StartupPath = "" Then StartupPath = System.IO.Path.Combine(mdlMain.CommonDataPath, "")

            Dim OpenFileDialog As New System.Windows.Forms.OpenFileDialog
            OpenFileDialog.InitialDirectory = StartupPath
            OpenFileDialog.Filter = filter
            ' The dialog result is not checked. On Cancel the caller gets FileName as it stood,
            ' which is empty here because nothing sets it beforehand.
            OpenFileDialog.ShowDialog()

            OpenFilePath = OpenFileDialog.FileName
        Catch ex As Exception
            LogError(ex)
            OpenFilePath = ""
        End Try
    End Function

    Public Function SaveAsFilePath() As String
        Try
            SaveAsFilePath = SaveAsFilePath(System.IO.Path.Combine(mdlMain.CommonDataPath, ""))
        Catch ex As Exception
            LogError(ex)
            SaveAsFilePath = ""
        End Try
    End Function

    Public Function SaveAsFilePath(ByVal StartupPath As String) As String
        Try
            SaveAsFilePath = SaveAsFilePath(StartupPath, "", "All Files (*.*)|*.*")
        Catch ex As Exception
            LogError(ex)
            SaveAsFilePath = ""
        End Try
    End Function

    Public Function SaveAsFilePath(ByVal StartupPath As String, ByVal DefaultFileName As String) As String
        Try
            SaveAsFilePath = SaveAsFilePath(StartupPath, DefaultFileName, "All Files (*.*)|*.*")
        Catch ex As Exception
            LogError(ex)
            SaveAsFilePath = ""
        End Try
    End Function

    Public Function SaveAsFilePath(ByVal StartupPath As String, ByVal DefaultFileName As String, ByVal filter As String) As String
        Try
            If StartupPath = "" Then StartupPath = System.IO.Path.Combine(mdlMain.CommonDataPath, "")

            Dim SaveFileDialog As New System.Windows.Forms.SaveFileDialog
            SaveFileDialog.InitialDirectory = StartupPath
            SaveFileDialog.Filter = filter
            SaveFileDialog.FileName = DefaultFileName
            ' Because the result is ignored, a cancelled save still returns DefaultFileName when
            ' one was passed.
            SaveFileDialog.ShowDialog()
            SaveAsFilePath = SaveFileDialog.FileName
        Catch ex As Exception
            LogError(ex)
            SaveAsFilePath = ""
        End Try
    End Function

    Public Function OpenFolderPath() As String
        Try
            ' Folder selection defaults to a Backup subfolder of the common data path.
            OpenFolderPath = OpenFolderPath(System.IO.Path.Combine(mdlMain.CommonDataPath, "Backup"))
        Catch ex As Exception
            LogError(ex)
            OpenFolderPath = ""
        End Try
    End Function

    Public Function OpenFolderPath(ByVal StartupPath As String) As String
        Try
            If StartupPath = "" Then
                StartupPath = System.IO.Path.Combine(mdlMain.CommonDataPath, "Backup")
            End If

            Dim FolderBrowserDialog As New System.Windows.Forms.FolderBrowserDialog
            FolderBrowserDialog.SelectedPath = StartupPath
            ' On Cancel, SelectedPath keeps the start folder, so the start folder is returned as
            ' if it had been chosen.
            FolderBrowserDialog.ShowDialog()

            OpenFolderPath = FolderBrowserDialog.SelectedPath
        Catch ex As Exception
            LogError(ex)
            OpenFolderPath = ""
        End Try
    End Function

#End Region

#Region "Registry Functions"

    ''' <summary>
    ''' Opens the key read-only. A missing subkey makes OpenSubKey return Nothing, and the GetValue
    ''' call then throws. That and any other error return an empty string without logging. A missing
    ''' value inside an existing key returns Nothing.
    ''' </summary>
    Public Function GetRegistryValue(ByVal RootKey As RegistryKey, ByVal SubKey As String, ByVal KeyName As String) As Object
        Try
            Using key As RegistryKey = RootKey.OpenSubKey(SubKey, False)

                Dim val As Object = key.GetValue(KeyName)

                Return val
            End Using

        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Convenience overload that stores the value as RegistryValueKind.String.
    ''' </summary>
    Public Function WriteRegistryValue(ByVal RootKey As RegistryKey, ByVal SubKey As String, ByVal KeyName As String, ByVal Value As Object) As Boolean
        Try
            Return WriteRegistryValue(RootKey, SubKey, KeyName, Value, RegistryValueKind.String)
        Catch ex As Exception
            LogError(ex)
            Return False
        End Try
    End Function

    Public Function WriteRegistryValue(ByVal RootKey As RegistryKey, ByVal SubKey As String, ByVal KeyName As String, ByVal Value As Object, ByVal ValueType As Microsoft.Win32.RegistryValueKind) As Boolean
        Try
            ' CreateSubKey opens the key writable, creating the path if it does not exist, so
            ' writes do not depend on the key already being there.
            Using key As RegistryKey = RootKey.CreateSubKey(SubKey)

                key.SetValue(KeyName, Value, ValueType)
            End Using

        Catch ex As Exception
            LogError(ex)
            Return False
        End Try

        Return True
    End Function

    Public Function DeleteRegistryValue(ByVal RootKey As RegistryKey, ByVal SubKey As String, ByVal KeyName As String) As Boolean
        Try
            ' Opened writable. DeleteValue throws for a value that is not present, so deleting a
            ' missing value returns False after logging.
            Using key As RegistryKey = RootKey.OpenSubKey(SubKey, True)

                key.DeleteValue(KeyName)
            End Using

        Catch ex As Exception
            LogError(ex)
            Return False
        End Try

        Return True

    End Function

    Public Function DeleteRegistryKey(ByVal RootKey As RegistryKey, ByVal SubKey As String, ByVal KeyToDelete As String) As Boolean
        Try
            ' DeleteSubKey refuses a key that still has children, so only leaf keys can be
            ' removed; otherwise False is returned.
            Using key As RegistryKey = RootKey.OpenSubKey(SubKey, True)

                key.DeleteSubKey(KeyToDelete)
            End Using

        Catch ex As Exception
            LogError(ex)
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "Activation"

    ''' <summary>
    ''' Converts the date to its short string form, strips the slashes so only digits remain, and
    ''' returns those digits read as a decimal number and rendered in octal. The result depends on
    ''' the current culture's date format.
    ''' </summary>
    Public Function GenerateDateCode(ByVal dtDate As Date) As String
        Dim s As String = dtDate
        s = s.Replace("/", "")
        Return Oct(s)
    End Function

    Public Function GetInstallDate(ByVal strDateCode As String) As Date
        ' Reverses GenerateDateCode: the octal text is parsed back to a decimal number and turned
        ' into a digit string. A leading zero dropped by the numeric round trip is restored when
        ' only seven digits come back.
        Dim d As String = CStr(CLng("&O" & strDateCode))
        If d.Length = 7 Then d = "0" & d
        ' Re-inserts slashes after the first two and next two digits; the rest is the year. The
        ' string is then converted to Date on return.
        d = d.Substring(0, 2) & "/" & d.Substring(2, 2) & "/" & d.Substring(4)
        Return d
    End Function

#End Region

#Region "Reminders"

    ''' <summary>
    ''' Shows the renewal reminder. Button captions map to results: No is OK, Pay Now is Yes, and
    ''' Dismiss is Cancel. Returns True only when a payment goes through.
    ''' </summary>
    Public Function ExecutePaymentReminder(ByVal NumberOfDaysLeft As Integer) As Boolean
        Dim frmReminder As New frmReminder
        frmReminder.btn1.Text = "No"
        frmReminder.btn2.Text = "Pay Now"
        frmReminder.btn3.Text = "Dismiss"

        frmReminder.btn1.DialogResult = DialogResult.OK
        frmReminder.btn2.DialogResult = DialogResult.Yes
        frmReminder.btn3.DialogResult = DialogResult.Cancel

        frmReminder.lblReminder.Text = "Your rental period of MelvaLor will expire in " & NumberOfDaysLeft & " days." & vbCrLf & vbCrLf & _
            "Would you like to make payment now in order to avoid disruption of service?"

        Dim Reminders() As String = {"Never", "Tomorrow", "In two days", "In three days"}

        frmReminder.cboReminder.Items.AddRange(Reminders)
        ' Index 1 ("Tomorrow") is preselected, so choosing No without touching the list snoozes
        ' for one day.
        frmReminder.cboReminder.SelectedIndex = 1

        frmReminder.ShowDialog(frmMelvaLor)

        Select Case frmReminder.DialogResult
            Case DialogResult.OK
                Dim NextReminder As Date
                Select Case frmReminder.cboReminder.SelectedIndex
                    Case 0
                        ' "Never" is stored as a date 100 years ahead rather than as a separate
                        ' flag.
                        NextReminder = DateAdd(DateInterval.Year, 100, Today)
                    Case 1
                        NextReminder = DateAdd(DateInterval.Day, 1, Today)
                    Case 2
                        NextReminder = DateAdd(DateInterval.Day, 2, Today)
                    Case 3
                        NextReminder = DateAdd(DateInterval.Day, 3, Today)
                End Select

                ' The setting key is spelled as written here and must match wherever the reminder
                ' date is read back.
                SaveUserConfig("RenewalReminer", NextReminder)

            Case DialogResult.Yes

                Dim frmMakePayment As New frmMakePayment
                frmMakePayment.cboPaymentFor.Text = "Rental Payment"
                frmMakePayment.CloseAfterPayment = True
                frmMakePayment.ShowInTaskbar = True
                frmMakePayment.ShowDialog(frmMelvaLor)

                If frmMakePayment.DialogResult = Windows.Forms.DialogResult.Yes Then
                    Dim t As New NortaVia.NortaViaHelper
                    ' The new expiry is one calendar month after the current one. DateAdd clamps
                    ' the day, so an expiry on the 31st moves to the last day of a shorter
                    ' following month.
                    Dim newExpirationDate As Date = DateAdd(DateInterval.Month, 1, CDate(ExpireDate))
                    UpdateRentalLicense(newExpirationDate)
                    ExpireDate = newExpirationDate
                    ' The new date is stored 3DES-encrypted both in the config and on
                    ' StoreLocation.AddParams, keeping the two copies in step with ExpireDate.
                    SaveConfig("ExpireDate", t.Encrypt3DES(ExpireDate))
                    StoreLocation.AddParams = t.Encrypt3DES(ExpireDate)

                    MessageBox.Show("Renewal Sucessfull!" & vbCrLf & _
                        "Your next rewal date is scheduled for " & ExpireDate, _
                        "Renewal Sucessfull", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' Clearing the reminder date after a successful renewal means no earlier
                    ' snooze is carried over.
                    SaveUserConfig("RenewalReminer", "")
                    Return True
                End If

                Return False

        End Select

        ' Dismiss (Cancel) or closing the form lands here and changes nothing.
        Return False

    End Function

    Public Function GetExpirationDate() As Date
        Try
            Dim requestParameters As New AccountInfo

            requestParameters.AccountNumber = StoreLocation.AccountNumber
            requestParameters.CustomerID = CorporateLocation.UID
            requestParameters.LocationID = StoreLocation.UID

            Dim service As New MelvaLor.TCInHouse.Process
            ' A registry value overrides the built-in endpoint. A missing value comes back as
            ' Nothing or an empty string, and both compare equal to "" in Visual Basic, so either
            ' falls back to RenewURL.
            Dim url As String = GetRegistryValue(Registry.LocalMachine, "SOFTWARE\\CyviNia\\MelvaLor\\Configuration", "RenewURL")

            If url = "" Then
                service.Url = RenewURL
            Else
                service.Url = url
            End If

            Return service.GetNextRentalPayDate(requestParameters)
        Catch ex As Exception
            ' Any failure, such as an unreachable service, reports the next pay date as tomorrow,
            ' so callers simply retry a day later.
            Return DateAdd(DateInterval.Day, 1, Today)
        End Try
    End Function

#End Region

#Region "Signature Box Routine"

    ''' <summary>
    ''' Builds a 1-bit-per-pixel copy by writing bits into a zeroed byte buffer, then copying the
    ''' buffer into the locked bitmap in one step. Here x walks rows and y walks columns.
    ''' </summary>
    Public Function ConvertImageToBiTonal(ByVal src As Bitmap) As Bitmap
        Dim width As Integer = src.Width
        Dim height As Integer = src.Height
        Dim bidest As New Bitmap(width, height, Imaging.PixelFormat.Format1bppIndexed)
        Dim bmData As Imaging.BitmapData = bidest.LockBits(New Rectangle(0, 0, width, height), Imaging.ImageLockMode.WriteOnly, bidest.PixelFormat)
        Dim p((bmData.Stride * height) - 1) As Byte

        Dim xFlag As Byte(), b As BitArray
        Dim rawbyteplace As Int32
        Dim bitflag As Int32
        Dim y As Integer

        ReDim xFlag(0)
        For x As Integer = 0 To height - 1
            For y = 0 To width - 1
                ' Picks the byte holding column y. The -3.5 offset with CInt rounding gives y \ 8:
                ' y = 0 gives -0.4375, which rounds to 0; y = 7 gives 0.4375, which rounds to 0;
                ' and y = 8 gives 0.5625, which rounds to 1.
                rawbyteplace = CInt(x * bmData.Stride + (y - 3.5) / 8) 'the byte (all 8 pixels )that the entire position system lies in :)
                ' Equals 7 - (y Mod 8). BitArray index 0 is the byte's low bit, so column 0 lands
                ' in the high bit, which is the left-most pixel in a 1bpp row.
                bitflag = Math.Abs((y Mod 8) - 7) 'what bit exactly to change

                xFlag(0) = p(rawbyteplace)
                b = New BitArray(xFlag)
                Dim v As New BitArray(8, False)

                ' Pixels brighter than 0.5 set their bit to 1; darker ones leave it 0, because the
                ' buffer started zeroed.
                If src.GetPixel(y, x).GetBrightness > 0.5 Then v(bitflag) = True

                ' OR-ing keeps bits already set in this byte by earlier columns. CopyTo writes the
                ' eight bits back as a single byte at rawbyteplace.
                b.Or(v)
                b.CopyTo(p, rawbyteplace)
            Next
        Next

        ' The buffer is sized Stride * height, so padding bytes at the end of each row are copied
        ' too and stay zero.
        Marshal.Copy(p, 0, bmData.Scan0, bmData.Stride * height)

        bidest.UnlockBits(bmData)

        Return bidest

    End Function

#End Region

End Module
