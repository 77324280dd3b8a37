''' <summary>
''' Asks what to do with a downloaded attachment (CurrentFileName): Open returns OK, Save returns
''' Yes, and btnCancel returns Cancel.
''' </summary>
Public Class AttachmentOpenSave
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnOpen As New Button
    Friend WithEvents btnSave As New Button
    Friend WithEvents btnCancel As New Button
    Private lblQuestion As New Label
    Private varCurrentFileName As String = ""

    Public Sub New()
        Me.Text = "Attachment"
        Me.ClientSize = New Size(400, 100)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        lblQuestion.SetBounds(12, 12, 376, 40)
        btnOpen.Text = "&Open"
        btnOpen.DialogResult = DialogResult.OK
        btnOpen.SetBounds(151, 64, 75, 25)
        btnSave.Text = "&Save"
        btnSave.DialogResult = DialogResult.Yes
        btnSave.SetBounds(232, 64, 75, 25)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(313, 64, 75, 25)
        Me.Controls.AddRange(New Control() {lblQuestion, btnOpen, btnSave, btnCancel})
    End Sub

    Public Property CurrentFileName() As String
        Get
            Return varCurrentFileName
        End Get
        Set(ByVal value As String)
            varCurrentFileName = value
            lblQuestion.Text = "Do you want to open or save """ & value & """?"
        End Set
    End Property

End Class
