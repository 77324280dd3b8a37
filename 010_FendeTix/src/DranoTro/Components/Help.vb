' Serializable help contents: a HelpStructure holds a list of HelpDocument entries, each with a
' name, a link and content text. XmlInclude lets XmlSerializer handle the documents in that
' untyped list.
Namespace DranoTro.Components
<Serializable(), _
Xml.Serialization.XmlInclude(GetType(HelpDocument))> _
Public Class HelpStructure
    ''' <summary>
    ''' Bracketed because Structure is a VB keyword.
    ''' </summary>
    Public [Structure] As ArrayList
    Sub New()
        Me.Structure = New ArrayList
    End Sub
End Class
<Serializable()> _
Public Class HelpDocument
    Public DocumentName As String
    Public DocumentLink As String
    Public DocumentContent As String
End Class
End Namespace
