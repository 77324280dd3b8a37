''' <summary>
''' A text link (LinkText in LinkFont and LinkColor), underlined while the mouse is over it, that
''' raises LinkClicked with itself as Sender when clicked.
''' </summary>
<System.ComponentModel.DefaultEvent("LinkClicked")> _
Public Class MagnoWebLabel
    Inherits Control

    Public Event LinkClicked(ByVal Sender As Object)

    Private varLinkText As String = ""
    Private varLinkColor As Color = SystemColors.HotTrack
    Private varLinkFont As Font
    Private varHover As Boolean

    Sub New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
        Me.Cursor = Cursors.Hand
    End Sub

    Public Property LinkText() As String
        Get
            Return varLinkText
        End Get
        Set(ByVal value As String)
            varLinkText = value
            Me.Invalidate()
        End Set
    End Property

    Public Property LinkColor() As Color
        Get
            Return varLinkColor
        End Get
        Set(ByVal value As Color)
            varLinkColor = value
            Me.Invalidate()
        End Set
    End Property

    Public Property LinkFont() As Font
        Get
            Return If(varLinkFont, Me.Font)
        End Get
        Set(ByVal value As Font)
            varLinkFont = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Where the text starts; ctrlLinkLabel moves it right of its image.</summary>
    Protected Overridable ReadOnly Property TextLeft() As Integer
        Get
            Return Me.Padding.Left
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim textFont As Font = Me.LinkFont
        Dim ownFont As Font = Nothing
        If varHover AndAlso Me.Enabled Then
            ownFont = New Font(textFont, textFont.Style Or FontStyle.Underline)
            textFont = ownFont
        End If
        Dim area As New Rectangle(TextLeft, Me.Padding.Top, Math.Max(0, Me.Width - TextLeft - Me.Padding.Right), Math.Max(0, Me.Height - Me.Padding.Vertical))
        TextRenderer.DrawText(e.Graphics, varLinkText, textFont, area, If(Me.Enabled, varLinkColor, SystemColors.GrayText), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        If ownFont IsNot Nothing Then ownFont.Dispose()
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        varHover = True
        Me.Invalidate()
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        varHover = False
        Me.Invalidate()
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        If Me.Enabled Then RaiseEvent LinkClicked(Me)
    End Sub

End Class
