''' <summary>A label whose background takes one of the named theme colours (PanelColorMode).</summary>
Public Class DraderelLabel
    Inherits Label

    Private varPanelColorMode As TheDraderelPanelColor = TheDraderelPanelColor.None

    Public Property PanelColorMode() As TheDraderelPanelColor
        Get
            Return varPanelColorMode
        End Get
        Set(ByVal value As TheDraderelPanelColor)
            varPanelColorMode = value
            ApplyColorMode(value.ToString)
        End Set
    End Property

    Protected Sub ApplyColorMode(ByVal modeName As String)
        Me.BackColor = DraderelPanel.ColorFromMode(modeName, Me.BackColor)
    End Sub

End Class
