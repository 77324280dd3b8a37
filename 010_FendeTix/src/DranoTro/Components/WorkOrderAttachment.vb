' Serializable attached file: its name, extension, path, identifier, who attached it and its raw
' bytes, which XmlSerializer writes as base64 text.
Namespace DranoTro.Components
<Serializable()> _
Public Class WorkOrderAttachment
    Public AttachmentExtension As String
    Public AttachmentFileName As String
    Public AttachmentGUID As String
    Public AttachmentFilePath As String
    Public AttachmentAttachedBy As String
    Public AttachmentBytes() As Byte
End Class
End Namespace
