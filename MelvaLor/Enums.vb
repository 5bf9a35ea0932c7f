''' <summary>
''' Declares the shared enumerations and two plain structures used across the program; every value
''' is given explicitly, so stored or sent numbers keep their meaning even if members are reordered.
''' </summary>
Public Enum BioProvider As Integer
    None = 0
    M2SYS = 1
    DigitalPersona = 2
End Enum

Public Enum CheckGuardResultTypes As Integer
    OK = 0
    FailedContinue = 1
    FailedNoContinue = 2
    ''' <summary>
    ''' The jump from 2 to 98 keeps the two error results apart from the ordinary outcomes.
    ''' </summary>
    ErrorContinue = 98
    ErrorNoContinue = 99
End Enum

Public Enum ConnectorPositions As Integer
    Pre = 0
    Post = 1
End Enum

Public Enum DBStatus As Integer
    Unknown = -1
    Enabled = 0
    Disabled = 1
End Enum

Public Enum DataBaseType As Integer
    ''' <summary>
    ''' Numbering starts at 1, so a field left at its default 0 matches no member.
    ''' </summary>
    SQL2K = 1
    SQL2005 = 2
    MSACCESS = 3
    ORACLE = 4
    MYSQL = 5
    ACCESS2K7 = 6
    SQL2008 = 7
    SQLITE = 8
End Enum

Public Enum EventHandler As Integer
    Load = 0
    Close = 1
    Change = 2
    Click = 3
    DoubleClick = 4
    Custom = 5
End Enum

Public Structure Extension
    Public Path As String
    ''' <summary>
    ''' The brackets are needed because Class is a VB keyword.
    ''' </summary>
    Public [Class] As String
End Structure

Public Enum ImageStoringTypes As Integer
    Database = 0
    Filestore = 1
End Enum

Public Enum ImageTypes As Integer
    CheckRecord = 0
    CustomerPicture = 1
    CustomerID = 2
    CustomerFingerprint = 3
    TitleRecord = 4
End Enum

Public Enum OFACResults As Integer
    Passed = 1
    Failed = 2
    [Error] = 3
End Enum

Public Structure PaymentResults
    Public Status As String
    Public AuthorizationNo As String
    Public ErrorDetails As String
    Public Details As String
    Public PaymentAmount As Double
    Public BalanceRemaining As Double
    Public RentalType As String
End Structure

Public Enum PortTypes As Integer
    TCP = 0
    UDP = 1
    Any = 2
End Enum
