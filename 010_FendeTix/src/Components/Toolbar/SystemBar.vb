Namespace Components.Toolbar

    ''' <summary>
    ''' The bar at the top of a window that holds its menu and tool bars (Bands) one under another.
    ''' </summary>
    Public Class SystemBar
        Inherits FlowLayoutPanel

        Public Sub New()
            Me.Dock = DockStyle.Top
            Me.FlowDirection = FlowDirection.TopDown
            Me.WrapContents = False
            Me.AutoSize = True
            Me.AutoSizeMode = AutoSizeMode.GrowAndShrink
            Me.Padding = New Padding(0)
        End Sub

        ''' <summary>The bars shown, top to bottom; adding or removing one shows or hides it.</summary>
        Public ReadOnly Property Bands() As ControlCollection
            Get
                Return Me.Controls
            End Get
        End Property

    End Class

End Namespace
