Imports PeldaLin

''' <summary>
''' A check recorded for the check-verification service: a bad check or one to look up.
''' </summary>
<Serializable()> Public Class CheckRecord
    Private data As PeldaLinHelper

    Public Sub New(ByVal DataObject As PeldaLinHelper)
        data = DataObject
    End Sub
End Class
