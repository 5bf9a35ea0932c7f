Partial Public Class Fee
    ''' <summary>A flat amount charged on top of the band's fee.</summary>
    Public Property AdditionalCharge As Double

    Private Sub SaveAdditionalCharge(ByVal FeeID As String, ByVal Amount As Double)
        UpdateRow(data, "Fees", "FeeID", FeeID, New String() {"AdditionalCharge"}, New Object() {Amount})
    End Sub
End Class
