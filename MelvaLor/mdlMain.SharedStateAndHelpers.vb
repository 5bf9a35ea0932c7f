Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

''' <summary>
''' The program-wide state and helpers that the forms share: error reporting, translation, themes,
''' the signed-in user and drawer, the devices, and the service-code check.
''' </summary>
Partial Module mdlMain

#Region " State "
    Public FCSecurity As New NortaVia.NortaViaHelper.FCSecurity
    Public UserSecurity As ZaldaLia.UserSecurity
    Public MyTheme As New Theme
    Public MelvaLorVersion As CheckGuardAPI.CheckGuard1.MelvaLorVersions = CheckGuardAPI.CheckGuard1.MelvaLorVersions.Full
    Public IsDEMO As Boolean
    Public CurrentVersion As Version = My.Application.Info.Version
    Public ReleaseFlag As String = ""
    Public LastRegisteredDate As String = ""
    Public HelpURL As String = "http://www.support.example/Support/Help.aspx"
    Public ELearningURL As String = "http://www.support.example/Support/ELearning.aspx"
    Public TempPath As String = Path.GetTempPath()
    Public strCurrentLocation As String = ""

    Public DrawerID As String = ""
    Public DrawerNumber As Integer
    Public DrawerTotal As Double

    Public ChkReader As ZaldaLia.CheckReader
    Public IsScannerInitialized As Boolean
    Public ExcellaSTXPresent As Boolean
    Public RS232 As IO.Ports.SerialPort
    Public BarCodeRS232 As IO.Ports.SerialPort
    Public RFIDRS232 As IO.Ports.SerialPort
    Public MICRDevPath As String = ""
    Public BioPluginINIClientPath As String = ""
    Public BioPluginINIServerPath As String = ""
    Public BioServer As String = ""
    Public BioPort As Integer
    Public BioUse As UseBioAs

    Public frmActive As String = ""
    Public ActiveCtrl As Control
    Public frmCustomerWizards As frmCustomerWizard
    Public frmLoanCustomer As frmLoanCustomers
    Public frmBadChecks As frmBadCheck
    Public AllowPOSTextRefresh As Boolean = True
    Public LoginThread As New Threading.Thread(AddressOf DoNothing)

    Public bShuttingDown As Boolean
    Public bSystemShutDownOnError As Boolean
    Public bForceShutDown As Boolean
    Public DisableShutdownPrompts As Boolean
    Public PromptForBackup As Boolean = True
#End Region

#Region " Types "
    Public Enum ServiceCodeResult
        Succeeded = 0
        Failed = 1
        Cancelled = 2
    End Enum

    Public Enum UseBioAs
        Verification = 0
        Identification = 1
    End Enum

    ''' <summary>The looks a user can pick in Setup and on the main window's theme menu.</summary>
    Public Enum eThemeStyle
        Blue = 0
        Silver = 1
        Black = 2
        VistaGlass = 3
    End Enum

    Public Class Theme
        Public ThemeStyle As eThemeStyle = eThemeStyle.Blue
        Public ReadOnly Property FontColor() As Color
            Get
                If ThemeStyle = eThemeStyle.Black Then Return Color.White
                Return Color.Black
            End Get
        End Property
    End Class

    ''' <summary>The user permissions that the main window checks, as FCSecurity's user bits.</summary>
    Public Class UserRole
        Public Enum eUserRole As Long
            Manage_Classes = 1024
            Backup_Files = 2048
        End Enum
    End Class
#End Region

