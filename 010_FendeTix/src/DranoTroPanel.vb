''' <summary>
''' A task panel of the side bars: a DraderelPanel with an optional border (AutoPaintBorder) that
''' folds to its top-docked header when MinimizationMode is Minimized, and whose bottom edge can be
''' dragged when MinimizationMode is PanelResize (raising PanelResizing as it changes height).
''' </summary>
Public Class DranoTroPanel
    Inherits DraderelPanel

    Public Event PanelResizing()

    Private varAutoPaintBorder As Boolean
    Private varMinimizationMode As TheMinimizationMode = TheMinimizationMode.None
    Private varOpenHeight As Integer
    Private varDragStart As Integer = -1
    Private Const GripSize As Integer = 5

    Public Property AutoPaintBorder() As Boolean
        Get
            Return varAutoPaintBorder
        End Get
        Set(ByVal value As Boolean)
            varAutoPaintBorder = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>The largest and the smallest height the bottom edge can be dragged to (0: no bound).</summary>
    Public Shadows Property MaximumSize As Integer
    Public Shadows Property MinimumSize As Integer

    Public Property MinimizationMode() As TheMinimizationMode
        Get
            Return varMinimizationMode
        End Get
        Set(ByVal value As TheMinimizationMode)
            If value = TheMinimizationMode.Minimized AndAlso varMinimizationMode <> TheMinimizationMode.Minimized Then
                varOpenHeight = Me.Height
                Me.Height = HeaderHeight() + Me.Padding.Vertical
            ElseIf value <> TheMinimizationMode.Minimized AndAlso varMinimizationMode = TheMinimizationMode.Minimized AndAlso varOpenHeight > 0 Then
                Me.Height = varOpenHeight
            End If
            varMinimizationMode = value
        End Set
    End Property

    ''' <summary>The height of the top-docked controls (the header).</summary>
    Private Function HeaderHeight() As Integer
        Dim Height As Integer = 0
        For Each Child As Control In Me.Controls
            If Child.Dock = DockStyle.Top Then Height += Child.Height
        Next
        Return Height
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If varAutoPaintBorder Then e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Me.Width - 1, Me.Height - 1)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If varMinimizationMode = TheMinimizationMode.PanelResize AndAlso e.Y >= Me.Height - GripSize Then varDragStart = e.Y - Me.Height
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If varMinimizationMode <> TheMinimizationMode.PanelResize Then Return
        If varDragStart <> -1 Then
            Dim NewHeight As Integer = Math.Max(Math.Max(HeaderHeight() + Me.Padding.Vertical + GripSize, MinimumSize), e.Y - varDragStart)
            Me.Height = If(MaximumSize > 0, Math.Min(NewHeight, MaximumSize), NewHeight)
            RaiseEvent PanelResizing()
        End If
        Me.Cursor = If(varDragStart <> -1 OrElse e.Y >= Me.Height - GripSize, Cursors.SizeNS, Cursors.Default)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        varDragStart = -1
    End Sub

End Class
