''' <summary>The DraderelLabel under its newer name, whose PanelColorMode takes the TheMagnoPanelColor names.</summary>
Public Class MagnoLabel
    Inherits DraderelLabel

    Private varPanelColorMode As TheMagnoPanelColor = TheMagnoPanelColor.None

    Public Shadows Property PanelColorMode() As TheMagnoPanelColor
        Get
            Return varPanelColorMode
        End Get
        Set(ByVal value As TheMagnoPanelColor)
            varPanelColorMode = value
            ApplyColorMode(value.ToString)
        End Set
    End Property

End Class
