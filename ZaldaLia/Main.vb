''' <summary>
''' Builds one SQL WHERE-clause fragment from a field name and a filter value that may start with an
''' operator character. A leading !, &lt; or &gt; picks the comparison and is stripped, the rest is
''' quote-escaped by rq, and the DataType chooses the format: dates become whole-day ranges, numbers
''' a plain comparison, strings a LIKE pattern and booleans a 0/1 match. Every non-empty fragment
''' ends in ' AND ', so joined fragments leave a trailing AND to remove. An empty filter returns
''' Nothing, while a zero number or an emptied value returns an empty string.
''' </summary>
Module Main


#Region "BuildSQLStatement"
    ''' <summary>
    ''' Chooses which formatting branch BuildSQLStatement takes for the value.
    ''' </summary>
    Public Enum DataType
        oNumber = 0
        oString = 1
        oDateTime = 2
        oBoolean = 3
    End Enum

    '<summary>
    'BuildSQLStatement
    'Works with all datatypes
    'Short-method uses non-strict standards for comparing values (Short form)
    '</summary>
    Public Function BuildSQLStatement(ByVal FieldName As String, ByVal oProperty As String, ByVal DataType As DataType) As String
        ' The short form passes ExactMatch as False, so strings match as prefixes with a trailing
        ' %.
        Return BuildSQLStatement(FieldName, oProperty, DataType, False)
    End Function

    Public Function BuildSQLStatement(ByVal FieldName As String, ByVal oProperty As String, ByVal DataType As DataType, ByVal ExactMatch As Boolean) As String
        Dim strCompare As String
        Dim strLike As String
        Dim oSQL As String
        'Check for empty string before all else
        'IMPORTANT FOR DB

        If oProperty = "" Then Return Nothing

        ' Quotes are doubled before the operator check, so the escaped text is what gets sliced;
        ' e.g. !O'Br becomes !O''Br and then O''Br.
        oProperty = rq(oProperty)

        oSQL = ""
        strLike = "LIKE"
        strCompare = "="
        'Example string '!102'
        Dim strFirstChar As String
        'Create Where Clause based on Value
        'Get the first char of the string
        strFirstChar = oProperty.Substring(0, 1)

        ' Only one leading character is examined; e.g. '!102' gives <> and NOT LIKE with 102, '<5'
        ' gives < with 5, and any other first character keeps = and LIKE.
        If strFirstChar = "!" Then
            strCompare = "<>"
            strLike = "NOT LIKE"
            'Trim off the first char
            oProperty = oProperty.Substring(1)

        ElseIf strFirstChar = "<" Then
            strCompare = "<"
            'Trim first char
            oProperty = oProperty.Substring(1)

        ElseIf strFirstChar = ">" Then
            strCompare = ">"
            'Trim first char
            oProperty = oProperty.Substring(1)
        End If


        Select Case DataType
            Case Main.DataType.oDateTime
                ' CDate throws if the text is not a date, and comparing with Nothing skips the
                ' default DateTime.
                If oProperty <> "" AndAlso CDate(oProperty) <> Nothing Then
                    'Date is set and not default
                    If strCompare = "<>" Then
                        ' The day is widened by appending times to the raw text; e.g. 1/5/2010
                        ' gives BETWEEN '1/5/2010 12:00:00 AM' AND '1/5/2010 11:59:59 PM', while <
                        ' tests against the day's start and > against its end, so the day itself
                        ' is excluded.
                        oSQL = FieldName & " NOT BETWEEN '" & oProperty & " 12:00:00 AM' AND '" & oProperty & " 11:59:59 PM' AND "
                    ElseIf strCompare = "<" Then
                        oSQL = FieldName & " < '" & oProperty & " 12:00:00 AM' AND "
                    ElseIf strCompare = ">" Then
                        oSQL = FieldName & " > '" & oProperty & " 11:59:59 PM' AND "
                    Else
                        oSQL = FieldName & " BETWEEN '" & oProperty & " 12:00:00 AM' AND '" & oProperty & " 11:59:59 PM' AND "
                    End If
                End If

            Case Main.DataType.oNumber
                ' Zero counts as no filter: '>0' yields an empty string, while '>10' gives 'Field
                ' > 10 AND '.
                If oProperty <> "" AndAlso CDbl(oProperty) <> 0 Then

                    oSQL = FieldName & " " & strCompare & " " & oProperty & " AND "


                End If

            Case Main.DataType.oString

                If oProperty <> "" Then
                    ' Without the trailing %, the text is still a LIKE pattern, so any % or _ it
                    ' contains still acts as a wildcard.
                    If ExactMatch = True Then
                        oSQL = FieldName & " " & strLike & " '" & oProperty & "' AND "
                    Else
                        oSQL = FieldName & " " & strLike & " '" & oProperty & "%' AND "
                    End If

                End If
            Case Main.DataType.oBoolean

                ' Only ! changes strLike, so < and > fall back to LIKE here; e.g. 'true' gives
                ' 'Field LIKE 1 AND ' and '!false' gives 'Field NOT LIKE 0 AND '.
                oSQL = FieldName & " " & strLike & " " & Convert.ToInt32(Convert.ToBoolean(oProperty)) & " AND "

        End Select
        Return oSQL
    End Function

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal; the other classes
    ''' pass stored text through this before building queries.
    ''' </summary>
    Public Function rq(ByVal strString As String) As String
        Return Replace(strString, "'", "''")
    End Function

#End Region
End Module
