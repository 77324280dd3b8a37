' Serializable tip data: each Tip has a number, an application type and its text, and Tips holds a
' list that is created with the object.
Namespace DranoTro.Components
<Serializable(), _
Xml.Serialization.XmlInclude(GetType(Tip))> _
Public Class Tips
    Public d As New ArrayList
End Class
<Serializable()> _
Public Class Tip
    Public TipID As Integer
    Public TipApplicationType As TheApplicationType
    Public TipContents As String
End Class
End Namespace
