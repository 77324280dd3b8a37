' Edits one note through a summary box, a details box and a date picker. Reading ReturnNote builds
' a UserNote from the three inputs, and assigning it fills them back in. Each edit to any input
' calls CheckFeatures, which raises OnCheckFeatures with True only when the summary holds
' non-whitespace text, so a host can enable or disable its OK action.
Imports mwComponents = FendeTix.DranoTro.Components

Public Class UserNoteControl
    Public Property ReturnNote() As mwcomponents.usernote
        Get
            ' Each Get builds a new UserNote, so changes to the returned object never reach the
            ' control.
            Dim mIN As New FendeTix.DranoTro.Components.UserNote
            mIN.Note_Name = txtSummary.Text
            mIN.Note_Details = txtNotes.Text
            ' The date is kept as text through CStr, which is why the setter has to parse it back
            ' with CDate.
            mIN.Note_Date = CStr(txtDate.Value)
            Return mIN
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.UserNote)
            If Value IsNot Nothing Then
                Me.txtSummary.Text = Value.Note_Name
                Me.txtNotes.Text = Value.Note_Details
                Try
                    ' If Note_Date cannot be converted, the exception is swallowed and the picker
                    ' keeps its previous value.
                    Me.txtDate.Value = CDate(Value.Note_Date)
                Catch ex As Exception
                End Try
            End If
        End Set
    End Property
    Public Event OnCheckFeatures(ByVal EnableOK As Boolean)
    Public Sub CheckFeatures()
        ' A summary of only spaces trims to length 0 and raises False.
        If Me.txtSummary.Text.Trim.Length > 0 Then
            RaiseEvent OnCheckFeatures(True)
        Else
            RaiseEvent OnCheckFeatures(False)
        End If
    End Sub
    Private Sub txtSummary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSummary.TextChanged
        CheckFeatures()

    End Sub

    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        CheckFeatures()

    End Sub
    Private Sub UserNoteControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSummary.Select()
    End Sub

    ''' <summary>
    ''' Only the summary decides the result, but date and details edits re-raise the event as well.
    ''' </summary>
    Private Sub txtDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDate.ValueChanged
        CheckFeatures()
    End Sub
End Class
