''' <summary>
''' Shows the program's name, edition, version, copyright and maker from the assembly
''' information.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Text = "About " & My.Application.Info.ProductName
            lblProductName.Text = My.Application.Info.ProductName
            If MelvaLorVersion = MelvaLorVersions.Lite Then lblProductName.Text &= " Lite"
            lblVersion.Text = "Version " & My.Application.Info.Version.ToString
            lblCopyright.Text = My.Application.Info.Copyright
            lblCompanyName.Text = My.Application.Info.CompanyName
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

End Class
