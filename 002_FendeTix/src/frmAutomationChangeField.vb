' Lets the user pick a work order field and a value for it, and builds or parses an
' "[field]=value" string from that choice. The field list is filled when the form is built.
' Choosing a field passes its definition to FieldControl. OK closes the dialog only once a field
' and a non-empty value are set.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Fields

Public Class frmAutomationChangeField

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        RenderFields()
    End Sub

	Public Sub RenderFields()
		lstFields.Items.Clear()
		' Only fields matching the policy flags combined with Or are listed; a Nothing result
		' leaves the list empty.
		Dim fields() As String = WorkOrder.GenerateFieldList(FieldQueryPolicy.VisibleToEnduser Or FieldQueryPolicy.NewWorkOrder)
		If fields IsNot Nothing Then
			Dim s As String
			For Each s In fields
				lstFields.Items.Add(s)
			Next
		End If
	End Sub

    Public Property CurrentReturnValue() As String
        Get
            ' For field Status with value Open this yields "[Status]=Open".
            Return "[" & lstFields.SelectedItem & "]=" & FieldControl.GetValue
        End Get
        Set(ByVal value As String)
            Dim s() As String
            s = dtFunctions.GetValueAndField(value)
            If s IsNot Nothing Then
                ' Setting the selection first raises SelectedIndexChanged, so FieldControl gets
                ' the field's definition before SetValue runs.
                lstFields.SelectedItem = s(0)
                FieldControl.SetValue(s(1))
            End If

        End Set
    End Property

    Private Sub lstFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFields.SelectedIndexChanged
        Dim f As FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(lstFields.SelectedItem, 0)
        ' If no definition matches, FieldControl keeps its previous definition.
        If f IsNot Nothing Then
            FieldControl.CurrentFieldDefinition = f
        End If
    End Sub

    Private Sub frmAutomationChangeField_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lstFields.SelectedIndex = -1 Then
            MessageBox.Show("Please specify a field.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' An empty value leaves DialogResult unset, so the dialog stays open.
        If FieldControl.GetValue = "" Then
            MessageBox.Show("Please specify a value.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
