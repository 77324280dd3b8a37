' Provides index access to a base collection typed as AssetProcessor, handing
' GetType(AssetProcessor) to the base on reads.
Namespace DranoTro.Components
<Serializable()> _
Public Class AssetProcessorCollection
    Inherits ObjectBaseCollection
    Public Sub New()
        MyBase.New()
    End Sub
    Default Public Overloads Property Item(ByVal Index As Integer) As AssetProcessor
        Get
            Return CType(MyBase.Item(Index, GetType(AssetProcessor)), AssetProcessor)
        End Get
        Set(ByVal value As AssetProcessor)
            ' Unlike the getter, the write uses the plain base indexer and passes no element type.
            MyBase.Item(Index) = value
        End Set
    End Property

End Class
End Namespace
