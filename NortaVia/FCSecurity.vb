Partial Public Class NortaViaHelper

    ''' <summary>
    ''' The module and permission system. A store's modules are the bits of its bump code
    ''' (Location.BumpCode), held in SYSTEM_Access; a user's rights are the bits of USER_Access, set at
    ''' log-on. A module or right is granted only when all of its bits are set.
    ''' </summary>
    Public Class FCSecurity

        ''' <summary>Customer-service modules sold as bump codes.</summary>
        Public Enum eCustomerServiceFunctions As Long
            ViewMasterCardInfo = 131072
        End Enum

        ''' <summary>
        ''' The installed modules. &amp;H3FBF is the standard edition: every module up to 8192 except
        ''' multiple locations (64). Store credit, gold, loans, MasterCard and ID verification come
        ''' only with a bump code.
        ''' </summary>
        Public Shared SYSTEM_Access As Long = &H3FBF

        ''' <summary>The logged-on user's rights; none until the log-on sets them.</summary>
        Public Shared USER_Access As Long = 0

        ''' <summary>
        ''' One description per bump-code bit, from 1 up. Bits that gate nothing in this program are
        ''' "Reserved".
        ''' </summary>
        Private Shared ReadOnly BumpCodeDescriptions() As String = { _
            "Data Backup", "Cash Drawers", "Network Database", "Remember Last Login", "CheckGuard Verification", _
            "Serial Check Scanner", "Multiple Store Locations", "Customer Camera", "Reserved", "Reserved", _
            "Reserved", "Reserved", "Reserved", "Reserved", "Store Credit", "Gold Exchange", "Loans", _
            "Prepaid MasterCard", "ID Verification"}

        Public Shared Function CheckSystemAccess(ByVal Code As Long) As Boolean
            Return Code <> 0 AndAlso (SYSTEM_Access And Code) = Code
        End Function

        Public Shared Function CheckUserAccess(ByVal Permission As Long) As Boolean
            Return Permission <> 0 AndAlso (USER_Access And Permission) = Permission
        End Function

        ''' <summary>
        ''' The name of the module of one bump-code bit; "" for a value that is not a single known bit,
        ''' which ends the list of modules.
        ''' </summary>
        Public Shared Function GetBumpCodeDescription(ByVal Code As Long) As String
            For i As Integer = 0 To BumpCodeDescriptions.Length - 1
                If Code = (1L << i) Then Return BumpCodeDescriptions(i)
            Next
            Return ""
        End Function

        ''' <summary>
        ''' The modules a bump code holds: one slot per known bit, Nothing where the bit is not set.
        ''' </summary>
        Public Shared Function GetBumpCodes(ByVal BumpCode As Long) As String()
            Dim modules(BumpCodeDescriptions.Length - 1) As String
            For i As Integer = 0 To BumpCodeDescriptions.Length - 1
                If (BumpCode And (1L << i)) <> 0 Then modules(i) = BumpCodeDescriptions(i)
            Next
            Return modules
        End Function
    End Class

    ''' <summary>Module bits tested with FCSecurity.CheckSystemAccess.</summary>
    Public Enum eSystemOptions As Long
        UseIDVerification = 262144
    End Enum

    ''' <summary>User rights tested with FCSecurity.CheckUserAccess.</summary>
    Public Enum ePermissions As Long
        AddCustomer = 512
        MoneyServices = 1024
        MoneyServicesOFACOverride = 2048
        FingerPrintRemoval = 8589934592L
    End Enum

End Class
