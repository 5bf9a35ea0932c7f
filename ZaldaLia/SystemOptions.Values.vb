Imports System.Data

Partial Public Class SystemOptions
    ''' <summary>The side of the check that the fingerprint is printed on.</summary>
    Public Enum SuperimposeSides As Integer
        ''' <summary>
        ''' Stored in the SuperimposeSide column as this integer, 0 or 1.
        ''' </summary>
        Front = 0
        Back = 1
    End Enum

    ' The options of the setup's General, Search, Fingerprint and service tabs, each in the column of its name.
    Public Property AutoDetectMultipleChecksFromSameCompany As Boolean = False
    ''' <summary>
    ''' These initial values hold only until LoadOptions fills the properties from the row.
    ''' </summary>
    Public Property AutoDetectMultiCompanyCheckDays As Integer = 1
    Public Property BackupReminderDays As Integer = 7
    Public Property CTRReminder As Boolean = False
    Public Property WarnOnExpiredID As Boolean = True
    Public Property LogonPassword As String = ""
    Public Property DisableLoginScreen As Boolean = False
    Public Property MaxSearch As Integer = 100
    Public Property MaxRecordsPerPage As Integer = 25
    Public Property UsePrePaid As Boolean = False
    Public Property MCURL As String = ""
    Public Property MCTerminalID As String = ""
    Public Property MCUserName As String = ""
    Public Property MCPassword As String = ""
    Public Property GetFingerprintForEachCheck As Boolean = False
    Public Property MinimumFingerprintAmountToPrintOnCheck As Double = 0
    Public Property SuperimposeFingerPrintOnCheck As Boolean = False
    ''' <summary>
    ''' Written as an integer by OptionValues and read back with CType in LoadOptions, so the column
    ''' holds 0 for Front and 1 for Back.
    ''' </summary>
    Public Property SuperimposeSide As SuperimposeSides = SuperimposeSides.Front
    Public Property VerificationMultiplier As Double = 1
    Public Property ServiceTimeout As Integer = 5
    Public Property OnlyCheckNationalDatabases As Boolean = False
    Public Property AutoFeedDocument As Boolean = True
    Public Property PreloadData As Boolean = False
    Public Property AutoAddOnBarCodeScan As Boolean = False
    Public Property DefaultSalesTaxRate As Double = 0
    Public Property AllowZeroDollarFees As Boolean = False
    Public Property CheckMakerResearchURL As String = ""
    Public Property CheckMakerResearchField As String = ""
    Public Property CheckMakerResearchSubmit As String = ""
    Public Property CheckMakerResearchParams As String = ""
    Public Property UseUPCLookup As Boolean = False
    Public Property UPCURL As String = ""
    Public Property AlwaysSelectCompany As Boolean = False
    Public Property AlwaysSelectOfficer As Boolean = True
    Public Property DoNotDisplayCheckImage As Boolean = False
    Public Property DisableOFAC As Boolean = False
    ''' <summary>
    ''' The "$" default lasts only until LoadOptions. A null column is read through Text and becomes
    ''' an empty string, not "$".
    ''' </summary>
    Public Property CurrencySymbol As String = "$"

    Private Shared ReadOnly OptionColumns() As String = {"AutoDetectMultipleChecksFromSameCompany", "AutoDetectMultiCompanyCheckDays", "BackupReminderDays", "CTRReminder", "WarnOnExpiredID", "LogonPassword", "DisableLoginScreen", "MaxSearch", "MaxRecordsPerPage", "UsePrePaid", "MCURL", "MCTerminalID", "MCUserName", "MCPassword", "GetFingerprintForEachCheck", "MinimumFingerprintAmountToPrintOnCheck", "SuperimposeFingerPrintOnCheck", "SuperimposeSide", "VerificationMultiplier", "ServiceTimeout", "OnlyCheckNationalDatabases", "AutoFeedDocument", "PreloadData", "AutoAddOnBarCodeScan", "DefaultSalesTaxRate", "AllowZeroDollarFees", "CheckMakerResearchURL", "CheckMakerResearchField", "CheckMakerResearchSubmit", "CheckMakerResearchParams", "UseUPCLookup", "UPCURL", "AlwaysSelectCompany", "AlwaysSelectOfficer", "DoNotDisplayCheckImage", "DisableOFAC", "CurrencySymbol"}

    ''' <summary>
    ''' Builds the array fresh from the properties on each call, so an update writes their current
    ''' state.
    ''' </summary>
    Private Function OptionValues() As Object()
        ' Position 17 is SuperimposeSide, converted to its integer so that the parameter is a
        ' number. With Back set, the statement gets SuperimposeSide = @p17 with the value 1.
        Return New Object() {AutoDetectMultipleChecksFromSameCompany, AutoDetectMultiCompanyCheckDays, BackupReminderDays, CTRReminder, WarnOnExpiredID, LogonPassword, DisableLoginScreen, MaxSearch, MaxRecordsPerPage, UsePrePaid, MCURL, MCTerminalID, MCUserName, MCPassword, GetFingerprintForEachCheck, MinimumFingerprintAmountToPrintOnCheck, SuperimposeFingerPrintOnCheck, CInt(SuperimposeSide), VerificationMultiplier, ServiceTimeout, OnlyCheckNationalDatabases, AutoFeedDocument, PreloadData, AutoAddOnBarCodeScan, DefaultSalesTaxRate, AllowZeroDollarFees, CheckMakerResearchURL, CheckMakerResearchField, CheckMakerResearchSubmit, CheckMakerResearchParams, UseUPCLookup, UPCURL, AlwaysSelectCompany, AlwaysSelectOfficer, DoNotDisplayCheckImage, DisableOFAC, CurrencySymbol}
    End Function

    ''' <summary>
    ''' Takes one row that holds every option column; a column missing from the row makes its lookup
    ''' throw.
    ''' </summary>
    Private Sub LoadOptions(ByVal row As DataRow)
        ' Flags and numbers are converted with CBool, CInt and CDbl, which throw on a null column,
        ' so those columns need values. Text columns go through Text, which gives an empty string
        ' for null.
        AutoDetectMultipleChecksFromSameCompany = CBool(row("AutoDetectMultipleChecksFromSameCompany"))
        AutoDetectMultiCompanyCheckDays = CInt(row("AutoDetectMultiCompanyCheckDays"))
        BackupReminderDays = CInt(row("BackupReminderDays"))
        CTRReminder = CBool(row("CTRReminder"))
        WarnOnExpiredID = CBool(row("WarnOnExpiredID"))
        LogonPassword = Text(row, "LogonPassword")
        DisableLoginScreen = CBool(row("DisableLoginScreen"))
        MaxSearch = CInt(row("MaxSearch"))
        MaxRecordsPerPage = CInt(row("MaxRecordsPerPage"))
        UsePrePaid = CBool(row("UsePrePaid"))
        MCURL = Text(row, "MCURL")
        MCTerminalID = Text(row, "MCTerminalID")
        MCUserName = Text(row, "MCUserName")
        MCPassword = Text(row, "MCPassword")
        GetFingerprintForEachCheck = CBool(row("GetFingerprintForEachCheck"))
        MinimumFingerprintAmountToPrintOnCheck = CDbl(row("MinimumFingerprintAmountToPrintOnCheck"))
        SuperimposeFingerPrintOnCheck = CBool(row("SuperimposeFingerPrintOnCheck"))
        ' CType does not check the range, so a stored number other than 0 or 1 is kept as an enum
        ' value with no name.
        SuperimposeSide = CType(CInt(row("SuperimposeSide")), SuperimposeSides)
        VerificationMultiplier = CDbl(row("VerificationMultiplier"))
        ServiceTimeout = CInt(row("ServiceTimeout"))
        OnlyCheckNationalDatabases = CBool(row("OnlyCheckNationalDatabases"))
        AutoFeedDocument = CBool(row("AutoFeedDocument"))
        PreloadData = CBool(row("PreloadData"))
        AutoAddOnBarCodeScan = CBool(row("AutoAddOnBarCodeScan"))
        DefaultSalesTaxRate = CDbl(row("DefaultSalesTaxRate"))
        AllowZeroDollarFees = CBool(row("AllowZeroDollarFees"))
        CheckMakerResearchURL = Text(row, "CheckMakerResearchURL")
        CheckMakerResearchField = Text(row, "CheckMakerResearchField")
        CheckMakerResearchSubmit = Text(row, "CheckMakerResearchSubmit")
        CheckMakerResearchParams = Text(row, "CheckMakerResearchParams")
        UseUPCLookup = CBool(row("UseUPCLookup"))
        UPCURL = Text(row, "UPCURL")
        AlwaysSelectCompany = CBool(row("AlwaysSelectCompany"))
        AlwaysSelectOfficer = CBool(row("AlwaysSelectOfficer"))
        DoNotDisplayCheckImage = CBool(row("DoNotDisplayCheckImage"))
        DisableOFAC = CBool(row("DisableOFAC"))
        CurrencySymbol = Text(row, "CurrencySymbol")
    End Sub

    ''' <summary>The table holds one row, so the options are written without a key, as Update writes the others.</summary>
    Private Sub UpdateOptions()
        ' Builds one "Column = @pN" pair per option, numbered from @p0, unlike UpdateRow, which
        ' keeps @p0 for the key.
        Dim sets(OptionColumns.Length - 1) As String
        For i As Integer = 0 To OptionColumns.Length - 1
            sets(i) = OptionColumns(i) & " = @p" & i
        Next
        ' The statement has no WHERE clause, so every row of SystemOptions gets these values. Run
        ' throws the helper's error when the statement fails.
        Run(data, "UPDATE SystemOptions SET " & String.Join(", ", sets), OptionValues())
    End Sub
End Class
