Imports FendeTix.DranoTro.Components.Services.Server
''' <summary>
''' Connects to another DranoTro Server (CurrentServer, CurrentPort) and logs on. The dialog ends
''' with OK when the log-on succeeds (CurrentWebService is then ready), No when the server answers
''' but refuses the user, and Cancel when no connection is made.
''' </summary>
Public Class frmEstablishConnectionExport
    Inherits ClientStatusDialog

    Public CurrentServer As String
    Public CurrentPort As String
    Public CurrentUsername As String
    Public CurrentPassword As String
    Public CurrentWebService As ServerComponentService

    Public Sub New()
        MyBase.New()
        Me.Text = "Connecting"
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
