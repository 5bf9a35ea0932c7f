''' <summary>
''' The MDI parent of the "fixed" form style: with that style, screens open as its children
''' instead of as dialogs (e.g. frm.MdiParent = mdiMain: frm.Show()). It shows itself when the
''' first child arrives, so a child never opens inside a hidden parent.
''' </summary>
Public Class mdiMain

    Private Sub mdiMain_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded
        ' IsMdiContainer adds the MdiClient that holds the children.
        If TypeOf e.Control Is MdiClient Then AddHandler e.Control.ControlAdded, AddressOf MdiClient_ControlAdded
    End Sub

    Private Sub MdiClient_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs)
        If Not Me.Visible Then Me.Show()
    End Sub

End Class
