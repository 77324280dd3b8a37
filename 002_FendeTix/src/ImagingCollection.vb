''' <summary>
''' Stores ImageContainer objects for one owning ImagingComponent, giving typed access to
''' CollectionBase's untyped list for adding, reading by index, finding and removing containers.
''' </summary>
Public Class ImagingCollection : Inherits CollectionBase
    Private Parent As ImagingComponent

#Region "Constructor"
    ''' <summary>
    ''' Friend, so only code in this assembly can create a collection and bind it to its owner.
    ''' </summary>
    Friend Sub New(ByVal Control As ImagingComponent)
        Parent = Control
    End Sub
#End Region

#Region "Implementation"
    ''' <summary>
    ''' An index outside zero to Count minus one raises ArgumentOutOfRangeException from the
    ''' underlying list.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As FendeTix.Components.ImageContainer
        Get
            Return CType(List.Item(Index), FendeTix.Components.ImageContainer)
        End Get
    End Property

    Public Function Contains(ByVal ImageContainer As FendeTix.Components.ImageContainer) As Boolean
        Return List.Contains(ImageContainer)
    End Function

    Public Function Add(ByVal ImageContainer As FendeTix.Components.ImageContainer) As Integer
        Return List.Add(ImageContainer)
    End Function

    Public Sub Remove(ByVal ImageContainer As FendeTix.Components.ImageContainer)
        List.Remove(ImageContainer)
    End Sub

    ''' <summary>
    ''' Returns -1 when the container is absent, otherwise the zero-based position of its first
    ''' match.
    ''' </summary>
    Public Function IndexOf(ByVal ImageContainer As FendeTix.Components.ImageContainer) As Integer
        If Contains(ImageContainer) Then Return List.IndexOf(ImageContainer)
        IndexOf = -1
    End Function
#End Region
End Class
