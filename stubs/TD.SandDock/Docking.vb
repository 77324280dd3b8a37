' Stand-in for the TD.SandDock docking library (not served by any registry): dock containers that
' show their DockControls as tabs on plain Windows Forms. There is no floating, splitting or
' drag-docking; a tab is chosen by clicking it and closed (if Closable) by middle-clicking it.
Imports System.ComponentModel

Namespace TD.SandDock

    Public Enum DockSide
        None
        Top
        Bottom
        Left
        Right
    End Enum

    Public MustInherit Class LayoutSystemBase
        Public Property Size As Size

        Protected Sub New(ByVal width As Integer, ByVal height As Integer)
            Size = New Size(width, height)
        End Sub
    End Class

    ''' <summary>A row of layout systems; the stand-in container shows the control layouts it holds as tabs.</summary>
    Public Class SplitLayoutSystem
        Inherits LayoutSystemBase

        Public ReadOnly Property LayoutSystems As New List(Of LayoutSystemBase)
        Public Property SplitMode As Orientation

        Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal splitMode As Orientation, ByVal layoutSystems() As LayoutSystemBase)
            MyBase.New(width, height)
            Me.SplitMode = splitMode
            If layoutSystems IsNot Nothing Then Me.LayoutSystems.AddRange(layoutSystems)
        End Sub
    End Class

    ''' <summary>A set of DockControls shown one at a time, SelectedControl in front.</summary>
    Public Class ControlLayoutSystem
        Inherits LayoutSystemBase

        Public ReadOnly Property Controls As New List(Of DockControl)
        Public Property LockControls As Boolean
        Friend Container As DockContainer
        Private varSelectedControl As DockControl

        Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal controls() As DockControl, ByVal selectedControl As DockControl)
            MyBase.New(width, height)
            If controls IsNot Nothing Then
                For Each item As DockControl In controls
                    Add(item)
                Next
            End If
            varSelectedControl = selectedControl
        End Sub

        Friend Sub Add(ByVal item As DockControl)
            If Not Controls.Contains(item) Then Controls.Add(item)
            item.LayoutSystem = Me
        End Sub

        Public Property SelectedControl As DockControl
            Get
                Return varSelectedControl
            End Get
            Set(ByVal value As DockControl)
                varSelectedControl = value
                If Container IsNot Nothing Then Container.PerformLayout() : Container.Invalidate()
            End Set
        End Property
    End Class

    Public Class DocumentLayoutSystem
        Inherits ControlLayoutSystem

        Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal controls() As DockControl, ByVal selectedControl As DockControl)
            MyBase.New(width, height, controls, selectedControl)
        End Sub
    End Class

    ''' <summary>One tab page of a DockContainer.</summary>
    Public Class DockControl
        Inherits UserControl

        Public Event Closing(ByVal sender As Object, ByVal e As CancelEventArgs)

        Public Property Guid As Guid = System.Guid.NewGuid
        Public Property Closable As Boolean = True
        Public Property Collapsible As Boolean = True
        Public Property LayoutSystem As ControlLayoutSystem
        Private varTabImage As Image
        Private varTabText As String
        Private varBorderStyle As Rendering.BorderStyle = Rendering.BorderStyle.None

        Public Property TabImage As Image
            Get
                Return varTabImage
            End Get
            Set(ByVal value As Image)
                varTabImage = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        ''' <summary>The text on the tab; the control's Text when not set.</summary>
        Public Property TabText As String
            Get
                Return If(varTabText, Text)
            End Get
            Set(ByVal value As String)
                varTabText = value
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property

        Public Shadows Property BorderStyle As Rendering.BorderStyle
            Get
                Return varBorderStyle
            End Get
            Set(ByVal value As Rendering.BorderStyle)
                varBorderStyle = value
                MyBase.BorderStyle = If(value = Rendering.BorderStyle.None, System.Windows.Forms.BorderStyle.None, If(value = Rendering.BorderStyle.Flat, System.Windows.Forms.BorderStyle.FixedSingle, System.Windows.Forms.BorderStyle.Fixed3D))
            End Set
        End Property

        ''' <summary>A tab that shows the control's Text shows its new Text at once.</summary>
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        ''' <summary>A page out of sight hands the focus that reaches it (by the Tab key) to the page shown.</summary>
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            Dim container As DockContainer = TryCast(Parent, DockContainer)
            If container Is Nothing Then Exit Sub
            Dim shown As DockControl = container.SelectedPage()
            ' Once the focus has arrived: moved while it moves, it would be moved back.
            If shown IsNot Nothing AndAlso shown IsNot Me Then BeginInvoke(New MethodInvoker(Sub() If ContainsFocus Then shown.SelectNextControl(Nothing, True, True, True, True)))
        End Sub

        ''' <summary>Raises Closing; returns True when nothing cancelled it.</summary>
        Friend Function RaiseClosing() As Boolean
            Dim e As New CancelEventArgs
            RaiseEvent Closing(Me, e)
            Return Not e.Cancel
        End Function
    End Class

    ''' <summary>Holds DockControls and shows them as tabs, the strip painted by Renderer.</summary>
    Public Class DockContainer
        Inherits ContainerControl

        Public Event DockingStarted(ByVal sender As Object, ByVal e As EventArgs)

        Public Property Guid As Guid = System.Guid.NewGuid
        Public Property Sizable As Boolean = True
        Public Property Manager As SandDockManager
        Private varRenderer As New Rendering.Office2003Renderer
        Private varLayoutSystem As SplitLayoutSystem
        Private tabBounds As New List(Of Rectangle)
        Private painting As Boolean
        Protected Const StripHeight As Integer = 24

        Sub New()
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Renderer As Rendering.Office2003Renderer
            Get
                Return varRenderer
            End Get
            Set(ByVal value As Rendering.Office2003Renderer)
                ' The client sets the same renderer again on every paint: that repaints nothing.
                If value IsNot Nothing AndAlso value Is varRenderer Then Exit Property
                varRenderer = If(value, New Rendering.Office2003Renderer)
                ' One set by a Paint handler is used by the paint under way (two clients that
                ' set theirs in turn would otherwise repaint for ever).
                If Not painting Then Invalidate()
            End Set
        End Property

        Public Property LayoutSystem As SplitLayoutSystem
            Get
                Return varLayoutSystem
            End Get
            Set(ByVal value As SplitLayoutSystem)
                varLayoutSystem = value
                For Each item As ControlLayoutSystem In ControlLayouts()
                    item.Container = Me
                    For Each page As DockControl In item.Controls
                        If Not Controls.Contains(page) Then Controls.Add(page)
                    Next
                Next
                PerformLayout()
                Invalidate()
            End Set
        End Property

        ''' <summary>The control layouts of LayoutSystem, the first one made when there is none.</summary>
        Friend Function ControlLayouts() As List(Of ControlLayoutSystem)
            Dim result As New List(Of ControlLayoutSystem)
            If varLayoutSystem Is Nothing Then varLayoutSystem = New SplitLayoutSystem(Width, Height, Orientation.Horizontal, New LayoutSystemBase() {NewLayout()})
            For Each item As LayoutSystemBase In varLayoutSystem.LayoutSystems
                If TypeOf item Is ControlLayoutSystem Then result.Add(CType(item, ControlLayoutSystem))
            Next
            If result.Count = 0 Then
                Dim made As ControlLayoutSystem = NewLayout()
                varLayoutSystem.LayoutSystems.Add(made)
                result.Add(made)
            End If
            For Each item As ControlLayoutSystem In result
                item.Container = Me
            Next
            Return result
        End Function

        Protected Overridable Function NewLayout() As ControlLayoutSystem
            Return New ControlLayoutSystem(Width, Height, New DockControl() {}, Nothing)
        End Function

        ''' <summary>The tab pages in order, across the control layouts.</summary>
        Friend Function Pages() As List(Of DockControl)
            Dim result As New List(Of DockControl)
            For Each item As ControlLayoutSystem In ControlLayouts()
                result.AddRange(item.Controls)
            Next
            Return result
        End Function

        Friend Function SelectedPage() As DockControl
            ' Until a tab is chosen, the first one is shown.
            Dim first As ControlLayoutSystem = ControlLayouts()(0)
            If first.SelectedControl Is Nothing AndAlso first.Controls.Count > 0 Then Return first.Controls(0)
            Return first.SelectedControl
        End Function

        Friend Overridable Sub SelectPage(ByVal page As DockControl)
            ControlLayouts()(0).SelectedControl = page
            ' A page added as a document joins when it is first shown, in its place: a control put
            ' into it before then, which docks itself as it loads (which joining starts), fills the
            ' tab at once; under Mono one loaded in a page already joined keeps its inner layout
            ' at the designer's size.
            If page IsNot Nothing AndAlso Not Controls.Contains(page) Then page.Bounds = PageArea() : Controls.Add(page)
        End Sub

        Protected Overridable ReadOnly Property StripOnTop As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Where the selected page is shown: all but the tab strip.</summary>
        Protected Function PageArea() As Rectangle
            Return New Rectangle(0, If(StripOnTop, StripHeight, 0), Width, Math.Max(0, Height - StripHeight))
        End Function

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim selected As DockControl = SelectedPage()
            Dim area As Rectangle = PageArea()
            ' The pages not chosen keep their size beside the container, out of sight, instead of
            ' being hidden: Mono stacks a list's column headers under its rows when the list
            ' changes in a hidden page. The focus goes with the page shown.
            Dim moveFocus As Boolean = False
            For Each page As DockControl In Pages()
                page.Bounds = If(page Is selected, area, New Rectangle(-area.Width - 1, area.Y, area.Width, area.Height))
                page.Visible = True
                If page IsNot selected AndAlso page.ContainsFocus Then moveFocus = True
            Next
            If moveFocus AndAlso selected IsNot Nothing Then selected.SelectNextControl(Nothing, True, True, True, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            painting = True
            Try
                MyBase.OnPaint(e)
            Finally
                painting = False
            End Try
            Dim strip As New Rectangle(0, If(StripOnTop, 0, Height - StripHeight), Width, StripHeight)
            Dim pages As List(Of DockControl) = Me.Pages()
            tabBounds.Clear()
            Dim x As Integer = 2
            For Each page As DockControl In pages
                Dim tabSize As Size = varRenderer.MeasureTab(e.Graphics, page)
                tabBounds.Add(New Rectangle(x, strip.Y + 2, tabSize.Width, StripHeight - 4))
                x += tabSize.Width + 2
            Next
            varRenderer.PaintTabStrip(e.Graphics, strip, tabBounds, pages.ConvertAll(Function(page) CType(page, Control)), pages.IndexOf(SelectedPage()), StripOnTop)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim pages As List(Of DockControl) = Me.Pages()
            For i As Integer = 0 To Math.Min(tabBounds.Count, pages.Count) - 1
                If tabBounds(i).Contains(e.Location) Then
                    If e.Button = MouseButtons.Middle Then
                        If pages(i).Closable Then ClosePage(pages(i))
                    Else
                        SelectPage(pages(i))
                    End If
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>Closes a tab the user asked to close, unless its Closing handlers cancel.</summary>
        Protected Overridable Sub ClosePage(ByVal page As DockControl)
            If page.RaiseClosing() Then RemovePage(page)
        End Sub

        Friend Sub RemovePage(ByVal page As DockControl)
            Controls.Remove(page)
            For Each item As ControlLayoutSystem In ControlLayouts()
                If item.Controls.Remove(page) AndAlso item.SelectedControl Is page Then
                    ' The first tab is shown in its place, and a document container tells its
                    ' handlers that it is the active document now.
                    If item.Controls.Count > 0 AndAlso item Is ControlLayouts()(0) Then SelectPage(item.Controls(0)) Else item.SelectedControl = Nothing
                End If
            Next
            PerformLayout()
            Invalidate()
        End Sub
    End Class

    Public Class ActiveDocumentEventArgs
        Inherits EventArgs

        Public ReadOnly Property NewActiveDocument As DockControl
        Public ReadOnly Property PreviousActiveDocument As DockControl

        Public Sub New(ByVal newActiveDocument As DockControl, ByVal previousActiveDocument As DockControl)
            Me.NewActiveDocument = newActiveDocument
            Me.PreviousActiveDocument = previousActiveDocument
        End Sub
    End Class

    Public Class DocumentClosingEventArgs
        Inherits CancelEventArgs

        Public ReadOnly Property DockControl As DockControl

        Public Sub New(ByVal dockControl As DockControl)
            Me.DockControl = dockControl
        End Sub
    End Class

    ''' <summary>A DockContainer for documents: tabs on top, one active document.</summary>
    Public Class DocumentContainer
        Inherits DockContainer

        Public Event ActiveDocumentChanged(ByVal sender As Object, ByVal e As ActiveDocumentEventArgs)
        Public Event DocumentClosing(ByVal sender As Object, ByVal e As DocumentClosingEventArgs)

        Sub New()
            ' A document container fills what the form's docked bars and panes leave free.
            Dock = DockStyle.Fill
        End Sub

        Protected Overrides ReadOnly Property StripOnTop As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Function NewLayout() As ControlLayoutSystem
            Return New DocumentLayoutSystem(Width, Height, New DockControl() {}, Nothing)
        End Function

        Public ReadOnly Property Documents As DockControl()
            Get
                Return Pages().ToArray
            End Get
        End Property

        Public Property ActiveDocument As DockControl
            Get
                Return SelectedPage()
            End Get
            Set(ByVal value As DockControl)
                SelectPage(value)
            End Set
        End Property

        Friend Overrides Sub SelectPage(ByVal page As DockControl)
            Dim previous As DockControl = ControlLayouts()(0).SelectedControl
            MyBase.SelectPage(page)
            If page IsNot previous Then RaiseEvent ActiveDocumentChanged(Me, New ActiveDocumentEventArgs(page, previous))
        End Sub

        Public Sub AddDocument(ByVal document As DockControl)
            ControlLayouts()(0).Add(document)
            PerformLayout()
            Invalidate()
        End Sub

        Public Sub RemoveDocument(ByVal document As DockControl)
            RemovePage(document)
        End Sub

        Protected Overrides Sub ClosePage(ByVal page As DockControl)
            Dim e As New DocumentClosingEventArgs(page)
            RaiseEvent DocumentClosing(Me, e)
            If Not e.Cancel AndAlso page.RaiseClosing() Then RemovePage(page)
        End Sub
    End Class

    ''' <summary>Ties dock containers to a form and a renderer.</summary>
    Public Class SandDockManager
        Inherits Component

        Public Property OwnerForm As Form
        Public Property Renderer As Rendering.Office2003Renderer = New Rendering.Office2003Renderer

        Sub New()
        End Sub

        Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
