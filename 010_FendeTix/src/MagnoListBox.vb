' An owner-drawn, variable-height ListBox whose rows hold MagnoListBoxItem objects or plain
' strings; strings are wrapped on the fly. OnMeasureItem sizes each row from its kind, and
' OnDrawItem paints it in three steps: DrawBackground, then a border and icon, then brushes that
' DrawListItem passes to the header, disabled or standard text painter. Group headers, disabled
' items and items with empty text cannot stay selected, because OnSelectedIndexChanged clears
' them. UseRendering swaps the system highlight for a visual-style push-button background.
' GotFocus sets it again each time, based on the item count.
Imports System.Windows.Forms.VisualStyles

<System.ComponentModel.ToolboxItem(True)> _
Public Class MagnoListBox
    Inherits System.Windows.Forms.ListBox

    ''' <summary>
    ''' OwnerDrawVariable makes the framework call OnMeasureItem for each row and OnDrawItem to
    ''' paint it. Reading Me.Handle here forces the native window to be created in the constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
        ThemeMaker.SetWindowTheme(Me.Handle, "Explorer", 0)
        Me.DoubleBuffered = True
    End Sub

    ''' <summary>
    ''' A list-wide default icon. A row's own Image replaces it at draw time, but while this is
    ''' Nothing no icon is drawn at all, even for rows that carry one.
    ''' </summary>
    Dim xImage As Drawing.Image
    Dim varMagnoListBoxType As MagnoListBoxType = MagnoListBoxType.Standard
    ''' <summary>
    ''' Read by DrawBackground and OnDrawItem, and overwritten on every GotFocus, so a value set
    ''' from outside lasts only until the control next gains focus.
    ''' </summary>
    Dim varUseRendering As Boolean = False

    Public Property UseRendering As Boolean
        Get
            Return varUseRendering
        End Get
        Set(ByVal value As Boolean)
            varUseRendering = value
        End Set
    End Property

    Public Property Image As System.Drawing.Image
        Get
            Return xImage
        End Get
        Set(ByVal value As System.Drawing.Image)
            xImage = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Setting this does not repaint. It takes effect on the next draw, where it picks the title
    ''' font style, the row border and the header underline.
    ''' </summary>
    Public Property ListBoxType As MagnoListBoxType
        Get
            Return varMagnoListBoxType
        End Get
        Set(ByVal value As MagnoListBoxType)
            varMagnoListBoxType = value
        End Set
    End Property

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' True only for a non-header, enabled item whose Text is non-empty. VB treats Nothing as "",
    ''' so empty Text counts as not selectable. Plain And evaluates all three tests, so a Nothing
    ''' item throws, and the Catch then returns True.
    ''' </summary>
    Public Function IsSelectable(ByVal MagnoListBoxItem As MagnoListBoxItem) As Boolean
        Try
            If MagnoListBoxItem.IsGroupHeader = False And MagnoListBoxItem.IsEnabled = True And MagnoListBoxItem.Text <> Nothing Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' An index of -1 returns False. An index outside Items throws, and the Catch returns True.
    ''' String items are wrapped before the same three tests run.
    ''' </summary>
    Public Function IsSelectable(ByVal SelectedIndex As Integer) As Boolean
        Try
            If SelectedIndex > -1 Then
                Dim MagnoLbItem = Me.ConvertToMagnoListBoxItem(Items(SelectedIndex))
                If MagnoLbItem.IsGroupHeader = False And MagnoLbItem.IsEnabled = True And MagnoLbItem.Text <> Nothing Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        End Try
    End Function

    Protected Overrides Sub RefreshItem(ByVal index As Integer)
        MyBase.RefreshItem(index)
    End Sub

    Protected Overrides Sub SetItemsCore(ByVal items As System.Collections.IList)
        MyBase.SetItemsCore(items)
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)

        'Draw background color
        If Me.Items.Count > 0 Then
            ' A negative index means there is no row to draw, so only the background and focus
            ' rectangle are painted.
            If e.Index < 0 Then
                If Me.Enabled = False Then
                    ' The control's BackColor is set during painting, so enabling or disabling the
                    ' list changes its colour the next time a row is drawn.
                    Me.BackColor = SystemColors.Control
                Else
                    Me.BackColor = Color.White
                End If
                Me.DrawBackground(e)
                e.DrawFocusRectangle()
                Exit Sub
            End If

            Dim br1, br2 As Brush
            Dim MagnoListBoxItem As MagnoListBoxItem
            Try
                ' For an item that is neither a MagnoListBoxItem nor a String, conversion yields
                ' Nothing. A member access further on then throws into the Catch below.
                MagnoListBoxItem = Me.ConvertToMagnoListBoxItem(Items(e.Index))
                ' Only selectable rows get a background, focus rectangle, border and icon. Headers
                ' and disabled rows go straight to text drawing over whatever is already in the
                ' row.
                If Me.IsSelectable(MagnoListBoxItem) = True Then
                    If Me.Enabled = False Then
                        Me.BackColor = SystemColors.Control
                    Else
                        Me.BackColor = Color.White
                    End If
                    Me.DrawBackground(e)
                    e.DrawFocusRectangle()
                    ' The border heights, 38 with subtext and 25 without, match the row heights
                    ' from OnMeasureItem. GroupBy lists draw no row border.
                    If Me.ListBoxType <> MagnoListBoxType.GroupBy Then
                        If MagnoListBoxItem.GetSubText() <> "" Then
                            e.Graphics.DrawRectangle(SystemPens.Control, e.Bounds.X, e.Bounds.Y, e.Bounds.Width, 38)
                        Else
                            e.Graphics.DrawRectangle(SystemPens.Control, e.Bounds.X, e.Bounds.Y, e.Bounds.Width, 25)
                        End If
                    End If

                    If Me.Image IsNot Nothing Then
                        Dim xImage As Drawing.Image = Me.Image
                        Try
                            If MagnoListBoxItem.Image IsNot Nothing Then
                                xImage = MagnoListBoxItem.Image
                            End If
                            If Me.Enabled = False Then
                                ' If making the greyed copy throws, the Catch below draws the
                                ' chosen image in full colour instead.
                                e.Graphics.DrawImage(dtFunctions.GenerateDisabledImage(xImage), New Point(e.Bounds.X + 5, e.Bounds.Y + 5))
                            Else
                                e.Graphics.DrawImage(xImage, New Point(e.Bounds.X + 5, e.Bounds.Y + 5))
                            End If

                        Catch ex As Exception
                            e.Graphics.DrawImage(xImage, New Point(e.Bounds.X + 5, e.Bounds.Y + 5))
                        End Try
                    End If
                End If

                ' This is a bitwise test, so it matches any state containing Selected. Selected
                ' rows get white text over the system highlight. With push-button rendering the
                ' button face is light, so text uses WindowText when focused and ControlDarkDark
                ' when not. Unselected rows get a black title and grey subtext, and any disabled
                ' row uses ControlDark for both.
                If e.State And DrawItemState.Selected Then
                    If Me.Enabled = True Then
                        br1 = Brushes.White
                        br2 = Brushes.White
                        If VisualStyleInformation.IsSupportedByOS = True And VisualStyleInformation.IsEnabledByUser = True And UseRendering = True Then
                            If Me.Focused = True Then
                                br1 = SystemBrushes.WindowText
                                br2 = SystemBrushes.WindowText
                            Else
                                br1 = SystemBrushes.ControlDarkDark
                                br2 = SystemBrushes.ControlDarkDark

                            End If
                        End If
                    Else
                        br1 = SystemBrushes.ControlDark
                        br2 = SystemBrushes.ControlDark

                    End If
                Else
                    If Me.Enabled = True Then
                        br1 = Brushes.Black
                        br2 = Brushes.Gray
                    Else
                        br1 = SystemBrushes.ControlDark
                        br2 = SystemBrushes.ControlDark
                    End If

                End If
                e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
                Me.DrawListItem(e, MagnoListBoxItem, br1, br2)
            Catch

                ' The Catch repaints only for a negative index. For a real row, whatever was drawn
                ' before the exception stays as it is.
                If e.Index < 0 Then
                    If Me.Enabled = False Then
                        Me.BackColor = SystemColors.Control
                    Else
                        Me.BackColor = Color.White
                    End If
                    Me.DrawBackground(e)
                    e.DrawFocusRectangle()
                    Exit Sub
                End If

            End Try

        Else
            'No items on listbox.
            If Me.Enabled = False Then
                Me.BackColor = SystemColors.Control
            Else
                Me.BackColor = Color.White
            End If
            Me.DrawBackground(e)
            e.DrawFocusRectangle()
        End If
    End Sub

    ''' <summary>
    ''' Paints the push-button element only when the OS supports visual styles, the user has them
    ''' enabled, and UseRendering is True; otherwise it uses the standard e.DrawBackground
    ''' highlight. States are compared with "=", so combined flags never equal a single one.
    ''' Unfocused, Selected plus Focus falls through to the plain outline at the end of that branch.
    ''' Focused, the same combination reaches the final Else and gets the button.
    ''' </summary>
    Public Sub DrawBackground(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        If Me.Focused = False Then
            If VisualStyleInformation.IsSupportedByOS = True And VisualStyleInformation.IsEnabledByUser = True And UseRendering = True Then
                If e.State = DrawItemState.Selected Then
                    Dim r As VisualStyles.VisualStyleRenderer = New VisualStyles.VisualStyleRenderer(VisualStyles.VisualStyleElement.Button.PushButton.Normal)
                    Dim notArea As Rectangle = New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                    r.DrawBackground(e.Graphics, notArea)
                ElseIf e.State = DrawItemState.HotLight Then
                    Dim r As VisualStyles.VisualStyleRenderer = New VisualStyles.VisualStyleRenderer(VisualStyles.VisualStyleElement.Button.PushButton.Normal)
                    Dim notArea As Rectangle = New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                    r.DrawBackground(e.Graphics, notArea)
                ElseIf e.State = DrawItemState.Focus Then
                    Dim r As VisualStyles.VisualStyleRenderer = New VisualStyles.VisualStyleRenderer(VisualStyles.VisualStyleElement.Button.PushButton.Normal)
                    Dim notArea As Rectangle = New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                    r.DrawBackground(e.Graphics, notArea)
                Else
                    ' A Window-coloured outline, which leaves the row looking unhighlighted.
                    e.Graphics.DrawRectangle(SystemPens.Window, e.Bounds)
                End If
            Else
                e.DrawBackground()
            End If
        Else
            If VisualStyleInformation.IsSupportedByOS = True And VisualStyleInformation.IsEnabledByUser = True And UseRendering = True Then
                ' When the theme lacks the push-button element, rows get only the outline instead
                ' of a renderer for that element.
                If VisualStyleRenderer.IsElementDefined(VisualStyleElement.Button.PushButton.Normal) Then
                    If e.State = DrawItemState.Selected Then
                        Dim r As VisualStyles.VisualStyleRenderer = New VisualStyles.VisualStyleRenderer(VisualStyles.VisualStyleElement.Button.PushButton.Normal)
                        Dim notArea As Rectangle = New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                        r.DrawBackground(e.Graphics, notArea)
                    ElseIf e.State = DrawItemState.HotLight Then

                        Dim r As VisualStyles.VisualStyleRenderer = New VisualStyles.VisualStyleRenderer(VisualStyles.VisualStyleElement.Button.PushButton.Normal)
                        Dim notArea As Rectangle = New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                        r.DrawBackground(e.Graphics, notArea)
                    ElseIf e.State = DrawItemState.Focus Then
                        Dim r As VisualStyles.VisualStyleRenderer = New VisualStyles.VisualStyleRenderer(VisualStyles.VisualStyleElement.Button.PushButton.Normal)
                        Dim notArea As Rectangle = New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                        r.DrawBackground(e.Graphics, notArea)
                    ElseIf e.State = DrawItemState.None Then
                        e.Graphics.DrawRectangle(SystemPens.Window, e.Bounds)
                    ElseIf e.State = DrawItemState.Default Then
                        e.Graphics.DrawRectangle(SystemPens.Window, e.Bounds)
                    Else
                        Dim r As VisualStyles.VisualStyleRenderer = New VisualStyles.VisualStyleRenderer(VisualStyles.VisualStyleElement.Button.PushButton.Normal)
                        Dim notArea As Rectangle = New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                        r.DrawBackground(e.Graphics, notArea)
                    End If
                Else
                    e.Graphics.DrawRectangle(SystemPens.Window, e.Bounds)
                End If
            Else
                e.DrawBackground()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: header first, then disabled, then standard. A disabled header is
    ''' therefore drawn as a header.
    ''' </summary>
    Public Sub DrawListItem(ByVal e As System.Windows.Forms.DrawItemEventArgs, ByVal MagnoListBoxItem As MagnoListBoxItem, ByVal Brush1 As Brush, ByVal Brush2 As Brush)
        If MagnoListBoxItem.IsGroupHeader = True Then
            Me.DrawGroupHeader(e, MagnoListBoxItem.GetText)
        ElseIf MagnoListBoxItem.IsEnabled = False Then
            Me.DrawDisabledText(e, MagnoListBoxItem.GetText)
        Else
            Me.DrawStandardText(e, MagnoListBoxItem.GetText, MagnoListBoxItem.GetSubText, Brush1, Brush2)
        End If
    End Sub

    Public Sub DrawDisabledText(ByVal e As System.Windows.Forms.DrawItemEventArgs, ByVal ItemText As String)
        ' Disabled text starts at x+5 with no allowance for an icon, since disabled rows never get
        ' one drawn.
        e.Graphics.DrawString(ItemText, New Font("Tahoma", 8, FontStyle.Regular), SystemBrushes.AppWorkspace, e.Bounds.X + 5, e.Bounds.Y + 6)
    End Sub

    Public Sub DrawStandardText(ByVal e As System.Windows.Forms.DrawItemEventArgs, ByVal ItemText As String, ByVal ItemSubText As String, ByVal Brush1 As Brush, ByVal Brush2 As Brush)
        Dim fst As FontStyle
        Select Case ListBoxType
            Case MagnoListBoxType.GroupBy
                fst = FontStyle.Regular
            Case MagnoListBoxType.Standard
                fst = FontStyle.Bold
            Case MagnoListBoxType.UnderlineLink
                fst = FontStyle.Underline
            Case MagnoListBoxType.None
                fst = FontStyle.Regular
        End Select
        ' With no list-level Image, text is placed as for a 16-pixel icon. A 16-pixel
        ' icon puts text at x+23, any other width at x+35. The subtext line sits 15 pixels below
        ' the title (6 to 21), inside the 38-pixel row.
        Using titleFont As New Font("Tahoma", 8, fst), subFont As New Font("Tahoma", 8, FontStyle.Regular)
            ' When either string is empty, only the title is drawn, and always at x+23 whatever
            ' the icon width.
            If ItemSubText <> "" And ItemText <> "" Then
                If Me.Image Is Nothing OrElse Me.Image.Width = 16 Then
                    e.Graphics.DrawString(ItemText, titleFont, Brush1, e.Bounds.X + 23, e.Bounds.Y + 6)
                    e.Graphics.DrawString(ItemSubText, subFont, Brush2, e.Bounds.X + 23, e.Bounds.Y + 21)
                    Exit Sub
                Else
                    e.Graphics.DrawString(ItemText, titleFont, Brush1, e.Bounds.X + 35, e.Bounds.Y + 6)
                    e.Graphics.DrawString(ItemSubText, subFont, Brush2, e.Bounds.X + 35, e.Bounds.Y + 21)
                    Exit Sub
                End If
            Else
                e.Graphics.DrawString(ItemText, titleFont, Brush1, e.Bounds.X + 23, e.Bounds.Y + 6)

            End If
        End Using
    End Sub

    Public Sub DrawGroupHeader(ByVal e As System.Windows.Forms.DrawItemEventArgs, ByVal ItemText As String)
        ' The header title is always bold and black, whatever ListBoxType is.
        e.Graphics.DrawString(ItemText, New Font("Tahoma", 8, FontStyle.Bold), Brushes.Black, e.Bounds.X + 5, e.Bounds.Y + 6)
        If Me.ListBoxType = MagnoListBoxType.GroupBy Then
            Dim myLinearGradientBrush As Drawing.Drawing2D.LinearGradientBrush
            Dim resizeRectangle As Rectangle
            ' A 1-pixel line at y+24 sits inside the 27-pixel header row. It runs the full control
            ' width and fades from the scheme gradient colour into BackColor.
            resizeRectangle = New Rectangle(e.Bounds.X + 5, e.Bounds.Y + 24, Me.Width, 1)
            myLinearGradientBrush = New Drawing.Drawing2D.LinearGradientBrush(resizeRectangle, ColorScheme.modColorScheme.Color_Gradient, Me.BackColor, Drawing2D.LinearGradientMode.Horizontal)
            e.Graphics.FillRectangle(myLinearGradientBrush, resizeRectangle)
            myLinearGradientBrush.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' A string gets a fresh MagnoListBoxItem on every call, so changes to the returned object are
    ''' not stored in Items. Any other type reaches End Function and returns Nothing.
    ''' </summary>
    Public Function ConvertToMagnoListBoxItem(ByVal Item As Object) As MagnoListBoxItem
        If TypeOf Item Is MagnoListBoxItem Then
            Return CType(Item, MagnoListBoxItem)
        ElseIf TypeOf Item Is String Then
            Return New MagnoListBoxItem(Item)
        End If
    End Function

    ''' <summary>
    ''' Rows measure 27 for a header, 38 with subtext and 25 otherwise. Any exception is swallowed,
    ''' leaving the height the event arrived with.
    ''' </summary>
    Protected Overrides Sub OnMeasureItem(ByVal e As System.Windows.Forms.MeasureItemEventArgs)
        Try
            Dim MagnoListBoxItem As MagnoListBoxItem = ConvertToMagnoListBoxItem(Items(e.Index))
            If MagnoListBoxItem.IsGroupHeader = True Then
                e.ItemHeight = 27
            Else
                If MagnoListBoxItem.GetSubText <> "" Then
                    e.ItemHeight = 38
                Else
                    e.ItemHeight = 25
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Inserts directly after the first header whose Text equals HeaderText, so newer items appear
    ''' above older ones in that group. Example: with headers at 0 and 3, adding under header 0
    ''' inserts at 1 and returns 1. If the matching header is the last item, the new item is
    ''' appended and its index returned.
    ''' </summary>
    Public Function AddToGroupHeader(ByVal HeaderText As String, ByVal MagnoListBoxItem As MagnoListBoxItem) As Integer
        ' This stays the result when no header matches or an exception is swallowed.
        AddToGroupHeader = ListBox.NoMatches
        Try
            Dim FckListBoxItem As MagnoListBoxItem
            Dim i As Integer
            For i = 0 To Items.Count - 1
                FckListBoxItem = ConvertToMagnoListBoxItem(Items(i))
                ' Items that convert to Nothing are skipped rather than stopping the search.
                If FckListBoxItem IsNot Nothing AndAlso FckListBoxItem.IsGroupHeader = True AndAlso FckListBoxItem.Text = HeaderText Then
                    If i = Items.Count - 1 Then
                        AddToGroupHeader = Items.Add(MagnoListBoxItem)
                    Else
                        Items.Insert(i + 1, MagnoListBoxItem)
                        AddToGroupHeader = i + 1
                    End If
                    Me.Refresh()
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Enter, with exactly one selectable row selected, raises the DoubleClick event, so
    ''' DoubleClick handlers also respond to Enter. The base key handling runs afterwards in every
    ''' case.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)

        Try
            If Me.SelectedItems.Count = 1 Then
                If Me.IsSelectable(Me.SelectedIndex) Then
                    If e.KeyCode = Keys.Enter Then MyBase.OnDoubleClick(e)
                End If
            End If
        Catch ex As Exception
        End Try
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As System.EventArgs)
        Try
            If Me.IsSelectable(Me.SelectedIndex) Then
                MyBase.OnSelectedIndexChanged(e)
            Else
                ' Clearing the selection keeps headers, disabled rows and empty rows from staying
                ' selected. The base event is still raised on this path and when an exception is
                ' caught.
                Me.SelectedIndex = -1
                MyBase.OnSelectedIndexChanged(e)
            End If
        Catch ex As Exception
            MyBase.OnSelectedIndexChanged(e)
        End Try
    End Sub

    Private Sub MagnoListBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    ''' <summary>
    ''' Push-button rendering is switched on only when the list holds exactly one item, and off
    ''' otherwise. Invalidate then repaints the rows with the new choice.
    ''' </summary>
    Private Sub MagnoListBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        If Me.Items.Count = 1 Then
            Me.UseRendering = True
        Else
            Me.UseRendering = False
        End If

        Me.Invalidate()
    End Sub

    Private Sub MagnoListBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Me.Invalidate()
    End Sub

    Private Sub MagnoListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SelectedIndexChanged
        ' Refresh repaints at once, so the push-button background follows the new selection
        ' immediately.
        If UseRendering Then Me.Refresh()
    End Sub
End Class
