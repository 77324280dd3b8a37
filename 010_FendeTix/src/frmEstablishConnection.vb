Imports System.Threading
Imports FendeTix.DranoTro.Components

''' <summary>
''' Connects to a directory server (CurrentServer, CurrentUsername, CurrentPassword) on a worker
''' thread while showing progress. It closes with OK and the open CurrentDirectoryServicesInterface
''' when the connection succeeded, and with Abort when it failed.
''' </summary>
Public Class frmEstablishConnection
    Inherits System.Windows.Forms.Form

    Public Property CurrentServer As String = ""
    Public Property CurrentUsername As String = ""
    Public Property CurrentPassword As String = ""
    Public Property CurrentDirectoryServicesInterface As DirectoryServiceInterface

    Private Delegate Sub ConnectionCompleted_Delegate(ByVal Result As DatabaseOperation)
    Private WithEvents btnCancel As New Button
    Private varClosed As Boolean

    Public Sub New()
        Me.Text = "Establishing Connection"
        Me.ClientSize = New Size(360, 100)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Dim lblStatus As New Label With {.Text = "Connecting to the domain controller...", .Bounds = New Rectangle(12, 12, 336, 20)}
        Dim progStatus As New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Bounds = New Rectangle(12, 36, 336, 18)}
        btnCancel.Text = "&Cancel"
        btnCancel.SetBounds(273, 64, 75, 25)
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {lblStatus, progStatus, btnCancel})
    End Sub

    Private Sub frmEstablishConnection_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Dim Worker As New Thread(AddressOf Connect)
        Worker.IsBackground = True
        Worker.Start()
    End Sub

    Private Sub Connect()
        Dim Directory As New DirectoryServiceInterface
        Dim Result As DatabaseOperation
        Try
            Result = Directory.OpenConnection(CurrentServer, CurrentUsername, CurrentPassword)
        Catch ex As Exception
            Result = DatabaseOperation.Failed
        End Try
        If Result = DatabaseOperation.Successful Then CurrentDirectoryServicesInterface = Directory
        If Not varClosed Then Me.Invoke(New ConnectionCompleted_Delegate(AddressOf ConnectionCompleted), Result)
    End Sub

    Private Sub ConnectionCompleted(ByVal Result As DatabaseOperation)
        Me.DialogResult = If(Result = DatabaseOperation.Successful, DialogResult.OK, DialogResult.Abort)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        varClosed = True
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
