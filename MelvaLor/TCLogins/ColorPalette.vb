' Defines an empty XML-serializable type that Image uses for its Palette property.
Namespace TCLogins
<Serializable()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/MelvaLorLogin")> _
<DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")> _
Public Class ColorPalette
End Class
End Namespace
