Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Management.CurrentSession
''' <summary>
''' A message to another logged-on client, sent over the server's message channel as
''' "Message|sender GUID|receiver GUID|encoded text|from|to". A received message opens read-only
''' with a Reply button.
''' </summary>
Public Class frmMessage
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtFrom As New TextBox
    Friend WithEvents txtTo As New TextBox
    Friend WithEvents txtMessage As New TextBox
    Friend WithEvents btnSend As New Button
    Friend WithEvents btnCancel As New Button
    Public Message_SenderGUID As String
    Public Message_ReceiverGUID As String

    Private Declare Function FlashWindowApi Lib "user32" Alias "FlashWindow" (ByVal hWnd As Integer, ByVal bInvert As Boolean) As Boolean

    ''' <summary>Flashes the window's task bar button where Windows offers it.</summary>
    Public Shared Function FlashWindow(ByVal hWnd As Integer, ByVal Invert As Boolean) As Boolean
        Try
            Return FlashWindowApi(hWnd, Invert)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub New()
        MyBase.New()
        Me.Text = "Send Message"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.ClientSize = New Size(380, 250)
        Dim xLabelFrom As New Label
        xLabelFrom.Text = "From:"
        xLabelFrom.SetBounds(12, 15, 50, 20)
        txtFrom.SetBounds(65, 12, 303, 20)
        txtFrom.ReadOnly = True
        Dim xLabelTo As New Label
        xLabelTo.Text = "To:"
        xLabelTo.SetBounds(12, 41, 50, 20)
        txtTo.SetBounds(65, 38, 303, 20)
        txtTo.ReadOnly = True
        txtMessage.Multiline = True
        txtMessage.ScrollBars = ScrollBars.Vertical
        txtMessage.SetBounds(12, 66, 356, 140)
        btnSend.Text = "&Send"
        btnSend.SetBounds(212, 215, 75, 23)
        btnCancel.Text = "&Close"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(293, 215, 75, 23)
        Me.Controls.AddRange(New Control() {xLabelFrom, txtFrom, xLabelTo, txtTo, txtMessage, btnSend, btnCancel})
        Me.CancelButton = btnCancel
    End Sub

    ' Close ends a received message as well, which is shown without ShowDialog, so its
    ' DialogResult alone does not close it.
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSend.Click
        If txtMessage.ReadOnly Then
            ' A reply goes back the other way.
            Dim xReply As New frmMessage
            xReply.txtFrom.Text = txtTo.Text
            xReply.txtTo.Text = txtFrom.Text
            xReply.Message_SenderGUID = Message_ReceiverGUID
            xReply.Message_ReceiverGUID = Message_SenderGUID
            Me.Close()
            xReply.Show()
            Exit Sub
        End If
        Try
            modCurrentSession.CurrentClient.Send("Message|" & Message_SenderGUID & "|" & Message_ReceiverGUID & "|" & dtFunctions.EncodeString(txtMessage.Text) & "|" & txtFrom.Text & "|" & txtTo.Text)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("The message could not be sent.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
