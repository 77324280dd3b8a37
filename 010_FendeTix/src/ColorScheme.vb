Namespace ColorScheme

    ''' <summary>
    ''' The colours the controls and forms paint with, derived from the system highlight colour.
    ''' DetermineTheme recomputes them; Color_CurrentARGB holds the highlight they were made from.
    ''' </summary>
    Public Module modColorScheme

        Public Color_MainColor As Color
        Public Color_SubColor As Color
        Public Color_BackColor As Color
        Public Color_Gradient As Color
        Public Color_FormBackColor As Color
        Public Color_TabBackColor As Color
        Public Color_MiddlePanel As Color
        Public Color_LabelText As Color
        Public Color_CurrentARGB As Integer

        Sub New()
            DetermineTheme()
        End Sub

        Public Sub DetermineTheme()
            Dim highlight As Color = SystemColors.Highlight
            Color_CurrentARGB = highlight.ToArgb
            Color_MainColor = highlight
            Color_SubColor = Blend(highlight, Color.White, 0.85)
            Color_BackColor = Blend(highlight, Color.White, 0.93)
            Color_Gradient = Blend(highlight, Color.White, 0.6)
            Color_FormBackColor = SystemColors.Control
            Color_TabBackColor = Blend(highlight, Color.White, 0.95)
            Color_MiddlePanel = Blend(highlight, Color.White, 0.9)
            Color_LabelText = Blend(highlight, Color.Black, 0.4)
        End Sub

        ''' <summary>Mixes colour a towards b by the given share of b.</summary>
        Private Function Blend(ByVal a As Color, ByVal b As Color, ByVal share As Double) As Color
            Return Color.FromArgb(CInt(a.R + (CInt(b.R) - a.R) * share), CInt(a.G + (CInt(b.G) - a.G) * share), CInt(a.B + (CInt(b.B) - a.B) * share))
        End Function

    End Module

End Namespace
