Imports System.Data
Imports PeldaLin

''' <summary>
''' A bank that checks are drawn on, by its routing number. Rows of the Banks table.
''' </summary>
<Serializable()> Public Class Bank
    Private data As PeldaLinHelper

    Private strUID As String
    Public ReadOnly Property UID() As String
        Get
            Return strUID
        End Get
    End Property
    Public Property RoutingNo As String = ""
    Public Property BankName As String = ""

    Public Function GetBank(ByVal UID As String) As Bank
        Dim ds As DataSet = data.ExecuteDataset(data.GetConnectionString, "SELECT * FROM Banks WHERE BankID = @p0", New Object() {UID})
        If ds.Tables(0).Rows.Count = 0 Then Throw New ApplicationException("Bank does not exist!")
        Dim b As New Bank(data)
        b.strUID = ds.Tables(0).Rows(0)("BankID").ToString
        b.RoutingNo = ds.Tables(0).Rows(0)("RoutingNo").ToString
        b.BankName = ds.Tables(0).Rows(0)("BankName").ToString
        Return b
    End Function

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
