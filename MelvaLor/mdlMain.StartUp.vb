Imports System.IO

''' <summary>
''' The program's start: the paths, the database login, the store, the licence gate, the day's
''' clean-up, the log-on and the drawer, then the main window.
''' </summary>
Partial Module mdlMain

    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        If Not StartUp() Then Exit Sub
        frmMelvaLor = My.Forms.frmFastCash
        Application.Run(frmMelvaLor)
    End Sub

    ''' <summary>Everything before the main window; False when the user or the licence stops the start.</summary>
    Friend Function StartUp() As Boolean
        My.User.InitializeWithWindowsUser()
        ApplicationPath = Application.StartupPath
        CommonDataPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "CyviNia", "MelvaLor")
        Directory.CreateDirectory(CommonDataPath)
        ' The ID verification page's template, which ships beside the program, is read from CheckGuard's data folder.
        Dim checkGuardPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "CyviNia", "CheckGuard")
        Directory.CreateDirectory(checkGuardPath)
        If Not File.Exists(Path.Combine(checkGuardPath, "idverifytemplate.htm")) And File.Exists(Path.Combine(ApplicationPath, "idverifytemplate.htm")) Then File.Copy(Path.Combine(ApplicationPath, "idverifytemplate.htm"), Path.Combine(checkGuardPath, "idverifytemplate.htm"))
        TempPath = Path.Combine(Path.GetTempPath, "MelvaLor")
        Directory.CreateDirectory(TempPath)
        NortaVia = New NortaVia.NortaViaHelper
        TCDebug.Debugging.DebugMode = My.Settings.DebugMode.ToLower = "true"

        ' The devices of the settings: the serial ports (opened by the screens that use them), the INI files of the
        ' MICR reader and the fingerprint plug-in, and the fingerprint server.
        RS232 = New IO.Ports.SerialPort : BarCodeRS232 = New IO.Ports.SerialPort : RFIDRS232 = New IO.Ports.SerialPort : POSDisplayRS232 = New IO.Ports.SerialPort
        If My.Settings.RS232Port.ToUpper.StartsWith("COM") Then
            RS232.PortName = My.Settings.RS232Port
            If Val(My.Settings.RS232Baud) > 0 Then RS232.BaudRate = CInt(Val(My.Settings.RS232Baud))
            If Val(My.Settings.RS232DataBits) > 0 Then RS232.DataBits = CInt(Val(My.Settings.RS232DataBits))
        End If
        MICRDevPath = Path.Combine(ApplicationPath, "micrdev.ini")
        BioPluginINIClientPath = Path.Combine(ApplicationPath, "BioPluginClient.ini")
        BioPluginINIServerPath = Path.Combine(ApplicationPath, "BioPluginServer.ini")
        BioServer = My.Settings.BioServer
        BioPort = CInt(Val(My.Settings.BioPort))

        ' A new install is marked as its first use, as an installer leaves it (the ABA import is offered once).
        If GetDefaults("IsFirstUse") = "" Then SaveDefaults("IsFirstUse", "True")
        If Not ConnectToDatabase() Then Return False
        If Not LoadStore() Then Return False
        If Not CheckLicence() Then Return False

        CreateDummyData()
        UpdateLatestData()
        SetupMasterCardDefaults()
        Call New ZaldaLia.Drawer(DataObject).CloseAllDrawersBeforeToday()

        If Not LogOn() Then Return False
        If StoreLocation.DrawerCount > 0 And CheckSystemAccess(2) Then
            Using frm As New frmCashDrawer
                If frm.ShowDialog() <> DialogResult.OK Then Return False
            End Using
        End If
        Return True
    End Function

    ''' <summary>
    ''' Connects with the login of the settings; while there is none, it fails, or its database has no
    ''' tables yet, the database setup (frmSetup with only its Database page) asks for one.
    ''' </summary>
    Private Function ConnectToDatabase() As Boolean
        Do
            GetConfigSettings()
            SetDatabaseTypeVariables()
            DataObject = New PeldaLin.PeldaLinHelper
            DataObject.LoginInfo = GetDataLogin()
            DataObject.DataBaseType = DatabaseVersion
            If (Server <> "" Or ConnectionString <> "") AndAlso DataObject.TestConnection() AndAlso DataObject.GetUserTables().Length > 0 Then Return True

            Dim setup As New frmSetup
            For Each page As TabPage In setup.TabControl1.TabPages.Cast(Of TabPage).ToArray
                If page IsNot setup.tbDatabase Then setup.TabControl1.TabPages.Remove(page)
            Next
            If setup.ShowDialog() <> DialogResult.OK Then Return False
        Loop
    End Function

    ''' <summary>
    ''' The store of this computer (the first one on a new database, which gets one), the corporate
    ''' store, the system options and the store's modules and edition.
    ''' </summary>
    Private Function LoadStore() As Boolean
        Dim loc As New ZaldaLia.Location(DataObject)
        strCurrentLocation = ""
        If loc.GetLocations() IsNot Nothing Then
            strCurrentLocation = GetCurrentLocation()
            If strCurrentLocation = "" Then strCurrentLocation = GetFirstLocation()
        End If
        If strCurrentLocation = "" Then
            loc.CompanyName = My.Application.Info.CompanyName
            loc.IsCorporate = True
            loc.AddNew()
            strCurrentLocation = loc.UID
        End If
        SaveConfig("CurrentLocation", strCurrentLocation)
        StoreLocation = loc.GetLocation(strCurrentLocation)
        CorporateLocation = loc.GetLocation(GetCorporateLocation())
        If CorporateLocation Is Nothing Then CorporateLocation = StoreLocation

        SystemOptions = New ZaldaLia.SystemOptions(DataObject)
        CurrencySymbol = SystemOptions.CurrencySymbol
        If StoreLocation.BumpCode > 0 Then FCSecurity.SYSTEM_Access = StoreLocation.BumpCode
        MelvaLorVersion = StoreLocation.MelvaLorVersion
        BioProvider = CInt(Val(My.Settings.BioProvider))
        Return True
    End Function

    ''' <summary>
    ''' The licence's private key and user data, which ValidateKey checks a serial against. The
    ''' maker's private key is not in the source: these placeholders are empty, so no serial made
    ''' with the maker's key passes, and none is made here.
    ''' </summary>
    Friend ReadOnly pKey As String = ""
    Friend ReadOnly pUserData As Integer = 0

    ''' <summary>
    ''' The licence gate: a rental is checked by ValidateRental, a demo (no registration code) by
    ''' ValidateDemo, and a registration code must be a valid key for this store, else RegisterProduct.
    ''' Each of them ends the program where the licence doesn't hold.
    ''' </summary>
    Private Function CheckLicence() As Boolean
        Dim code As String = If(NortaVia.Decrypt3DES(StoreLocation.RegistrationCode), "")
        IsRENTAL = StoreLocation.RentalCode.Split(vbCr).Length > 1
        If IsRENTAL Then
            ValidateRental()
        ElseIf code.Trim = "" Or code.Trim.ToUpper = "DEMO" Then
            IsDEMO = True
            ValidateDemo(Nothing)
            ' ValidateDemo sets the demo's expiry on the store (AddParams); it is kept for the next start.
            StoreLocation.Update()
        Else
            Dim license As New TCLicense.TCLicenseHelper
            Dim product As Integer = If(StoreLocation.MelvaLorVersion = 1, 26533, 16533)
            If Not license.ValidateKey(code, pKey, StoreLocation.UID.ToUpper, product, #1/1/9999#, pUserData) Then Return RegisterProduct()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Signs a user on: with the log-on screen off, the first administrator; else the log-on screen.
    ''' A new database gets its administrator first.
    ''' </summary>
    Friend Function LogOn() As Boolean
        Dim users As New ZaldaLia.UserSecurity(DataObject)
        If users.IsEmpty Then
            users.UserName = "Administrator"
            users.UserType = ZaldaLia.UserSecurity.UserTypes.Administrator
            users.AddNew()
        End If
        If SystemOptions.DisableLoginScreen Then
            UserSecurity = users.GetUsers.First(Function(u) u.UserType = ZaldaLia.UserSecurity.UserTypes.Administrator)
        Else
            Dim login As New frmLogin
            If login.ShowDialog() <> DialogResult.OK Then Return False
            UserSecurity = login.User
        End If
        ' Every user has the rights of the program's user permissions; the store's modules still
        ' gate what the store has bought.
        FCSecurity.USER_Access = -1
        Return True
    End Function

End Module
