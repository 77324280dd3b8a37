' Serializable container that bundles a list of records with a description, password fields and
' date strings. The XmlInclude attributes let XmlSerializer write and read ExceptionItem,
' LogEntry, WorkOrder and User objects held in the untyped Archive_Data list.
Namespace DranoTro.Components
<Serializable(), _
Xml.Serialization.XmlInclude(GetType(ExceptionItem)), _
Xml.Serialization.XmlInclude(GetType(LogEntry)), _
Xml.Serialization.XmlInclude(GetType(WorkOrder)), _
Xml.Serialization.XmlInclude(GetType(User))> _
Public Class Archive
    Public Archive_Description As String
    Public Archive_Password As String
    Public Archive_Data As ArrayList
    Public Archive_DateModified As String
    Public Archive_DateCreated As String
    Public Archive_PasswordProtected As Boolean = False
    Sub New()
        ' Starts with an empty list, so items can be added right after construction.
        Me.Archive_Data = New ArrayList
    End Sub
End Class
End Namespace
