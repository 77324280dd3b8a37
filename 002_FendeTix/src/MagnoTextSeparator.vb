''' <summary>
''' A caption followed by a line across the rest of the control, heading a group of settings.
''' CaptionWidth is the room kept for the caption before the line starts.
''' </summary>
Public Class MagnoTextSeparator
    Inherits System.Windows.Forms.Control

    Private varCaptionWidth As Integer = 100

    Public Sub New()
        SetStyle(System.Windows.Forms.ControlStyles.ResizeRedraw Or System.Windows.Forms.ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    Public Property CaptionText() As String
        Get
            Return Text
        End Get
        Set(ByVal Value As String)
            Text = Value : Invalidate()
        End Set
    End Property

    Public Property CaptionWidth() As Integer
        Get
            Return varCaptionWidth
        End Get
        Set(ByVal Value As Integer)
            varCaptionWidth = Value : Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        System.Windows.Forms.TextRenderer.DrawText(e.Graphics, Text, Font, New System.Drawing.Point(0, 2), ForeColor)
        Dim LineY As Integer = Height \ 2
        e.Graphics.DrawLine(System.Drawing.SystemPens.ControlDark, varCaptionWidth, LineY, Width, LineY)
    End Sub

End Class
