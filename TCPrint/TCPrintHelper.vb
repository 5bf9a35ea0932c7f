Imports System.IO
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

''' <summary>The title and border of a report's preview window.</summary>
Public Class WindowProperties
    Public Text As String = "Print Preview"
    Public BorderStyle As FormBorderStyle = FormBorderStyle.Sizable
End Class

''' <summary>
''' Prints, previews and exports the program's Crystal reports: loads the report file at
''' ReportPath, logs it on to the database, gives it its parameter values and record selection,
''' and sends it to the printer, a preview window or a file.
''' </summary>
Public Class TCPrintHelper

    ''' <summary>The database the report reads. With UseDSN the report connects through ConnectionString.</summary>
    Public Structure LoginInfo
        Public ServerName As String
        Public DatabaseName As String
        Public UserName As String
        Public Password As String
        Public DatabaseType As Integer
        Public ServerPort As Integer
        Public UseTrusted As Boolean
        Public UseDSN As Boolean
        Public ConnectionString As String
    End Structure

    Public Structure PrinterInfo
        Public PrinterName As String
    End Structure

    Public Enum PaperLayout
        Portrait
        Landscape
    End Enum

    Public Property ReportPath As String = ""
    Public Property ReportLoginInfo As LoginInfo
    Public Property Printer As PrinterInfo
    Public Property SelectionFormula As String = ""
    ''' <summary>Shows the report in a preview window instead of printing it.</summary>
    Public Property Preview As Boolean
    Public Property Copies As Integer = 1
    Public Property Layout As PaperLayout
    Public Property WindowProperties As New WindowProperties
    ''' <summary>Given to a report that has a PrintDetails parameter.</summary>
    Public Property PrintDetails As Boolean = True
    ''' <summary>Given to a report that has an IgnoreDoNotPrint parameter.</summary>
    Public Property IgnoreDoNotPrint As Boolean

    ''' <summary>The report files (*.rpt) in a folder, as FolderPath\name; none when it is missing.</summary>
    Public Function EnumerateReports(ByVal FolderPath As String) As String()
        If Not Directory.Exists(FolderPath) Then FolderPath = FolderPath.Replace("\"c, Path.DirectorySeparatorChar)
        If Not Directory.Exists(FolderPath) Then Return New String() {}
        Dim files() As String = Directory.GetFiles(FolderPath, "*.rpt")
        Array.Sort(files, StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To files.Length - 1
            files(i) = FolderPath.TrimEnd("\"c, "/"c) & "\" & Path.GetFileName(files(i))
        Next
        Return files
    End Function

    ''' <summary>
    ''' Prints the report, or with Preview shows it; a modal preview holds the caller until it is
    ''' closed. Values pair with the parameter names by position.
    ''' </summary>
    Public Sub PrintReport(ByVal Modal As Boolean, ByVal ParameterFields() As String, ByVal ParameterValues() As String)
        Dim report As ReportDocument = OpenReport(ParameterFields, ParameterValues)
        If Not Preview Then
            report.PrintToPrinter(Math.Max(Copies, 1), False, 0, 0)
            report.Close()
            Return
        End If
        Dim frm As New Form
        frm.Text = WindowProperties.Text
        frm.FormBorderStyle = WindowProperties.BorderStyle
        frm.Size = New Drawing.Size(900, 700)
        frm.StartPosition = FormStartPosition.CenterScreen
        Dim viewer As New CrystalReportViewer
        viewer.Dock = DockStyle.Fill
        viewer.ReportSource = report
        frm.Controls.Add(viewer)
        AddHandler frm.FormClosed, Sub() report.Close()
        If Modal Then
            frm.ShowDialog()
            frm.Dispose()
        Else
            frm.Show()
        End If
    End Sub

    ''' <summary>Asks for a file and writes the report to it as PDF, CSV, HTML, rich text or text.</summary>
    Public Sub ExportReport(ByVal Modal As Boolean, ByVal ParameterFields() As String, ByVal ParameterValues() As String)
        Dim report As ReportDocument = OpenReport(ParameterFields, ParameterValues)
        Using dlg As New SaveFileDialog
            dlg.Filter = "PDF (*.pdf)|*.pdf|CSV (*.csv)|*.csv|HTML (*.htm)|*.htm|Rich Text (*.rtf)|*.rtf|Text (*.txt)|*.txt"
            dlg.FileName = Path.GetFileNameWithoutExtension(ReportPath)
            If dlg.ShowDialog() = DialogResult.OK Then
                Dim formats() As ExportFormatType = {ExportFormatType.PortableDocFormat, ExportFormatType.CharacterSeparatedValues, ExportFormatType.HTML40, ExportFormatType.RichText, ExportFormatType.Text}
                report.ExportToDisk(formats(Math.Max(dlg.FilterIndex - 1, 0)), dlg.FileName)
            End If
        End Using
        report.Close()
    End Sub

    ''' <summary>The report at ReportPath, logged on and given its values, selection, printer and layout.</summary>
    Friend Function OpenReport(ByVal ParameterFields() As String, ByVal ParameterValues() As String) As ReportDocument
        Dim report As New ReportDocument
        report.Load(ReportPath)
        Dim login As LoginInfo = ReportLoginInfo
        Dim server As String = If(login.UseDSN AndAlso login.ConnectionString <> "", login.ConnectionString, login.ServerName)
        If server <> "" Then report.SetDatabaseLogon(login.UserName, login.Password, server, login.DatabaseName)
        If ParameterFields IsNot Nothing Then
            For i As Integer = 0 To ParameterFields.Length - 1
                If ParameterFields(i) <> "" Then report.SetParameterValue(ParameterFields(i), ParameterValues(i))
            Next
        End If
        For Each p As ParameterFieldDefinition In report.DataDefinition.ParameterFields
            If String.Equals(p.Name, "PrintDetails", StringComparison.OrdinalIgnoreCase) Then report.SetParameterValue(p.Name, PrintDetails)
            If String.Equals(p.Name, "IgnoreDoNotPrint", StringComparison.OrdinalIgnoreCase) Then report.SetParameterValue(p.Name, IgnoreDoNotPrint)
        Next
        report.RecordSelectionFormula = If(SelectionFormula, "")
        report.PrintOptions.PrinterName = If(Printer.PrinterName, "")
        report.PrintOptions.PaperOrientation = If(Layout = PaperLayout.Landscape, PaperOrientation.Landscape, PaperOrientation.Portrait)
        Return report
    End Function
End Class
