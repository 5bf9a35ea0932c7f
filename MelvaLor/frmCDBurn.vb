' Lets the user pick a CD recorder and burn a data disc through the IMAPI wrapper. On load it
' creates a DiscMaster, takes its Joliet view, lists recorders and fills the drive combo with
' wrappers that display drive details. Selecting a drive makes it the active recorder. CheckMedia
' briefly takes exclusive use of the selected drive to confirm writable media is present. A burn
' completes through an asynchronous delegate whose callback returns to the UI thread, ends the
' call and resets the form through SetApplicationMode.
Imports vbAccelerator.Components.ImapiWrapper

Public Class frmCDBurn

    Private WithEvents discMaster As DiscMaster = Nothing
    Dim jolietDiscMaster As JolietDiscMaster = Nothing

    Dim cancel As Boolean = False
    Dim burnInProgress As Boolean = False
    Dim creator As CDWriter.DataCDCreator = Nothing

    Dim createCDHandler As CDWriter.CreateCDDelegate = Nothing

    ''' <summary>
    ''' Returns True only when media is present and its flags include MEDIA_WRITABLE; otherwise it
    ''' shows a message and returns False. If an exception is thrown, it is logged and the function
    ''' returns the Boolean default, False.
    ''' </summary>
    Private Function CheckMedia() As Boolean
        Try
            Dim recorder As DiscRecorder
            Dim mDetails As MediaDetails
            Dim ready As Boolean = False

            sbrMain.Text = "Checking media in recorder..."
            Cursor = Cursors.WaitCursor
            recorder = cboDrives.SelectedItem.DiscRecorder
            ' Exclusive access is held only while reading media details; the Finally releases it
            ' and restores the cursor even if the query throws, so the drive is not left locked.
            recorder.OpenExclusive()
            Try
                mDetails = recorder.GetMediaDetails()
            Finally
                recorder.CloseExclusive()
                Cursor = Cursors.Default
            End Try

            If mDetails.MediaPresent = True Then
                ' Masking tests just the writable bit, so flags that also carry other bits still
                ' pass.
                If (mDetails.MediaFlags And MEDIA_FLAGS.MEDIA_WRITABLE) = MEDIA_FLAGS.MEDIA_WRITABLE Then
                    sbrMain.Text = "Preparing to burn CD."
                    ready = True
                Else
                    sbrMain.Text = "Media cannot be written to."
                    MessageBox.Show(Me, String.Format("The disc in drive {0} ({1}) is either not blank or cannot be written to.", recorder.DriveLetter, recorder.PnPID), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                sbrMain.Text = "No media in drive."
                MessageBox.Show(Me, String.Format("Please insert blank, writable media into drive {0} ({1})", recorder.DriveLetter, recorder.PnPID), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return ready

        Catch ex As Exception
            LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' True marks a burn as running, clears cancel, turns the start button into Cancel and locks
    ''' the drive choice; False reverses these and reports success in the status bar.
    ''' </summary>
    Private Sub SetApplicationMode(ByVal burning As Boolean)
        Try
            If burning Then
                burnInProgress = True
                cancel = False
                btnStartBurn.Text = "Cancel"
                sbrMain.Text = "Burning, please wait..."
                cboDrives.Enabled = False
            Else
                burnInProgress = False
                btnStartBurn.Text = "&Burn"
                sbrMain.Text = "Burn completed successfully"
                cboDrives.Enabled = True
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The burn callback may run on a worker thread, so it re-posts itself with the same result
    ''' through BeginInvoke and exits, doing the real work on the UI thread.
    ''' </summary>
    Private Sub createCD_Complete(ByVal ar As IAsyncResult)
        If InvokeRequired Then
            BeginInvoke(New AsyncCallback(AddressOf createCD_Complete), ar)
            Return
        End If
        Try

            ' EndInvoke rethrows any exception raised during the burn, which sends control to the
            ' Catch.
            createCDHandler.EndInvoke(ar)

            MessageBox.Show("Burn completed successfully", "Successful Burn", MessageBoxButtons.OK, MessageBoxIcon.Information)
            SetApplicationMode(False)

        Catch ex As Exception
            LogError(ex)
            ' The failure text must be set after SetApplicationMode, which would otherwise leave
            ' "Burn completed successfully" in the status bar.
            SetApplicationMode(False)
            sbrMain.Text = "Burn failed."
        End Try
    End Sub


    Private Sub frmCDBurn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            discMaster = New DiscMaster()
            jolietDiscMaster = discMaster.JolietDiscMaster()

            Dim helper As New CDWriter.CDWriterHelper()
            Dim recorders() As DiscRecorder = helper.EnumerateCDRs()

            For i As Integer = 1 To recorders.Length - 1
                cboDrives.Items.Add(New ComboRecorderWrapper(recorders(i)))
            Next

            ' With no recorders listed the dialog reports this and closes; otherwise selecting
            ' index 0 raises SelectedValueChanged, which makes that drive active.
            If cboDrives.Items.Count > 0 Then
                cboDrives.SelectedIndex = 0
            Else
                MessageBox.Show("There are no CD burners available to burn to", "CD Burning Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Close()
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnStartBurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartBurn.Click
        Try
            BurnCd(False, True, True)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub cboDrives_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDrives.SelectedValueChanged
        Try
            ' A negative index means nothing is selected, so the active recorder is left
            ' unchanged.
            If cboDrives.SelectedIndex > -1 Then
                Dim comboRecorder As ComboRecorderWrapper = DirectCast(cboDrives.SelectedItem, ComboRecorderWrapper)
                discMaster.DiscRecorders.ActiveDiscRecorder = comboRecorder.DiscRecorder
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class

''' <summary>
''' Wraps a DiscRecorder so the combo box shows readable text while still holding the recorder
''' object, which the form reads back through DiscRecorder.
''' </summary>
Class ComboRecorderWrapper

    Private ReadOnly recorder As DiscRecorder

    Public Sub New(ByVal recorderParam As DiscRecorder)
        Me.recorder = recorderParam
    End Sub

    Public ReadOnly Property DiscRecorder() As DiscRecorder
        Get
            Return Me.recorder
        End Get
    End Property

    Public Overrides Function ToString() As String
        ' Produces the drive letter followed by vendor, product and revision in brackets.
        Return [String].Format("{0} ({1} {2} {3})", recorder.DriveLetter, recorder.Vendor, recorder.Product, recorder.Revision)
    End Function

End Class
