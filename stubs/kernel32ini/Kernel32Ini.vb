' Stand-in for the two INI calls of kernel32 (GetPrivateProfileStringW, WritePrivateProfileStringW) that
' TCINIAccess declares; kernel32 can't be had here. Compiled into TCINIAccess (TCINIAccess.vbproj), it reads and
' writes the INI file itself, with the same names and arguments: section and key names match without
' regard to case; a missing key gives the default; a null key lists the section's keys and a null section
' lists the sections (each followed by a null character); a null value deletes the key and a null key the
' section. lpReturnedString is filled in place, as the API fills the caller's buffer.
Imports System.IO
Imports System.Text

Public Class Kernel32Ini
    Public Shared Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal lpDefault As String, ByRef lpReturnedString As String, _
        ByVal nSize As Int32, ByVal lpFileName As String) As Int32
        Dim lines As List(Of String) = ReadLines(lpFileName)
        Dim value As String = Nothing
        If lpApplicationName Is Nothing Then
            value = ""
            For Each line As String In lines
                If IsSection(line) Then value &= SectionName(line) & ControlChars.NullChar
            Next
        Else
            Dim start As Integer = FindSection(lines, lpApplicationName)
            If start >= 0 Then
                If lpKeyName Is Nothing Then value = ""
                For i As Integer = start + 1 To lines.Count - 1
                    If IsSection(lines(i)) Then Exit For
                    Dim eq As Integer = lines(i).IndexOf("="c)
                    If eq < 0 OrElse lines(i).TrimStart().StartsWith(";") Then Continue For
                    Dim key As String = lines(i).Substring(0, eq).Trim()
                    If lpKeyName Is Nothing Then
                        value &= key & ControlChars.NullChar
                    ElseIf String.Equals(key, lpKeyName, StringComparison.OrdinalIgnoreCase) Then
                        value = lines(i).Substring(eq + 1).Trim()
                        If value.Length > 1 AndAlso (value(0) = """"c OrElse value(0) = "'"c) AndAlso value(value.Length - 1) = value(0) Then value = value.Substring(1, value.Length - 2)
                        Exit For
                    End If
                Next
            End If
            If value Is Nothing Then value = If(lpDefault, "")
        End If
        ' The buffer holds nSize characters with the terminating null, so at most nSize - 1 are copied.
        If value.Length > nSize - 1 Then value = value.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString = value & New String(ControlChars.NullChar, Math.Max(nSize - value.Length, 0))
        Return value.Length
    End Function

    Public Shared Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal lpString As String, ByVal lpFileName As String) As Int32
        If lpApplicationName Is Nothing OrElse String.IsNullOrEmpty(lpFileName) Then Return 0
        Try
            Dim lines As List(Of String) = ReadLines(lpFileName)
            Dim start As Integer = FindSection(lines, lpApplicationName)
            Dim finish As Integer = lines.Count
            If start >= 0 Then
                For i As Integer = start + 1 To lines.Count - 1
                    If IsSection(lines(i)) Then finish = i : Exit For
                Next
            End If
            If lpKeyName Is Nothing Then
                If start >= 0 Then lines.RemoveRange(start, finish - start)
            Else
                Dim found As Integer = -1
                For i As Integer = start + 1 To finish - 1
                    Dim eq As Integer = lines(i).IndexOf("="c)
                    If start >= 0 AndAlso eq >= 0 AndAlso String.Equals(lines(i).Substring(0, eq).Trim(), lpKeyName, StringComparison.OrdinalIgnoreCase) Then found = i : Exit For
                Next
                If lpString Is Nothing Then
                    If found >= 0 Then lines.RemoveAt(found)
                ElseIf found >= 0 Then
                    ' The key keeps the spelling it has in the file.
                    lines(found) = lines(found).Substring(0, lines(found).IndexOf("="c)).Trim() & "=" & lpString
                ElseIf start >= 0 Then
                    ' A new key goes after the section's last non-empty line.
                    Dim at As Integer = finish
                    While at > start + 1 AndAlso lines(at - 1).Trim() = ""
                        at -= 1
                    End While
                    lines.Insert(at, lpKeyName & "=" & lpString)
                Else
                    lines.Add("[" & lpApplicationName & "]")
                    lines.Add(lpKeyName & "=" & lpString)
                End If
            End If
            Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(lpFileName))
            If Not Directory.Exists(dir) Then Return 0
            File.WriteAllLines(lpFileName, lines.ToArray(), Encoding.Default)
            Return 1
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        End Try
    End Function

    Private Shared Function ReadLines(ByVal fileName As String) As List(Of String)
        If String.IsNullOrEmpty(fileName) OrElse Not File.Exists(fileName) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(fileName, Encoding.Default))
    End Function

    Private Shared Function IsSection(ByVal line As String) As Boolean
        Dim t As String = line.Trim()
        Return t.StartsWith("[") AndAlso t.Contains("]")
    End Function

    Private Shared Function SectionName(ByVal line As String) As String
        Dim t As String = line.Trim()
        Return t.Substring(1, t.IndexOf("]"c) - 1).Trim()
    End Function

    Private Shared Function FindSection(ByVal lines As List(Of String), ByVal section As String) As Integer
        For i As Integer = 0 To lines.Count - 1
            If IsSection(lines(i)) AndAlso String.Equals(SectionName(lines(i)), section, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function
End Class
