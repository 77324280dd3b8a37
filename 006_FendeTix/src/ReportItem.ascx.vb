Imports System.Web.Mail
Imports MagnoComponents
Public Class ReportItem
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Must be set before this control's Load runs; when it is Nothing, the control renders no
    ''' fields.
    ''' </summary>
    Private xCurrentItem As Object

    Public Property CurrentItem() As Object
        Get
            Return xCurrentItem
        End Get
        Set(ByVal Value As Object)
            xCurrentItem = Value
        End Set
    End Property

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oControl As ctrlFieldView
        If CurrentItem Is Nothing Then Exit Sub

        ' CurrentItem is typed Object, so GenerateFieldList and GetValue are bound at run time,
        ' and an item without them throws here. The fields are those of the report policy.
        Dim sList() As String = CurrentItem.GenerateFieldList(DranoTro.Components.Fields.FieldQueryPolicy.Report)
        ' Adds one bold field view per field name, in list order, with that field's parsed value.
        For Each sItem As String In sList
            oControl = CType(Me.LoadControl("ctrlFieldView.ascx"), ctrlFieldView)
            oControl.CurrentFieldName = sItem
            oControl.CurrentValue = CurrentItem.GetValue(sItem)
            oControl.SetBold()

            Me.Controls.Add(oControl)
        Next

    End Sub


End Class
