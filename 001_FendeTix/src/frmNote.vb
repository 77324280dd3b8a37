''' <summary>Shows a note the server sends to every client.</summary>
Public Class frmNote
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtNote As New TextBox
    Friend WithEvents btnOK As New Button

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(380, 220)
        txtNote.Multiline = True
        txtNote.ReadOnly = True
        txtNote.ScrollBars = ScrollBars.Vertical
        txtNote.SetBounds(12, 12, 356, 165)
        btnOK.Text = "&OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(293, 185, 75, 23)
        Me.Controls.AddRange(New Control() {txtNote, btnOK})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnOK
    End Sub

End Class
