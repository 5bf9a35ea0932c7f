Imports System.IO

''' <summary>Timing notes written while the program runs in debug mode.</summary>
Public Module Debugging
    ''' <summary>When set, DebugPrint writes; the program sets it from its DebugMode setting.</summary>
    Public DebugMode As Boolean

    ''' <summary>
    ''' Appends "message -- N ms" to FileName in the temp folder, N being the time from StartTicks
    ''' to EndTicks, and returns EndTicks to time the next step from.
    ''' </summary>
    Public Function DebugPrint(ByVal FileName As String, ByVal Message As String, ByVal StartTicks As Long, ByVal EndTicks As Long) As Long
        If DebugMode Then
            File.AppendAllText(Path.Combine(Path.GetTempPath, FileName), Message & " -- " & ((EndTicks - StartTicks) \ TimeSpan.TicksPerMillisecond) & " ms" & Environment.NewLine)
        End If
        Return EndTicks
    End Function
End Module
