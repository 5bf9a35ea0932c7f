Partial Class ctlLoan

    ''' <summary>
    ''' Shows a loan rate or fee as it was typed: a percentage (a value holding "%") with the given
    ''' number of decimals, otherwise an amount in currency.
    ''' </summary>
    Private Function FormatCurrencyOrPercent(ByVal Value As Object, ByVal Decimals As Integer) As String
        Dim sValue As String = CStr(Value).Trim
        If sValue.Contains("%") Then Return Unformat(sValue.Replace("%", "")).ToString("N" & Decimals) & "%"
        Return Unformat(sValue).ToString("C2")
    End Function

End Class
