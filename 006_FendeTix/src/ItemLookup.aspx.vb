Public Class ItemLookup
    Inherits System.Web.UI.Page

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
	''' The search control is held in session state, keyed "ctrlSearch", so the instance built in
	''' Page_Load is the one btnSelect_Click reads the selection from.
	''' </summary>
	Property ctrlSearch() As ctrlSearch
		Get
			Return CType(Session("ctrlSearch"), ctrlSearch)

		End Get
		Set(ByVal Value As ctrlSearch)
			Session("ctrlSearch") = Value
		End Set
	End Property

	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Put user code to initialize the page here
		If Page.IsPostBack = False Then Session("CurrentSearchText") = ""

		' A new search control is loaded on every request, including postbacks, and replaces the
		' one in session.
		ctrlSearch = Me.LoadControl("ctrlSearch.ascx")
		With ctrlSearch
			.txtCriteria.Text = ""
			.CurrentEnableSearchOptions = False
			' A missing Lookup value converts to 0; a non-numeric one throws.
			.CurrentLookupMode = CInt(Request.QueryString("Lookup"))
			.CurrentPageString = ""


            Dim ContextField As String = Request.QueryString("FieldName")

            ' Technician and asset fields allow several picks; every other field, including a
            ' missing FieldName, gets single selection.
            Select Case ContextField
				Case "work_orders_technicians"

					.CurrentSelectionStyle = CurrentSelectionMode.MultiSelect
                Case "work_orders_assets"
                    .CurrentSelectionStyle = CurrentSelectionMode.MultiSelect

				Case "work_order_requester"
					.CurrentSelectionStyle = CurrentSelectionMode.SingleSelect
				Case Else

					.CurrentSelectionStyle = CurrentSelectionMode.SingleSelect
			End Select
		End With


		Me.divMain.Controls.Add(ctrlSearch)

		Me.btnCancel.Attributes("onclick") = "self.close();"

	End Sub

	Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click

		Try
			dtMain.CurrentLookupFieldName = Request.QueryString("FieldName")
			dtMain.CurrentLookupObjects = ctrlSearch.GenerateSelectedItems

			' This must follow the assignments above: the opener's first form is resubmitted so it
			' reads the stored lookup values, then the popup closes.
			ClientScript.RegisterStartupScript(GetType(String), "script-5", "<script language='javascript'>opener.document.forms[0].submit(); self.close();</script>")

		Catch ex As Exception

		End Try


	End Sub

	Private Sub btnClearSelection_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Try
			dtMain.CurrentLookupFieldName = Request.QueryString("FieldName")

			' One entry holding a pair of empty strings stands for a cleared selection.
			Dim xObjects(0) As Object
			xObjects(0) = New Object() {"", ""}

			dtMain.CurrentLookupObjects = xObjects


			ClientScript.RegisterStartupScript(GetType(String), "script-3", "<script language='javascript'>opener.document.forms[0].submit(); self.close();</script>")
		Catch ex As Exception

		End Try
	End Sub
End Class
