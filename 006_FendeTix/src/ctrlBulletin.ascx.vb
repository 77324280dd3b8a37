''' <summary>
''' One bulletin in the bulletins list: its title and its description (already HTML).
''' </summary>
Public Class ctrlBulletin
    Inherits System.Web.UI.UserControl

    Protected WithEvents lblTitle As System.Web.UI.WebControls.Label
    Protected WithEvents lblDescription As System.Web.UI.WebControls.Label

    Public Property CurrentTitle() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal Value As String)
            lblTitle.Text = System.Web.HttpUtility.HtmlEncode(Value)
        End Set
    End Property

    Public Property CurrentDescription() As String
        Get
            Return lblDescription.Text
        End Get
        Set(ByVal Value As String)
            lblDescription.Text = Value
        End Set
    End Property
End Class
