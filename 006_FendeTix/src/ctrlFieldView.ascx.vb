''' <summary>
''' One field of a report item: its name and its value.
''' </summary>
Public Class ctrlFieldView
    Inherits System.Web.UI.UserControl

    Protected WithEvents lblFieldName As System.Web.UI.WebControls.Label
    Protected WithEvents lblValue As System.Web.UI.WebControls.Label

    Public Property CurrentFieldName() As String
        Get
            Return lblFieldName.Text
        End Get
        Set(ByVal Value As String)
            lblFieldName.Text = System.Web.HttpUtility.HtmlEncode(Value)
        End Set
    End Property

    Public Property CurrentValue() As Object
        Get
            Return lblValue.Text
        End Get
        Set(ByVal Value As Object)
            lblValue.Text = dtFunctions.EncodeToHTML(CStr(Value))
        End Set
    End Property

    ''' <summary>Shows the field name in bold.</summary>
    Public Sub SetBold()
        lblFieldName.Font.Bold = True
    End Sub
End Class
