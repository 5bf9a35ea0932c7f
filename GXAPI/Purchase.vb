Imports PeldaLin

''' <summary>
''' A purchase of gold, silver, platinum or diamonds from a customer at the gold-exchange panel: one
''' row of GoldPurchases, with its items (GoldPurchaseItems) in Items. Every read and write goes
''' through the data helper passed to the constructor.
''' </summary>
Public Class Purchase
    Private data As PeldaLinHelper

    ''' <summary>A completed purchase has status 2; a voided one 99, as a voided transaction has.</summary>
    Public Enum StatusTypes
        Completed = 2
        Void = 99
    End Enum

    Private strUID As String = ""
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property PurchaseNo As Long
    Public Property CustomerID As String = ""
    Public Property LocationID As String = ""
    Public Property DrawerID As String = ""
    Public Property UserName As String = ""
    Public Property Status As StatusTypes = StatusTypes.Completed
    Public Property PurchaseDate As Date
    Public Property Items As PurchaseItem() = {}

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub

    ''' <summary>The payout: the sum of the items' values.</summary>
    Public ReadOnly Property Total() As Double
        Get
            Dim sum As Double = 0
            For Each item As PurchaseItem In Items
                sum += item.Value
            Next
            Return Math.Round(sum, 2)
        End Get
    End Property

    ''' <summary>Saves the purchase and its items under the next purchase number (1001 for the first).</summary>
    Public Sub AddNew()
        strUID = Guid.NewGuid.ToString
        If PurchaseDate = Date.MinValue Then PurchaseDate = Now
        Dim last As Object = data.ExecuteScalar(data.GetConnectionString, "SELECT MAX(PurchaseNo) FROM GoldPurchases", New Object() {})
        PurchaseNo = If(IsDBNull(last) OrElse last Is Nothing OrElse Val(last.ToString) = 0, 1000, CLng(Val(last.ToString))) + 1
        Run("INSERT INTO GoldPurchases (UID, PurchaseNo, CustomerID, LocationID, DrawerID, UserName, Status, PurchaseDate, Total) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)", _
            New Object() {strUID, PurchaseNo, CustomerID, LocationID, DrawerID, UserName, CInt(Status), PurchaseDate, Total})
        For Each item As PurchaseItem In Items
            Run("INSERT INTO GoldPurchaseItems (UID, PurchaseUID, Metal, Quantity, Description, Carats, Grams, Ounces, Diameter, Depth, DiamondType, Cut, Promotion, Value) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13)", _
                New Object() {Guid.NewGuid.ToString, strUID, item.Metal, item.Quantity, item.Description, item.Carats, item.Grams, item.Ounces, item.Diameter, item.Depth, item.DiamondType, item.Cut, item.Promotion, item.Value})
        Next
    End Sub

    Public Sub Void()
        Run("UPDATE GoldPurchases SET Status = @p0 WHERE UID = @p1", New Object() {CInt(StatusTypes.Void), strUID})
        Status = StatusTypes.Void
    End Sub

    ''' <summary>The purchase with this number and its items, or Nothing.</summary>
    Public Function GetPurchase(ByVal Number As Long) As Purchase
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM GoldPurchases WHERE PurchaseNo = @p0", New Object() {Number})
        If ds.Tables(0).Rows.Count = 0 Then Return Nothing
        Dim row As DataRow = ds.Tables(0).Rows(0)
        Dim p As New Purchase(data)
        p.strUID = row("UID").ToString
        p.PurchaseNo = CLng(row("PurchaseNo"))
        p.CustomerID = row("CustomerID").ToString
        p.LocationID = row("LocationID").ToString
        p.DrawerID = row("DrawerID").ToString
        p.UserName = row("UserName").ToString
        p.Status = CType(CInt(row("Status")), StatusTypes)
        p.PurchaseDate = CDate(row("PurchaseDate"))
        Dim items As DataSet = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM GoldPurchaseItems WHERE PurchaseUID = @p0", New Object() {p.strUID})
        Dim list As New List(Of PurchaseItem)
        For Each r As DataRow In items.Tables(0).Rows
            list.Add(New PurchaseItem With {.Metal = r("Metal").ToString, .Quantity = CInt(r("Quantity")), .Description = r("Description").ToString, _
                .Carats = r("Carats").ToString, .Grams = CDbl(r("Grams")), .Ounces = CDbl(r("Ounces")), .Diameter = r("Diameter").ToString, .Depth = r("Depth").ToString, _
                .DiamondType = r("DiamondType").ToString, .Cut = r("Cut").ToString, .Promotion = r("Promotion").ToString, .Value = CDbl(r("Value"))})
        Next
        p.Items = list.ToArray
        Return p
    End Function

    Private Sub Run(ByVal sql As String, ByVal values() As Object)
        If Not data.ExecuteNonQuery(data.GetConnectionString, sql, values) Then Throw data.LastDataError.GetException
    End Sub
End Class

''' <summary>One item of a purchase: its metal (Gold, Silver, Platinum or Diamond) and what the item tab describes.</summary>
Public Class PurchaseItem
    ''' <summary>Grams in a troy ounce, the unit metals are priced in.</summary>
    Public Const GramsPerTroyOunce As Double = 31.1034768

    Public Property Metal As String = ""
    Public Property Quantity As Integer = 1
    Public Property Description As String = ""
    Public Property Carats As String = ""
    Public Property Grams As Double
    Public Property Ounces As Double
    Public Property Diameter As String = ""
    Public Property Depth As String = ""
    Public Property DiamondType As String = ""
    Public Property Cut As String = ""
    Public Property Promotion As String = ""
    ''' <summary>What is paid for the item line (all its pieces).</summary>
    Public Property Value As Double
End Class