#Region " Errors and messages "
    Public Sub LogError(ByVal ex As Exception)
        LogError(Nothing, ex, ex.Message, My.Application.Info.ProductName & " Error", True, True, False)
    End Sub

    ''' <summary>
    ''' Shows the error (ShowMessage), writes it to the program's log (WriteLog) and reports it to the
    ''' maker's error service (SendError, or when the user ticks "send" on the error screen).
    ''' </summary>
    Public Sub LogError(ByVal owner As Form, ByVal ex As Exception, ByVal Message As String, ByVal Title As String, ByVal ShowMessage As Boolean, ByVal WriteLog As Boolean, ByVal SendError As Boolean)
        Dim helper As New BridaTix.BridaTixHelper
        Dim details As String = If(ex Is Nothing, "", ex.ToString)
        Try
            If WriteLog Then
                Dim folder As String = If(CommonDataPath = "", Path.GetTempPath, CommonDataPath)
                Directory.CreateDirectory(folder)
                helper.WriteTextLogEntry(Path.Combine(folder, "MelvaLor.log"), My.Application.Info.ProductName, My.Application.Info.Version.ToString, Message, 0, EventLogEntryType.Error, "", details)
            End If
            If ShowMessage And Not bShuttingDown Then
                Dim frm As New frmNewError
                frm.Text = If(Title = "", My.Application.Info.ProductName, Title)
                frm.lblError.Text = Message
                frm.txtError.Text = details
                frm.btnContinue.Text = TranslateText("Continue")
                frm.btnDetails.Text = TranslateText("Show Details")
                If frm.ShowDialog(owner) = DialogResult.Cancel Then bSystemShutDownOnError = True
                If frm.chkSendError.Checked Then SendError = True
            End If
            If SendError And Not IsNothing(StoreLocation) Then
                helper.SendErrorToHost(Configuration.ConfigurationManager.AppSettings("ErrServiceURL"), StoreLocation.UID, StoreLocation.AccountNumber, _
                                       My.Application.Info.ProductName, My.Application.Info.Version.ToString, Now, Message, details)
            End If
        Catch
            ' Reporting an error must never raise another one.
        End Try
        If bSystemShutDownOnError Then Application.Exit()
    End Sub

    Private Translations As Dictionary(Of String, String)

    ''' <summary>
    ''' The text in the language of the Language setting: Languages\&lt;language&gt;.txt beside the
    ''' program holds "text=translation" lines; a text it doesn't hold is returned as it is.
    ''' </summary>
    Public Function TranslateText(ByVal Text As String) As String
        If Translations Is Nothing Then
            Translations = New Dictionary(Of String, String)
            Dim file As String = Path.Combine(Application.StartupPath, "Languages", My.Settings.Language & ".txt")
            If My.Settings.Language <> "" AndAlso IO.File.Exists(file) Then
                For Each line As String In IO.File.ReadAllLines(file)
                    Dim i As Integer = line.IndexOf("="c)
                    If i > 0 Then Translations(line.Substring(0, i)) = line.Substring(i + 1)
                Next
            End If
        End If
        If Text IsNot Nothing AndAlso Translations.ContainsKey(Text) Then Return Translations(Text)
        Return Text
    End Function

    Public Function rp(ByVal Text As String) As String
        Return Text.Replace("'", "''")
    End Function
#End Region

