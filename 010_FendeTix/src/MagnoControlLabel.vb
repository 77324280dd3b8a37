''' <summary>
''' Shows a text with an optional image to its left and lays out the text box again whenever the
''' text, image or size changes. Clicks on the text are raised again as this control's own Click
''' event.
''' </summary>
Public Class MagnoControlLabel
    Property LabelText() As String
        Get
            Return txtLabel.Text
        End Get
        Set(ByVal value As String)
            txtLabel.Text = value
            UpdateInterface()
        End Set
    End Property
    <System.ComponentModel.DefaultValue(GetType(Image), Nothing)> _
    Property LabelImage() As Image
        Get
            Return imgLeft.Image
        End Get
        Set(ByVal value As Image)
            imgLeft.Image = value
            If value Is Nothing = False Then
                imgLeft.Width = value.Size.Width
            End If
            UpdateInterface()
        End Set
    End Property
    Event Click()
    ''' <summary>
    ''' With no image the text fills the whole width. Otherwise it starts 2 pixels past the image,
    ''' so a 16-pixel image in a 100-pixel control puts the text at Left 18 with Width 82.
    ''' </summary>
    Sub UpdateInterface()
        If imgLeft.Image Is Nothing Then
            txtLabel.Left = 0
            txtLabel.Width = Me.Width
            Exit Sub
        End If
        txtLabel.Left = imgLeft.Width + 2
        txtLabel.Width = Me.Width - txtLabel.Left
    End Sub
    Private Sub MagnoControlLabel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UpdateInterface()
    End Sub

    Private Sub MagnoControlLabel_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        UpdateInterface()
    End Sub

    Private Sub txtLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLabel.Click
        RaiseEvent Click()
    End Sub
End Class
