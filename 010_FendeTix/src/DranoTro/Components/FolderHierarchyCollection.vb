' An ArrayList of sub-folders used by Folder.Folders, with a typed Add for Folder items and a
' read-only index accessor.
Namespace DranoTro.Components
<Serializable()> Public Class FolderHierarchyCollection : Inherits ArrayList

#Region "Properties"

    Default Public Overloads ReadOnly Property Item(ByVal Index As Integer) As Object
        Get
            Return MyBase.Item(Index)
        End Get

    End Property

#End Region

#Region "Methods"

    Public Overloads Function Add(ByVal Folder As Folder) As Integer
        Return MyBase.Add(Folder)
    End Function

#End Region

End Class
End Namespace
