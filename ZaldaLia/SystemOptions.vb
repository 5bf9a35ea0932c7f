Imports System.Text, System.Xml, System.IO
''' <summary>
''' Serializable, with a fixed COM GUID and an AutoDual class interface, so COM clients can bind to
''' the class early or late.
''' </summary>
<Serializable(), _
System.Runtime.InteropServices.Guid("B35509A1-08C9-4fa9-BCAE-ED8D5BE54040"), _
System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.AutoDual)> _
Public Class SystemOptions
    ''' <summary>
    ''' Used by the constructor and Update for all queries.
    ''' </summary>
    Private data As PeldaLin.PeldaLinHelper
    ''' <summary>
    ''' These initial values are the defaults kept when the SystemOptions table is empty; otherwise
    ''' the constructor overwrites them from the first row.
    ''' </summary>
    Private dblCTRMin As Double = 3000
    Private dblIRSMin As Double = 10000
    Private dblMaxAmount As Double = 0
    Private bWarnOnSEQ As Boolean = False
    Private intSEQCount As Integer = 1
    Private bWarnOnDUP As Boolean = True
    Private strReceiptNote As String = ""
    Private intAutoClearDays As Integer = 0
    Private bResetTransactions As Boolean = False
    Private bAutoDetectMultiChecks As Boolean = False
    Private intAutoDetectMultiCheckDays As Integer = 7

#Region " Public Properties "
    Public Property CTRMinimumAmount() As Double
        Get
            Return dblCTRMin
        End Get
        Set(ByVal Value As Double)
            dblCTRMin = Value
        End Set
    End Property

    Public Property IRSMinimumAmount() As Double
        Get
            Return dblIRSMin
        End Get
        Set(ByVal Value As Double)
            dblIRSMin = Value
        End Set
    End Property

    Public Property MaxAmount() As Double
        Get
            Return dblMaxAmount
        End Get
        Set(ByVal Value As Double)
            dblMaxAmount = Value
        End Set
    End Property

    Public Property WarnOnSequentialCheck() As Boolean
        Get
            Return bWarnOnSEQ
        End Get
        Set(ByVal Value As Boolean)
            bWarnOnSEQ = Value
        End Set
    End Property

    Public Property SequentialCheckCount() As Integer
        Get
            Return intSEQCount
        End Get
        Set(ByVal Value As Integer)
            intSEQCount = Value
        End Set
    End Property

    Public Property WarnOnDuplicateCheck() As Boolean
        Get
            Return bWarnOnDUP
        End Get
        Set(ByVal Value As Boolean)
            bWarnOnDUP = Value
        End Set
    End Property

    Public Property AutoDetectMultipleChecksFromSameCustomer() As Boolean
        Get
            Return bAutoDetectMultiChecks
        End Get
        Set(ByVal Value As Boolean)
            bAutoDetectMultiChecks = Value
        End Set
    End Property
    Public Property AutoDetectMultiCheckDays() As Integer
        Get
            Return intAutoDetectMultiCheckDays
        End Get
        Set(ByVal Value As Integer)
            intAutoDetectMultiCheckDays = Value
        End Set
    End Property

    Public Property ReceiptNotes() As String
        Get
            Return strReceiptNote
        End Get
        Set(ByVal Value As String)
            strReceiptNote = Value
        End Set
    End Property

    Public Property AutoClearDays() As Integer
        Get
            Return intAutoClearDays
        End Get
        Set(ByVal Value As Integer)
            intAutoClearDays = Value
        End Set
    End Property

    Public Property ResetTransactionsAfterDeposit() As Boolean
        Get
            Return bResetTransactions
        End Get
        Set(ByVal Value As Boolean)
            bResetTransactions = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so every row in SystemOptions gets these values;
    ''' UpdateOptions runs only after the statement succeeds.
    ''' </summary>
    Public Sub Update()
        Try
            ' Booleans become 0 or 1 through Convert.ToInt16, and SEQCount and
            ' AutoDetectMultiCheckDays also pass through Convert.ToInt16, which throws
            ' OverflowException above 32767. Doubles use the invariant culture so a decimal point,
            ' not a comma, reaches the SQL.
            data.ExecuteNonQuery(data.GetConnectionString, "UPDATE SystemOptions SET ResetTransactions = " & Convert.ToInt16(bResetTransactions) & ", AutoClearDays = " & intAutoClearDays & ", MaxAmount=" & dblMaxAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", CTRMinimum=" & dblCTRMin.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", IRSMinimum=" & dblIRSMin.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", WarnOnSEQ=" & Convert.ToInt16(bWarnOnSEQ) & ", WarnOnDUP=" & Convert.ToInt16(bWarnOnDUP) & ", SEQCount=" & Convert.ToInt16(intSEQCount) & ", ReceiptNote='" & rq(strReceiptNote) & "', AutoDetectMultiChecks= " & Convert.ToInt16(bAutoDetectMultiChecks) & ", AutoDetectMultiCheckDays =" & Convert.ToInt16(intAutoDetectMultiCheckDays))
            UpdateOptions()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads the options from the first row of SystemOptions. If the table has no rows, it inserts
    ''' one holding only CTRMinimum and keeps the other defaults, so a later Update has a row to
    ''' change.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        Dim ds As DataSet

        Try
            data = DataObject
            ds = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM SystemOptions")

            'If there are no rows into systemoptions create a new entry
            If ds.Tables(0).Rows.Count > 0 Then
                dblCTRMin = Convert.ToDouble(ds.Tables(0).Rows(0)("CTRMinimum").ToString)
                dblIRSMin = Convert.ToDouble(ds.Tables(0).Rows(0)("IRSMinimum").ToString)
                dblMaxAmount = Convert.ToDouble(ds.Tables(0).Rows(0)("MaxAmount").ToString)
                ' CBool on text accepts True or False and numeric strings, so a stored 1 or 0 also
                ' works.
                bWarnOnSEQ = CBool(ds.Tables(0).Rows(0)("WarnOnSEQ").ToString)
                ' Convert.ToInt16 limits SEQCount to the Int16 range before it is widened into the
                ' Integer field.
                intSEQCount = Convert.ToInt16(ds.Tables(0).Rows(0)("SEQCount").ToString)
                bWarnOnDUP = CBool(ds.Tables(0).Rows(0)("WarnOnDUP").ToString)
                strReceiptNote = ds.Tables(0).Rows(0)("ReceiptNote").ToString
                intAutoClearDays = CInt(ds.Tables(0).Rows(0)("AutoClearDays").ToString)
                bResetTransactions = CBool(ds.Tables(0).Rows(0)("ResetTransactions").ToString)
                bAutoDetectMultiChecks = CBool(ds.Tables(0).Rows(0)("AutoDetectMultiChecks").ToString)
                intAutoDetectMultiCheckDays = CInt(ds.Tables(0).Rows(0)("AutoDetectMultiCheckDays").ToString)
                ' LoadOptions receives the same row only after every field above has been set.
                LoadOptions(ds.Tables(0).Rows(0))
            Else
                ' The default 3000 has no fractional part, so the current culture prints it as
                ' 3000 with no separator.
                data.ExecuteNonQuery(data.GetConnectionString, "INSERT INTO SystemOptions (CTRMinimum) VALUES(" & dblCTRMin & ")")
            End If

        Catch ex As Exception
            ' Throw ex rethrows the same exception with its stack trace reset to the constructor.
            Throw ex
        End Try
    End Sub

End Class
