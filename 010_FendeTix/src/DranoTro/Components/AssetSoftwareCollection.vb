' Wraps ObjectBaseCollection as an AssetSoftware list whose default indexer casts each read item
' back to AssetSoftware.
Namespace DranoTro.Components
<Serializable()> _
Public Class AssetSoftwareCollection
    Inherits ObjectBaseCollection
    Public Sub New()
        MyBase.New()
    End Sub
    Default Public Overloads Property Item(ByVal Index As Integer) As AssetSoftware
        Get
            ' Hands the base getter the AssetSoftware type, then casts its result.
            Return CType(MyBase.Item(Index, GetType(AssetSoftware)), AssetSoftware)
        End Get
        Set(ByVal value As AssetSoftware)
            MyBase.Item(Index) = value
        End Set
    End Property

End Class
End Namespace
