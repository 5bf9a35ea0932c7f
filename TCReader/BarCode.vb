Imports System.Text.RegularExpressions

''' <summary>
''' A driver's licence or ID card read from its PDF417 barcode. It carries the fields of MagInfo
''' under the same names, so the forms fill a customer from either read; RawMAG holds the raw
''' barcode text.
''' </summary>
Public Structure BarCodeInfo
    Public ReadStatus As ReadStatus
    Public RawMAG As String
    Public FirstName As String
    Public LastName As String
    Public MiddleName As String
    Public Address As String
    Public City As String
    Public State As String
    Public ZipCode As String
    Public IDNumber As String
    Public ExpirationDate As DateTime
    Public BirthDay As DateTime
    Public Heigth As String
    Public Sex As Sexes
End Structure

Partial Public Class TCReader
    ''' <summary>
    ''' Parses the AAMVA text of a licence barcode: one element a line, each a three-letter code
    ''' and its value (DCS last name, DAC/DCT first, DAD middle, DAG street, DAI city, DAJ state,
    ''' DAK zip, DAQ licence number, DBA expiry, DBB birth date, DBC sex, DAU height). The first
    ''' element follows the "DL" subfile mark on the header line. A read is good when it holds a
    ''' licence number and a last name.
    ''' </summary>
    Public Function ParseBarCodeString(ByVal strBarCode As String) As BarCodeInfo
        Dim info As New BarCodeInfo
        info.ReadStatus = ReadStatus.BadRead
        info.RawMAG = strBarCode
        info.ExpirationDate = #1/1/9999#
        info.BirthDay = #1/1/9999#
        If strBarCode Is Nothing Then Return info

        Dim fields As New Dictionary(Of String, String)
        For Each line As String In strBarCode.Split(New Char() {ChrW(10), ChrW(13), ChrW(30)}, StringSplitOptions.RemoveEmptyEntries)
            Dim m As Match = Regex.Match(line, "(?:^|DL)(D[A-Z]{2})(.*)$")
            If m.Success AndAlso Not fields.ContainsKey(m.Groups(1).Value) Then fields(m.Groups(1).Value) = m.Groups(2).Value.Trim
        Next

        Dim names() As String = {}
        If fields.ContainsKey("DAA") Then names = fields("DAA").Split(","c)
        info.LastName = Field(fields, "DCS", If(names.Length > 0, names(0), ""))
        Dim given As String = Field(fields, "DAC", Field(fields, "DCT", If(names.Length > 1, names(1), "")))
        Dim givenParts() As String = given.Split(New Char() {","c, " "c}, StringSplitOptions.RemoveEmptyEntries)
        info.FirstName = If(givenParts.Length > 0, givenParts(0), "")
        info.MiddleName = Field(fields, "DAD", If(givenParts.Length > 1, givenParts(1), If(names.Length > 2, names(2), "")))
        info.Address = Field(fields, "DAG", "")
        info.City = Field(fields, "DAI", "")
        info.State = Field(fields, "DAJ", "")
        Dim zip As String = Field(fields, "DAK", "").Replace("-", "").Trim
        info.ZipCode = If(zip.Length >= 9 AndAlso zip.Substring(5, 4) <> "0000", zip.Substring(0, 5) & "-" & zip.Substring(5, 4), Left(zip, 5))
        info.IDNumber = Field(fields, "DAQ", "")
        info.ExpirationDate = BarCodeDate(Field(fields, "DBA", ""))
        info.BirthDay = BarCodeDate(Field(fields, "DBB", ""))
        info.Heigth = Field(fields, "DAU", "")
        Select Case Field(fields, "DBC", "").ToUpper
            Case "1", "M" : info.Sex = Sexes.Male
            Case "2", "F" : info.Sex = Sexes.Female
        End Select

        If info.IDNumber <> "" And info.LastName <> "" Then info.ReadStatus = ReadStatus.GoodRead
        Return info
    End Function

    Private Shared Function Field(ByVal fields As Dictionary(Of String, String), ByVal code As String, ByVal fallback As String) As String
        If fields.ContainsKey(code) AndAlso fields(code) <> "" Then Return fields(code)
        Return fallback.Trim
    End Function

    ''' <summary>
    ''' US cards write dates MMDDYYYY, older and Canadian cards YYYYMMDD; anything else gives
    ''' 1/1/9999, as a swipe with no date does.
    ''' </summary>
    Private Shared Function BarCodeDate(ByVal value As String) As DateTime
        If value.Length = 8 AndAlso IsNumeric(value) Then
            Try
                If CInt(value.Substring(0, 4)) > 1231 Then
                    Return New DateTime(CInt(value.Substring(0, 4)), CInt(value.Substring(4, 2)), CInt(value.Substring(6, 2)))
                End If
                Return New DateTime(CInt(value.Substring(4, 4)), CInt(value.Substring(0, 2)), CInt(value.Substring(2, 2)))
            Catch ex As ArgumentOutOfRangeException
            End Try
        End If
        Return #1/1/9999#
    End Function
End Class
