' Gives typed, indexed access to a base collection of AssetLogicalDrive items, passing the element
' type to the base lookup whenever an item is read.
Namespace DranoTro.Components
<Serializable()> _
Public Class AssetLogicalDriveCollection
    Inherits ObjectBaseCollection

    Public Sub New()
        MyBase.New()
    End Sub
    Default Public Overloads Property Item(ByVal Index As Integer) As AssetLogicalDrive
        Get
            ' CType throws InvalidCastException if the base returns a non-Nothing object that is
            ' not an AssetLogicalDrive.
            Return CType(MyBase.Item(Index, GetType(AssetLogicalDrive)), AssetLogicalDrive)
        End Get
        Set(ByVal value As AssetLogicalDrive)
            MyBase.Item(Index) = value
        End Set
    End Property

End Class
End Namespace
