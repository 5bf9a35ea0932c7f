' Carries an error as a byte payload and a message; the XmlElement attribute makes XmlSerializer
' write Data as base64 text.
Imports System.Xml.Serialization

Namespace TCLogins
<Serializable()> _
<XmlType([Namespace]:="http://service.example/MelvaLorLogin")> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class DataError
    <XmlElement(DataType:="base64Binary")> _
    Public Property Data As Byte()
    Public Property Message As String

End Class
End Namespace
