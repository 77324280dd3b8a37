' Wraps a base collection so its index returns AssetPrinter items, with the base told the wanted
' type on every read.
Namespace DranoTro.Components
<Serializable()> _
Public Class AssetPrinterCollection
    Inherits ObjectBaseCollection
    Public Sub New()
        MyBase.New()
    End Sub
    Default Public Overloads Property Item(ByVal Index As Integer) As AssetPrinter
        Get
            ' A non-Nothing result that is not an AssetPrinter makes CType throw
            ' InvalidCastException.
            Return CType(MyBase.Item(Index, GetType(AssetPrinter)), AssetPrinter)
        End Get
        Set(ByVal value As AssetPrinter)
            MyBase.Item(Index) = value
        End Set
    End Property

End Class
End Namespace
