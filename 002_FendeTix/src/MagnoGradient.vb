''' <summary>
''' A strip filled with a gradient from Color1 to Color2, used as a rule line between groups of
''' settings. An empty Color2 fades into the parent's background.
''' </summary>
Public Class MagnoGradient
    Inherits System.Windows.Forms.Control

    Private varColor1 As System.Drawing.Color = System.Drawing.SystemColors.ActiveCaption
    Private varColor2 As System.Drawing.Color = System.Drawing.Color.Empty
    Private varColorGradientType As System.Drawing.Drawing2D.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal

    Public Sub New()
        SetStyle(System.Windows.Forms.ControlStyles.ResizeRedraw Or System.Windows.Forms.ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Public Property Color1() As System.Drawing.Color
        Get
            Return varColor1
        End Get
        Set(ByVal Value As System.Drawing.Color)
            varColor1 = Value : Invalidate()
        End Set
    End Property

    Public Property Color2() As System.Drawing.Color
        Get
            Return varColor2
        End Get
        Set(ByVal Value As System.Drawing.Color)
            varColor2 = Value : Invalidate()
        End Set
    End Property

    Public Property ColorGradientType() As System.Drawing.Drawing2D.LinearGradientMode
        Get
            Return varColorGradientType
        End Get
        Set(ByVal Value As System.Drawing.Drawing2D.LinearGradientMode)
            varColorGradientType = Value : Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        If Width < 1 Or Height < 1 Then Exit Sub
        Dim EndColor As System.Drawing.Color = varColor2
        If EndColor.IsEmpty Then EndColor = If(Parent Is Nothing, BackColor, Parent.BackColor)
        Using Brush As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, varColor1, EndColor, varColorGradientType)
            e.Graphics.FillRectangle(Brush, ClientRectangle)
        End Using
    End Sub

End Class
