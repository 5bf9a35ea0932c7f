Imports System.Drawing
Imports System.Windows.Forms
Imports PeldaLin
Imports FingerprintReader

''' <summary>
''' The fingerprint reader's window: enrols a customer's fingerprint, identifies the customer whose print is
''' on the reader, or verifies a customer. Templates are kept in the Fingerprints table by customer UID.
''' While no finger is on the reader the window asks for one and waits; each job ends with its event.
''' Enrolment results: "0" saved, "-1" no usable print (retry), "-2" this customer already has a print,
''' "-3" stopped, else the UID of the other customer whose print matched.
''' </summary>
Public Class TCFingerprint
    Inherits Form

    Public Enum eCompleteStatus
        Complete
        Failed
        Cancelled
    End Enum

    Public Event OnEnrollmentComplete(ByVal CompleteStatus As eCompleteStatus, ByVal result As String)
    ''' <summary>The UID of the customer whose print is on the reader, "" when none matches.</summary>
    Public Event OnIdentifyComplete(ByVal result As String)
    ''' <summary>The customer's UID when the print on the reader is theirs, "" when it is not.</summary>
    Public Event OnVerifyComplete(ByVal result As String)

    Private Enum Jobs
        None
        Enroll
        Identify
        Verify
    End Enum

    Private data As PeldaLinHelper
    Private reader As New FingerReader
    Private job As Jobs = Jobs.None
    Private jobCustomer As String = ""
    Private WithEvents tmrReader As New Timer
    Private lblPrompt As New Label
    Private picFinger As New PictureBox

    Private m_Picture As Image
    ''' <summary>The picture of the last print read.</summary>
    Public ReadOnly Property Picture() As Image
        Get
            Return m_Picture
        End Get
    End Property

    Public Sub New(ByVal DataObject As PeldaLinHelper, ByVal ParentForm As Form)
        data = DataObject
        If Not IsNothing(ParentForm) AndAlso Not ParentForm.IsMdiContainer Then Me.Owner = ParentForm
        Me.Text = "Fingerprint"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(240, 280)
        Me.ShowInTaskbar = False
        lblPrompt.Dock = DockStyle.Top
        lblPrompt.Height = 40
        lblPrompt.TextAlign = ContentAlignment.MiddleCenter
        picFinger.Dock = DockStyle.Fill
        picFinger.SizeMode = PictureBoxSizeMode.Zoom
        Me.Controls.Add(picFinger)
        Me.Controls.Add(lblPrompt)
        tmrReader.Interval = 250
    End Sub

    Public Sub Enroll(ByVal CustomerUID As String)
        Start(Jobs.Enroll, CustomerUID)
    End Sub

    Public Sub Identify()
        Start(Jobs.Identify, "")
    End Sub

    Public Sub Verify(ByVal CustomerUID As String)
        Start(Jobs.Verify, CustomerUID)
    End Sub

    Public Sub StopCapture()
        tmrReader.Enabled = False
        job = Jobs.None
        If Me.Visible Then Me.Hide()
    End Sub

    Public Sub StopIdentify()
        If job = Jobs.Identify Then StopCapture()
    End Sub

    ''' <summary>Removes the customer's fingerprint.</summary>
    Public Sub Delete(ByVal CustomerUID As String)
        data.ExecuteNonQuery(data.GetConnectionString, "DELETE FROM Fingerprints WHERE CustomerUID = @p0", New Object() {CustomerUID})
    End Sub

    Private Sub Start(ByVal NewJob As Jobs, ByVal CustomerUID As String)
        job = NewJob
        jobCustomer = CustomerUID
        If Not reader.IsConnected Then
            Finish(eCompleteStatus.Failed, "-1")
            Exit Sub
        End If
        If reader.FingerPresent Then
            ReadFinger()
        Else
            lblPrompt.Text = "Place a finger on the reader"
            tmrReader.Enabled = True
            If Not Me.Visible Then Me.Show()
        End If
    End Sub

    Private Sub tmrReader_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrReader.Tick
        If job <> Jobs.None AndAlso reader.FingerPresent Then ReadFinger()
    End Sub

    Private Sub ReadFinger()
        tmrReader.Enabled = False
        Dim template() As Byte = Nothing
        If Not reader.Capture(template, m_Picture) Then
            Finish(eCompleteStatus.Failed, "-1")
            Exit Sub
        End If
        picFinger.Image = m_Picture
        Dim matched As String = FindCustomer(template)
        Select Case job
            Case Jobs.Identify
                Finish(eCompleteStatus.Complete, matched)
            Case Jobs.Verify
                Finish(eCompleteStatus.Complete, If(matched <> "" AndAlso String.Compare(matched, jobCustomer, True) = 0, jobCustomer, ""))
            Case Jobs.Enroll
                If String.Compare(matched, jobCustomer, True) = 0 OrElse HasFingerprint(jobCustomer) Then
                    Finish(eCompleteStatus.Failed, "-2")
                ElseIf matched <> "" Then
                    Finish(eCompleteStatus.Failed, matched)
                ElseIf data.ExecuteNonQuery(data.GetConnectionString, "INSERT INTO Fingerprints (CustomerUID, FingerprintTemplate) VALUES (@p0, @p1)", New Object() {jobCustomer, Convert.ToBase64String(template)}) Then
                    Finish(eCompleteStatus.Complete, "0")
                Else
                    Finish(eCompleteStatus.Failed, "-1")
                End If
        End Select
    End Sub

    Private Function FindCustomer(ByVal template() As Byte) As String
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, "SELECT CustomerUID, FingerprintTemplate FROM Fingerprints", New Object() {})
        For Each row As DataRow In ds.Tables(0).Rows
            If FingerReader.Match(template, Convert.FromBase64String(row("FingerprintTemplate").ToString)) Then Return row("CustomerUID").ToString
        Next
        Return ""
    End Function

    Private Function HasFingerprint(ByVal CustomerUID As String) As Boolean
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, "SELECT CustomerUID FROM Fingerprints WHERE CustomerUID = @p0", New Object() {CustomerUID})
        Return ds.Tables(0).Rows.Count > 0
    End Function

    Private Sub Finish(ByVal Status As eCompleteStatus, ByVal Result As String)
        Dim done As Jobs = job
        job = Jobs.None
        tmrReader.Enabled = False
        If Me.Visible Then Me.Hide()
        Select Case done
            Case Jobs.Enroll : RaiseEvent OnEnrollmentComplete(Status, Result)
            Case Jobs.Identify : RaiseEvent OnIdentifyComplete(Result)
            Case Jobs.Verify : RaiseEvent OnVerifyComplete(Result)
        End Select
    End Sub

    ''' <summary>Closing the window while a job waits stops it; an enrolment then ends with "-3".</summary>
    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        If job = Jobs.Enroll Then Finish(eCompleteStatus.Cancelled, "-3") Else StopCapture()
        MyBase.OnFormClosing(e)
    End Sub
End Class
