Partial Class frmRegister

    ''' <summary>The text with every character that is not an ASCII letter or digit dropped.</summary>
    Private Function RemoveNonAlphaNumericChars(ByVal strString As String) As String
        Dim j As String = ""
        For Each c As Char In strString
            If (c >= "0"c AndAlso c <= "9"c) OrElse (c >= "A"c AndAlso c <= "Z"c) OrElse (c >= "a"c AndAlso c <= "z"c) Then j &= c
        Next
        Return j
    End Function

End Class
