''' <summary>
''' The title row of one group in a report listing.
''' </summary>
Public Class GroupingTitle
    Inherits System.Web.UI.UserControl

    Protected WithEvents lblTitle As System.Web.UI.WebControls.Label

    Public Property CurrentTitle() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal Value As String)
            lblTitle.Text = Value
        End Set
    End Property
End Class
