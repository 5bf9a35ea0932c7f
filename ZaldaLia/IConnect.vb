''' <summary>
''' Declares an empty public class; it has no fields, properties or methods.
''' </summary>
Public Class IConnect
End Class
