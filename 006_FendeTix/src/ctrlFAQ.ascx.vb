' Renders one FAQ entry: the question is the text of a link, and the answer sits in a row that
' starts hidden on the first request. Each click on the link flips that row's visibility. A
' numeric id can be stored with the entry, but nothing shown here uses it.
Imports FendeTix.DranoTro.Components
Public Class ctrlFAQ
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

#Region " Page Members "
    ''' <summary>
    ''' Backing field for CurrentKBID; only its property reads or writes it.
    ''' </summary>
    Private xCurrentKBID As Integer
#End Region

    Public Property CurrentQuestion() As String
        Get
            Return clsLink.Text
        End Get
        Set(ByVal Value As String)
            clsLink.Text = Value
        End Set
    End Property
    Public Property CurrentAnswer() As String
        Get
            Return lblAnswer.Text
        End Get
        Set(ByVal Value As String)
            lblAnswer.Text = Value
        End Set
    End Property
    Public Property CurrentKBID() As Integer
        Get
            Return xCurrentKBID
        End Get
        Set(ByVal Value As Integer)
            xCurrentKBID = Value
        End Set
    End Property
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The answer row is hidden only on the first request. On postbacks its visibility comes
        ' from view state and from the click handler.
        If Not Page.IsPostBack Then
            trAnswer.Visible = False
        End If
    End Sub

    Private Sub clsLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clsLink.Click
        ' The row's new visibility is the negation of the answer label's reported Visible value,
        ' so each click moves the row to the opposite state.
        trAnswer.Visible = Not lblAnswer.Visible
    End Sub
End Class
