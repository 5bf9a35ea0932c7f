''' <summary>
''' Holds one transaction line as plain stored values: description, quantity, unit price, total and
''' a tax flag, plus the item code and code list inherited from TransactionItemList. Total is set
''' and returned as given, so it does not follow from Quantity and Price unless the caller computes
''' and assigns it. No setter validates or checks its value.
''' </summary>
Public Class TransactionDetails
    Inherits TransactionItemList
    Private strDesc As String
    Private intQty As Integer
    Private dblPrice As Double
    Private dblTotal As Double
    Private bTax As Boolean

    Public Property Description() As String
        Get
            Return strDesc
        End Get
        Set(ByVal value As String)
            strDesc = value
        End Set
    End Property

    Public Property Quantity() As Integer
        Get
            Return intQty
        End Get
        Set(ByVal value As Integer)
            intQty = value
        End Set
    End Property

    Public Property Price() As Double
        Get
            Return dblPrice
        End Get
        Set(ByVal value As Double)
            dblPrice = value
        End Set
    End Property

    Public Property Total() As Double
        Get
            Return dblTotal
        End Get
        Set(ByVal value As Double)
            dblTotal = value
        End Set
    End Property

    Public Property Tax() As Boolean
        Get
            Return bTax
        End Get
        Set(ByVal value As Boolean)
            bTax = value
        End Set
    End Property

End Class
