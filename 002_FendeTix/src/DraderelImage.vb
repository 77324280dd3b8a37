''' <summary>
''' A user control that draws one image at its top-left corner, either as it is or grayed out in the
''' disabled style over the control's back color, depending on ImageEnabled. The Paint and Load
''' handlers make the same choice between the two styles. Changing ImageEnabled calls Refresh, and
''' changing Image runs a Paint pass directly, so either change is redrawn at once.
''' </summary>
Public Class DraderelImage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private xImage As System.Drawing.Image
    Private xImageEnabled As Boolean = False
    Public Property ImageEnabled() As Boolean
        Get
            Return xImageEnabled
        End Get
        Set(ByVal Value As Boolean)
            xImageEnabled = Value
            ' Refresh invalidates the control and repaints it before returning, so the switch
            ' between normal and grayed drawing shows immediately.
            Me.Refresh()
        End Set
    End Property
    Public Property Image() As System.Drawing.Image
        Get
            Return xImage
        End Get
        Set(ByVal Value As System.Drawing.Image)
            ' Raises Paint over the whole control, which draws the new picture; Nothing
            ' leaves only the Paint pass.
            xImage = Value
            ' The Graphics is disposed by Using once the paint pass ends; nothing drawn here is
            ' kept, and a later invalidation redraws through the Paint handler.
            Using g As System.Drawing.Graphics = Me.CreateGraphics()
                MyBase.InvokePaint(Me, New System.Windows.Forms.PaintEventArgs(g, New Rectangle(0, 0, Me.Width, Me.Height)))
            End Using
        End Set
    End Property

    Private Sub DraderelImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Image Is Nothing Then
            Using g As System.Drawing.Graphics = Me.CreateGraphics()
                Select Case ImageEnabled
                    Case True : g.DrawImage(Image, 0, 0)
                    ' DrawImageDisabled draws a grayed copy of the image, blended against the
                    ' control's BackColor.
                    Case False : System.Windows.Forms.ControlPaint.DrawImageDisabled(g, Image, 0, 0, Me.BackColor)
                End Select
            End Using
        End If
    End Sub

    Private Sub DraderelImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' With no image set, nothing is drawn beyond the normal background.
        If Not Image Is Nothing Then
            Select Case ImageEnabled
                Case True : e.Graphics.DrawImage(Image, 0, 0)
                Case False : System.Windows.Forms.ControlPaint.DrawImageDisabled(e.Graphics, Image, 0, 0, Me.BackColor)
            End Select
        End If
    End Sub
End Class
