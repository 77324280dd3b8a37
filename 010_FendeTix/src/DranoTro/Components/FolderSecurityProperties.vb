' Plain data holder for a folder's security settings: per-right flags, the restriction flag, a
' list of permission entries, and a type defaulting to Folder.
Namespace DranoTro.Components
<Serializable()> <Xml.Serialization.XmlInclude(GetType(FolderPermissionEntry))> Public Class FolderSecurityProperties
#Region "Properties"

    Public Folder_Read As Boolean
    Public Folder_Write As Boolean
    Public Folder_Modify As Boolean
    Public Folder_Delete As Boolean
    Public Folder_ListContents As Boolean

    Public FolderIsRestricted As Boolean = False

    Public FolderPermissionEntries As New ArrayList

    Public Folder_Type As TheFolderType = TheFolderType.Folder


#End Region

End Class
End Namespace
