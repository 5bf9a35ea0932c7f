Imports System.Data
Imports System.Data.SqlClient

Partial Public Class PeldaLinHelper

    ''' <summary>
    ''' Runs a query whose values stand in its text as @p0, @p1, ... and are given, in that order, in
    ''' Parameters.
    ''' </summary>
    Public Function ExecuteDataset(ByVal connstr As String, ByVal sql As String, ByVal Parameters() As Object) As DataSet
        Using cn As New SqlConnection(connstr), cmd As New SqlCommand(sql, cn)
            cmd.CommandTimeout = intCommandTimeOut
            For i As Integer = 0 To Parameters.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(Parameters(i), DBNull.Value))
            Next
            Dim ds As New DataSet("DefaultDataSetName")
            Using da As New SqlDataAdapter(cmd)
                da.Fill(ds, "Default")
            End Using
            Return ds
        End Using
    End Function

End Class
