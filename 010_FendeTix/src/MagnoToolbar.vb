' Toolbar control that creates its own SystemBar and holds an ImageContainer reference, which the
' property only stores and returns.
Imports FendeTix.Components

Public Class MagnoToolbar

    Dim varImageContainer As ImageContainer

    Public Sub New()
        InitializeComponent()
    End Sub
    Public WithEvents SystemBar As New FendeTix.Components.Toolbar.SystemBar

    Public Property ToolbarImageContainer As ImageContainer
        Set(ByVal value As ImageContainer)
            varImageContainer = value
        End Set
        Get
            Return varImageContainer
        End Get
    End Property
End Class
