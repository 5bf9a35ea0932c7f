''' <summary>
''' Shows a piece of HTML, such as the receipt notes, in a browser control.
''' </summary>
Public Class frmWeb

    Public Sub SetHTML(ByVal HTML As String)
        WebBrowser1.DocumentText = HTML
    End Sub

End Class
