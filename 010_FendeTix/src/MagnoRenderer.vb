' Supplies a themed renderer for a SandDock dock container and keeps it applied. The nested
' CustomRenderer pulls its colors from modColorScheme through InvokePaint at the start and finish
' of every render session, so a changed scheme shows on the next paint. Assigning
' CurrentDockContainer recolors and locks every dock control, installs the current renderer, and
' hooks the container's and controls' Paint events plus the container's Resize and DockingStarted
' events. Each of those handlers reinstalls the renderer and refreshes its colors. A renderer set
' through CurrentRenderer after the container is assigned is picked up by the next handled event.
Imports TD.SandDock.Rendering

Public Class MagnoRenderer
    Inherits System.ComponentModel.Component
#Region " Component Designer generated code "

    ''' <summary>
    ''' Builds the component through the parameterless constructor, then registers it in the given
    ''' container so that disposing the container also disposes this component.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose releases the components container; when disposing is False,
        ' only the base class is called.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    ''' <summary>
    ''' Office 2003 renderer that starts from the Standard scheme and replaces the title bar,
    ''' document strip, highlight, border and background colors with values from modColorScheme.
    ''' Every drawing override except DrawTabStripTab only forwards to the base class, so the look
    ''' differs only through the colors InvokePaint sets.
    ''' </summary>
    Public Class CustomRenderer
        Inherits Office2003Renderer


        ''' <summary>
        ''' Re-reads modColorScheme on every call, so calling it again after the scheme changes
        ''' picks up the new colors. Title bar gradients run from transparent to the scheme's sub
        ''' color, while the document strip, gripper and widgets are fully transparent.
        ''' </summary>
        Sub InvokePaint()
            Me.ColorScheme = Office2003ColorScheme.Standard

            Me.ActiveTitleBarColor1 = Color.Transparent
            Me.ActiveTitleBarColor2 = FendeTix.ColorScheme.modColorScheme.Color_SubColor

            Me.DocumentStripBackgroundColor2 = Color.Transparent
            Me.DocumentStripBackgroundColor1 = Color.Transparent


            Me.HighlightBackgroundColor1 = FendeTix.ColorScheme.modColorScheme.Color_SubColor
            Me.HighlightBackgroundColor2 = FendeTix.ColorScheme.modColorScheme.Color_SubColor

            Me.ActiveDocumentBorderColor = FendeTix.ColorScheme.modColorScheme.Color_MainColor

            Me.BackgroundColor = FendeTix.ColorScheme.modColorScheme.Color_BackColor

            Me.InactiveTitleBarColor1 = Color.Transparent
            Me.InactiveTitleBarColor2 = FendeTix.ColorScheme.modColorScheme.Color_SubColor


            Me.GripperColor = Color.Transparent
            Me.WidgetColor = Color.Transparent
            Me.CustomColors = True
        End Sub

        Protected Overrides Sub DrawCollapsedBackground(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle)
            MyBase.DrawCollapsedBackground(graphics, bounds)
        End Sub

        Protected Overrides Sub DrawCollapsedTab(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal dockSide As TD.SandDock.DockSide, ByVal image As System.Drawing.Image, ByVal text As String, ByVal font As System.Drawing.Font, ByVal backColor As System.Drawing.Color, ByVal foreColor As System.Drawing.Color, ByVal state As System.Windows.Forms.DrawItemState, ByVal vertical As Boolean)
            MyBase.DrawCollapsedTab(graphics, bounds, dockSide, image, text, font, backColor, foreColor, state, vertical)
        End Sub

        Protected Overrides Sub DrawControlClientBackground(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal backColor As System.Drawing.Color)
            MyBase.DrawControlClientBackground(graphics, bounds, backColor)
        End Sub

        Protected Overrides Sub DrawDockContainerBackground(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle)
            MyBase.DrawDockContainerBackground(graphics, bounds)
        End Sub

        Protected Overrides Sub DrawDocumentClientBackground(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal backColor As System.Drawing.Color)
            MyBase.DrawDocumentClientBackground(graphics, bounds, backColor)
        End Sub

        Protected Overrides Sub DrawDocumentContainerBackground(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle)
            MyBase.DrawDocumentContainerBackground(graphics, bounds)
        End Sub

        Protected Overrides Sub DrawDocumentStripBackground(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle)
            MyBase.DrawDocumentStripBackground(graphics, bounds)
        End Sub

        Protected Overrides Sub DrawDocumentStripButton(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal buttonType As TD.SandDock.Rendering.SandDockButtonType, ByVal state As System.Windows.Forms.DrawItemState)
            MyBase.DrawDocumentStripButton(graphics, bounds, buttonType, state)

        End Sub

        Protected Overrides Sub DrawDocumentStripTab(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal image As System.Drawing.Image, ByVal text As String, ByVal font As System.Drawing.Font, ByVal backColor As System.Drawing.Color, ByVal foreColor As System.Drawing.Color, ByVal state As System.Windows.Forms.DrawItemState, ByVal drawSeparator As Boolean)
            MyBase.DrawDocumentStripTab(graphics, bounds, image, text, font, backColor, foreColor, state, drawSeparator)

        End Sub

        Protected Overrides Sub DrawSplitter(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal orientation As System.Windows.Forms.Orientation)
            MyBase.DrawSplitter(graphics, bounds, orientation)
        End Sub

        Protected Overrides Sub DrawTabStripBackground(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal selectedTabOffset As Integer)
            MyBase.DrawTabStripBackground(graphics, bounds, selectedTabOffset)
        End Sub

        Protected Overrides Sub DrawTabStripTab(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal image As System.Drawing.Image, ByVal text As String, ByVal font As System.Drawing.Font, ByVal backColor As System.Drawing.Color, ByVal foreColor As System.Drawing.Color, ByVal state As System.Windows.Forms.DrawItemState, ByVal drawSeparator As Boolean)
            ' Grid-fitted antialiasing is set on the passed Graphics before the base draws the
            ' tab, so tab strip captions get smoothed text; the hint stays on that Graphics for
            ' anything drawn with it afterwards.
            graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit

            MyBase.DrawTabStripTab(graphics, bounds, image, text, font, backColor, foreColor, state, drawSeparator)

        End Sub

        Protected Overrides Sub DrawTitleBarBackground(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal focused As Boolean)
            MyBase.DrawTitleBarBackground(graphics, bounds, focused)
        End Sub

        Protected Overrides Sub DrawTitleBarButton(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal buttonType As TD.SandDock.Rendering.SandDockButtonType, ByVal state As System.Windows.Forms.DrawItemState, ByVal focused As Boolean, ByVal toggled As Boolean)
            MyBase.DrawTitleBarButton(graphics, bounds, buttonType, state, focused, toggled)
        End Sub

        Protected Overrides Sub DrawTitleBarText(ByVal graphics As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal focused As Boolean, ByVal text As String, ByVal font As System.Drawing.Font)
            MyBase.DrawTitleBarText(graphics, bounds, focused, text, font)
        End Sub

        ''' <summary>
        ''' Colors are refreshed again at the end of a session, so a scheme change made during
        ''' drawing is already in place when the next session starts.
        ''' </summary>
        Protected Overrides Sub FinishRenderSession()
            InvokePaint()
            MyBase.FinishRenderSession()
        End Sub

        Protected Overrides Function MeasureDocumentStripTab(ByVal graphics As System.Drawing.Graphics, ByVal image As System.Drawing.Image, ByVal text As String, ByVal font As System.Drawing.Font, ByVal state As System.Windows.Forms.DrawItemState) As System.Drawing.Size
            Return MyBase.MeasureDocumentStripTab(graphics, image, text, font, state)
        End Function

        ''' <summary>
        ''' Refreshes colors before the base starts the session, so each session draws with the
        ''' current modColorScheme values.
        ''' </summary>
        Protected Overrides Sub StartRenderSession()
            InvokePaint()
            MyBase.StartRenderSession()
        End Sub
    End Class

    ''' <summary>
    ''' Container last assigned through CurrentDockContainer; the paint and load handlers do nothing
    ''' while it is Nothing.
    ''' </summary>
    Private varCurrentDockContainer As TD.SandDock.DockContainer


    Property CurrentDockContainer As TD.SandDock.DockContainer
        Set(ByVal value As TD.SandDock.DockContainer)

            ' Assigning Nothing only clears the stored reference; handlers attached to an earlier
            ' container stay attached, and because they read CurrentDockContainer, they then
            ' return without doing anything.
            varCurrentDockContainer = value
            If Not value Is Nothing Then
                ' Only controls present at assignment get their own Paint hook. Controls added
                ' later are still recolored and locked by OnPaint, which walks the container's
                ' current Controls each time.
                For Each Control As TD.SandDock.DockControl In value.Controls
                    Control.BackColor = ColorScheme.modColorScheme.Color_SubColor
                    Control.LayoutSystem.LockControls = True
                    AddHandler Control.Paint, AddressOf Me.OnPaint
                Next
                ' Installs whatever renderer CurrentRenderer holds now; a renderer assigned later
                ' reaches the container through the next OnPaint or OnLoad.
                value.Renderer = varCurrentRenderer
                AddHandler value.Paint, AddressOf Me.OnPaint
                ' Resize and DockingStarted both go to OnLoad, which reinstalls the renderer and
                ' refreshes its colors without touching the controls.
                AddHandler value.Resize, AddressOf Me.OnLoad
                AddHandler value.DockingStarted, AddressOf Me.OnLoad

            End If
        End Set
        Get
            Return varCurrentDockContainer
        End Get
    End Property
    ''' <summary>
    ''' Created with the component, so a container assigned before any CurrentRenderer call still
    ''' gets a CustomRenderer rather than Nothing.
    ''' </summary>
    Private varCurrentRenderer As New CustomRenderer()
    Property CurrentRenderer As CustomRenderer
        Set(ByVal value As CustomRenderer)
            varCurrentRenderer = value
        End Set
        Get
            Return varCurrentRenderer
        End Get
    End Property

    ''' <summary>
    ''' Shared by the container's Paint event and each hooked control's Paint event. Every repaint
    ''' recolors and locks all current dock controls, reinstalls the renderer and reloads its
    ''' colors, so the scheme stays applied after controls are added or restyled.
    ''' </summary>
    Private Sub OnPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        If Not CurrentDockContainer Is Nothing Then

            For Each Control As TD.SandDock.DockControl In CurrentDockContainer.Controls
                Control.BackColor = ColorScheme.modColorScheme.Color_SubColor
                Control.LayoutSystem.LockControls = True
            Next
            CurrentDockContainer.Renderer = varCurrentRenderer
            varCurrentRenderer.InvokePaint()
        End If
    End Sub

    Private Sub OnLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not CurrentDockContainer Is Nothing Then
            CurrentDockContainer.Renderer = varCurrentRenderer
            varCurrentRenderer.InvokePaint()
        End If

    End Sub

End Class
