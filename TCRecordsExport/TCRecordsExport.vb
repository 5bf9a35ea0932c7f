Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Xml

''' <summary>
''' Writes the records it is given to a file another program reads: Quicken (QIF, before 2005),
''' QuickBooks (IIF), Excel (an XML Spreadsheet workbook, one sheet a table), CSV and XML (one
''' file a table). Add the records with AddData, then WriteData writes them in the format Exporter
''' names; records of another format are left out.
''' </summary>
Public Class TCRecordsExport

    ''' <summary>
    ''' OnStart is raised once for each WriteData call, before any file is opened; OnComplete is
    ''' raised only when every matching record has been written without an exception.
    ''' </summary>
    Public Event OnStart()
    ''' <summary>
    ''' Value is the running count of records written in this WriteData call, reset to 0 at its
    ''' start, so it can be set against TotalRecords for a percentage; for XML it rises by a whole
    ''' table's row count at once.
    ''' </summary>
    Public Event OnProgress(ByVal Value As Long)
    Public Event OnComplete()
    ''' <summary>Errors of WriteData go here when it is handled, else they are thrown.</summary>
    Public Event OnError(ByVal ex As System.Exception)

    ''' <summary>
    ''' eXML shares XMLFile's value, so either name selects the same writer in WriteData and the
    ''' same items in IsMine.
    ''' </summary>
    Public Enum Exporters
        QuickenFilePre2005
        QuickBooksFile
        ExcelFile
        CSVFile
        XMLFile
        eXML = XMLFile
    End Enum

    Public Enum ExcelFileFormats
        xlsWorkbookNormal
    End Enum

    ''' <summary>QuickBooks transaction types; TRNS is written as a general journal entry.</summary>
    Public Enum TransactionTypes
        TRNS
    End Enum

    ''' <summary>One Quicken register entry.</summary>
    Public Structure QuickenDataPre2005
        Public TransDate As Date
        ''' <summary>
        ''' Written with two decimals in the invariant culture, so 12.5 becomes "T12.50" and -7
        ''' becomes "T-7.00".
        ''' </summary>
        Public Amount As Double
        Public Payee As String
        ''' <summary>
        ''' Memo and Category lines are left out when empty or Nothing (VB compares Nothing equal to
        ''' ""), while the Payee line is always written.
        ''' </summary>
        Public Memo As String
        Public Category As String
    End Structure

    ''' <summary>One QuickBooks transaction: its line and the split line that balances it.</summary>
    Public Structure QuickBooksData
        Public TrnsType As TransactionTypes
        Public TransDate As Date
        Public Account As String
        Public AccountName As String
        ''' <summary>
        ''' TransAmount and SPLTransAmount are each written as given, with two decimals.
        ''' </summary>
        Public TransAmount As Double
        Public Memo As String
        Public SPLTrnsType As TransactionTypes
        Public SPLTransDate As Date
        Public SPLAccount As String
        Public SPLAccountName As String
        Public SPLTransAmount As Double
        Public SPLMemo As String
    End Structure

    ''' <summary>A table for the workbook at FilePath.</summary>
    Public Structure ExcelData
        ''' <summary>
        ''' Only Tables(0) of the DataSet is written and counted; any further tables in it are
        ''' passed over.
        ''' </summary>
        Public ExcelData As DataSet
        ''' <summary>
        ''' Items whose FilePath strings are equal, compared case-sensitively, become worksheets of
        ''' one workbook.
        ''' </summary>
        Public FilePath As String
        ''' <summary>
        ''' Passed through SheetName to become the worksheet name, and copied to CurrentTable while
        ''' its rows are written.
        ''' </summary>
        Public TableName As String
    End Structure

    ''' <summary>A table for the CSV file at FilePath.</summary>
    Public Structure CSVData
        ''' <summary>
        ''' Only Tables(0) is written. Each CSVData gets its own file, opened for overwrite, so a
        ''' later item with the same FilePath replaces an earlier one's file.
        ''' </summary>
        Public CSVData As DataSet
        Public FilePath As String
        Public TableName As String
    End Structure

    ''' <summary>A table for the XML file at FilePath.</summary>
    Public Structure XMLData
        ''' <summary>
        ''' Only Tables(0) is written, as a copy renamed to TableName.
        ''' </summary>
        Public XMLData As DataSet
        Public FilePath As String
        Public TableName As String
    End Structure

    ''' <summary>
    ''' Every record added by AddData, of all formats mixed, in the order added; nothing here
    ''' removes items, so each WriteData writes the ones matching the current Exporter again.
    ''' </summary>
    Private Items As New List(Of Object)
    ''' <summary>
    ''' Count reported through OnProgress; WriteData resets it, and Progress and WriteXML raise it.
    ''' </summary>
    Private lngDone As Long

    ''' <summary>
    ''' Output file for the Quicken and QuickBooks formats only; the table formats take each item's
    ''' own FilePath.
    ''' </summary>
    Public Property ExportPath As String = ""
    Public Property Exporter As Exporters
    Public Property ExcelFileFormat As ExcelFileFormats
    ''' <summary>
    ''' Read only by WriteCSV, which joins the cells of each line with it.
    ''' </summary>
    Public Property Delimiter As String = ","
    ''' <summary>
    ''' An empty TextQualifier turns quoting off: Qualify then returns values unchanged.
    ''' </summary>
    Public Property TextQualifier As String = """"

    ''' <summary>The records WriteData writes: a row a register entry or transaction, or the rows of the tables.</summary>
    Public ReadOnly Property TotalRecords As Long
        Get
            Dim total As Long = 0
            For Each item As Object In Items
                ' Only items of the current Exporter count, so changing Exporter changes the total
                ' without changing Items.
                If Not IsMine(item) Then Continue For
                If TypeOf item Is QuickenDataPre2005 OrElse TypeOf item Is QuickBooksData Then
                    total += 1
                Else
                    ' A table item counts the rows of its first table, the same rows the writers
                    ' emit; a Nothing DataSet or one with no tables counts 0.
                    Dim ds As DataSet = TableOf(item)
                    If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then total += ds.Tables(0).Rows.Count
                End If
            Next
            Return total
        End Get
    End Property

    ''' <summary>The table being written.</summary>
    Public Property CurrentTable As String = ""

    ''' <summary>
    ''' The structures are value types, so Items keeps a copy and later changes to the caller's
    ''' variable are not seen; a DataSet inside is a reference, so changes to its rows before
    ''' WriteData are written.
    ''' </summary>
    Public Sub AddData(ByVal Data As QuickenDataPre2005)
        Items.Add(Data)
    End Sub
    Public Sub AddData(ByVal Data As QuickBooksData)
        Items.Add(Data)
    End Sub
    Public Sub AddData(ByVal Data As ExcelData)
        Items.Add(Data)
    End Sub
    Public Sub AddData(ByVal Data As CSVData)
        Items.Add(Data)
    End Sub
    Public Sub AddData(ByVal Data As XMLData)
        Items.Add(Data)
    End Sub

    Public Sub WriteData()
        Try
            ' Reset first so progress counts start again from 1 on every call, even when the same
            ' items are written again.
            lngDone = 0
            RaiseEvent OnStart()
            ' Quicken, QuickBooks and Excel gather their own items; CSV and XML are written here
            ' one file per item.
            Select Case Exporter
                Case Exporters.QuickenFilePre2005
                    WriteQuicken()
                Case Exporters.QuickBooksFile
                    WriteQuickBooks()
                Case Exporters.ExcelFile
                    WriteExcel()
                Case Exporters.CSVFile
                    ' Mine returns a List(Of Object) already filtered by IsMine, so each element
                    ' converts to CSVData.
                    For Each item As CSVData In Mine()
                        WriteCSV(item)
                    Next
                Case Exporters.XMLFile
                    For Each item As XMLData In Mine()
                        WriteXML(item)
                    Next
            End Select
            ' Skipped when anything above throws; files finished before the failure stay on disk.
            RaiseEvent OnComplete()
        Catch ex As Exception
            ' OnErrorEvent is the delegate field VB keeps for OnError and is Nothing when no
            ' handler is attached; Throw then rethrows the caught exception as it is, otherwise
            ' the handler gets it and WriteData returns normally.
            If OnErrorEvent Is Nothing Then Throw
            RaiseEvent OnError(ex)
        End Try
    End Sub

#Region "Formats"
    Private Sub WriteQuicken()
        Dim entries As List(Of Object) = Mine()
        ' With no entries the method returns before NewFile, so an existing file at ExportPath is
        ' left as it was.
        If entries.Count = 0 Then Return
        Using w As StreamWriter = NewFile(ExportPath)
            ' One header for the whole file, so every entry is written as a bank register entry.
            w.WriteLine("!Type:Bank")
            For Each q As QuickenDataPre2005 In entries
                ' Month/day/year in the invariant culture: 3 March 2004 becomes "D03/03/2004"
                ' whatever the machine's culture.
                w.WriteLine("D" & q.TransDate.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture))
                w.WriteLine("T" & q.Amount.ToString("0.00", CultureInfo.InvariantCulture))
                w.WriteLine("P" & q.Payee)
                If q.Memo <> "" Then w.WriteLine("M" & q.Memo)
                If q.Category <> "" Then w.WriteLine("L" & q.Category)
                ' The caret line closes each entry; Progress then counts it.
                w.WriteLine("^")
                Progress()
            Next
        End Using
    End Sub

    Private Sub WriteQuickBooks()
        Dim entries As List(Of Object) = Mine()
        ' Same empty rule as Quicken: no file is created or overwritten without entries.
        If entries.Count = 0 Then Return
        Using w As StreamWriter = NewFile(ExportPath)
            ' These header rows give the field order for TRNS and SPL lines; IIFLine must emit its
            ' fields in this same order.
            w.WriteLine("!TRNS" & vbTab & "TRNSTYPE" & vbTab & "DATE" & vbTab & "ACCNT" & vbTab & "NAME" & vbTab & "AMOUNT" & vbTab & "MEMO")
            w.WriteLine("!SPL" & vbTab & "TRNSTYPE" & vbTab & "DATE" & vbTab & "ACCNT" & vbTab & "NAME" & vbTab & "AMOUNT" & vbTab & "MEMO")
            w.WriteLine("!ENDTRNS")
            For Each q As QuickBooksData In entries
                w.WriteLine(IIFLine("TRNS", q.TrnsType, q.TransDate, q.Account, q.AccountName, q.TransAmount, q.Memo))
                w.WriteLine(IIFLine("SPL", q.SPLTrnsType, q.SPLTransDate, q.SPLAccount, q.SPLAccountName, q.SPLTransAmount, q.SPLMemo))
                ' Each transaction is exactly one TRNS line and one SPL line closed by ENDTRNS.
                w.WriteLine("ENDTRNS")
                Progress()
            Next
        End Using
    End Sub

    Private Shared Function IIFLine(ByVal kind As String, ByVal type As TransactionTypes, ByVal day As Date, ByVal account As String, ByVal name As String, ByVal amount As Double, ByVal memo As String) As String
        Dim typeName As String = If(type = TransactionTypes.TRNS, "GENERAL JOURNAL", type.ToString)
        ' For example kind "TRNS", 5 January 2004 and -25 give "TRNS", "GENERAL JOURNAL",
        ' "01/05/2004", account, name, "-25.00", memo joined by tabs; the text fields pass through
        ' IIFText so they cannot add columns or lines.
        Return String.Join(vbTab, New String() {kind, typeName, day.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), IIFText(account), IIFText(name), amount.ToString("0.00", CultureInfo.InvariantCulture), IIFText(memo)})
    End Function

    ''' <summary>IIF fields are tab-separated lines, so tabs and line breaks in a value become spaces.</summary>
    Private Shared Function IIFText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        ' Each tab, CR and LF becomes one space, so "a<CR><LF>b" becomes "a  b" with two spaces.
        Return value.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function

    ''' <summary>
    ''' One XML Spreadsheet workbook for each FilePath, a worksheet for each table, its first row
    ''' the column names. Pictures and other binary columns are left empty.
    ''' </summary>
    Private Sub WriteExcel()
        ' Groups the Excel items by FilePath so each path is opened once; within a book the sheets
        ' keep the order they were added.
        Dim books As New Dictionary(Of String, List(Of ExcelData))
        For Each item As ExcelData In Mine()
            If Not books.ContainsKey(item.FilePath) Then books(item.FilePath) = New List(Of ExcelData)
            books(item.FilePath).Add(item)
        Next
        ' All elements and attributes below are written in this namespace, which the workbook root
        ' also declares under the ss prefix.
        Const ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
        For Each book As KeyValuePair(Of String, List(Of ExcelData)) In books
            ' GetFullPath makes a bare file name resolve to the current directory, so
            ' GetDirectoryName returns a real folder to create.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(book.Key)))
            Dim settings As New XmlWriterSettings
            settings.Indent = True
            ' XmlWriter.Create overwrites any file already at this path.
            Using w As XmlWriter = XmlWriter.Create(book.Key, settings)
                w.WriteStartDocument()
                ' The mso-application processing instruction marks the XML as an Excel sheet for
                ' programs that open it.
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("Workbook", ss)
                w.WriteAttributeString("xmlns", "ss", Nothing, ss)
                ' Sheet names used so far in this workbook only, kept lower-cased by SheetName;
                ' each new book starts empty.
                Dim names As New List(Of String)
                For Each sheet As ExcelData In book.Value
                    CurrentTable = sheet.TableName
                    ' A Nothing DataSet or one without tables throws here, which WriteData passes
                    ' to OnError or rethrows.
                    Dim table As DataTable = sheet.ExcelData.Tables(0)
                    w.WriteStartElement("Worksheet", ss)
                    w.WriteAttributeString("Name", ss, SheetName(sheet.TableName, names))
                    w.WriteStartElement("Table", ss)
                    ' Header row of column names, not counted by Progress or by TotalRecords.
                    w.WriteStartElement("Row", ss)
                    For Each col As DataColumn In table.Columns
                        ExcelCell(w, "String", col.ColumnName)
                    Next
                    w.WriteEndElement()
                    For Each row As DataRow In table.Rows
                        w.WriteStartElement("Row", ss)
                        For Each col As DataColumn In table.Columns
                            ' Null values and byte-array columns both become empty String cells.
                            If IsDBNull(row(col)) OrElse col.DataType Is GetType(Byte()) Then
                                ExcelCell(w, "String", "")
                            ElseIf IsNumber(col.DataType) Then
                                ' Invariant culture keeps "." as the decimal mark, so 1234.5 is
                                ' written "1234.5" on any machine.
                                ExcelCell(w, "Number", Convert.ToString(row(col), CultureInfo.InvariantCulture))
                            Else
                                ' Dates and other types use their ToString in the current culture
                                ' and are stored as text.
                                ExcelCell(w, "String", row(col).ToString)
                            End If
                        Next
                        w.WriteEndElement()
                        ' One progress step for each data row, matching TotalRecords' row count.
                        Progress()
                    Next
                    ' These close Table and then Worksheet; the final one after the loop closes
                    ' Workbook.
                    w.WriteEndElement()
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        Next
    End Sub

    Private Shared Sub ExcelCell(ByVal w As XmlWriter, ByVal type As String, ByVal value As String)
        Const ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
        w.WriteStartElement("Cell", ss)
        w.WriteStartElement("Data", ss)
        ' "String" or "Number", as chosen in WriteExcel.
        w.WriteAttributeString("Type", ss, type)
        ' WriteString escapes characters such as < and &, so any text is valid inside Data.
        w.WriteString(value)
        w.WriteEndElement()
        w.WriteEndElement()
    End Sub

    ''' <summary>Excel sheet names are unique, at most 31 characters and without : \ / ? * [ ].</summary>
    Private Shared Function SheetName(ByVal name As String, ByVal used As List(Of String)) As String
        ' Each forbidden character becomes "_", so "Q1/Q2" becomes "Q1_Q2"; a Nothing name is
        ' treated as "".
        Dim clean As String = System.Text.RegularExpressions.Regex.Replace(If(name, ""), "[:\\/?*\[\]]", "_")
        ' A name that is empty after cleaning becomes "Sheet", which the loop below numbers like
        ' any other duplicate.
        If clean = "" Then clean = "Sheet"
        If clean.Length > 31 Then clean = clean.Substring(0, 31)
        Dim result As String = clean
        Dim n As Integer = 1
        ' Lower-cased comparison makes duplicates case-insensitive: a second "Sales" becomes
        ' "Sales_2", a third "Sales_3"; for a 31-character name, n = 2 keeps the first 29
        ' characters plus "_2", still 31 in all.
        While used.Contains(result.ToLower)
            n += 1
            result = Left(clean, 31 - n.ToString.Length - 1) & "_" & n
        End While
        ' Recorded lower-cased so later sheets in the same workbook are checked against it.
        used.Add(result.ToLower)
        Return result
    End Function

    ''' <summary>
    ''' The column names, then a line a row, values parted by Delimiter. Values that are not numbers
    ''' are wrapped in TextQualifier, doubled where it stands inside one; binary values are base64.
    ''' </summary>
    Private Sub WriteCSV(ByVal item As CSVData)
        CurrentTable = item.TableName
        Dim table As DataTable = item.CSVData.Tables(0)
        ' NewFile overwrites any file at FilePath.
        Using w As StreamWriter = NewFile(item.FilePath)
            Dim cells As New List(Of String)
            For Each col As DataColumn In table.Columns
                ' Column names are always qualified, even for number columns.
                cells.Add(Qualify(col.ColumnName))
            Next
            w.WriteLine(String.Join(Delimiter, cells.ToArray))
            For Each row As DataRow In table.Rows
                cells.Clear()
                For Each col As DataColumn In table.Columns
                    ' A null gives an empty, unqualified cell, while an empty string gives two
                    ' qualifiers, so the two stay distinct in the file.
                    If IsDBNull(row(col)) Then
                        cells.Add("")
                    ElseIf col.DataType Is GetType(Byte()) Then
                        ' Binary values go out as unqualified base64 text.
                        cells.Add(Convert.ToBase64String(CType(row(col), Byte())))
                    ElseIf IsNumber(col.DataType) Then
                        ' Numbers are left unqualified and written in the invariant culture, so
                        ' 3.5 is "3.5" whatever the machine's culture.
                        cells.Add(Convert.ToString(row(col), CultureInfo.InvariantCulture))
                    Else
                        cells.Add(Qualify(row(col).ToString))
                    End If
                Next
                w.WriteLine(String.Join(Delimiter, cells.ToArray))
                Progress()
            Next
        End Using
    End Sub

    Private Function Qualify(ByVal value As String) As String
        If TextQualifier = "" Then Return value
        ' Qualifiers inside the value are doubled: He said "hi" becomes "He said ""hi""" with the
        ' default qualifier.
        Return TextQualifier & value.Replace(TextQualifier, TextQualifier & TextQualifier) & TextQualifier
    End Function

    ''' <summary>The table with its schema, named TableName, so it reads back as it was.</summary>
    Private Sub WriteXML(ByVal item As XMLData)
        CurrentTable = item.TableName
        ' Copy gives a new table, so the rename below leaves the caller's table and DataSet as
        ' they were.
        Dim table As DataTable = item.XMLData.Tables(0).Copy
        ' The table name becomes the element name of each row in the written XML.
        table.TableName = item.TableName
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(item.FilePath)))
        ' WriteSchema puts the schema inline before the rows, and the file at FilePath is
        ' replaced.
        table.WriteXml(item.FilePath, XmlWriteMode.WriteSchema)
        ' Progress moves by the table's row count at once, after the file has been written.
        lngDone += table.Rows.Count
        RaiseEvent OnProgress(lngDone)
    End Sub
#End Region

#Region "Helpers"
    ''' <summary>
    ''' Pairs each Exporter value with the one record type it writes; eXML has XMLFile's value, so
    ''' it is matched too.
    ''' </summary>
    Private Function IsMine(ByVal item As Object) As Boolean
        Select Case Exporter
            Case Exporters.QuickenFilePre2005 : Return TypeOf item Is QuickenDataPre2005
            Case Exporters.QuickBooksFile : Return TypeOf item Is QuickBooksData
            Case Exporters.ExcelFile : Return TypeOf item Is ExcelData
            Case Exporters.CSVFile : Return TypeOf item Is CSVData
            Case Exporters.XMLFile : Return TypeOf item Is XMLData
        End Select
        ' An Exporter value outside the list matches nothing: WriteData then writes no file but
        ' still raises OnStart and OnComplete.
        Return False
    End Function

    Private Function Mine() As List(Of Object)
        ' FindAll keeps the order in which items were added.
        Return Items.FindAll(AddressOf IsMine)
    End Function

    Private Shared Function TableOf(ByVal item As Object) As DataSet
        If TypeOf item Is ExcelData Then Return CType(item, ExcelData).ExcelData
        If TypeOf item Is CSVData Then Return CType(item, CSVData).CSVData
        If TypeOf item Is XMLData Then Return CType(item, XMLData).XMLData
        Return Nothing
    End Function

    Private Shared Function IsNumber(ByVal t As Type) As Boolean
        Select Case Type.GetTypeCode(t)
            ' Integral, floating and Decimal types only; Boolean, Char, DateTime and String
            ' columns are treated as text.
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                Return True
        End Select
        Return False
    End Function

    Private Shared Function NewFile(ByVal filePath As String) As StreamWriter
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(filePath)))
        ' Opened for overwrite (append False), as UTF-8 without a byte order mark.
        Return New StreamWriter(filePath, False, New UTF8Encoding(False))
    End Function

    Private Sub Progress()
        lngDone += 1
        ' Raised after each record is written, carrying the running count.
        RaiseEvent OnProgress(lngDone)
    End Sub
#End Region
End Class
