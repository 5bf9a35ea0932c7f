Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program started by its own start-up (mdlMain.StartUp) on SQL Server's stand-in, with the
''' settings the database setup leaves for it, on a new database: a demo's first day.
''' </summary>
Public Class StartedProgram
    Implements IDisposable
    Public ReadOnly Started As Boolean
    Public ReadOnly Errors As New List(Of String)
    Public WithEvents Watchdog As New Timer With {.Interval = 200}

    Public Sub New()
        MelvaLor.mdlMain.bShuttingDown = False
        Dim db As New MelvaLorDatabase
        Dim options As New ZaldaLia.SystemOptions(db.Data)
        options.DisableLoginScreen = True
        options.Update()

        Dim crypt As New NortaVia.NortaViaHelper
        Dim source As New Data.Odbc.OdbcConnection(db.Data.LoginInfo.ConnectionString)
        source.Open()
        With MelvaLor.My.MySettings.Default
            .Item("FCVal4") = ""
            .Item("FCVal5") = "0"
            .Item("Server") = New Data.Odbc.OdbcConnectionStringBuilder(source.ConnectionString).Dsn
            .Item("Database") = source.Database
            .Item("UserName") = crypt.Encrypt3DES("melvalor")
            .Item("Password") = crypt.Encrypt3DES("melvalor")
            .Item("DatabaseVersion") = "5"
            .Item("UseDSN") = "True"
            .Item("ConnectionString") = db.Data.LoginInfo.ConnectionString
            .Item("ShowTips") = "False"
        End With
        source.Close()
        ' The bank import that a new install offers at its first use has been answered (the registry outlives the run).
        MelvaLor.mdlMain.SaveDefaults("IsFirstUse", "False")
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Watchdog.Start()
        Started = MelvaLor.mdlMain.StartUp()
    End Sub

    ''' <summary>
    ''' Cancels a dialog left open for more than 10 seconds whatever the test does, so that a test
    ''' whose own dialog handling misses one fails instead of hanging the run.
    ''' </summary>
    Private Shared ReadOnly LastResort As New Threading.Timer(AddressOf CloseStuckDialogs, Nothing, 1000, 1000)
    Private Shared ReadOnly Seen As New Dictionary(Of Form, Date)

    Private Shared Sub CloseStuckDialogs(ByVal state As Object)
        Try
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                If Not f.Modal Then Continue For
                SyncLock Seen
                    If Not Seen.ContainsKey(f) Then Seen(f) = Now : Continue For
                    If (Now - Seen(f)).TotalSeconds < 10 Then Continue For
                    Seen.Remove(f)
                End SyncLock
                f.BeginInvoke(New Action(Sub() f.DialogResult = DialogResult.Cancel))
            Next
        Catch
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Watchdog.Stop()
    End Sub

    ''' <summary>Closes the dialogs a screen opens on its own; the error screen counts as a failure.</summary>
    Private Sub Watchdog_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watchdog.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If TypeOf f Is MelvaLor.frmNewError Then
                Errors.Add(CType(f, MelvaLor.frmNewError).lblError.Text & ": " & CType(f, MelvaLor.frmNewError).txtError.Text)
                f.DialogResult = DialogResult.OK
            ElseIf f.Modal Then
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub
End Class

''' <summary>
''' Answers the modal boxes by their caption while it lives, in place of the fixture's watchdog, which rests
''' meanwhile: any other box is cancelled, and the error screen is recorded in the program's errors.
''' </summary>
Friend Class Answers
    Implements IDisposable
    Private ReadOnly Program As StartedProgram
    Private WithEvents Answerer As New Timer With {.Interval = 100}
    Private ReadOnly Replies As Dictionary(Of String, DialogResult)
    Public ReadOnly Captions As New List(Of String)
    ''' <summary>What the user does in the next screen that opens, before it is answered.</summary>
    Public Fill As Action(Of Form)

    Public Sub New(ByVal program As StartedProgram, ByVal replies As Dictionary(Of String, DialogResult))
        Me.Program = program
        Me.Replies = replies
        program.Watchdog.Stop()
        Answerer.Start()
    End Sub

    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If Not f.Modal OrElse f.DialogResult <> DialogResult.None Then Continue For
            Captions.Add(f.Text)
            Dim work As Action(Of Form) = Fill
            Fill = Nothing
            If work IsNot Nothing Then work(f)
            If TypeOf f Is MelvaLor.frmNewError Then
                Program.Errors.Add(CType(f, MelvaLor.frmNewError).lblError.Text)
                f.DialogResult = DialogResult.OK
            Else
                f.DialogResult = If(Replies.ContainsKey(f.Text), Replies(f.Text), DialogResult.Cancel)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Stop()
        Program.Watchdog.Start()
    End Sub
