''' <summary>
''' Tooltips shown as balloons, as the customer screen's TT holds them.
''' </summary>
Public Class BalloonToolTips
    Inherits ToolTip

    Public Sub New()
        IsBalloon = True
    End Sub
End Class
