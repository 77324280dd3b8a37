' Text-only summary of a folder, filled by Folder.GenerateFolderProperties.
Namespace DranoTro.Components
<Serializable()> Public Class FolderProperties
    Public FolderName As String
    Public FolderPath As String
    Public FolderType As String
    Public FolderCreated As String
    Public FolderWorkOrders As String
End Class
End Namespace
