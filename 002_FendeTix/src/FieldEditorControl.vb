Imports FendeTix.DranoTro.Components.Fields

Public Class FieldEditorControl
    Public Event FieldEditorUpdated()

    Public Property CurrentObjectType() As TheObjectType = 0

    Public Property CurrentFieldDefinitionProperties() As ArrayList
        Get
            ' A new list is built on every read, so changing the returned list does not change the
            ' boxes.
            Return GetProperties()
        End Get
        Set(ByVal Value As ArrayList)
            SetProperties(Value)
        End Set
    End Property

    Public Property CurrentFieldDefinition() As FieldDefinition
        Get

        End Get
        Set(ByVal Value As FieldDefinition)

        End Set
    End Property

    Public Sub SetProperties(ByVal Properties As ArrayList)
        For Each Item As String In Properties
            For Each cntrl As Control In pnlControls.Controls
                If TypeOf cntrl Is CheckBox Then
                    Dim Check As CheckBox = cntrl
                    If Check.Tag = Item Then
                        ' This only ever sets ticks and never clears them, so boxes already ticked
                        ' stay ticked. Each new tick raises CheckedChanged, which enables the
                        ' paired editable box and raises FieldEditorUpdated once per match.
                        Check.Checked = True
                    End If
                End If
            Next
        Next
    End Sub

    Public Function GetProperties() As ArrayList
        Dim Properties As New ArrayList

        For Each cntrl As Control In pnlControls.Controls
            If TypeOf cntrl Is CheckBox Then
                Dim Check As CheckBox = cntrl
                ' A disabled editable box is left out even while still ticked, so unticking its
                ' visible box also drops the editable entry without clearing that tick.
                If Check.Checked And Check.Enabled Then
                    Properties.Add(Check.Tag)
                End If
            End If
        Next

        Return Properties
    End Function

    Private Sub chkVisibleOnWebClientSubmitForm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisibleOnWebClientSubmitForm.CheckedChanged
        ' Editable is offered only while the field is visible; the tick is kept, so showing the
        ' field again restores it.
        chkEditableOnWebClientSubmitForm.Enabled = sender.Checked
        RaiseEvent FieldEditorUpdated()
    End Sub

    Private Sub chkVisibleOnWebClientEditForm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisibleOnWebClientEditForm.CheckedChanged
        chkEditableOnWebClientEditForm.Enabled = sender.Checked
        RaiseEvent FieldEditorUpdated()
    End Sub

    Private Sub chkEditableOnWebClientSubmitForm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEditableOnWebClientSubmitForm.CheckedChanged
        RaiseEvent FieldEditorUpdated()
    End Sub

    Private Sub chkEditableOnWebClientEditForm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEditableOnWebClientEditForm.CheckedChanged
        RaiseEvent FieldEditorUpdated()
    End Sub

    Private Sub chkVisibleInSearchResults_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisibleInSearchResults.CheckedChanged
        RaiseEvent FieldEditorUpdated()
    End Sub

    Private Sub chkVisibleInHistory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisibleInHistory.CheckedChanged
        RaiseEvent FieldEditorUpdated()
    End Sub

    ''' <summary>
    ''' Gives the box's Tag when ticked and an empty string when not.
    ''' </summary>
    Public Function ReturnSaveValue(ByVal sender As Object) As Object
        If TypeOf sender Is CheckBox Then
            If DirectCast(sender, CheckBox).Checked Then
                Return DirectCast(sender, CheckBox).Tag
            Else
                Return ""
            End If
        End If

    End Function

    ''' <summary>
    ''' Click fires on user input but not when SetProperties sets Checked, so loading properties
    ''' does not overwrite the stored defaults. The box has already toggled when Click fires, so its
    ''' new state is what gets saved.
    ''' </summary>
    Private Sub chkVisibleOnWebClientSubmitForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisibleOnWebClientSubmitForm.Click
        dtFunctions.Settings("Default_VisibleOnWebClientSubmitForm") = ReturnSaveValue(sender)
    End Sub

    Private Sub chkEditableOnWebClientSubmitForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEditableOnWebClientSubmitForm.Click
        dtFunctions.Settings("Default_EditableOnWebClientSubmitForm") = ReturnSaveValue(sender)
    End Sub

    Private Sub chkVisibleOnWebClientEditForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisibleOnWebClientEditForm.Click
        dtFunctions.Settings("Default_VisibleOnWebClientEditForm") = ReturnSaveValue(sender)
    End Sub

    Private Sub chkEditableOnWebClientEditForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEditableOnWebClientEditForm.Click
        dtFunctions.Settings("Default_EditableOnWebClientEditForm") = ReturnSaveValue(sender)
    End Sub

    Private Sub chkVisibleInSearchResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisibleInSearchResults.Click
        dtFunctions.Settings("VisibleInSearchResults") = ReturnSaveValue(sender)
    End Sub

    Private Sub chkVisibleInHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisibleInHistory.Click
        dtFunctions.Settings("Default_VisibleInHistory") = ReturnSaveValue(sender)
    End Sub
End Class
