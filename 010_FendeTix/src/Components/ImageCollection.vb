' Keeps the ImageItem entries of one ImageContainer in CollectionBase's untyped list, casting on
' read and notifying the owning container after each successful Add.
Option Explicit On 
Option Strict On

Namespace Components
Public Class ImageCollection
    Inherits CollectionBase

    Private Parent As ImageContainer
    Friend Sub New(ByVal Control As ImageContainer)
        Parent = Control
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As ImageItem
        Get
            Item = CType(MyBase.List(Index), ImageItem)
        End Get
    End Property

    Public Function Contains(ByVal ImageItem As ImageItem) As Boolean
        Return MyBase.List.Contains(ImageItem)
    End Function

    Public Function Add(ByVal ImageItem As ImageItem) As Integer
        Add = MyBase.List.Add(ImageItem)
        ' Raised only after the list has accepted the item; Remove raises nothing, so handlers
        ' only see additions.
        Parent.OnImageAddedHandler()
    End Function

    Public Sub Remove(ByVal ImageItem As ImageItem)
        MyBase.List.Remove(ImageItem)
    End Sub

    Public Function IndexOf(ByVal ImageItem As ImageItem) As Integer
        ' Returns -1 when the item is absent, checked before asking the list for its position.
        If Contains(ImageItem) Then
            Return MyBase.List.IndexOf(ImageItem)
        End If
        Return -1
    End Function

End Class
End Namespace
