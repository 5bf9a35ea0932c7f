' Lets the user export data to financial-software formats or to per-table Excel, CSV and XML
' files. It then opens the target folder in Explorer. Load fills the format list and three table
' checklists and stacks every format's option panel at one spot; picking a format shows only its
' panel and sets FileExt. The export handler later reads FileExt to build file names. Each export
' creates a fresh TCRecordsExport and queues records with AddData before a single WriteData call.
' That object's OnStart, OnProgress, OnComplete and OnError events drive the p1 and lblProgress
' display.
Imports System.IO
Imports TCRecordsExport.TCRecordsExport
Imports TCRecordsExport.TCRecordsExport.Exporters
Imports ZaldaLia
Imports TCLocationBase.TCLocationBaseHelper

Public Class frmExport
    ''' <summary>
    ''' Extension without the dot, set only by cboExportTo_SelectedIndexChanged and appended to
    ''' every export file name.
    ''' </summary>
    Private FileExt As String
    ''' <summary>
    ''' Declared WithEvents so the tcRE_* handlers below attach automatically whenever a new
    ''' instance is assigned in btnExport_Click.
    ''' </summary>
    Private WithEvents tcRE As TCRecordsExport.TCRecordsExport
    ''' <summary>
    ''' Lets the user browse for the export folder, starting from the current text if it is an
    ''' existing folder.
    ''' </summary>
    Private Sub btnLocateExportDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocateExportDir.Click
        Try
            Dim InitialPath As String
            InitialPath = txtExportPath.Text
            ' A blank or missing path falls back to the shared data folder's "export" subfolder so
            ' the browser opens somewhere valid.
            If Not Directory.Exists(InitialPath) Then
                InitialPath = Path.Combine(CommonDataPath, "export")
            End If
            Dim ExportDir As String
            ExportDir = OpenFolderPath(InitialPath)
            ' An empty result means the browse was cancelled, so the current path is kept.
            If ExportDir <> "" Then
                txtExportPath.Text = ExportDir
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub frmExport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing a WithEvents field also unhooks its event handlers, so a late event cannot
        ' touch controls of a closing form.
        tcRE = Nothing
    End Sub
    Private Sub frmExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' These display strings double as keys: both Select Case blocks below match on exactly
            ' this text, so any wording change must be made in all three places.
            cboExportTo.Items.Add("Microsoft Money File (*.OFX)")
            cboExportTo.Items.Add("Quicken File (*.OFX)")
            cboExportTo.Items.Add("Quicken File [Before 2005] (*.QIF)")
            cboExportTo.Items.Add("QuickBooks File (*.IIF)")
            cboExportTo.Items.Add("Microsoft Excel File (*.XLS)")
            cboExportTo.Items.Add("Comma Seperated Values (*.CSV)")
            cboExportTo.Items.Add("XML Document (*.XML)")
            ' Index 4 is the Excel entry; setting it here raises SelectedIndexChanged, which is
            ' what gives FileExt its first value before any export can run.
            cboExportTo.SelectedIndex = 4
            ' An empty saved path means nothing has been saved yet, so a default folder under the
            ' shared data path is shown.
            If My.Settings.ExportPath = "" Then
                txtExportPath.Text = IO.Path.Combine(CommonDataPath, "Export")
            Else
                txtExportPath.Text = My.Settings.ExportPath
            End If
            chkUseDateAsFileName.Checked = My.Settings.UseDateForExportFile

            ' QuickBooks and pre-2005 Quicken account names are kept through
            ' GetSetting/SaveSetting rather than My.Settings; the export handler writes them back
            ' after use.
            txtQBBankAccount.Text = GetSetting(Application.ProductName, "QuickBooks", "BankAccount", "MelvaLor Account")
            txtQBIncomeAccount.Text = GetSetting(Application.ProductName, "QuickBooks", "IncomeAccount", "")
            txtQNPIncomeAccount.Text = GetSetting(Application.ProductName, "QuickenPre2005", "IncomeAccount", "")

            ' Every format panel is moved to the same point so that they overlap, and visibility
            ' alone decides which one shows.
            Me.Size = New System.Drawing.Point(580, 354)
            Dim SectionLocation As System.Drawing.Point = New Point(257, 38)
            xMSMoney.Location = SectionLocation
            xQuicken.Location = SectionLocation
            xQuickenPre2005.Location = SectionLocation
            xQuickBooks.Location = SectionLocation
            xMSExcel.Location = SectionLocation
            xCSV.Location = SectionLocation
            xXML.Location = SectionLocation
            ' Every user table is listed in all three checklists and checked by default.
            Dim Tables As String() = DataObject.GetUserTables
            Dim i As Integer = 0
            Dim NewIndex As Integer = 0
            For i = 0 To Tables.GetUpperBound(0)
                NewIndex = xmlTableList.Items.Add(Tables(i))
                NewIndex = csvTableList.Items.Add(Tables(i))
                NewIndex = xlsTableList.Items.Add(Tables(i))
                ' NewIndex comes from the last Add, but it is valid for all three lists because
                ' they receive the same items in the same order.
                xmlTableList.SetItemChecked(NewIndex, True)
                csvTableList.SetItemChecked(NewIndex, True)
                xlsTableList.SetItemChecked(NewIndex, True)
            Next
            cboDelimiter.SelectedIndex = 0
            cboTextQualifier.SelectedIndex = 0
            SetTheme(Me, CharacterCasing.Normal, True)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub cboExportTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExportTo.SelectedIndexChanged
        Try
            xMSMoney.Visible = False
            xQuicken.Visible = False
            xQuickenPre2005.Visible = False
            xQuickBooks.Visible = False
            xMSExcel.Visible = False
            xCSV.Visible = False
            xXML.Visible = False
            ' Hides all panels first, then shows the one for the chosen format and records its
            ' extension; an unmatched text would leave every panel hidden and FileExt unchanged.
            Select Case cboExportTo.Text
                Case "Microsoft Money File (*.OFX)"
                    FileExt = "OFX"
                    xMSMoney.Visible = True
                Case "Quicken File (*.OFX)"
                    FileExt = "OFX"
                    xQuicken.Visible = True
                Case "Quicken File [Before 2005] (*.QIF)"
                    FileExt = "QIF"
                    xQuickenPre2005.Visible = True
                Case "QuickBooks File (*.IIF)"
                    FileExt = "IIF"
                    xQuickBooks.Visible = True
                Case "Microsoft Excel File (*.XLS)"
                    FileExt = "xls"
                    xMSExcel.Visible = True
                Case "Comma Seperated Values (*.CSV)"
                    FileExt = "csv"
                    xCSV.Visible = True
                Case "XML Document (*.XML)"
                    FileExt = "xml"
                    xXML.Visible = True
            End Select
            ' The file name box is reset to the company name in proper case every time the format
            ' changes, overwriting any typed name.
            txtFileName.Text = StrConv(StoreLocation.CompanyName, VbStrConv.ProperCase)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim i As Integer
        Try
            ' The export runs on the UI thread, so the wait cursor and the DoEvents calls are what
            ' keep the form responsive; both paths out of the Try restore the default cursor.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' A new instance per click starts with an empty data queue and rebinds the event
            ' handlers.
            tcRE = New TCRecordsExport.TCRecordsExport
            If chkUseDateAsFileName.Checked Then
                ' Timestamp name: two-digit month and day, four-digit year, then 12-hour hours,
                ' minutes and seconds, giving 14 digits plus the extension.
                tcRE.ExportPath = Path.Combine(txtExportPath.Text, Strings.Format(GetToday(True), "MMddyyyyhhmmss") & "." & FileExt)
            Else
                tcRE.ExportPath = Path.Combine(txtExportPath.Text, txtFileName.Text & "." & FileExt)
            End If
            Select Case cboExportTo.Text
                ' The four finance formats share one pass over transactions; only the QIF and IIF
                ' branches queue any records.
                Case "Microsoft Money File (*.OFX)", "Quicken File (*.OFX)", "Quicken File [Before 2005] (*.QIF)", "QuickBooks File (*.IIF)"
                    Dim t1 As Transaction = New Transaction(DataObject)
                    ' Find is bounded only from below, by dt1's date, and returns rows in
                    ' ascending transaction date.
                    t1.SearchDate = ">=" & dt1.Value.Date
                    Dim rT As Transaction() = t1.Find("Transactions.TransDate", Transaction.Direction.Ascending)
                    For i = 0 To rT.GetUpperBound(0)
                        ' The upper bound is applied here and is inclusive of the whole of dt2's
                        ' day through 23:59:59.
                        If rT(i).TransDate <= dt2.Value.Date & " 23:59:59" Then
                            Select Case cboExportTo.Text
                                Case "Microsoft Money File (*.OFX)"
                                Case "Quicken File (*.OFX)"
                                Case "Quicken File [Before 2005] (*.QIF)"
                                    tcRE.Exporter = TCRecordsExport.TCRecordsExport.Exporters.QuickenFilePre2005
                                    Dim QData As New TCRecordsExport.TCRecordsExport.QuickenDataPre2005
                                    QData.TransDate = rT(i).TransDate.Date
                                    QData.Category = txtQNPIncomeAccount.Text
                                    ' Unless preserve-case is checked, the payee name is converted
                                    ' to proper case.
                                    If chkQNPPreserveCase.Checked Then
                                        QData.Payee = rT(i).Customer.FirstName & " " & rT(i).Customer.LastName
                                    Else
                                        QData.Payee = StrConv(rT(i).Customer.FirstName & " " & rT(i).Customer.LastName, VbStrConv.ProperCase)
                                    End If
                                    QData.Amount = rT(i).Check.TotalAmount
                                    If chkQNPAddTransNoToMemo.Checked Then
                                        QData.Memo = "MelvaLor Transaction Number: " & rT(i).TransactionNumber
                                    End If
                                    tcRE.AddData(QData)
                                    ' Runs once per exported transaction, saving the income
                                    ' account so it appears next time.
                                    SaveSetting(Application.ProductName, "QuickenPre2005", "IncomeAccount", txtQNPIncomeAccount.Text)
                                Case "QuickBooks File (*.IIF)"
                                    tcRE.Exporter = TCRecordsExport.TCRecordsExport.Exporters.QuickBooksFile
                                    Dim QBData As New TCRecordsExport.TCRecordsExport.QuickBooksData
                                    QBData.TrnsType = TCRecordsExport.TCRecordsExport.TransactionTypes.TRNS
                                    QBData.TransDate = rT(i).TransDate.Date
                                    QBData.Account = txtQBBankAccount.Text
                                    If chkQBPreserveCase.Checked Then
                                        QBData.AccountName = rT(i).Customer.FirstName & " " & rT(i).Customer.LastName
                                    Else
                                        QBData.AccountName = StrConv(rT(i).Customer.FirstName & " " & rT(i).Customer.LastName, VbStrConv.ProperCase)
                                    End If
                                    QBData.TransAmount = rT(i).Check.TotalAmount
                                    If chkQBAddTransNoToMemo.Checked Then
                                        QBData.Memo = "MelvaLor Transaction Number: " & rT(i).TransactionNumber
                                    End If
                                    ' The split line mirrors the main line's type, date and name,
                                    ' but posts to the income account.
                                    QBData.SPLTrnsType = QBData.TrnsType
                                    QBData.SPLTransDate = QBData.TransDate
                                    QBData.SPLAccount = txtQBIncomeAccount.Text
                                    QBData.SPLAccountName = QBData.AccountName
                                    ' The negated amount makes the two lines sum to zero, e.g. a
                                    ' 25.00 check becomes 25.00 and -25.00.
                                    QBData.SPLTransAmount = -QBData.TransAmount
                                    If chkQBAddTransNoToMemo.Checked Then
                                        QBData.SPLMemo = "MelvaLor Transaction Number: " & rT(i).TransactionNumber
                                    End If
                                    tcRE.AddData(QBData)
                                    SaveSetting(Application.ProductName, "QuickBooks", "BankAccount", txtQBBankAccount.Text)
                                    SaveSetting(Application.ProductName, "QuickBooks", "IncomeAccount", txtQBIncomeAccount.Text)
                            End Select
                        End If
                    Next
                    ' Nothing is written to disk until WriteData, which processes everything
                    ' queued by AddData in one pass.
                    tcRE.WriteData()
                Case "Microsoft Excel File (*.XLS)"
                    tcRE.Exporter = TCRecordsExport.TCRecordsExport.Exporters.ExcelFile
                    tcRE.ExcelFileFormat = ExcelFileFormats.xlsWorkbookNormal
                    Dim iD As New TCRecordsExport.TCRecordsExport.ExcelData
                    Dim TableName As String
                    ' Only checked tables are exported, each read whole with SELECT *.
                    For TableIndex As Integer = 0 To xlsTableList.CheckedItems.Count - 1
                        TableName = xlsTableList.CheckedItems.Item(TableIndex)
                        Application.DoEvents()
                        iD.ExcelData = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT * FROM " & TableName)
                        ' Every table gets the same workbook path, so all checked tables go to one
                        ' Excel file, distinguished by TableName.
                        iD.FilePath = tcRE.ExportPath
                        iD.TableName = TableName
                        tcRE.AddData(iD)
                    Next
                    tcRE.WriteData()
                    i = tcRE.TotalRecords
                Case "Comma Seperated Values (*.CSV)"
                    tcRE.Exporter = TCRecordsExport.TCRecordsExport.Exporters.CSVFile
                    ' Named delimiters are matched case-insensitively; any other non-empty text is
                    ' used literally, and an empty box leaves the exporter's own delimiter.
                    Select Case cboDelimiter.Text.ToLower
                        Case "<comma>"
                            tcRE.Delimiter = ","
                        Case "<pipe>"
                            tcRE.Delimiter = "|"
                        Case "<tab>"
                            tcRE.Delimiter = vbTab
                        Case "<space>"
                            tcRE.Delimiter = " "
                        Case Else
                            If cboDelimiter.Text <> "" Then
                                tcRE.Delimiter = cboDelimiter.Text
                            End If
                    End Select
                    ' An empty qualifier box likewise leaves the exporter's default in place.
                    If cboTextQualifier.Text <> "" Then
                        tcRE.TextQualifier = cboTextQualifier.Text
                    End If
                    Dim iD As New TCRecordsExport.TCRecordsExport.CSVData
                    Dim TableName As String
                    Dim NewFilePath As String
                    For TableIndex As Integer = 0 To csvTableList.CheckedItems.Count - 1
                        TableName = csvTableList.CheckedItems.Item(TableIndex)
                        NewFilePath = ""
                        ' CSV writes one file per table with the table name appended, e.g. name
                        ' "Shop" and table "Customers" give "Shop_Customers.csv" in the export
                        ' folder.
                        If chkUseDateAsFileName.Checked Then
                            NewFilePath = Path.Combine(txtExportPath.Text, Strings.Format(GetToday(True), "MMddyyyyhhmmss") & "_" & TableName & "." & FileExt)
                        Else
                            NewFilePath = Path.Combine(txtExportPath.Text, txtFileName.Text & "_" & TableName & "." & FileExt)
                        End If
                        Application.DoEvents()
                        iD.CSVData = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT * FROM " & TableName)
                        iD.FilePath = NewFilePath
                        iD.TableName = TableName
                        tcRE.AddData(iD)
                    Next
                    tcRE.WriteData()
                    i = tcRE.TotalRecords
                Case "XML Document (*.XML)"
                    tcRE.Exporter = TCRecordsExport.TCRecordsExport.Exporters.XMLFile
                    Dim iD As New TCRecordsExport.TCRecordsExport.XMLData
                    Dim TableName As String
                    Dim NewFilePath As String
                    ' XML follows the same one-file-per-table naming as CSV.
                    For TableIndex As Integer = 0 To xmlTableList.CheckedItems.Count - 1
                        TableName = xmlTableList.CheckedItems.Item(TableIndex)
                        NewFilePath = ""
                        If chkUseDateAsFileName.Checked Then
                            NewFilePath = Path.Combine(txtExportPath.Text, Strings.Format(GetToday(True), "MMddyyyyhhmmss") & "_" & TableName & "." & FileExt)
                        Else
                            NewFilePath = Path.Combine(txtExportPath.Text, txtFileName.Text & "_" & TableName & "." & FileExt)
                        End If
                        Application.DoEvents()
                        iD.XMLData = DataObject.ExecuteDataset(DataObject.GetConnectionString, "SELECT * FROM " & TableName)
                        iD.FilePath = NewFilePath
                        iD.TableName = TableName
                        tcRE.AddData(iD)
                    Next
                    tcRE.WriteData()
                    i = tcRE.TotalRecords
            End Select


            ' Path and timestamp choice are saved only after a successful export; the Catch skips
            ' them.
            SaveConfig("ExportPath", txtExportPath.Text)
            SaveConfig("UseDateForExportFile", chkUseDateAsFileName.Checked)

            ' For the table formats, i holds the exporter's TotalRecords; for the other formats it
            ' keeps the value the transaction loop left it.
            MessageBox.Show(i & " records have been sucesfully exported to " & cboExportTo.Text & " at " & tcRE.ExportPath, "Export Succeeded", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Opens the export folder in Explorer, on Win32NT platforms only.
            Dim ProcessStart As New System.Diagnostics.Process
            ProcessStart.StartInfo.CreateNoWindow = False
            ProcessStart.StartInfo.Verb = "open"
            ProcessStart.StartInfo.FileName = "explorer.exe"
            ProcessStart.StartInfo.Arguments = txtExportPath.Text
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then ProcessStart.Start()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            LogError(ex)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub tcRE_OnStart() Handles tcRE.OnStart
        Try
            p1.Value = 0
            ' The bar's maximum is taken from TotalRecords when the export starts, so it reflects
            ' everything queued before WriteData.
            p1.Maximum = tcRE.TotalRecords
            lblProgress.Text = "Preparing Export..."
            p1.Visible = True
            lblProgress.Visible = True
            Application.DoEvents()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub tcRE_OnProgress(ByVal Value As Long) Handles tcRE.OnProgress
        Try
            ' The label changes only when CurrentTable changes, avoiding a repaint on every
            ' record.
            If lblProgress.Text <> "Exporting " & tcRE.CurrentTable Then
                lblProgress.Text = "Exporting " & tcRE.CurrentTable
                Application.DoEvents()
            End If
            p1.Value = Value
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
    Private Sub tcRE_OnComplete() Handles tcRE.OnComplete
        ' Completion resets and hides the progress display; the success message comes from
        ' btnExport_Click after WriteData returns.
        p1.Value = 0
        p1.Visible = False
        lblProgress.Visible = False
        Application.DoEvents()
    End Sub
    Private Sub tcRE_OnError(ByVal ex As System.Exception) Handles tcRE.OnError
        ' Errors reported through this event reset the progress display and are only logged; no
        ' message box is shown from here.
        p1.Value = 0
        p1.Visible = False
        lblProgress.Visible = False
        Application.DoEvents()
        LogError(ex)
    End Sub
End Class
