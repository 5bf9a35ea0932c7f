''' <summary>The main window's gold-exchange and point-of-sale entries: Buy Gold, New Sale, the product list and the gold statistics.</summary>
Partial Class frmFastCash

    Private Sub mnuNewSale_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewSale.Click
        Try
            ShowXObject(frmMiniPOS)
            frmMiniPOS.ClearAllSales()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub mnuGold_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGold.Click
        Try
            ' The module's bump code gates it, however the click is raised (the start-up screen raises it too).
            If Not CheckSystemAccess(32768) Then Exit Sub
            ShowXObject(frmGold)
            frmGold.ClearAllSales()
            frmGold.txtFirstName.Focus()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>Opens the product list; the sale panels then sell from the list as it was left.</summary>
    Private Sub mnuProductList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuProductList.Click
        Try
            Using products As New frmProductList
                products.ShowDialog(Me)
            End Using
            frmMiniPOS.ResetProductList()
            frmMicroPOS.ResetProductList()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub btnGoldStats_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGoldStats.Click
        SetGoldStats()
    End Sub

    ''' <summary>
    ''' Fills the gold panel with today's purchases at this store that are not void: their number,
    ''' their payout and the grams of gold, silver and platinum bought. Non-administrators see their own.
    ''' </summary>
    Public Sub SetGoldStats()
        Try
            Dim sWhere As String = " FROM GoldPurchases WHERE LocationID = @p0 AND Status <> 99 AND PurchaseDate >= @p1 AND PurchaseDate < @p2"
            If UserSecurity.UserType <> ZaldaLia.UserSecurity.UserTypes.Admin Then sWhere &= " AND UserName = @p3"
            Dim values() As Object = {StoreLocation.UID, Today, Today.AddDays(1), UserSecurity.UserName, ""}
            txtTotalTransactions.Text = ConvertToNumeric(DataObject.ExecuteScalar(DataObject.GetConnectionString, "SELECT COUNT(*)" & sWhere, values).ToString)
            txtTotalling.Text = ConvertCurrencyHelper(DataObject.ExecuteScalar(DataObject.GetConnectionString, "SELECT SUM(Total)" & sWhere, values).ToString)
            Dim grams As String = "SELECT SUM(Grams * Quantity) FROM GoldPurchaseItems WHERE Metal = @p4 AND PurchaseUID IN (SELECT UID" & sWhere & ")"
            For Each metal As TextBox In New TextBox() {txtTotalGold, txtTotalSilver, txtTotalPlatinum}
                values(4) = metal.Name.Substring(8)
                Dim sum As Object = DataObject.ExecuteScalar(DataObject.GetConnectionString, grams, values)
                metal.Text = Val(sum.ToString).ToString("0.0") & " g"
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub
End Class
