' Typed list of DraderelPanel items that belongs to one DraderelCollectionPanel. Add, Remove and
' Insert tell the owning panel first, so its child controls and events follow the list. The parent
' passed to the constructor must not be Nothing.
Imports System.ComponentModel
Public Class DraderelPanelCollection
    Inherits System.Collections.CollectionBase
    Private xCurrentParent As DraderelCollectionPanel
    Sub New(ByVal Parent As DraderelCollectionPanel)
        xCurrentParent = Parent
    End Sub
    Default ReadOnly Property Item(ByVal Index As Integer) As DraderelPanel
        Get
            Return List.Item(Index)
        End Get
    End Property
    Function Add(ByVal Item As DraderelPanel) As Integer
        xCurrentParent.ItemAdded(Item)
        Return List.Add(Item)
    End Function
    Sub Remove(ByVal Item As DraderelPanel)
        ' The panel is taken off the control before it leaves the list, so a handler of
        ' OnItemRemoved still finds it in this collection.
        xCurrentParent.ItemRemoved(Item)
        List.Remove(Item)
    End Sub
    Function IndexOf(ByVal Item As DraderelPanel) As Integer
        ' Returns -1 when the panel isn't in the list.
        If List.Contains(Item) Then
            Return List.IndexOf(Item)
        Else
            Return -1
        End If
    End Function
    Function Insert(ByVal Index As Integer, ByVal Item As DraderelPanel) As Object
        xCurrentParent.ItemAdded(Item)
        List.Insert(Index, Item)
    End Function
End Class
