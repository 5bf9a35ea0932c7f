Option Explicit On

''' <summary>
''' Settings and results that the NorveRia client shares: the server it connects to, and the
''' record (ID, FIR, keys, role) and error code of the last reply.
''' </summary>
Public Module DraleVioAPI

    Public Enum eRole
        ROLE_USER = 0
        ROLE_ADMIN = 1
    End Enum

    Public Enum eDraleVio_Error
        DraleVioERROR_NONE = 0
        DraleVioERROR_IDENTIFICATION_FAIL = 10202
    End Enum

    Public pRemoteHost As String = ""
    Public pRemotePort As Integer
    Public pID As Integer
    Public pFIR As String = ""
    Public pAlpha As String = ""
    Public pNumeric As Integer
    Public pRole As eRole = eRole.ROLE_USER
    Public pDraleVio_Error As eDraleVio_Error = eDraleVio_Error.DraleVioERROR_NONE

End Module
