' Declares an empty abstract base whose XmlInclude lets XmlSerializer accept an Image wherever
' this base type is declared.
Namespace TCLogins
<Serializable()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlIncludeAttribute(GetType(Image))> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/MelvaLorLogin")> _
<DebuggerStepThrough()> _
Public MustInherit Class MarshalByRefObject
End Class
End Namespace
