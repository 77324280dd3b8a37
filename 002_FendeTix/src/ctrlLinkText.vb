''' <summary>
''' A bold headline over a line of link text; clicking either raises LinkClicked.
''' </summary>
Public Class ctrlLinkText
    Inherits System.Windows.Forms.UserControl

    Public Event LinkClicked(ByVal Sender As Object)

    Friend WithEvents lblHeadline As New System.Windows.Forms.Label
    Friend WithEvents lnkText As New System.Windows.Forms.LinkLabel

    Public Sub New()
        lblHeadline.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        lblHeadline.SetBounds(4, 2, 310, 16)
        lblHeadline.Cursor = System.Windows.Forms.Cursors.Hand
        lnkText.SetBounds(4, 19, 310, 16)
        Controls.Add(lblHeadline)
        Controls.Add(lnkText)
    End Sub

    Public Property LinkHeadline() As String
        Get
            Return lblHeadline.Text
        End Get
        Set(ByVal Value As String)
            lblHeadline.Text = Value
        End Set
    End Property

    Public Property LinkText() As String
        Get
            Return lnkText.Text
        End Get
        Set(ByVal Value As String)
            lnkText.Text = Value
        End Set
    End Property

    Private Sub lnkText_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkText.LinkClicked
        RaiseEvent LinkClicked(Me)
    End Sub

    Private Sub lblHeadline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHeadline.Click
        RaiseEvent LinkClicked(Me)
    End Sub

End Class