End Class

''' <summary>
''' What the machine's printer (stubs/printer, CUPS' PDF printer) printed: it writes each job as a PDF to ~/PDF, read
''' here with poppler's pdftotext once CUPS holds no job, its ligatures (the font's fi, ff, ffi) as plain letters.
''' </summary>
Friend Module PrinterOutput
    ''' <summary>The text of the last job printed since the time given; "" when none was.</summary>
    Friend Function PrintedSince(ByVal before As Date) As String
        For i As Integer = 1 To 150
            If Run("lpstat", "-o") = "" Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Dim folder As New IO.DirectoryInfo(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF"))
        Dim printed As IO.FileInfo = If(folder.Exists, folder.GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= before).OrderBy(Function(f) f.LastWriteTime).LastOrDefault, Nothing)
        If printed Is Nothing Then Return ""
        Return Run("pdftotext", "-layout """ & printed.FullName & """ -").Normalize(Text.NormalizationForm.FormKC)
    End Function

    Private Function Run(ByVal program As String, ByVal arguments As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
            Dim output As String = p.StandardOutput.ReadToEnd
            p.WaitForExit()
            Return output
        End Using
    End Function
End Module

Public Class ProgramTests
    Implements IClassFixture(Of StartedProgram)
    Private ReadOnly Program As StartedProgram

    Public Sub New(ByVal program As StartedProgram)
        Me.Program = program
    End Sub

    <Fact>
    Public Sub ANewInstallStartsAsADemoIntoTheMainWindow()
        Assert.True(Program.Started)
        Assert.True(MelvaLor.mdlMain.IsDEMO)
        Dim expires As Date = CDate(New NortaVia.NortaViaHelper().Decrypt3DES(MelvaLor.mdlMain.StoreLocation.AddParams))
        Assert.Equal(Today.AddDays(14), expires)
        Assert.Equal("Administrator", MelvaLor.mdlMain.UserSecurity.UserName)

        Dim main As MelvaLor.frmFastCash = MelvaLor.My.MyProject.Forms.frmFastCash
        MelvaLor.mdlMain.frmMelvaLor = main
        main.Show()
        Application.DoEvents()
        Assert.True(main.RibbonControl1.Visible)
        Assert.True(main.txtFirstName.Visible)
        Assert.True(main.lvTransactions.Visible)
        MelvaLor.mdlMain.DisableShutdownPrompts = True
        main.Close()
        Assert.Empty(Program.Errors)
    End Sub

    <Fact>
    Public Sub EveryScreenOpens()
        Assert.True(Program.Started)
        MelvaLor.mdlMain.frmMelvaLor = MelvaLor.My.MyProject.Forms.frmFastCash
        Dim failed As New List(Of String), opened As Integer
        For Each t As Type In GetType(MelvaLor.frmFastCash).Assembly.GetTypes
            If Not GetType(Form).IsAssignableFrom(t) OrElse t.IsAbstract OrElse t.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
            Program.Errors.Clear()
            Try
                Using f As Form = CType(Activator.CreateInstance(t), Form)
                    f.Show()
                    Application.DoEvents()
                    f.Close()
                End Using
                opened += 1
            Catch ex As Exception
                failed.Add(t.Name & ": " & ex.ToString)
            End Try
            ' The error screen opened here is the screen under test, which the watchdog may take for an error.
            If Program.Errors.Count > 0 AndAlso t IsNot GetType(MelvaLor.frmNewError) Then failed.Add(t.Name & ": " & String.Join(" | ", Program.Errors))
        Next
        Assert.True(failed.Count = 0, String.Join(vbNewLine & vbNewLine, failed))
        Assert.True(opened > 50, opened & " screens opened")
    End Sub
End Class
