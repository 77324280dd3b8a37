<System.ComponentModel.ToolboxItem(False)> _
<System.ComponentModel.DefaultEvent("OnDataModified")> _
Partial Public Class ctrlAssetDefinitionControl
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
    ''' Raised on every change to the text box, whether typed or set through ControlValue.
    ''' </summary>
    Public Event OnDataModified()

    ''' <summary>
    ''' ControlLabel property returns the text that will appear in the label. 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ControlLabel() As String
        Get
            Return lblText.Text
        End Get
        Set(ByVal Value As String)
            ' Label changes raise no event; only the value counts as edited data.
            lblText.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' ControlValue property returns the text inside the textbox.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ControlValue() As String
        Get
            Return txtText.Text
        End Get
        Set(ByVal Value As String)
            ' Assigning a different value raises TextChanged and so OnDataModified; assigning the
            ' same text does not.
            txtText.Text = Value
        End Set
    End Property



#Region " Control Modifiers "
    Private Sub txtText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText.TextChanged
        RaiseEvent OnDataModified()
    End Sub
#End Region


End Class
