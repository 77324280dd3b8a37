Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' A panel painted in one of the named theme colours (PanelColorMode), optionally as a gradient,
''' with a glass sheen, a shadow and a bottom border line.
''' </summary>
Public Class DraderelPanel
    Inherits Panel

    Private varPanelColorMode As TheDraderelPanelColor = TheDraderelPanelColor.None
    Private varPanelUseGradient As Boolean
    Private varPanelEnableGlass As Boolean
    Private varPanelEnableGlassFull As Boolean
    Private varPanelEnableShadow As Boolean
    Private varPanelBottom As Boolean
    Private varPanelRedrawLabels As Boolean
    Private varPanelTop As Control

    Sub New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property PanelColorMode() As TheDraderelPanelColor
        Get
            Return varPanelColorMode
        End Get
        Set(ByVal value As TheDraderelPanelColor)
            varPanelColorMode = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Paints a gradient from the colour of PanelTop (or white) down to the panel colour.</summary>
    Public Property PanelUseGradient() As Boolean
        Get
            Return varPanelUseGradient
        End Get
        Set(ByVal value As Boolean)
            varPanelUseGradient = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Lays a white sheen over the upper half of the panel.</summary>
    Public Property PanelEnableGlass() As Boolean
        Get
            Return varPanelEnableGlass
        End Get
        Set(ByVal value As Boolean)
            varPanelEnableGlass = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Lays the sheen over the whole panel instead of its upper half.</summary>
    Public Property PanelEnableGlassFull() As Boolean
        Get
            Return varPanelEnableGlassFull
        End Get
        Set(ByVal value As Boolean)
            varPanelEnableGlassFull = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Draws a darker band along the bottom edge.</summary>
    Public Property PanelEnableShadow() As Boolean
        Get
            Return varPanelEnableShadow
        End Get
        Set(ByVal value As Boolean)
            varPanelEnableShadow = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Draws a border line along the bottom edge.</summary>
    Public Property PanelBottom() As Boolean
        Get
            Return varPanelBottom
        End Get
        Set(ByVal value As Boolean)
            varPanelBottom = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>Makes the labels on the panel transparent, so they show the panel's painting.</summary>
    Public Property PanelRedrawLabels() As Boolean
        Get
            Return varPanelRedrawLabels
        End Get
        Set(ByVal value As Boolean)
            varPanelRedrawLabels = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>The panel above this one; the gradient starts from its colour.</summary>
    Public Property PanelTop() As Control
        Get
            Return varPanelTop
        End Get
        Set(ByVal value As Control)
            varPanelTop = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>The name of the colour mode, which ColorFromMode resolves.</summary>
    Protected Overridable ReadOnly Property ColorModeName() As String
        Get
            Return varPanelColorMode.ToString
        End Get
    End Property

    ''' <summary>
    ''' Resolves a colour mode name: the scheme's colours by their name, and any other name (None,
    ''' or one such as Gray that the designer gave a BackColor of its own) as the control's
    ''' BackColor, which the controls on the panel take too.
    ''' </summary>
    Public Shared Function ColorFromMode(ByVal modeName As String, ByVal fallback As Color) As Color
        Select Case modeName.ToLower
            Case "none" : Return fallback
            Case "maincolor", "topanel", "titlebar", "accent", "header" : Return ColorScheme.Color_MainColor
            Case "subcolor", "sectioncolor", "navigationcolor" : Return ColorScheme.Color_SubColor
            Case "backcolor", "backgroundcolor", "background" : Return ColorScheme.Color_BackColor
            Case "formbackcolor", "form", "control" : Return ColorScheme.Color_FormBackColor
            Case "tabbackcolor" : Return ColorScheme.Color_TabBackColor
            Case "labeltext" : Return ColorScheme.Color_LabelText
            Case "darkborder", "darkborder2", "border", "dark" : Return ColorScheme.Color_LabelText
        End Select
        Return fallback
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim baseColor As Color = ColorFromMode(ColorModeName, Me.BackColor)
        Dim area As Rectangle = Me.ClientRectangle
        If area.Width <= 0 OrElse area.Height <= 0 Then Return
        If varPanelUseGradient Then
            Dim topColor As Color = If(varPanelTop Is Nothing, Color.White, varPanelTop.BackColor)
            Using brush As New LinearGradientBrush(area, topColor, baseColor, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, area)
            End Using
        Else
            Using brush As New SolidBrush(baseColor)
                e.Graphics.FillRectangle(brush, area)
            End Using
        End If
        If varPanelEnableGlass OrElse varPanelEnableGlassFull Then
            Dim glass As New Rectangle(0, 0, area.Width, If(varPanelEnableGlassFull, area.Height, Math.Max(1, area.Height \ 2)))
            Using brush As New SolidBrush(Color.FromArgb(70, Color.White))
                e.Graphics.FillRectangle(brush, glass)
            End Using
        End If
        If varPanelEnableShadow Then
            Using brush As New LinearGradientBrush(New Rectangle(0, area.Height - 4, area.Width, 4), Color.FromArgb(0, Color.Black), Color.FromArgb(60, Color.Black), LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, 0, area.Height - 4, area.Width, 4)
            End Using
        End If
        If varPanelBottom Then
            Using pen As New Pen(ColorScheme.Color_LabelText)
                e.Graphics.DrawLine(pen, 0, area.Height - 1, area.Width, area.Height - 1)
            End Using
        End If
        If varPanelRedrawLabels Then
            For Each child As Control In Me.Controls
                If TypeOf child Is Label AndAlso child.BackColor <> Color.Transparent Then child.BackColor = Color.Transparent
            Next
        End If
        MyBase.OnPaint(e)
    End Sub

End Class
