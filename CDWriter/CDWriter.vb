Imports System.IO
Imports vbAccelerator.Components.ImapiWrapper

''' <summary>Lists the machine's CD recorders.</summary>
Public Class CDWriterHelper
    ''' <summary>The recorders, numbered from 1 as the burn window reads them; element 0 is empty.</summary>
    Public Function EnumerateCDRs() As DiscRecorder()
        Using master As New DiscMaster
            Dim recorders(master.DiscRecorders.Count) As DiscRecorder
            For i As Integer = 0 To master.DiscRecorders.Count - 1
                recorders(i + 1) = master.DiscRecorders(i)
            Next
            Return recorders
        End Using
    End Function
End Class

''' <summary>Burns a data CD; run asynchronously through CreateCDDelegate.</summary>
Public Delegate Sub CreateCDDelegate(ByVal Simulate As Boolean, ByVal EjectAfterBurn As Boolean)

''' <summary>
''' Stages files on a data (Joliet) disc and records it on the disc master's active recorder.
''' </summary>
Public Class DataCDCreator
    Private ReadOnly master As DiscMaster
    Private ReadOnly joliet As JolietDiscMaster

    Public Sub New(ByVal DiscMaster As DiscMaster, ByVal JolietDiscMaster As JolietDiscMaster)
        master = DiscMaster
        joliet = JolietDiscMaster
    End Sub

    ''' <summary>Stages a file under its own name in the root of the disc.</summary>
    Public Sub AddFile(ByVal FilePath As String)
        joliet.RootStorage.AddFile(FilePath, Path.GetFileName(FilePath))
    End Sub

    ''' <summary>Stages the files of a folder and its subfolders, keeping their paths below it.</summary>
    Public Sub AddFolder(ByVal FolderPath As String)
        Dim root As String = Path.GetFullPath(FolderPath).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        For Each f As String In Directory.GetFiles(root, "*", SearchOption.AllDirectories)
            joliet.RootStorage.AddFile(f, f.Substring(root.Length))
        Next
    End Sub

    ''' <summary>Records the staged files; a simulation only checks that they can be written.</summary>
    Public Sub CreateCD(ByVal Simulate As Boolean, ByVal EjectAfterBurn As Boolean)
        joliet.AddData()
        master.RecordDisc(Simulate, EjectAfterBurn)
    End Sub
End Class
