' Note collection whose indexer returns items as UserNote through the base collection's
' two-argument Item overload and stores assignments through the base indexer.
Namespace DranoTro.Components
<Serializable()> Public Class UserNotesCollection : Inherits ObjectBaseCollection

#Region "Properties"

    Default Public Overloads Property Item(ByVal Index As Integer) As UserNote
        Get
            Return CType(Me.Item(Index, GetType(UserNote)), UserNote)
        End Get
        Set(ByVal value As UserNote)
            MyBase.Item(Index) = value
        End Set

    End Property

#End Region

End Class
End Namespace