#Region " Themes and windows "
    ''' <summary>Gives ctl the theme's colours, leaving the casing of its text boxes as it is.</summary>
    Public Sub SetTheme(ByVal ctl As Control)
        For Each c As Control In GetControls(ctl)
            If TypeOf c Is Label Then c.ForeColor = MyTheme.FontColor
        Next
    End Sub

    Public Sub SetTheme(ByVal ctl As Control, ByVal Casing As CharacterCasing, ByVal RestorePosition As Boolean)
        SetTheme(ctl, Casing, MyTheme, RestorePosition)
    End Sub

    ''' <summary>
    ''' Gives the text boxes of ctl the casing, its labels the theme's font colour, and, for a
    ''' sizable form with RestorePosition, the size SaveTheme kept.
    ''' </summary>
    Public Sub SetTheme(ByVal ctl As Control, ByVal Casing As CharacterCasing, ByVal Theme As Theme, ByVal RestorePosition As Boolean)
        If ctl Is Nothing Then Exit Sub
        For Each c As Control In GetControls(ctl)
            If TypeOf c Is TextBox Then CType(c, TextBox).CharacterCasing = Casing
            If TypeOf c Is Label Then c.ForeColor = Theme.FontColor
        Next
        If RestorePosition And TypeOf ctl Is Form Then
            Dim size As String = GetDefaults(ctl.Name & ".Size")
            If size <> "" AndAlso CType(ctl, Form).FormBorderStyle = FormBorderStyle.Sizable Then ctl.Size = CType(New SizeConverter().ConvertFromInvariantString(size), Size)
        End If
    End Sub

    Public Sub SaveTheme(ByVal frm As Form)
        If frm.WindowState <> FormWindowState.Normal Then Exit Sub
        SaveDefaults(frm.Name & ".Size", New SizeConverter().ConvertToInvariantString(frm.Size))
    End Sub

    ''' <summary>Every control inside ctl, at any depth.</summary>
    Public Function GetControls(ByVal ctl As Control) As Control()
        Dim result As New List(Of Control)
        For Each c As Control In ctl.Controls
            result.Add(c)
            result.AddRange(GetControls(c))
        Next
        Return result.ToArray
    End Function

    Public Sub SetFocus(ByVal ctl As Control)
        ctl.Focus()
        If TypeOf ctl Is TextBoxBase Then CType(ctl, TextBoxBase).SelectAll()
    End Sub

    Public Function RandomRGBColor() As Color
        Static rnd As New Random
        Return Color.FromArgb(rnd.Next(256), rnd.Next(256), rnd.Next(256))
    End Function

    Public Sub LaunchBrowser(ByVal URL As String)
        Try
            Process.Start(URL)
        Catch ex As Exception
            MessageBox.Show(TranslateText("Please open this address in your browser:") & vbNewLine & URL, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Public Function PlaySound(ByVal FileName As String, ByVal hModule As Integer, ByVal Flags As Integer) As Boolean
        Dim file As String = Path.Combine(Application.StartupPath, FileName)
        If Not IO.File.Exists(file) Then Return False
        Try
            Call New Media.SoundPlayer(file).Play()
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Sub Restart()
        Restart(False)
    End Sub

    ''' <summary>Starts the program again and ends this run (Force: without the closing prompts).</summary>
    Public Sub Restart(ByVal Force As Boolean)
        DisableShutdownPrompts = Force
        Application.Restart()
    End Sub

    ''' <summary>Backs the data up now, in the progress window (frmProgress runs the backup on Load).</summary>
    Public Sub BackupData()
        Call New frmProgress().ShowDialog()
    End Sub

    Public Sub ForceShutDown(ByVal frm As Form)
        DisableShutdownPrompts = True
        frm.Close()
        Application.Exit()
    End Sub

    Private Sub DoNothing()
    End Sub

    ''' <summary>The customer screen that is open, if one is.</summary>
    Public ReadOnly Property frmCustomer() As frmCustomers
        Get
            Return Application.OpenForms.OfType(Of frmCustomers)().FirstOrDefault
        End Get
    End Property

    ''' <summary>The body of the page at URL ("" when it can't be had).</summary>
    Public Function GetHTTPRequest(ByVal URL As String) As String
        Try
            Using web As New Net.WebClient
                Return web.DownloadString(URL).Trim
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' A database on another computer needs the store's network module (bump code bit 4); one on
    ''' this computer does not. A bump code of 0 is the standard edition.
    ''' </summary>
    Public Function CheckNetworkDB(ByVal ServerName As String, ByVal BumpCode As Long) As Boolean
        Dim host As String = ServerName.Split("\"c, ","c)(0).Trim.ToLower
        If host = "" Or host = "." Or host = "(local)" Or host = "localhost" Or host = "127.0.0.1" Or host = Environment.MachineName.ToLower Then Return True
        If BumpCode = 0 Then BumpCode = &H3FBF
        Return (BumpCode And 4) = 4
    End Function
#End Region

#Region " Security "
    Public Function CheckUserAccess(ByVal Permission As Long) As Boolean
        Return FCSecurity.CheckUserAccess(Permission)
    End Function

    Public Function CheckSystemAccess(ByVal Modules As Long) As Boolean
        Return FCSecurity.CheckSystemAccess(Modules)
    End Function

    ''' <summary>
    ''' The maker's service code: shows a number for the caller to read to a representative and
    ''' asks for the answer, which must be NortaVia's CryptServiceCode of that number.
    ''' </summary>
    Public Function ServiceCodeVerified(ByVal owner As Form) As ServiceCodeResult
        Return ServiceCodeVerified(owner, "Please give your representative the number EXACTLY as it is shown.")
    End Function

    Public Function ServiceCodeVerified(ByVal owner As Form, ByVal Prompt As String) As ServiceCodeResult
        Dim crypt As New NortaVia.NortaViaHelper
        Dim code As Integer = crypt.GetServiceCode()
        ' A wrong answer asks again: only the right answer or a cancel ends it.
        Do
            Dim answer As String = InputBox(TranslateText("Service Code") & ": " & code & vbNewLine & vbNewLine & TranslateText(Prompt) & vbNewLine & _
                                            TranslateText("Enter the answer your representative gives you."), TranslateText("Service Code"))
            If answer.Trim = "" Then Return ServiceCodeResult.Cancelled
            If answer.Trim.ToUpper = crypt.CryptServiceCode(code) Then Return ServiceCodeResult.Succeeded
            MessageBox.Show(owner, TranslateText("The answer is not correct."), TranslateText("Service Code"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Loop
    End Function
#End Region

#Region " Store, drawer and devices "
    ''' <summary>The store as the CheckGuard service takes it.</summary>
    Public Function GetStoreInfo() As CheckGuardAPI.CheckGuard1.Location
        Return New CheckGuardAPI.CheckGuardAPI().GetStoreInfo(StoreLocation)
    End Function

    ''' <summary>The balance of the drawer signed out at start-up (0 when there is none).</summary>
    Public Function GetDrawerBalance() As Double
        If DrawerID = "" Then Return 0
        Dim d As New ZaldaLia.Drawer(DataObject)
        Return d.GetDrawer(DrawerID).GetDrawerBalance
    End Function

    Public Function ParseMICRString(ByVal owner As Form, ByVal MICR As String) As TCReader.CheckInfo
        Dim info As TCReader.CheckInfo = New TCReader.TCReader().ParseMICRString(MICR)
        If info.ReadStatus = TCReader.ReadStatus.BadRead Then
            MessageBox.Show(owner, TranslateText("The check could not be read. Please scan it again or type its numbers."), TranslateText("Check Read"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return info
    End Function

    Public Function ParseMAGString(ByVal MAG As String) As TCReader.MagInfo
        Return New TCReader.TCReader().ParseMAGString(MAG)
    End Function

    Public Function ParseBarCodeString(ByVal BarCode As String) As TCReader.BarCodeInfo
        Return New TCReader.TCReader().ParseBarCodeString(BarCode)
    End Function

    ''' <summary>An image from the TWAIN scanner of that name (Nothing when none was scanned).</summary>
    Public Function ScanExternalImage(ByVal owner As Form, ByVal Scanner As String, ByVal ShowUI As String, Optional ByVal DPI As Integer = 100, Optional ByVal PixelType As Integer = TelvoMex.TelvoMexHelper.PixelTypes.Color) As Image
        Try
            owner.Cursor = Cursors.WaitCursor
            Return New TelvoMex.TelvoMexHelper().ScanImage(If(Scanner = "", "None", Scanner), CBool(If(ShowUI = "", "False", ShowUI)), DPI, PixelType)
        Catch ex As Exception
            LogError(owner, ex, TranslateText("The scanner could not scan the image."), TranslateText("Scan"), True, True, False)
            Return Nothing
        Finally
            owner.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Keeps an image in the file store (Image Root Path, else the common data folder's Images),
    ''' in a folder per image type, named after the record it belongs to; returns its path.
    ''' </summary>
    Public Function SaveImageToFileStore(ByVal ImageType As ImageTypes, ByVal Format As ImageFormat, ByVal Owner As Object, ByVal Picture As Image, ByVal Suffix As String) As String
        If Picture Is Nothing Then Return ""
        Dim root As String = ReplaceGenericVars(My.Settings.BackupFSImageRootPath)
        If root = "" Then root = Path.Combine(CommonDataPath, "Images")
        Dim folder As String = Path.Combine(root, ImageType.ToString)
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, Owner.UID.ToString & Suffix & "." & Format.ToString.ToLower)
        Picture.Save(file, Format)
        Return file
    End Function

    Public Function CompressImage(ByVal img As Image) As Image
        Using ms As New MemoryStream
            img.Save(ms, ImageFormat.Jpeg)
            Return Image.FromStream(New MemoryStream(ms.ToArray))
        End Using
    End Function

    Public Function ReplaceGenericVars(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Return Environment.ExpandEnvironmentVariables(Text.Replace("%COMMONDATA%", CommonDataPath).Replace("%APPPATH%", ApplicationPath))
    End Function

    Public Function DebugPrint(ByVal FileName As String, ByVal Routine As String, ByVal StartTicks As Long, ByVal NowTicks As Long) As Long
        TCDebug.Debugging.DebugPrint(FileName, Routine, StartTicks, NowTicks)
        Return Now.Ticks
    End Function

    Public Sub PrintSalesReceipt(ByVal InvoiceUID As String)
        PrintSalesReceipt(InvoiceUID, "1")
    End Sub

    ''' <summary>Prints the sale's receipt (Reports\Receipts\Sales Receipt.rpt) Copies times on the receipt printer.</summary>
    Public Sub PrintSalesReceipt(ByVal InvoiceUID As String, ByVal Copies As String)
        PrintReceiptReport("Sales Receipt.rpt", New String() {"InvoiceUID"}, New String() {InvoiceUID}, CInt(Val(Copies)))
    End Sub

    ''' <summary>The store database's login, as the report engine takes it.</summary>
    Public Function ReportLogin() As TCPrint.TCPrintHelper.LoginInfo
        Dim login As New TCPrint.TCPrintHelper.LoginInfo
        login.ServerName = Server
        login.DatabaseName = Database
        login.UserName = UserName
        login.Password = Password
        login.DatabaseType = DatabaseVersion
        login.ServerPort = DatabasePort
        login.UseTrusted = UseTrusted
        login.UseDSN = UseDSN
        login.ConnectionString = ConnectionString
        Return login
    End Function

    ''' <summary>Prints a report of the Reports\Receipts folder on the receipt printer, logged on to the store database.</summary>
    Public Sub PrintReceiptReport(ByVal ReportName As String, ByVal ParameterFields() As String, ByVal ParameterValues() As String, ByVal Copies As Integer)
        Dim printer As New TCPrint.TCPrintHelper.PrinterInfo
        printer.PrinterName = My.Settings.ReceiptPrinter
        Dim printHelper As New TCPrint.TCPrintHelper
        printHelper.Copies = Math.Max(1, Copies)
        printHelper.ReportLoginInfo = ReportLogin()
        printHelper.Printer = printer
        printHelper.ReportPath = Path.Combine(ApplicationPath, "Reports", "Receipts", ReportName)
        printHelper.PrintReport(False, ParameterFields, ParameterValues)
    End Sub

    Public BioProvider As BioProvider

    ''' <summary>Whether the store database on this machine's SQL Server is enabled (attached) or not.</summary>
    Public Function GetLocalDatabaseStatus() As DBStatus
        Dim state As Object = DataObject.ExecuteScalar(DataObject.GetConnectionString, "SELECT COUNT(*) FROM master..sysdatabases WHERE name = @p0", New Object() {Database})
        If Val(state.ToString) > 0 Then Return DBStatus.Enabled
        Return DBStatus.Disabled
    End Function

    ''' <summary>Takes the store database on this machine's SQL Server online or offline.</summary>
    Public Function ChangeLocalDatabaseStatus(ByVal NewState As DBStatus) As Boolean
        Dim sql As String = "ALTER DATABASE [" & Database.Replace("]", "]]") & "] SET " & If(NewState = DBStatus.Enabled, "ONLINE", "OFFLINE WITH ROLLBACK IMMEDIATE")
        Return DataObject.ExecuteNonQuery(DataObject.GetConnectionString, sql)
    End Function
#End Region

#Region " Names of states "
    Private ReadOnly States(,) As String = { _
        {"AL", "Alabama"}, {"AK", "Alaska"}, {"AZ", "Arizona"}, {"AR", "Arkansas"}, {"CA", "California"}, {"CO", "Colorado"}, {"CT", "Connecticut"}, _
        {"DE", "Delaware"}, {"DC", "District of Columbia"}, {"FL", "Florida"}, {"GA", "Georgia"}, {"HI", "Hawaii"}, {"ID", "Idaho"}, {"IL", "Illinois"}, _
        {"IN", "Indiana"}, {"IA", "Iowa"}, {"KS", "Kansas"}, {"KY", "Kentucky"}, {"LA", "Louisiana"}, {"ME", "Maine"}, {"MD", "Maryland"}, _
        {"MA", "Massachusetts"}, {"MI", "Michigan"}, {"MN", "Minnesota"}, {"MS", "Mississippi"}, {"MO", "Missouri"}, {"MT", "Montana"}, _
        {"NE", "Nebraska"}, {"NV", "Nevada"}, {"NH", "New Hampshire"}, {"NJ", "New Jersey"}, {"NM", "New Mexico"}, {"NY", "New York"}, _
        {"NC", "North Carolina"}, {"ND", "North Dakota"}, {"OH", "Ohio"}, {"OK", "Oklahoma"}, {"OR", "Oregon"}, {"PA", "Pennsylvania"}, _
        {"PR", "Puerto Rico"}, {"RI", "Rhode Island"}, {"SC", "South Carolina"}, {"SD", "South Dakota"}, {"TN", "Tennessee"}, {"TX", "Texas"}, _
        {"UT", "Utah"}, {"VT", "Vermont"}, {"VA", "Virginia"}, {"WA", "Washington"}, {"WV", "West Virginia"}, {"WI", "Wisconsin"}, {"WY", "Wyoming"}}

    Public Function GetStateNameFromAbbreviation(ByVal Abbreviation As String) As String
        For i As Integer = 0 To States.GetUpperBound(0)
            If States(i, 0) = Abbreviation.Trim.ToUpper Then Return States(i, 1)
        Next
        Return ""
    End Function

    Public Function GetStateAbbreviationFromName(ByVal Name As String) As String
        For i As Integer = 0 To States.GetUpperBound(0)
            If States(i, 1).ToUpper = Name.Trim.ToUpper Then Return States(i, 0)
        Next
        Return Name
    End Function
#End Region

End Module
