Imports System.Data.SqlClient

''' <summary>
''' ClassInterface AutoDual with a fixed Guid exposes the class to COM under a stable class id.
''' </summary>
<Serializable(), System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.AutoDual), System.Runtime.InteropServices.Guid("B4C4A817-3151-49db-8C3C-A50C6B68DA2C")> Public Class Check

    Private data As PeldaLin.PeldaLinHelper
    ''' <summary>
    ''' Set by AddNew, Find and GetCheck; Update, the picture saves and SaveDetails all key their
    ''' UPDATE on it.
    ''' </summary>
    Private strUID As String
    Private strTransID As String
    Private lngCheckNo As Long
    ''' <summary>
    ''' A Date set to Nothing is DateTime.MinValue, 1 January of year 1.
    ''' </summary>
    Private dtTransDate As Date = Nothing
    Private dblTransAmount As Double
    Private dblTransFee As Double
    Private dblTotalAmount As Double
    Private strMemo As String
    Private strRawMICR As String
    Private bDummyMode As Integer
    Private strFeeCharged As String
    Private strFeeExpected As String
    Private strLocationID As String

    Private binPicture As System.Drawing.Image
    Private binPicture2 As System.Drawing.Image
    ''' <summary>
    ''' The images' encoded bytes; AddPictureS1 and AddPictureS2 write them, and Find and GetCheck
    ''' fill them straight from the CheckImageS1 and CheckImageS2 columns.
    ''' </summary>
    Private binPicArray As Byte()
    Private binPicArray2 As Byte()

    ''' <summary>
    ''' DirUp and DirDown share the values of Ascending and Descending, so Find treats them alike.
    ''' </summary>
    Public Enum Direction
        Ascending = 1
        Descending = 2
        DirUp = Ascending
        DirDown = Descending
    End Enum

    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property

    Public Property LocationID() As String
        Get
            Return strLocationID
        End Get
        Set(ByVal Value As String)
            strLocationID = Value
        End Set
    End Property

    Public Property TransID() As String
        Get
            Return strTransID
        End Get
        Set(ByVal Value As String)
            strTransID = Value
        End Set
    End Property

    Public Property CheckNo() As Long
        Get
            Return lngCheckNo
        End Get
        Set(ByVal Value As Long)
            Try
                lngCheckNo = Value
            Catch ex As Exception
                Throw ex
            End Try
        End Set
    End Property

    Public Property TransDate() As Date
        Get
            Return dtTransDate
        End Get
        Set(ByVal Value As Date)
            dtTransDate = Value
        End Set
    End Property

    Public Property TransAmount() As Double
        Get
            Return dblTransAmount
        End Get
        Set(ByVal Value As Double)
            dblTransAmount = Value
        End Set
    End Property

    Public Property FeeExpected() As String
        Get
            Return strFeeExpected
        End Get
        Set(ByVal Value As String)
            strFeeExpected = Value
        End Set
    End Property

    Public Property FeeCharged() As String
        Get
            Return strFeeCharged
        End Get
        Set(ByVal Value As String)
            strFeeCharged = Value
        End Set
    End Property

    Public Property TransFee() As Double
        Get
            Return dblTransFee
        End Get
        Set(ByVal Value As Double)
            dblTransFee = Value
        End Set
    End Property

    Public Property TotalAmount() As Double
        Get
            Return dblTotalAmount
        End Get
        Set(ByVal Value As Double)
            dblTotalAmount = Value
        End Set
    End Property

    Public Property Memo() As String
        Get
            Return strMemo
        End Get
        Set(ByVal Value As String)
            strMemo = Value
        End Set
    End Property

    Public Property RawMICR() As String
        Get
            Return strRawMICR
        End Get
        Set(ByVal Value As String)
            strRawMICR = Value
        End Set
    End Property

    Public Property DummyMode() As Integer
        Get
            Return bDummyMode
        End Get
        Set(ByVal Value As Integer)
            bDummyMode = Value
        End Set
    End Property

    Public Property CheckImageS1() As System.Drawing.Image
        Get
            ' Decodes the stored bytes on every get, so each read returns a new Image.
            Return GetPicture(binPicArray)
        End Get
        Set(ByVal Value As System.Drawing.Image)
            ' Setting Nothing is ignored, so this property cannot clear an image already held.
            If Not IsNothing(Value) Then
                Dim memStream As System.IO.MemoryStream = New System.IO.MemoryStream()
                ' Saved in its RawFormat, so the bytes keep the image's own encoding, for example
                ' JPEG stays JPEG.
                Value.Save(memStream, Value.RawFormat)
                binPicArray = memStream.ToArray()
                binPicture = Value
                memStream.Flush()
                memStream.Close()
            End If

        End Set
    End Property

    Public Property CheckImageS2() As System.Drawing.Image
        Get
            Return GetPicture(binPicArray2)
        End Get
        Set(ByVal Value As System.Drawing.Image)
            If Not IsNothing(Value) Then
                Dim memStream As System.IO.MemoryStream = New System.IO.MemoryStream()
                Value.Save(memStream, Value.RawFormat)
                binPicArray2 = memStream.ToArray()
                binPicture2 = Value
                memStream.Flush()
                memStream.Close()
            End If
        End Set
    End Property

    '-----------------------------------------------------------------------------
    'Private Sub AddPictureS1()
    '   Purpose: Adds or Updates a Check's Image S1 file on the SQL table
    '-----------------------------------------------------------------------------
    Private Sub AddPictureS1()

        Try
            ' With no bytes held the stored CheckImageS1 is left untouched.
            If Not IsNothing(binPicArray) Then
                ' Parameterized UPDATE keyed on UID, with "" for a Nothing UID; a False result
                ' from ExecuteNonQuery raises the exception taken from data.LastDataError.
                If Not data.ExecuteNonQuery(data.GetConnectionString, "UPDATE Checks SET CheckImageS1 = @p0 WHERE CheckID = @p1", New Object() {binPicArray, If(UID, "")}) Then Throw data.LastDataError.GetException
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '-----------------------------------------------------------------------------
    'Private Sub AddPictureS2()
    '   Purpose: Adds or Updates a Check's Image S2 file on the SQL table
    '-----------------------------------------------------------------------------
    Private Sub AddPictureS2()

        Try

            If Not IsNothing(binPicArray2) Then
                ' Same as AddPictureS1, for CheckImageS2 and binPicArray2.
                If Not data.ExecuteNonQuery(data.GetConnectionString, "UPDATE Checks SET CheckImageS2 = @p0 WHERE CheckID = @p1", New Object() {binPicArray2, If(UID, "")}) Then Throw data.LastDataError.GetException
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '-----------------------------------------------------------------------------
    'Private Function GetPicture()
    '   Purpose: Gets the Check's image data and makes a System.Drawing.Image
    '   object we can use.
    '-----------------------------------------------------------------------------
    Private Function GetPicture(ByVal PictureData() As Byte) As System.Drawing.Image
        Try
            ' If there is a byte array, write the byte array
            ' to a MemoryStream object and create the Image.
            If Not IsNothing(PictureData) Then
                Dim streamImage As System.IO.MemoryStream = New System.IO.MemoryStream()
                streamImage.Write(PictureData, 0, PictureData.Length)
                streamImage.Position = 0
                ' The stream is left open because an Image made by FromStream reads from its
                ' stream for as long as the image is used.
                Return System.Drawing.Image.FromStream(streamImage)
            Else
                Return Nothing
            End If
        Catch ex As Exception When Not (Err.Number = 5)
            Throw ex
        Catch ex As Exception
            ' invalid image data, ignore
            Return Nothing
        End Try

    End Function

    '-----------------------------------------------------------------------------
    'Public Sub AddNew()
    '   Purpose: Adds a new check to the SQL table
    '-----------------------------------------------------------------------------
    Public Sub AddNew()

        ' The key is made here rather than by the database, so it is known for the picture and
        ' detail updates that follow the INSERT.
        Dim newUID As String
        Dim strSQL As String

        ' get a unique CheckID
        newUID = System.Guid.NewGuid.ToString

        ' build SQL statement
        '
        strSQL = "INSERT INTO [Checks] (CheckID, LocationID, TransID, CheckNo, TransDate, TransAmount, TransFee, TotalAmount, RawMICR, Memo, DummyMode, FeeCharged, FeeExpected)"
        ' Single quotes in text are doubled; amounts use the invariant culture so "." is the
        ' decimal mark; dtTransDate is turned into text by VB's default Date-to-String conversion;
        ' Memo passes through rq.
        strSQL = strSQL & " VALUES('" & newUID & "','" & Replace(strLocationID, "'", "''") & "','" & Replace(strTransID, "'", "''") & "'," & lngCheckNo & ",'" & dtTransDate & "'," & dblTransAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & dblTransFee.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & dblTotalAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & Replace(strRawMICR, "'", "''") & "','" & rq(strMemo) & "'," & bDummyMode & ",'" & Replace(strFeeCharged, "'", "''") & "','" & Replace(strFeeExpected, "'", "''") & "')"

        ' execute
        data.ExecuteNonQuery(data.GetConnectionString, strSQL)
        ' Set once the INSERT call returns, so the UPDATEs below target the new row.
        strUID = newUID

        ' Add pictures after the new record is added to the table
        AddPictureS1()
        ' Images and details are written by separate UPDATEs keyed on CheckID, so they must follow
        ' the INSERT that creates the row.
        AddPictureS2()
        SaveDetails()
    End Sub

    '-----------------------------------------------------------------------------
    'Public Sub Update()
    '   Purpose: Saves the check's changes to the SQL table
    '-----------------------------------------------------------------------------
    Public Sub Update()
        ' The SET list holds the same columns as the INSERT except CheckID and DummyMode, so
        ' DummyMode is written only by AddNew.
        Dim strSQL As String

        ' SQL statement
        '
        strSQL = "UPDATE Checks SET " & _
            "TransID = '" & Replace(strTransID, "'", "''") & _
            "', LocationID = '" & Replace(strLocationID, "'", "''") & _
            "', CheckNo = " & lngCheckNo & _
            ", TransDate = '" & dtTransDate & _
            "', TransAmount = " & dblTransAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
            ", TransFee = " & dblTransFee.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
            ", TotalAmount = " & dblTotalAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
            ", RawMICR = '" & Replace(strRawMICR, "'", "''") & _
            "', Memo = '" & rq(strMemo) & _
            "', FeeCharged = '" & Replace(strFeeCharged, "'", "''") & _
            "', FeeExpected = '" & Replace(strFeeExpected, "'", "''") & _
            "' WHERE CheckID = '" & Replace(strUID, "'", "''") & "'"

        ' execute
        data.ExecuteNonQuery(data.GetConnectionString, strSQL)

        ' Update pictures
        AddPictureS1()
        ' As in AddNew, the image and detail columns are saved after the main row by their own
        ' UPDATEs.
        AddPictureS2()
        SaveDetails()
    End Sub

    '-----------------------------------------------------------------------------
    'Public Function Find()
    '   Purpose: Returns up to the first 100 records from the Checks table
    '   using a SELECT SQL statement
    '-----------------------------------------------------------------------------
    Public Function Find() As Check()

        ' No ordering, ascending, and the 100-row limit of the three-argument overload.
        Return Find("", Direction.Ascending)

    End Function

    '-----------------------------------------------------------------------------
    'Public Function Find()
    '   Purpose: Returns up to the first 100 records from the Checks table
    '   using a SELECT SQL statement, sorting by a requested field
    '-----------------------------------------------------------------------------
    Public Function Find(ByVal OrderBy As String) As Check()

        ' Ascending order with the 100-row limit.
        Return Find(OrderBy, Direction.Ascending)

    End Function

    '-----------------------------------------------------------------------------
    'Public Function Find()
    '   Purpose: Returns up to the first 100 records from the Checks table
    '   using a SELECT SQL statement, sorting by a requested field in a
    '   requested direction
    '-----------------------------------------------------------------------------
    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction) As Check()
        ' The default limit is 100 rows.
        Return Find(OrderBy, Direction, 100)
    End Function

    '-----------------------------------------------------------------------------
    'Public Function Find()
    '   Purpose: as above, returning up to MaxRecords records (0 returns all)
    '-----------------------------------------------------------------------------
    Public Function Find(ByVal OrderBy As String, ByVal Direction As Direction, ByVal MaxRecords As Integer) As Check()

        Dim ds As DataSet
        Dim i As Integer
        Dim Checks() As Check
        Dim strSQL As String

        ' Build SQL statement
        '
        Try
            ' strSQL gathers the conditions; the trimming below expects the gathered text to end
            ' with "AND ".
            strSQL = ""
            '     Query by these items
            strSQL = strSQL & Main.BuildSQLStatement("CheckNo", lngCheckNo, Main.DataType.oNumber)
            strSQL = strSQL & Main.BuildSQLStatement("TransDate", dtTransDate, Main.DataType.oDateTime)
            strSQL = strSQL & Main.BuildSQLStatement("TransAmount", dblTransAmount, Main.DataType.oNumber)
            strSQL = strSQL & Main.BuildSQLStatement("TransFee", dblTransFee, Main.DataType.oNumber)
            strSQL = strSQL & Main.BuildSQLStatement("TotalAmount", dblTotalAmount, Main.DataType.oNumber)
            strSQL = strSQL & Main.BuildSQLStatement("Memo", strMemo, Main.DataType.oString)
            strSQL = strSQL & Main.BuildSQLStatement("FeeCharged", strFeeCharged, Main.DataType.oString)
            strSQL = strSQL & Main.BuildSQLStatement("FeeExpected", strFeeExpected, Main.DataType.oString)
            Dim args As New List(Of Object)
            ' Filters by the transaction number through parameter @p0; Val reads the leading
            ' number, so "123abc" gives 123 and "12.7" gives 13 after CLng rounds.
            If TransactionNo <> "" Then
                strSQL = strSQL & "CheckID IN (SELECT CheckID FROM Transactions WHERE TransactionNumber = @p0) AND "
                args.Add(CLng(Val(TransactionNo)))
            End If

            ' execute
            Dim top As String = If(MaxRecords > 0, "TOP " & MaxRecords & " ", "")
            If strSQL <> "" Then
                strSQL = "SELECT " & top & "* FROM Checks WHERE " & strSQL
            Else
                ' With no conditions this is "SELECT TOP 100 * FROM Checks " under the default
                ' limit.
                strSQL = "SELECT " & top & "* FROM Checks " & strSQL
            End If
            ' Cuts from one character before the last "AND", dropping the trailing " AND ":
            ' "…WHERE CheckNo = 5 AND " becomes "…WHERE CheckNo = 5".
            If strSQL.IndexOf("AND") <> -1 Then strSQL = strSQL.Substring(0, strSQL.LastIndexOf("AND") - 1)
            If OrderBy <> "" Then
                ' Each part is bracketed and "]" doubled, so "Checks.TransDate" becomes
                ' "[Checks].[TransDate]".
                Dim orderColumn As String = "[" & OrderBy.Replace("]", "]]").Replace(".", "].[") & "]"
                ' A Direction value other than the two listed adds no ORDER BY at all.
                Select Case Direction
                    Case Direction.Ascending
                        strSQL = strSQL & " ORDER BY " & orderColumn & " ASC"
                    Case Direction.Descending
                        strSQL = strSQL & " ORDER BY " & orderColumn & " DESC"
                End Select
            End If
            ' args is empty unless the TransactionNo filter added @p0.
            ds = data.ExecuteDataset(data.GetConnectionString, strSQL, args.ToArray)

            ' Loop thru records
            '
            ReDim Checks(ds.Tables(0).Rows.Count - 1)
            For i = 0 To ds.Tables(0).Rows.Count - 1
                Checks(i) = New Check(data)
                Checks(i).strUID = ds.Tables(0).Rows(i)("CheckID")
                ' These columns are set only when not DBNull, leaving the field default otherwise;
                ' Memo, the two image columns and LocationID below are read without that check.
                If Not IsDBNull(ds.Tables(0).Rows(i)("TransID")) Then Checks(i).TransID = ds.Tables(0).Rows(i)("TransID")
                If Not IsDBNull(ds.Tables(0).Rows(i)("CheckNo")) Then Checks(i).CheckNo = ds.Tables(0).Rows(i)("CheckNo")
                If Not IsDBNull(ds.Tables(0).Rows(i)("TransDate")) Then Checks(i).TransDate = ds.Tables(0).Rows(i)("TransDate")
                If Not IsDBNull(ds.Tables(0).Rows(i)("TransAmount")) Then Checks(i).TransAmount = ds.Tables(0).Rows(i)("TransAmount")
                If Not IsDBNull(ds.Tables(0).Rows(i)("FeeCharged")) Then Checks(i).FeeCharged = ds.Tables(0).Rows(i)("FeeCharged")
                If Not IsDBNull(ds.Tables(0).Rows(i)("FeeExpected")) Then Checks(i).FeeExpected = ds.Tables(0).Rows(i)("FeeExpected")
                If Not IsDBNull(ds.Tables(0).Rows(i)("TransFee")) Then Checks(i).TransFee = ds.Tables(0).Rows(i)("TransFee")
                If Not IsDBNull(ds.Tables(0).Rows(i)("TotalAmount")) Then Checks(i).TotalAmount = ds.Tables(0).Rows(i)("TotalAmount")
                Checks(i).Memo = ds.Tables(0).Rows(i)("Memo")
                Checks(i).binPicArray = ds.Tables(0).Rows(i)("CheckImageS1")
                Checks(i).binPicArray2 = ds.Tables(0).Rows(i)("CheckImageS2")
                If Not IsDBNull(ds.Tables(0).Rows(i)("RawMICR")) Then Checks(i).RawMICR = ds.Tables(0).Rows(i)("RawMICR")
                Checks(i).LocationID = ds.Tables(0).Rows(i)("LocationID")
                ' LoadDetails fills CheckType, the two bad-check image paths and their bytes from
                ' the same row.
                Checks(i).LoadDetails(ds.Tables(0).Rows(i))
            Next

            ' Return array of business objects
            '
            Return Checks

        Catch ex As Exception

            ' Show exception
            '
            Throw ex

        End Try


    End Function

    '-----------------------------------------------------------------------------
    'Public Function GetCheck()
    '   Purpose: Gets a Check data from the Checks table
    '-----------------------------------------------------------------------------
    Public Function GetCheck(ByVal UID As String) As Check

        Dim ds As DataSet
        Dim oCheck As Check
        Dim strSQL As String

        Try

            ' Build SQL statement
            '
            oCheck = New Check(data)
            ' The UID is quote-doubled and spliced into the SQL text.
            strSQL = "SELECT * FROM Checks WHERE CheckID = '" & Replace(UID, "'", "''") & "'"
            ds = data.ExecuteDataset(data.GetConnectionString, strSQL)

            ' Populate DataObject
            '
            If ds.Tables(0).Rows.Count = 0 Then

                ' Error detected
                '
                Throw New ApplicationException("Check does not exist!")

            Else

                ' Check exists, so populate object
                '
                oCheck.strUID = ds.Tables(0).Rows(0)("CheckID")
                ' Only TransID is checked for DBNull; the other columns are assigned directly.
                If Not IsDBNull(ds.Tables(0).Rows(0)("TransID")) Then oCheck.TransID = ds.Tables(0).Rows(0)("TransID")
                oCheck.CheckNo = ds.Tables(0).Rows(0)("CheckNo")
                oCheck.TransDate = ds.Tables(0).Rows(0)("TransDate")
                oCheck.TransAmount = ds.Tables(0).Rows(0)("TransAmount")
                oCheck.FeeExpected = ds.Tables(0).Rows(0)("FeeExpected")
                oCheck.FeeCharged = ds.Tables(0).Rows(0)("FeeCharged")
                oCheck.TransFee = ds.Tables(0).Rows(0)("TransFee")
                oCheck.TotalAmount = ds.Tables(0).Rows(0)("TotalAmount")
                oCheck.RawMICR = ds.Tables(0).Rows(0)("RawMICR")
                oCheck.Memo = ds.Tables(0).Rows(0)("Memo")
                oCheck.binPicArray = ds.Tables(0).Rows(0)("CheckImageS1")
                oCheck.binPicArray2 = ds.Tables(0).Rows(0)("CheckImageS2")
                oCheck.LocationID = ds.Tables(0).Rows(0)("LocationID")
                oCheck.LoadDetails(ds.Tables(0).Rows(0))
                ' Assigning to the function name sets the return value; when no row exists the
                ' ApplicationException above is thrown instead.
                GetCheck = oCheck

            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    '-----------------------------------------------------------------------------
    'Public Sub Delete()
    '   Purpose: Deletes a check from the Checks table
    '-----------------------------------------------------------------------------
    Public Sub Delete(ByVal Check As Check)

        ' Uses the argument's UID, not this instance's, and the statement removes only the Checks
        ' row.
        Dim strSQL As String

        Try

            ' Build SQL statement
            '
            strSQL = "DELETE FROM Checks WHERE CheckID = '" & Replace(Check.UID, "'", "''") & "'"

            ' Execute
            data.ExecuteNonQuery(data.GetConnectionString, strSQL)

        Catch ex As Exception

            ' Show error
            '
            Throw ex

        End Try
    End Sub


    Public Sub New(ByVal DataObject As PeldaLin.PeldaLinHelper)
        MyBase.New()
        ' Find and GetCheck pass this same data object to every Check they build.
        data = DataObject
    End Sub

End Class
