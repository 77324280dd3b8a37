''' <summary>
''' The main window's own clipboard for work orders: where they were cut or copied from, where they
''' are pasted, and the list items, each as {ListViewItem, its former image index}.
''' </summary>
Public Class ClipBoard

    Private xClipBoardType As TheClipBoardType
    Private xWorkOrderItems As New ArrayList
    Private xSourcePath As String
    Private xDestinationPath As String

    Public Sub New(ByVal SourcePath As String)
        xSourcePath = SourcePath
    End Sub

    Public Property ClipBoardType() As TheClipBoardType
        Get
            Return xClipBoardType
        End Get
        Set(ByVal Value As TheClipBoardType)
            xClipBoardType = Value
        End Set
    End Property

    Public ReadOnly Property WorkOrderItems() As ArrayList
        Get
            Return xWorkOrderItems
        End Get
    End Property

    Public ReadOnly Property SourcePath() As String
        Get
            Return xSourcePath
        End Get
    End Property

    Public Property DestinationPath() As String
        Get
            Return xDestinationPath
        End Get
        Set(ByVal Value As String)
            xDestinationPath = Value
        End Set
    End Property

End Class

''' <summary>
''' Undo and redo put their items on the clipboard as a move, which is pasted as a cut.
''' </summary>
Public Enum TheClipBoardType
    Cut = 0
    Copy = 1
    ClipBoard_Move = Cut
End Enum
