Partial Module mdlMain

#Region " Database login "
    ' The login of the database, as frmSetup saves it (Server and Database are declared with the
    ' other globals). UserName and Password are kept in the settings 3DES-encrypted.
    Public UserName As String
    Public Password As String
    Public UseTrusted As Boolean
    Public DatabaseVersion As Integer
    Public DatabasePort As Integer
    Public ConnectionString As String
    Public UseDSN As Boolean

    ''' <summary>
    ''' The login that every PeldaLinHelper of the program connects with.
    ''' </summary>
    Public Function GetDataLogin() As PeldaLin.PeldaLinHelper.eLoginInfo
        Dim login As New PeldaLin.PeldaLinHelper.eLoginInfo
        login.Server = Server
        login.Database = Database
        login.UserName = UserName
        login.Password = Password
        login.UseTrustedConnection = UseTrusted
        login.DatabaseType = DatabaseVersion
        login.ServerPort = DatabasePort
        login.ConnectionString = ConnectionString
        login.UseDSN = UseDSN
        Return login
    End Function

    ''' <summary>
    ''' Loads the database login from the settings (user.config).
    ''' </summary>
    Public Sub GetConfigSettings()
        Dim security As New NortaVia.NortaViaHelper
        Server = My.Settings.Server
        Database = My.Settings.Database
        UserName = If(security.Decrypt3DES(My.Settings.UserName), "")
        Password = If(security.Decrypt3DES(My.Settings.Password), "")
        UseTrusted = CBool(My.Settings.UseTrusted)
        DatabaseVersion = CInt(Val(My.Settings.DatabaseVersion))
        DatabasePort = CInt(Val(My.Settings.DatabasePort))
        ConnectionString = My.Settings.ConnectionString
        UseDSN = CBool(My.Settings.UseDSN)
    End Sub

    ''' <summary>
    ''' The expression GetToday selects for the server's clock, by database type.
    ''' </summary>
    Public Sub SetDatabaseTypeVariables()
        Select Case DatabaseVersion
            Case DataBaseType.MYSQL
                dateSelector = "NOW()"
            Case DataBaseType.SQLITE
                dateSelector = "CURRENT_TIMESTAMP"
            Case Else
                dateSelector = "GETDATE()"
        End Select
    End Sub
#End Region

#Region " Settings "
    ''' <summary>
    ''' Writes a setting of My.Settings and saves user.config.
    ''' </summary>
    Public Sub SaveConfig(ByVal Key As String, ByVal Value As Object)
        My.Settings(Key) = CStr(Value)
        ' Mono writes a user setting that was never set as empty, so every one is set before saving.
        For Each setting As Configuration.SettingsProperty In My.Settings.Properties
            If setting.Attributes.ContainsKey(GetType(Configuration.UserScopedSettingAttribute)) Then My.Settings(setting.Name) = My.Settings(setting.Name)
        Next
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' A user's setting: from My.Settings when it has the key, else from the registry
    ''' (HKCU\Software\VB and VBA Program Settings\MelvaLor\UserConfig). An empty or missing value
    ''' gives Default.
    ''' </summary>
    Public Function GetUserConfig(ByVal Key As String, Optional ByVal [Default] As String = "") As String
        Dim value As String
        If My.Settings.Properties(Key) IsNot Nothing Then
            value = CStr(My.Settings(Key))
        Else
            value = GetSetting(My.Application.Info.ProductName, "UserConfig", Key, "")
        End If
        If value = "" Then Return [Default]
        Return value
    End Function

    Public Sub SaveUserConfig(ByVal Key As String, ByVal Value As Object)
        If My.Settings.Properties(Key) IsNot Nothing Then
            SaveConfig(Key, Value)
        Else
            SaveSetting(My.Application.Info.ProductName, "UserConfig", Key, CStr(Value))
        End If
    End Sub

    ''' <summary>
    ''' Remembered screen defaults (window places, last choices), kept in the registry under
    ''' ...\MelvaLor\Defaults; "" when none is kept.
    ''' </summary>
    Public Function GetDefaults(ByVal Key As String) As String
        Return GetSetting(My.Application.Info.ProductName, "Defaults", Key, "")
    End Function

    Public Sub SaveDefaults(ByVal Key As String, ByVal Value As String)
        SaveSetting(My.Application.Info.ProductName, "Defaults", Key, Value)
    End Sub
#End Region

End Module
