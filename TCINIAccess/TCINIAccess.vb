''' <summary>
''' Wraps the Windows profile-string API to read, write and delete keys and sections in INI files,
''' with the file path passed on every call rather than taken from the INIPath property.
''' </summary>
Public Class TCINIAccess
    Private strINIPath As String = ""

#If Not KERNEL32_STANDIN Then
    Private Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" _
        (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal lpString As String, ByVal lpFileName As String) As Int32
    ''' <summary>
    ''' A ByVal String in a Declare is copied back after the call, which is how ReadINI gets the
    ''' text the API writes into its pre-filled buffer.
    ''' </summary>
    Private Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" _
        (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal lpDefault As String, ByVal lpReturnedString As String, _
        ByVal nSize As Int32, ByVal lpFileName As String) As Int32
#End If

    Public Property INIPath() As String
        Get
            Return strINIPath
        End Get
        Set(ByVal pINIPath As String)
            strINIPath = pINIPath
        End Set
    End Property
    Public Function ReadINI(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As String
        Dim intLen As Int32
        ' The buffer holds at most 1023 characters plus the terminating null, so longer values
        ' come back truncated.
        Dim strValue As String = Space(1024)
        intLen = GetPrivateProfileString(SectionName, KeyName, DefaultValue, strValue, strValue.Length, INIPath)
        ' The result counts the characters copied; a missing key yields the default, so 0 means an
        ' empty value with an empty default.
        If intLen > 0 Then
            Return strValue.Substring(0, intLen)
        Else
            Return ""
        End If
    End Function
    Public Function ReadINI(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String) As String
        Return ReadINI(INIPath, SectionName, KeyName, "")
    End Function
    ''' <summary>
    ''' A Nothing key makes the API return every key name in the section, separated by null
    ''' characters.
    ''' </summary>
    Public Function ReadINI(ByVal INIPath As String, ByVal SectionName As String) As String
        Return ReadINI(INIPath, SectionName, Nothing, "")
    End Function
    Public Function ReadINI(ByVal INIPath As String) As String
        ' With both names Nothing, the API returns all section names, separated by null
        ' characters.
        Return ReadINI(INIPath, Nothing, Nothing, "")
    End Function
    Public Sub WriteINI(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String, ByVal TheValue As String)
        WritePrivateProfileString(SectionName, KeyName, TheValue, INIPath)
    End Sub
    Public Sub DeleteINI(ByVal INIPath As String, ByVal SectionName As String, ByVal KeyName As String)
        ' Passing Nothing as the value removes the key.
        WritePrivateProfileString(SectionName, KeyName, Nothing, INIPath)
    End Sub
    Public Sub DeleteINI(ByVal INIPath As String, ByVal SectionName As String)
        ' A Nothing key removes the whole section.
        WritePrivateProfileString(SectionName, Nothing, Nothing, INIPath)
    End Sub
End Class
