''' <summary>
''' Sends a message to the connected desktop clients chosen in the main window's client list.
''' Each client gets "ServerMessage|" and the encoded text over the TCP message port, which the
''' client decodes and shows as a server notification.
''' </summary>
Public Class frmServerMessage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Client IDs (the first column of the client list) to send to.
    ''' </summary>
    Public SelectedClients As New ArrayList

    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.btnSend = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.txtMessage.Location = New System.Drawing.Point(12, 12)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Size = New System.Drawing.Size(376, 120)
        Me.btnSend.Location = New System.Drawing.Point(232, 142)
        Me.btnSend.Text = "&Send"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(313, 142)
        Me.btnCancel.Text = "&Cancel"
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 178)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmServerMessage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Send Message"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Returns how many of the selected clients were still connected and were sent the text.
    ''' </summary>
    Public Function SendMessage(ByVal Text As String) As Integer
        Dim Sent As Integer = 0
        For Each ClientID As String In SelectedClients
            Dim CurrentClient As DranoTro.Server.Client = CType(DranoTro.Session.Server.CurrentManagement.TCPServer.Clients(ClientID), DranoTro.Server.Client)
            If CurrentClient IsNot Nothing Then
                CurrentClient.Send("ServerMessage|" & dtFunctions.EncodeString(Text))
                Sent += 1
            End If
        Next
        Return Sent
    End Function

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If txtMessage.Text.Trim.Length = 0 Then Exit Sub
        SendMessage(txtMessage.Text)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
