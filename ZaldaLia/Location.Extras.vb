Imports System.Data

Partial Public Class Location
    ''' <summary>The store's tax id and transmitter control code for FinCEN's electronic filing.</summary>
    Public Property FinCENTIN As String = ""
    Public Property FinCENTCC As String = ""
    ''' <summary>The licence's extra parameters (the encrypted expiry date of a demo or rental).</summary>
    Public Property AddParams As String = ""
    ''' <summary>The edition the store is licensed for: 0 the full edition, 1 Lite.</summary>
    Public Property MelvaLorVersion As Integer
    ''' <summary>Check21 batches are built but not sent.</summary>
    Public Property Check21TestMode As Boolean

    ''' <summary>Reads the columns that the location's older statements leave out.</summary>
    Friend Sub ReadExtras(ByVal row As DataRow)
        FinCENTIN = row("FinCENTIN").ToString
        FinCENTCC = row("FinCENTCC").ToString
        AddParams = row("AddParams").ToString
        MelvaLorVersion = CInt(row("MelvaLorVersion"))
        Check21TestMode = CBool(row("Check21TestMode"))
    End Sub

    ''' <summary>Writes the columns that the location's older statements leave out.</summary>
    Friend Sub SaveExtras()
        data.ExecuteNonQuery(data.GetConnectionString, _
            "UPDATE Location SET FinCENTIN = @p0, FinCENTCC = @p1, AddParams = @p2, MelvaLorVersion = @p3, Check21TestMode = @p4 WHERE LocationID = @p5", _
            New Object() {FinCENTIN, FinCENTCC, AddParams, MelvaLorVersion, Check21TestMode, UID})
    End Sub
End Class
