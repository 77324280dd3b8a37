' Serializable activity log: each LogEntry records an operation, a user, a time and a file path,
' and Log keeps the entries in one list.
Namespace DranoTro.Components
<Serializable()> _
Public Class LogEntry
    Public Operation As String
    Public User As String
    Public DateTime As DateTime
    Public FilePath As String
End Class
''' <summary>
''' XmlInclude lets XmlSerializer handle the LogEntry objects in the untyped list.
''' </summary>
<Serializable(), _
Xml.Serialization.XmlInclude(GetType(LogEntry))> _
Public Class Log
    Public LogEntries As New ArrayList
End Class
End Namespace
