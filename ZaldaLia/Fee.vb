' Manages fee schedules: named fee tables in FeeTable, each with amount bands in Fees that hold a
' start amount, an end amount, fee text and rounding settings. A single Fee instance acts both as
' a record and as the query criteria: callers set TableName, the band and the flags, then call
' AddNew, Update, Find or GetFeeAmount, which read those fields. Tables are addressed by name and
' resolved to a UID through GetFeeTableID, which returns the text "Nothing" when no table matches.
' AddNew creates a missing table or reactivates an existing one before it inserts a band.
' DeleteTable keeps the FeeTable row and sets Active to 0 instead of deleting it.
Imports System.Data
Imports System.Data.SqlClient

<Serializable()> Public Class Fee
    Private data As PeldaLin.PeldaLinHelper
    ''' <summary>
    ''' Not saved to any table. GetFeeAmount uses it as the amount whose band it looks up.
    ''' </summary>
    Private dblAmount As Double
    Private strFeeTable As String

#Region "Public Properties"
    Private dblStartAmount As Double
    Private dblEndAmount As Double
    Private strFeeAmount As String
    Private strUID As String
    ''' <summary>
    ''' Restricted and IsDefault are held as Integers 0 or 1 so they can be appended to SQL as
    ''' numbers; the Boolean properties convert True to 1 and False to 0.
    ''' </summary>
    Private bRestricted As Integer
    Private intRound As Integer
    Private intRoundType As Integer
    Private bIsDefault As Integer

    ' Read only property
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property StartAmount() As Double
        Get
            Return dblStartAmount
        End Get
        Set(ByVal Value As Double)
            dblStartAmount = Value
        End Set
    End Property

    Public Property EndAmount() As Double
        Get
            Return dblEndAmount
        End Get
        Set(ByVal Value As Double)
            dblEndAmount = Value
        End Set
    End Property

    Public Property FeeAmount() As String
        Get
            Return strFeeAmount
        End Get
        Set(ByVal Value As String)
            strFeeAmount = Value
        End Set
    End Property

    ' Non stored property used internaly
    Public Property Amount() As Double
        Get
            Return dblAmount
        End Get
        Set(ByVal Value As Double)
            dblAmount = Value
        End Set
    End Property
    ' Used to retrieve the fee amount data structure
    Public Property TableName() As String
        Get
            Return strFeeTable
        End Get
        Set(ByVal Value As String)
            strFeeTable = Value
        End Set
    End Property

    Public Property Restricted() As Boolean
        Get
            ' Convert.ToBoolean treats any nonzero value as True, so a stored 2 also reads as
            ' True.
            Restricted = Convert.ToBoolean(bRestricted)
        End Get
        Set(ByVal Value As Boolean)
            bRestricted = Convert.ToInt32(Value)
        End Set
    End Property
    Public Property IsDefault() As Boolean
        Get
            IsDefault = Convert.ToBoolean(bIsDefault)
        End Get
        Set(ByVal Value As Boolean)
            bIsDefault = Convert.ToInt32(Value)
        End Set
    End Property
    Public Property RoundType() As RoundTypes
        Get
            ' The Integer field and the enum convert implicitly in both directions, with no check
            ' that the value is a defined member.
            Return intRoundType
        End Get
        Set(ByVal Value As RoundTypes)
            intRoundType = Value
        End Set
    End Property
    Public Property Round() As eRound
        Get
            Return intRound
        End Get
        Set(ByVal Value As eRound)
            intRound = Value
        End Set
    End Property
#End Region

#Region "Private Functions"
    ''' <summary>
    ''' Inserts a FeeTable row with a new GUID and this instance's current Restricted and IsDefault
    ''' flags. It returns the GUID so AddNew can link the first band to the new table.
    ''' </summary>
    Private Function AddNewTable(ByVal strTableName As String) As String
        Dim strSQL As String
        Dim strTableID As String
        Try
            strTableID = Guid.NewGuid.ToString
            strSQL = "INSERT INTO FeeTable (UID, TableName, Restricted, IsDefault) " & _
            "VALUES('" & _
            strTableID & "','" & _
            SqlQuote(strTableName) & "'," & _
            bRestricted & _
            "," & bIsDefault & ")"
            data.ExecuteNonQuery(data.GetConnectionString(), strSQL)
            Return strTableID
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Shared Function SqlQuote(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Returns only rows with Active = 1. Because the array starts empty instead of Nothing,
    ''' callers get a zero-length array when no table is active.
    ''' </summary>
    Public Function EnumerateFeeTables() As FeeTable()
        Dim ds As DataSet
        Dim x As Integer
        Dim strSQL As String
        Try
            strSQL = "SELECT * FROM FeeTable WHERE Active = 1"
            ds = data.ExecuteDataset(data.GetConnectionString(), strSQL)
            Dim FeeTables() As FeeTable = New FeeTable() {}
            For x = 0 To ds.Tables(0).Rows.Count - 1
                ' FeeTable is a Structure, so each slot ReDim Preserve adds is already a usable
                ' value and needs no New before its fields are set.
                ReDim Preserve FeeTables(x)
                FeeTables(x).UID = ds.Tables(0).Rows(x)("UID").ToString()
                FeeTables(x).Name = ds.Tables(0).Rows(x)("TableName").ToString()
                ' The flag is read as text, then as an Int32, then as a Boolean; for example, "1"
                ' becomes 1 and then True. A non-numeric value throws.
                FeeTables(x).Restricted = CBool(Convert.ToInt32(ds.Tables(0).Rows(x)("Restricted").ToString()))
                FeeTables(x).IsDefault = CBool(Convert.ToInt32(ds.Tables(0).Rows(x)("IsDefault").ToString()))
            Next
            Return FeeTables
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Matches on name whether or not the table is active, so a table removed by DeleteTable is
    ''' still found. When several rows share a name, the first returned row wins.
    ''' </summary>
    Private Function GetFeeTableID(ByVal TableName As String) As String
        Try
            Dim ds As DataSet
            Dim strSQL As String
            strSQL = "SELECT * FROM FeeTable WHERE TableName = '" & SqlQuote(TableName) & "'"
            ds = data.ExecuteDataset(data.GetConnectionString(), strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("UID").ToString()
            Else
                ' A text marker, not Nothing. AddNew compares against this exact string, and other
                ' callers embed it in SQL, where it matches no UID.
                Return "Nothing"
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Uses the same "Nothing" text marker as GetFeeTableID when the UID is not found.
    ''' </summary>
    Private Function GetFeeTableName(ByVal TableID As String) As String
        Try
            Dim ds As DataSet
            Dim strSQL As String
            strSQL = "SELECT * FROM FeeTable WHERE UID = '" & SqlQuote(TableID) & "'"
            ds = data.ExecuteDataset(data.GetConnectionString(), strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("TableName").ToString()
            Else
                Return "Nothing"
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns False when the UID has no FeeTable row.
    ''' </summary>
    Private Function GetFeeTableRestriction(ByVal TableID As String) As Boolean
        Try
            Dim ds As DataSet
            Dim strSQL As String
            strSQL = "SELECT * FROM FeeTable WHERE UID = '" & SqlQuote(TableID) & "'"
            ds = data.ExecuteDataset(data.GetConnectionString(), strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                Return CBool(Convert.ToInt32((ds.Tables(0).Rows(0)("Restricted").ToString())))
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns False when no row matches. Otherwise the IsDefault column text is converted to
    ''' Boolean on return.
    ''' </summary>
    Private Function GetFeeTableDefault(ByVal TableID As String) As Boolean
        Try
            Dim ds As DataSet
            Dim strSQL As String
            strSQL = "SELECT * FROM FeeTable WHERE UID = '" & SqlQuote(TableID) & "'"
            ds = data.ExecuteDataset(data.GetConnectionString(), strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("IsDefault").ToString()
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes the first row flagged as default, whether or not it is active, and returns an empty
    ''' string when none is flagged.
    ''' </summary>
    Public Function GetDefaultFeeTableName() As String
        Try
            Dim ds As DataSet
            Dim strSQL As String
            strSQL = "SELECT * FROM FeeTable WHERE IsDefault = 1"
            ds = data.ExecuteDataset(data.GetConnectionString(), strSQL)
            If ds.Tables(0).Rows.Count > 0 Then
                Return ds.Tables(0).Rows(0)("TableName").ToString()
            Else
                Return ""
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Looks for the band in the table named TableName whose StartAmount to EndAmount range holds
    ''' Amount, with both ends inclusive; for example, Amount 150 with bands 0 to 100 and 100.01 to
    ''' 200 selects the second band. The matched row is then reloaded through GetFee, so the caller
    ''' gets a new Fee instance.
    ''' </summary>
    Public Function GetFeeAmount() As Fee
        Dim ds As DataSet
        Dim strSQL As String
        Try
            ' Get a fee amount given below criteria
            strSQL = "SELECT * FROM Fees WHERE FeeTableUID = '" & _
                    GetFeeTableID(strFeeTable) & "' AND " & _
                    dblAmount & " BETWEEN StartAmount AND EndAmount"
            ds = data.ExecuteDataset(data.GetConnectionString(), strSQL)
            ' Also reached when TableName is unknown, because the filter then compares FeeTableUID
            ' with the text Nothing.
            If ds.Tables(0).Rows.Count = 0 Then
                Throw New Exception("No fee table structure supports this check amount" & _
                vbCrLf & "Please re-configure your fee structure to support this check amount")
            Else
                Return GetFee(ds.Tables(0).Rows(0)("FeeID"))
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' AddNew will not add a fee table if one already exists.


    Public Sub AddNew()
        Dim strSQL As String
        Dim strFeeTableID As String
        Dim strFeeID As String
        Try
            ' Determine if table(s) exist
            ' If they exist, insert the new fee structure into that table
            ' otherwise create the new fee table then insert the structure
            strFeeTableID = GetFeeTableID(strFeeTable)
            ' An unknown name creates the table with this instance's flags. A known name only sets
            ' Active back to 1 and leaves its Restricted and IsDefault as they were, so a table
            ' removed by DeleteTable comes back here.
            If strFeeTableID = "Nothing" Then
                strFeeTableID = AddNewTable(strFeeTable)
            Else
                strSQL = "UPDATE FeeTable SET Active = 1 WHERE UID = '" & strFeeTableID & "'"
                data.ExecuteNonQuery(data.GetConnectionString(), strSQL)
            End If
            ' A new band row is inserted every time, even when a band with the same range already
            ' exists.
            strFeeID = Guid.NewGuid.ToString
            strSQL = "INSERT INTO Fees (FeeID, FeeTableUID, StartAmount, EndAmount, FeeAmount, AutoRound, RoundType )"
            strSQL += " VALUES('" & _
            strFeeID & "','" & _
            strFeeTableID & "'," & _
            dblStartAmount & "," & _
            dblEndAmount & ",'" & _
            SqlQuote(strFeeAmount) & "'," & intRound & _
            "," & intRoundType & ")"
            data.ExecuteNonQuery(data.GetConnectionString(), strSQL)
            ' UID is set only after the insert has returned, so if the insert throws, UID keeps
            ' its old value. The new ID is then passed to SaveAdditionalCharge.
            strUID = strFeeID
            SaveAdditionalCharge(strUID, AdditionalCharge)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Takes the band values and UID from the Fee argument, but the rounding settings, table flags
    ''' and table name from this instance. It therefore behaves as expected when called as
    ''' f.Update(f).
    ''' </summary>
    Public Sub Update(ByVal Fee As Fee)
        Dim strSQL As String
        Try
            strSQL = "UPDATE Fees SET StartAmount = " & _
                    Fee.StartAmount & ", EndAmount = " & _
                    Fee.EndAmount & ", FeeAmount = '" & _
                    SqlQuote(Fee.FeeAmount) & "', AutoRound = " & _
                    intRound & ", RoundType = " & _
                    intRoundType & " WHERE FeeID = '" & SqlQuote(Fee.UID) & "'"
            data.ExecuteNonQuery(data.GetConnectionString, strSQL)
            SaveAdditionalCharge(Fee.UID, Fee.AdditionalCharge)


            ' Clears the flag on every table first, so that after the next statement only the
            ' table updated here is default. If the order were reversed, this table would be
            ' cleared as well.
            If bIsDefault = 1 Then
                ' Set all other fee tables as not being default
                strSQL = "UPDATE FeeTable SET IsDefault = 0"
                data.ExecuteNonQuery(data.GetConnectionString(), strSQL)
            End If
            strSQL = "UPDATE FeeTable SET IsDefault = " & bIsDefault & ", Restricted = " & _
            bRestricted & " WHERE UID = '" & Fee.GetFeeTableID(strFeeTable) & "'"
            data.ExecuteNonQuery(data.GetConnectionString, strSQL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes one band by the argument's UID and leaves its FeeTable row in place.
    ''' </summary>
    Public Sub Delete(ByVal Fee As Fee)
        Dim strSQL As String
        Try
            strSQL = "DELETE FROM Fees WHERE FeeID = '" & SqlQuote(Fee.UID) & "'"
            data.ExecuteNonQuery(data.GetConnectionString(), strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the table's bands, then marks the table inactive and not default, keeping the row.
    ''' If the name is unknown, all three statements target the UID text Nothing and change no rows.
    ''' </summary>
    Public Sub DeleteTable(ByVal TableName As String)
        Try
            Dim strSQL As String
            Dim strTableID As String = GetFeeTableID(TableName)
            strSQL = "DELETE FROM Fees WHERE FeeTableUID = '" & strTableID & "'"
            data.ExecuteNonQuery(data.GetConnectionString(), strSQL)
            strSQL = "UPDATE FeeTable Set Active = 0 WHERE UID = '" & strTableID & "'"
            data.ExecuteNonQuery(data.GetConnectionString(), strSQL)
            strSQL = "UPDATE FeeTable Set IsDefault = 0 WHERE UID = '" & strTableID & "'"
            data.ExecuteNonQuery(data.GetConnectionString(), strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The fee argument is not used in either of these overloads; both filter on this instance's
    ''' own fields.
    ''' </summary>
    Public Function Find(ByVal fee As Fee) As Fee()
        Return Find()
    End Function
    Public Function Find(ByVal fee As Fee, ByVal OrderBy As String) As Fee()
        Return Find(OrderBy)
    End Function
    ''' <summary>
    ''' Builds the filter from this instance. The band condition is added only when EndAmount is
    ''' nonzero, and it keeps bands that fit within StartAmount to EndAmount; for example, 0 to 500
    ''' keeps a 100 to 200 band but drops a 400 to 600 band. The numbers use the invariant culture
    ''' so the decimal separator is always a dot.
    ''' </summary>
    Public Function Find(Optional ByVal OrderBy As String = "", Optional ByVal Direction As Direction = Direction.Ascending) As Fee()
        Dim ds As DataSet
        Dim x As Integer
        Dim fees() As Fee
        Dim strSQL As String
        Try
            strSQL = ""
            If dblEndAmount <> 0 Then
                strSQL = "StartAmount >= " & dblStartAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND EndAmount <= " & dblEndAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND "
            End If
            strSQL += Main.BuildSQLStatement("FeeTableUID", GetFeeTableID(strFeeTable), Main.DataType.oString)
            If strSQL.IndexOf("AND") <> -1 Then
                ' Keeps the text that comes before the space ahead of the last AND; for example,
                ' "X AND " becomes "X".
                strSQL = strSQL.Substring(0, strSQL.LastIndexOf("AND") - 1)
            End If
            If strSQL <> "" Then
                strSQL = "SELECT * FROM Fees WHERE " & strSQL
            Else
                strSQL = "SELECT * FROM Fees " & strSQL
            End If
            If OrderBy <> "" Then
                ' SqlCommandBuilder wraps the name in square brackets and doubles any closing
                ' bracket, so OrderBy is always treated as a single column name.
                Dim strOrderColumn As String = New SqlCommandBuilder().QuoteIdentifier(OrderBy)
                ' Direction.ASC has the same value as Ascending and takes the first case. Any
                ' value not listed adds no ORDER BY.
                Select Case Direction
                    Case Direction.Ascending
                        strSQL &= " ORDER BY " & strOrderColumn & " ASC"
                    Case Direction.Descending : strSQL &= " ORDER BY " & strOrderColumn & " DESC"
                End Select
            End If

            ds = data.ExecuteDataset(data.GetConnectionString(), strSQL)
            ' With zero rows this gives a zero-length array, so the method returns an empty array
            ' rather than Nothing.
            ReDim fees(ds.Tables(0).Rows.Count - 1)
            For x = 0 To ds.Tables(0).Rows.Count - 1
                fees(x) = New Fee(data)
                fees(x).strUID = ds.Tables(0).Rows(x)("FeeID")
                ' Each row makes three more FeeTable queries, for the name, the restriction and
                ' the default flag, so n rows cost 1 + 3n queries.
                fees(x).TableName = GetFeeTableName(ds.Tables(0).Rows(x)("FeeTableUID"))
                fees(x).StartAmount = ds.Tables(0).Rows(x)("StartAmount")
                fees(x).EndAmount = ds.Tables(0).Rows(x)("EndAmount")
                fees(x).FeeAmount = ds.Tables(0).Rows(x)("FeeAmount")
                fees(x).Restricted = GetFeeTableRestriction(ds.Tables(0).Rows(x)("FeeTableUID"))
                fees(x).RoundType = CType(ds.Tables(0).Rows(x)("RoundType"), RoundTypes)
                ' The AutoRound column is the one that feeds the Round property.
                fees(x).Round = ds.Tables(0).Rows(x)("AutoRound")
                fees(x).IsDefault = GetFeeTableDefault(ds.Tables(0).Rows(x)("FeeTableUID"))
                fees(x).AdditionalCharge = CDbl(ds.Tables(0).Rows(x)("AdditionalCharge"))
            Next
            Return fees
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The parameter hides the field of the same name, so this instance's UID is left unchanged.
    ''' The loaded values go into a new Fee that shares this instance's data helper.
    ''' </summary>
    Public Function GetFee(ByVal strUID As String) As Fee
        Try
            Dim ds As DataSet
            Dim strSQL As String
            Dim Fee As Fee
            Fee = New Fee(data)

            strSQL = "SELECT * FROM Fees WHERE FeeID = '" & SqlQuote(strUID) & "'"
            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)
            If ds.Tables(0).Rows.Count = 0 Then
                ' A missing FeeID raises ApplicationException here, so a caller never receives a
                ' partly filled Fee.
                Throw New ApplicationException("Fee does not exist!")
            Else

                Fee.strUID = ds.Tables(0).Rows(0)("FeeID").ToString()
                Fee.TableName = GetFeeTableName(ds.Tables(0).Rows(0)("FeeTableUID"))
                Fee.StartAmount = CDbl(ds.Tables(0).Rows(0)("StartAmount").ToString)
                Fee.EndAmount = CDbl(ds.Tables(0).Rows(0)("EndAmount").ToString)
                Fee.FeeAmount = ds.Tables(0).Rows(0)("FeeAmount").ToString
                Fee.Restricted = GetFeeTableRestriction(ds.Tables(0).Rows(0)("FeeTableUID"))
                Fee.RoundType = CType(ds.Tables(0).Rows(0)("RoundType"), RoundTypes)
                Fee.Round = ds.Tables(0).Rows(0)("AutoRound")
                Fee.IsDefault = GetFeeTableDefault(ds.Tables(0).Rows(0)("FeeTableUID"))
                Fee.AdditionalCharge = CDbl(ds.Tables(0).Rows(0)("AdditionalCharge"))
                Return Fee
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

    Public Enum Direction
        Ascending = 1
        Descending = 2
        ''' <summary>
        ''' An alias, so Direction.ASC equals Direction.Ascending.
        ''' </summary>
        ASC = Ascending
    End Enum
    Public Enum eRound
        None = 0
        Up = 1
        Down = 2
    End Enum
    Public Structure FeeTable
        Public UID As String
        Public Name As String
        Public Restricted As Boolean
        Public IsDefault As Boolean
    End Structure
    Public Enum RoundTypes
        None = 0
        Fee = 1
        Payout = 2
        ''' <summary>
        ''' Amount is an alias for Fee, so both map to 1 in the RoundType column.
        ''' </summary>
        Amount = Fee
        Percent = 3
    End Enum
    ''' <summary>
    ''' Every query in the class goes through the helper stored here.
    ''' </summary>
    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        data = DataObject
    End Sub
End Class
