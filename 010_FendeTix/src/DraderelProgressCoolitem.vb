''' <summary>
''' Shows one image frame chosen by CurrentStep. Setting the property stores the value and
''' immediately calls RenderStep, which shows ImageItem1's image for 1, ImageItem2's for 0 and
''' ImageItem3's for 2.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> Public Class DraderelProgressCoolItem

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Properties "

    Dim CurrentStep_variable As Integer = -1
    Public Property CurrentStep() As Integer
        Get
            Return CurrentStep_variable
        End Get
        Set(ByVal Value As Integer)
            CurrentStep_variable = Value
            RenderStep()
        End Set
    End Property

    Public Property CurrentlyEnabled() As Boolean
        Get
            Return imgTimer.Enabled
        End Get
        Set(ByVal Value As Boolean)
            imgTimer.Enabled = Value
        End Set
    End Property

#Region " Methods "

    Private Sub DraderelProgressCoolItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub RenderStep()

        ' Any other value, including the initial -1, matches no case, so the picture box keeps
        ' whatever image it already shows.
        Select Case CurrentStep
            Case 1
                Me.imgItem.Image = ImageItem1.ItemImage
            Case 0
                Me.imgItem.Image = ImageItem2.ItemImage
            Case 2
                Me.imgItem.Image = ImageItem3.ItemImage
        End Select


    End Sub

#End Region

#End Region

End Class
