Partial Class frmCDBurn

    ''' <summary>
    ''' Burns the electronic filings (the BSAFilings folder of the data folder) to the disc in the
    ''' chosen drive; pressed again while burning, it cancels. RunAsync burns on a worker thread and
    ''' ends in createCD_Complete.
    ''' </summary>
    Private Sub BurnCd(ByVal Simulate As Boolean, ByVal EjectAfterBurn As Boolean, ByVal RunAsync As Boolean)
        If burnInProgress Then
            cancel = True
            Exit Sub
        End If
        Dim folder As String = IO.Path.Combine(CommonDataPath, "BSAFilings")
        If Not IO.Directory.Exists(folder) OrElse IO.Directory.GetFiles(folder, "*", IO.SearchOption.AllDirectories).Length = 0 Then
            MessageBox.Show(Me, "There are no filings in " & folder & " to burn.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not CheckMedia() Then Exit Sub

        SetApplicationMode(True)
        creator = New CDWriter.DataCDCreator(discMaster, jolietDiscMaster)
        creator.AddFolder(folder)
        createCDHandler = New CDWriter.CreateCDDelegate(AddressOf creator.CreateCD)
        If RunAsync Then
            createCDHandler.BeginInvoke(Simulate, EjectAfterBurn, AddressOf createCD_Complete, Nothing)
        Else
            createCDHandler.Invoke(Simulate, EjectAfterBurn)
            SetApplicationMode(False)
        End If
    End Sub

End Class
