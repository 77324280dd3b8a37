''' <summary>A MagnoWebLabel with an image (LinkImage) drawn left of its text.</summary>
Public Class ctrlLinkLabel
    Inherits MagnoWebLabel

    Private varLinkImage As Image

    Public Property LinkImage() As Image
        Get
            Return varLinkImage
        End Get
        Set(ByVal value As Image)
            varLinkImage = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides ReadOnly Property TextLeft() As Integer
        Get
            If varLinkImage Is Nothing Then Return Me.Padding.Left
            Return Me.Padding.Left + varLinkImage.Width + 4
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If varLinkImage IsNot Nothing Then
            Dim y As Integer = Math.Max(0, (Me.Height - varLinkImage.Height) \ 2)
            If Me.Enabled Then
                e.Graphics.DrawImage(varLinkImage, Me.Padding.Left, y, varLinkImage.Width, varLinkImage.Height)
            Else
                ControlPaint.DrawImageDisabled(e.Graphics, varLinkImage, Me.Padding.Left, y, Me.BackColor)
            End If
        End If
        MyBase.OnPaint(e)
    End Sub

End Class
