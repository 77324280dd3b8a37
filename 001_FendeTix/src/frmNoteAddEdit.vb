''' <summary>Adds or edits one note of a user through UserNoteControl.</summary>
Public Class frmNoteAddEdit
    Inherits ClientDialog

    Friend WithEvents lblheader As New Label
    Friend WithEvents UserNoteControl As New UserNoteControl
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button

    Public Sub New()
        MyBase.New()
        Me.ClientSize = New Size(420, 360)
        lblheader.Font = New Font(Me.Font, FontStyle.Bold)
        lblheader.SetBounds(12, 9, 396, 20)
        UserNoteControl.SetBounds(12, 32, 396, 290)
        btnOK.Text = "&OK"
        btnOK.Enabled = False
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(252, 328, 75, 23)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(333, 328, 75, 23)
        Me.Controls.AddRange(New Control() {lblheader, UserNoteControl, btnOK, btnCancel})
        Me.CancelButton = btnCancel
    End Sub

    Private Sub UserNoteControl_OnCheckFeatures(ByVal EnableOK As Boolean) Handles UserNoteControl.OnCheckFeatures
        btnOK.Enabled = EnableOK
    End Sub

End Class
