' Wraps one field's editor with a checkbox that opts the field into a batch edit. Assigning
' CurrentFieldDefinition labels the checkbox and configures the inner FieldControl; ticking the
' box enables that control, and CurrentValue reads its value back.
Imports FendeTix.DranoTro.Components.Fields
Public Class BatchEditFieldControlTemplate

#Region " PROPERTIES "
    Private varCurrentFieldDefinition As FieldDefinition
    Public Property CurrentFieldDefinition() As FieldDefinition
        Get
            Return varCurrentFieldDefinition
        End Get
        Set(ByVal value As FieldDefinition)
            varCurrentFieldDefinition = value
            ' Calling SetFieldDefinition directly configures the controls but leaves
            ' varCurrentFieldDefinition unchanged.
            SetFieldDefinition(value)
        End Set
    End Property

    Public Property Checked() As Boolean
        Get
            Return chkFieldName.Checked
        End Get
        Set(ByVal value As Boolean)
            chkFieldName.Checked = value
        End Set
    End Property
    Public ReadOnly Property CurrentValue() As Object
        Get
            Return FieldControl.CurrentControlValue
        End Get
    End Property
#End Region

    Public Sub SetFieldDefinition(ByVal FieldDefinition As FieldDefinition)
        chkFieldName.Text = FieldDefinition.Field_Name
        FieldControl.CurrentFieldDefinition = FieldDefinition
        FieldControl.ModifiableDropDown = False
    End Sub

    Private Sub chkFieldName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFieldName.CheckedChanged
        ' Editing is possible only while the field is ticked; CurrentValue stays readable either
        ' way.
        FieldControl.Enabled = chkFieldName.Checked
    End Sub
End Class
