<System.ComponentModel.ToolboxItem(False)> _
Partial Public Class ctrlAssetDivider
    Inherits System.Windows.Forms.UserControl

#Region " Component Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' There is no backing field; the value lives only in lblDivider.SeparatorText, so get returns
    ''' whatever the separator holds.
    ''' </summary>
    Property Title() As String
        Get
            Return lblDivider.SeparatorText
        End Get
        Set(ByVal Value As String)
            lblDivider.SeparatorText = Value
        End Set
    End Property

    Private Sub ctrlAssetDivider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
