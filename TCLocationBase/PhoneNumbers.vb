Imports System.Runtime.CompilerServices

''' <summary>
''' A location's Phone and Fax are kept as text; PhoneNumber reads that text as the number.
''' </summary>
Public Module PhoneNumbers
    <Extension()> Public Function PhoneNumber(ByVal Phone As String) As String
        Return Phone
    End Function
End Module
