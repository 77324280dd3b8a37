''' <summary>A caption (SeparatorText) followed by a horizontal line to the right edge.</summary>
Public Class ctrlTextSeparator
    Inherits UserControl

    Private varSeparatorText As String = ""

    Sub New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property SeparatorText() As String
        Get
            Return varSeparatorText
        End Get
        Set(ByVal value As String)
            varSeparatorText = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim textSize As Size = TextRenderer.MeasureText(e.Graphics, varSeparatorText, Me.Font)
        Dim top As Integer = Me.Padding.Top
        TextRenderer.DrawText(e.Graphics, varSeparatorText, Me.Font, New Point(Me.Padding.Left, top), Me.ForeColor)
        Dim lineY As Integer = top + textSize.Height \ 2
        Dim lineX As Integer = Me.Padding.Left + textSize.Width + 2
        If lineX < Me.Width - Me.Padding.Right Then
            e.Graphics.DrawLine(SystemPens.ControlDark, lineX, lineY, Me.Width - Me.Padding.Right - 1, lineY)
            e.Graphics.DrawLine(SystemPens.ControlLightLight, lineX, lineY + 1, Me.Width - Me.Padding.Right - 1, lineY + 1)
        End If
    End Sub

End Class
