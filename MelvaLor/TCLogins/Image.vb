' Declares an abstract serializable base with a Tag and a Palette; it derives from this
' namespace's MarshalByRefObject, not the System class.
Namespace TCLogins

<Serializable()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")> _
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://service.example/MelvaLorLogin")> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<DebuggerStepThrough()> _
Public MustInherit Class Image : Inherits MarshalByRefObject

    Public Property Tag As Object
    Public Property Palette As ColorPalette


End Class

End Namespace
