''' <summary>
''' Error dialog whose DialogResult tells the caller how to proceed: Cancel when the continue button
''' shows the translated "Close Program" caption, otherwise OK, including when the user closes the
''' window. On load it collapses to minimum height and turns the error text into search terms for a
''' knowledgebase link that the link label and btnCheckOnline both open through
''' mdlMain.LaunchBrowser.
''' </summary>
Public Class frmNewError
    Private Sub frmNewError_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only user-initiated closes are mapped to OK; other close reasons leave DialogResult as
        ' it was.
        If e.CloseReason = CloseReason.UserClosing Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        If btnContinue.Text = mdlMain.TranslateText("Close Program") Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub btnDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        ' The caption doubles as the expanded/collapsed state, so it must always be set through
        ' TranslateText for this comparison to match.
        If btnDetails.Text = mdlMain.TranslateText("Show Details") Then
            Me.Height = Me.MaximumSize.Height
            btnDetails.Text = mdlMain.TranslateText("Hide Details")
        Else
            Me.Height = Me.MinimumSize.Height
            btnDetails.Text = mdlMain.TranslateText("Show Details")
        End If

    End Sub

    Private Sub frmNewError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If IsNothing(mdlMain.StoreLocation) Then chkSendError.Visible = False
        Me.Height = Me.MinimumSize.Height

        Dim strOnlineURL As String

        ' The error text is read once here, so lblError must be filled in before the form loads.
        ' Dots and commas become spaces before spaces become %20, so they end up encoded too; e.g.
        ' "Bad (x). y" becomes "Bad%20x%20%20y" before rp, truncation and lower-casing.
        Dim cleaneduperror As String = lblError.Text
        cleaneduperror = cleaneduperror.Replace(".", " ")
        cleaneduperror = cleaneduperror.Replace(",", " ")
        cleaneduperror = cleaneduperror.Replace(" ", "%20")
        cleaneduperror = cleaneduperror.Replace("--", "")
        cleaneduperror = cleaneduperror.Replace(">", "")
        cleaneduperror = cleaneduperror.Replace("'", "")
        cleaneduperror = cleaneduperror.Replace(">", "")
        cleaneduperror = cleaneduperror.Replace(vbCr, "%20")
        cleaneduperror = cleaneduperror.Replace(vbLf, "%20")
        cleaneduperror = cleaneduperror.Replace("(", "")
        cleaneduperror = cleaneduperror.Replace(")", "")
        cleaneduperror = mdlMain.rp(cleaneduperror)
        cleaneduperror = Strings.Left(cleaneduperror, 1500)
        ' Link 0 spans the whole caption; btnCheckOnline_Click reads its LinkData, so it depends
        ' on this having run.
        lnkCheckOnline.Links.Add(0, lnkCheckOnline.Text.Length)
        strOnlineURL = "http://www.support.example/Support/Knowledgebase.aspx?productid=" & 16533 & "&terms=" & cleaneduperror.ToLower
        lnkCheckOnline.Links(0).LinkData = strOnlineURL
        lnkCheckOnline.Tag = strOnlineURL

    End Sub

    Private Sub lnkCheckOnline_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCheckOnline.LinkClicked

        mdlMain.LaunchBrowser(CStr(e.Link.LinkData))

    End Sub

    Private Sub btnCheckOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckOnline.Click

        mdlMain.LaunchBrowser(CStr(lnkCheckOnline.Links(0).LinkData))

    End Sub

    Private Sub btnOnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOnlineHelp.Click

        mdlMain.LaunchBrowser("http://www.support.example/Support/UserForums.aspx")

    End Sub
End Class
