''' <summary>
''' Keeps a settable item code and offers the list of item codes to choose from. Each read of
''' ItemCodes runs a new query on the ItemCodes table. It adds a blank row and an "&lt;Add New
''' Item&gt;" row to the result, then returns a view of that table sorted by ItemCode.
''' </summary>
Public Class TransactionItemList
    Private strItemCode As String

    Public Property ItemCode() As String
        Get
            Return strItemCode
        End Get
        Set(ByVal value As String)
            strItemCode = value
        End Set
    End Property

    ReadOnly Property ItemCodes() As DataView

        Get
            Dim dataHelper As New PeldaLin.PeldaLinHelper
            dataHelper.LoginInfo = mdlMain.GetDataLogin

            Dim dsInvoiceCode As DataSet
            dsInvoiceCode = dataHelper.ExecuteDataset(dataHelper.GetConnectionString(), "SELECT ItemCode FROM ItemCodes")

            dsInvoiceCode.Tables(0).Rows.Add(New Object() {""})
            dsInvoiceCode.Tables(0).Rows.Add(New Object() {"<Add New Item>"})

            Dim dvInvoiceCodes As New DataView
            dvInvoiceCodes.Table = dsInvoiceCode.Tables(0)
            dvInvoiceCodes.Sort = "ItemCode"

            Return dvInvoiceCodes

        End Get

    End Property

End Class
