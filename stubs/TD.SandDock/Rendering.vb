' Stand-in for TD.SandDock.Rendering (the SandDock library is not served): a renderer that paints
' the tab strips of the stand-in DockContainer with plain GDI+, in the colours its properties hold.
Namespace TD.SandDock.Rendering

    Public Enum BorderStyle
        None
        Flat
        System3D
        ThreeDimensional
    End Enum

    Public Enum SandDockButtonType
        Close
        Pin
        ScrollLeft
        ScrollRight
        WindowPosition
        ActiveFiles
    End Enum

    Public Enum Office2003ColorScheme
        Automatic
        Standard
    End Enum

    Public Class Office2003Renderer

        Public Property ColorScheme As Office2003ColorScheme = Office2003ColorScheme.Automatic
        Public Property CustomColors As Boolean
        Public Property ActiveTitleBarColor1 As Color = SystemColors.ActiveCaption
        Public Property ActiveTitleBarColor2 As Color = SystemColors.GradientActiveCaption
        Public Property InactiveTitleBarColor1 As Color = SystemColors.InactiveCaption
        Public Property InactiveTitleBarColor2 As Color = SystemColors.GradientInactiveCaption
        Public Property DocumentStripBackgroundColor1 As Color = SystemColors.Control
        Public Property DocumentStripBackgroundColor2 As Color = SystemColors.ControlLight
        Public Property HighlightBackgroundColor1 As Color = SystemColors.Highlight
        Public Property HighlightBackgroundColor2 As Color = SystemColors.Highlight
        Public Property ActiveDocumentBorderColor As Color = SystemColors.ControlDark
        Public Property BackgroundColor As Color = SystemColors.Control
        Public Property GripperColor As Color = SystemColors.ControlDark
        Public Property WidgetColor As Color = SystemColors.ControlText

        ''' <summary>Paints a container's tab strip: background, then one tab per text, the selected one highlighted.</summary>
        Friend Sub PaintTabStrip(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal tabs As IList(Of Rectangle), ByVal items As IList(Of Control), ByVal selected As Integer, ByVal documents As Boolean)
            StartRenderSession()
            If documents Then DrawDocumentStripBackground(graphics, bounds) Else DrawTabStripBackground(graphics, bounds, selected)
            For i As Integer = 0 To tabs.Count - 1
                Dim state As DrawItemState = If(i = selected, DrawItemState.Selected, DrawItemState.Default)
                Dim item As Control = items(i)
                Dim image As Image = If(TypeOf item Is DockControl, CType(item, DockControl).TabImage, Nothing)
                Dim text As String = If(TypeOf item Is DockControl, CType(item, DockControl).TabText, item.Text)
                If documents Then
                    DrawDocumentStripTab(graphics, tabs(i), image, text, item.Font, item.BackColor, item.ForeColor, state, i < tabs.Count - 1)
                Else
                    DrawTabStripTab(graphics, tabs(i), image, text, item.Font, item.BackColor, item.ForeColor, state, i < tabs.Count - 1)
                End If
            Next
            FinishRenderSession()
        End Sub

        Friend Function MeasureTab(ByVal graphics As Graphics, ByVal item As Control) As Size
            Dim image As Image = If(TypeOf item Is DockControl, CType(item, DockControl).TabImage, Nothing)
            Dim text As String = If(TypeOf item Is DockControl, CType(item, DockControl).TabText, item.Text)
            Return MeasureDocumentStripTab(graphics, image, text, item.Font, DrawItemState.Default)
        End Function

        Protected Overridable Sub StartRenderSession()
        End Sub

        Protected Overridable Sub FinishRenderSession()
        End Sub

        Protected Overridable Sub DrawCollapsedBackground(ByVal graphics As Graphics, ByVal bounds As Rectangle)
            Fill(graphics, bounds, BackgroundColor, BackgroundColor)
        End Sub

        Protected Overridable Sub DrawCollapsedTab(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal dockSide As DockSide, ByVal image As Image, ByVal text As String, ByVal font As Font, ByVal backColor As Color, ByVal foreColor As Color, ByVal state As DrawItemState, ByVal vertical As Boolean)
            DrawTab(graphics, bounds, image, text, font, backColor, foreColor, state)
        End Sub

        Protected Overridable Sub DrawControlClientBackground(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal backColor As Color)
            Fill(graphics, bounds, backColor, backColor)
        End Sub

        Protected Overridable Sub DrawDockContainerBackground(ByVal graphics As Graphics, ByVal bounds As Rectangle)
            Fill(graphics, bounds, BackgroundColor, BackgroundColor)
        End Sub

        Protected Overridable Sub DrawDocumentClientBackground(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal backColor As Color)
            Fill(graphics, bounds, backColor, backColor)
        End Sub

        Protected Overridable Sub DrawDocumentContainerBackground(ByVal graphics As Graphics, ByVal bounds As Rectangle)
            Fill(graphics, bounds, BackgroundColor, BackgroundColor)
        End Sub

        Protected Overridable Sub DrawDocumentStripBackground(ByVal graphics As Graphics, ByVal bounds As Rectangle)
            Fill(graphics, bounds, DocumentStripBackgroundColor1, DocumentStripBackgroundColor2)
        End Sub

        Protected Overridable Sub DrawDocumentStripButton(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal buttonType As SandDockButtonType, ByVal state As DrawItemState)
            Using pen As New Pen(WidgetColor)
                graphics.DrawRectangle(pen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
            End Using
        End Sub

        Protected Overridable Sub DrawDocumentStripTab(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal image As Image, ByVal text As String, ByVal font As Font, ByVal backColor As Color, ByVal foreColor As Color, ByVal state As DrawItemState, ByVal drawSeparator As Boolean)
            DrawTab(graphics, bounds, image, text, font, backColor, foreColor, state)
        End Sub

        Protected Overridable Sub DrawSplitter(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal orientation As Orientation)
            Fill(graphics, bounds, BackgroundColor, BackgroundColor)
        End Sub

        Protected Overridable Sub DrawTabStripBackground(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal selectedTabOffset As Integer)
            Fill(graphics, bounds, BackgroundColor, BackgroundColor)
        End Sub

        Protected Overridable Sub DrawTabStripTab(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal image As Image, ByVal text As String, ByVal font As Font, ByVal backColor As Color, ByVal foreColor As Color, ByVal state As DrawItemState, ByVal drawSeparator As Boolean)
            DrawTab(graphics, bounds, image, text, font, backColor, foreColor, state)
        End Sub

        Protected Overridable Sub DrawTitleBarBackground(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal focused As Boolean)
            If focused Then Fill(graphics, bounds, ActiveTitleBarColor1, ActiveTitleBarColor2) Else Fill(graphics, bounds, InactiveTitleBarColor1, InactiveTitleBarColor2)
        End Sub

        Protected Overridable Sub DrawTitleBarButton(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal buttonType As SandDockButtonType, ByVal state As DrawItemState, ByVal focused As Boolean, ByVal toggled As Boolean)
            DrawDocumentStripButton(graphics, bounds, buttonType, state)
        End Sub

        Protected Overridable Sub DrawTitleBarText(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal focused As Boolean, ByVal text As String, ByVal font As Font)
            TextRenderer.DrawText(graphics, text, font, bounds, SystemColors.ControlText, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
        End Sub

        Protected Overridable Function MeasureDocumentStripTab(ByVal graphics As Graphics, ByVal image As Image, ByVal text As String, ByVal font As Font, ByVal state As DrawItemState) As Size
            Dim textSize As Size = TextRenderer.MeasureText(graphics, text, font)
            Return New Size(textSize.Width + 12 + If(image Is Nothing, 0, image.Width + 4), Math.Max(textSize.Height, If(image Is Nothing, 0, image.Height)) + 6)
        End Function

        Private Sub DrawTab(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal image As Image, ByVal text As String, ByVal font As Font, ByVal backColor As Color, ByVal foreColor As Color, ByVal state As DrawItemState)
            If (state And DrawItemState.Selected) = DrawItemState.Selected Then
                Fill(graphics, bounds, HighlightBackgroundColor1, HighlightBackgroundColor2)
                Using pen As New Pen(ActiveDocumentBorderColor)
                    graphics.DrawRectangle(pen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
                End Using
            End If
            Dim textLeft As Integer = bounds.X + 6
            If image IsNot Nothing Then
                graphics.DrawImage(image, bounds.X + 4, bounds.Y + (bounds.Height - image.Height) \ 2, image.Width, image.Height)
                textLeft += image.Width + 4
            End If
            TextRenderer.DrawText(graphics, text, font, New Rectangle(textLeft, bounds.Y, Math.Max(0, bounds.Right - textLeft), bounds.Height), foreColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub

        Private Shared Sub Fill(ByVal graphics As Graphics, ByVal bounds As Rectangle, ByVal color1 As Color, ByVal color2 As Color)
            If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return
            Using brush As New Drawing2D.LinearGradientBrush(bounds, color1, color2, Drawing2D.LinearGradientMode.Vertical)
                graphics.FillRectangle(brush, bounds)
            End Using
        End Sub

    End Class

End Namespace
