''' <summary>Edits the notes of a call log entry in txtNotes; OK keeps the edit.</summary>
Public Class CallLogNotesDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtNotes As New TextBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button

    Public Sub New()
        Me.Text = "Notes"
        Me.ClientSize = New Size(420, 260)
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        txtNotes.Multiline = True
        txtNotes.ScrollBars = ScrollBars.Vertical
        txtNotes.AcceptsReturn = True
        txtNotes.SetBounds(12, 12, 396, 202)
        txtNotes.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        btnOK.Text = "&OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(252, 224, 75, 25)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(333, 224, 75, 25)
        btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {txtNotes, btnOK, btnCancel})
    End Sub

End Class
