Imports System.Data

Partial Public Class CustomerBanks

    ''' <summary>The company that writes the checks on this account, for a company customer.</summary>
    Public Property MakerID As String = ""

    Private Sub SaveMaker()
        UpdateRow(data, "CustBanks", "UID", strUID, New String() {"MakerID"}, New Object() {MakerID})
    End Sub

    Private Sub LoadMaker(ByVal row As DataRow)
        MakerID = Text(row, "MakerID")
    End Sub

    ''' <summary>
    ''' MakePermanent removes the row; otherwise it is the soft delete of Delete().
    ''' </summary>
    Public Sub Delete(ByVal MakePermanent As Boolean)
        If MakePermanent Then
            Run(data, "DELETE FROM CustBanks WHERE UID = @p0", New Object() {strUID})
        Else
            Delete()
        End If
    End Sub

    ''' <summary>
    ''' Makes an account that Delete marked inactive active again.
    ''' </summary>
    Public Sub UnDelete()
        Run(data, "UPDATE CustBanks SET Active = 1 WHERE UID = @p0", New Object() {strUID})
        BankType = BankTypes.ActiveOnly
    End Sub

End Class
