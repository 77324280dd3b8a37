' Serializable undo and redo history: UndoRedo keeps two lists, and each UndoRedoItem records an
' operation type, the objects involved and the source and destination directories.
Namespace DranoTro.Components
<Serializable()> _
Public Class UndoRedo
    Public UndoItems As New ArrayList
    Public RedoItems As New ArrayList
End Class
<Serializable()> _
Public Class UndoRedoItem
    Public UndoRedoOperationType As TheUndoRedoOperationType
    Public UndoRedoObjects As New ArrayList
    Public UndoRedoSourceDirectory As String
    Public UndoRedoDestinationDirectory As String
End Class
End Namespace
