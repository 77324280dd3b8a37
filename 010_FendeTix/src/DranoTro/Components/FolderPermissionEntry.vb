' A permission record for one user or other object type; every right defaults to granted and User
' defaults to empty text.
Namespace DranoTro.Components
<Serializable()> Public Class FolderPermissionEntry
    Public Type As TheObjectType = TheObjectType.User
    Public ViewInHierarchy As Boolean = True
    Public User As String = ""
    Public Read As Boolean = True
    Public Write As Boolean = True
    Public Modify As Boolean = True
    Public Delete As Boolean = True
    Public ListContents As Boolean = True
End Class
End Namespace
