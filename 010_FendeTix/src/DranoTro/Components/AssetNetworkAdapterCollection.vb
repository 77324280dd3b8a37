' Exposes a base collection as AssetNetworkAdapter items by index, sending the element type with
' each read but not with writes.
Namespace DranoTro.Components
<Serializable()> _
Public Class AssetNetworkAdapterCollection
    Inherits ObjectBaseCollection
    Public Sub New()
        MyBase.New()
    End Sub
    Default Public Overloads Property Item(ByVal Index As Integer) As AssetNetworkAdapter
        Get
            Return CType(MyBase.Item(Index, GetType(AssetNetworkAdapter)), AssetNetworkAdapter)
        End Get
        Set(ByVal value As AssetNetworkAdapter)
            ' Stores through the untyped base indexer, so no element type is passed to the base on
            ' this path.
            MyBase.Item(Index) = value
        End Set
    End Property

End Class
End Namespace
