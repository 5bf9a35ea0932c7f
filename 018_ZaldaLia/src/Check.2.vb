Partial Public Class Check
    ''' <summary>The check's date: the day it was taken in.</summary>
    Public ReadOnly Property CheckDate() As Date
        Get
            Return TransDate
        End Get
    End Property
End Class
