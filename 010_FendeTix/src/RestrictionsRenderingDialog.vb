''' <summary>
''' A small borderless "please wait" window that callers show while they build or load something
''' slow, and hide or close when it is done.
''' </summary>
Public Class RestrictionsRenderingDialog
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(260, 60)
        Me.TopMost = True
        Me.Text = ""
        Dim lblMessage As New Label
        lblMessage.Dock = DockStyle.Fill
        lblMessage.TextAlign = ContentAlignment.MiddleCenter
        lblMessage.Text = "Loading, please wait..."
        Me.Controls.Add(lblMessage)
    End Sub

End Class
