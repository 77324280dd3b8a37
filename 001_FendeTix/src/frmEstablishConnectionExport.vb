Imports FendeTix.DranoTro.Components.Services.Server
''' <summary>
''' Connects to another DranoTro Server (CurrentServer, CurrentPort) and logs on. The dialog ends
''' with OK when the log-on succeeds (CurrentWebService is then ready), No when the server answers
''' but refuses the user, and Cancel when no connection is made.
''' </summary>
Public Class frmEstablishConnectionExport
    Inherits System.Windows.Forms.Form

    Public CurrentServer As String
    Public CurrentPort As String
    Public CurrentUsername As String
    Public CurrentPassword As String
    Public CurrentWebService As ServerComponentService
    Friend WithEvents lblStatus As New Label

    Public Sub New()
        MyBase.New()
        Me.Text = "Connecting"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(320, 60)
        lblStatus.SetBounds(12, 20, 296, 20)
        Me.Controls.Add(lblStatus)
    End Sub

    Private Sub frmEstablishConnectionExport_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        lblStatus.Text = "Connecting to " & CurrentServer & "..."
        Application.DoEvents()
        Try
            CurrentWebService = New ServerComponentService
            CurrentWebService.Url = "http://" & dtFunctions.FormatHost(CurrentServer) & ":" & CurrentPort & "/DranoTro.soap"
            If CurrentWebService.IsConnected() = False Then
                Me.DialogResult = DialogResult.Cancel
            ElseIf CurrentWebService.User_Authenticate(CurrentUsername, CurrentPassword) Then
                Me.DialogResult = DialogResult.OK
            Else
                Me.DialogResult = DialogResult.No
            End If
        Catch ex As Exception
            Me.DialogResult = DialogResult.Cancel
        End Try
    End Sub

End Class
