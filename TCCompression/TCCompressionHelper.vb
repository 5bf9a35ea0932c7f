Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Packs files into a zip archive (a backup's .tcb) and unpacks one. The archive is ArchiveName
''' in DestinationPath.
''' </summary>
Public Class TCCompressionHelper
    Private Files As New List(Of String)

    Public Property ArchiveName As String = ""
    Public Property DestinationPath As String = ""
    ''' <summary>When set, Compress deletes the files it has packed.</summary>
    Public Property DeleteOriginalFiles As Boolean

    ''' <summary>Adds the files of a folder that match a pattern such as "*.xml".</summary>
    Public Sub AddMultipleFilesToArchive(ByVal FolderPath As String, ByVal SearchPattern As String)
        Files.AddRange(Directory.GetFiles(FolderPath, SearchPattern))
    End Sub

    ''' <summary>Writes the archive, replacing one of the same name, each file under its own name.</summary>
    Public Sub Compress()
        Dim archivePath As String = Path.Combine(DestinationPath, ArchiveName)
        Directory.CreateDirectory(DestinationPath)
        If File.Exists(archivePath) Then File.Delete(archivePath)
        Using zip As ZipArchive = ZipFile.Open(archivePath, ZipArchiveMode.Create)
            For Each f As String In Files
                zip.CreateEntryFromFile(f, Path.GetFileName(f), CompressionLevel.Optimal)
            Next
        End Using
        If DeleteOriginalFiles Then
            For Each f As String In Files
                File.Delete(f)
            Next
        End If
        Files.Clear()
    End Sub

    ''' <summary>Unpacks the archive into a folder, replacing files of the same names; returns their paths.</summary>
    Public Function Decompress(ByVal FolderPath As String) As String()
        Dim extracted As New List(Of String)
        Directory.CreateDirectory(FolderPath)
        Using zip As ZipArchive = ZipFile.OpenRead(Path.Combine(DestinationPath, ArchiveName))
            For Each entry As ZipArchiveEntry In zip.Entries
                Dim target As String = Path.Combine(FolderPath, Path.GetFileName(entry.FullName))
                entry.ExtractToFile(target, True)
                extracted.Add(target)
            Next
        End Using
        Return extracted.ToArray
    End Function
End Class
