' Holds a folder's permission entries. The overloads that take a parent folder change the list,
' then write the whole collection back into that folder's serialized permission field so the
' change is stored.
Namespace DranoTro.Components
<Serializable()> <Xml.Serialization.XmlInclude(GetType(FolderPermissionEntry))> Public Class FolderPermissionEntryCollection : Inherits ArrayList


    Public Overloads Function Add(ByVal FolderPermissionEntry As FolderPermissionEntry, ByVal Parent As Folder) As Integer
        Dim ReturnResult As Integer = Add(FolderPermissionEntry)
        Parent.FolderPermissionEntries = Me
        Return ReturnResult
    End Function

    Public Overloads Function Clear(ByVal Parent As Folder)
        MyBase.Clear()
        Parent.FolderPermissionEntries = Me
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the entries whose Type equals ObjectType; if iteration fails, for example because an
    ''' item is not a FolderPermissionEntry, the unfiltered collection itself is returned.
    ''' </summary>
    Public Function GenerateFolderPermissionEntries(ByVal ObjectType As TheObjectType) As ArrayList
        Try
            Dim GeneratedCollection As New ArrayList
            Dim PermissionEntry As FolderPermissionEntry
            For Each PermissionEntry In Me
                If PermissionEntry.Type = ObjectType Then
                    GeneratedCollection.Add(PermissionEntry)
                End If
            Next
            Return GeneratedCollection
        Catch ex As Exception
            Return Me
        End Try

    End Function

End Class
End Namespace
