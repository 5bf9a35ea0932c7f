Partial Public Class Location
    ''' <summary>The store's tax id and transmitter control code for FinCEN's electronic filing.</summary>
    Public Property FinCENTIN As String = ""
    Public Property FinCENTCC As String = ""
End Class
