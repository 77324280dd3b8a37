''' <summary>
''' A notification entry control that shows a title, a description, a status text and an image, and
''' raises Configured when its Configure button is clicked. Setting ItemEnabled keeps three things
''' in step: its own flag, how the embedded image control draws, and the status label text.
''' ItemImage, ItemDescription and ItemTitle keep no fields of their own and read and write the
''' child controls directly. ItemExpanded switches the height between two fixed sizes. DefaultEvent
''' makes Configured the event the designer wires up when the control is double-clicked.
''' </summary>
<System.ComponentModel.DefaultEvent("Configured")> Public Class DraderelNotificationItem

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private xItemExpanded As Boolean = False
    Public Property ItemExpanded() As Boolean
        Get
            Return xItemExpanded
        End Get
        Set(ByVal Value As Boolean)
            xItemExpanded = Value
            Select Case Value
                ' Fixed heights of 110 pixels expanded and 65 collapsed; any height set earlier is
                ' replaced on each assignment.
                Case True : Me.Height = 110
                Case False : Me.Height = 65
            End Select
        End Set
    End Property
    Public Property ItemDescription() As String
        Get
            Return lblDescription.Text
        End Get
        Set(ByVal Value As String)
            lblDescription.Text = Value
        End Set
    End Property
    Public Property ItemTitle() As String
        Get
            Return lblTitle.SeparatorText
        End Get
        Set(ByVal Value As String)
            lblTitle.SeparatorText = Value
        End Set
    End Property
    Private xItemImage As System.Drawing.Image
    Private xItemEnabled As Boolean = False
    Public Property ItemEnabled() As Boolean
        Get
            Return xItemEnabled
        End Get
        Set(ByVal Value As Boolean)
            xItemEnabled = Value
            ' Passing the flag to the image control makes it refresh, so the picture switches
            ' between normal and grayed right away.
            imgDraderel.ImageEnabled = Value
            Select Case Value
                Case False : Me.lblStatus.Text = "Disabled"
                Case True : Me.lblStatus.Text = "Enabled and Running"
            End Select
        End Set
    End Property
    Public Event Configured()
    Public Property ItemImage() As System.Drawing.Image
        Get
            Return imgDraderel.Image
        End Get
        Set(ByVal Value As System.Drawing.Image)
            imgDraderel.Image = Value
        End Set
    End Property

    Private Sub btnConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigure.Click
        RaiseEvent Configured()
    End Sub

    Private Sub lblLink_LinkClicked(ByVal Sender As Object)
        RaiseEvent Configured()
    End Sub

    Private Sub DraderelNotificationItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the stored flag again at load, so the image matches ItemEnabled even if it was
        ' never set; the default False means a grayed image.
        imgDraderel.ImageEnabled = ItemEnabled
    End Sub
End Class
