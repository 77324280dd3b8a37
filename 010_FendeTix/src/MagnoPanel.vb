''' <summary>
''' The DraderelPanel under its newer name, whose PanelColorMode takes the TheMagnoPanelColor names.
''' </summary>
Public Class MagnoPanel
    Inherits DraderelPanel

    Private varPanelColorMode As TheMagnoPanelColor = TheMagnoPanelColor.None

    Public Shadows Property PanelColorMode() As TheMagnoPanelColor
        Get
            Return varPanelColorMode
        End Get
        Set(ByVal value As TheMagnoPanelColor)
            varPanelColorMode = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides ReadOnly Property ColorModeName() As String
        Get
            Return varPanelColorMode.ToString
        End Get
    End Property

End Class
