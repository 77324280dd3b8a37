' Serializable folder header: its path, parent path, type, and its read, write, modify, delete and
' list permissions, which all default to allowed.
Namespace DranoTro.Components
<Serializable()> _
Public Class FolderHeader
    Public Folder_Path As String
    Public Folder_ParentPath As String
    Public Folder_RequestResponse As TheRequestResponse = TheRequestResponse.True
    Public Folder_Read As Boolean = True
    Public Folder_Write As Boolean = True
    Public Folder_Modify As Boolean = True
    Public Folder_Delete As Boolean = True
    Public Folder_ListContents As Boolean = True
    Public Folder_Type As TheFolderType = TheFolderType.Folder
End Class
End Namespace
