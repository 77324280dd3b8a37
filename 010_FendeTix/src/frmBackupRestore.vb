Imports System.Threading
Imports FendeTix.DranoTro.Components

''' <summary>
''' Runs a backup to, or a restore from, CurrentPath on a worker thread while showing progress,
''' then reports the result. It closes with OK once the operation succeeded.
''' </summary>
Public Class frmBackupRestore
    Inherits System.Windows.Forms.Form

    Public Enum BackupRestoreOperation
        Backup
        Restore
    End Enum

    Private varCurrentOperation As BackupRestoreOperation = BackupRestoreOperation.Backup
    Private varCurrentPath As String = ""
    Private lblStatus As New Label
    Private progStatus As New ProgressBar
    Private WithEvents btnClose As New Button
    Private varSucceeded As Boolean

    Private Delegate Sub OperationCompleted_Delegate(ByVal Succeeded As Boolean)

    Public Sub New()
        Me.Text = "Backup and Restore"
        Me.ClientSize = New Size(420, 120)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        lblStatus.SetBounds(12, 12, 396, 36)
        progStatus.SetBounds(12, 52, 396, 18)
        progStatus.Style = ProgressBarStyle.Marquee
        btnClose.Text = "&Close"
        btnClose.SetBounds(333, 84, 75, 25)
        btnClose.Enabled = False
        Me.Controls.AddRange(New Control() {lblStatus, progStatus, btnClose})
    End Sub

    Public Property CurrentOperation() As BackupRestoreOperation
        Get
            Return varCurrentOperation
        End Get
        Set(ByVal value As BackupRestoreOperation)
            varCurrentOperation = value
        End Set
    End Property

    Public Property CurrentPath() As String
        Get
            Return varCurrentPath
        End Get
        Set(ByVal value As String)
            varCurrentPath = value
        End Set
    End Property

    Private Sub frmBackupRestore_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        If varCurrentOperation = BackupRestoreOperation.Backup Then
            lblStatus.Text = "Backing up the database to " & varCurrentPath & "..."
        Else
            lblStatus.Text = "Restoring the database from " & varCurrentPath & "..."
        End If
        Dim Worker As New Thread(AddressOf RunOperation)
        Worker.IsBackground = True
        Worker.Start()
    End Sub

    Private Sub RunOperation()
        Dim Succeeded As Boolean
        Try
            If varCurrentOperation = BackupRestoreOperation.Backup Then
                Succeeded = BackupManagement.Backup(varCurrentPath)
            Else
                Succeeded = BackupManagement.Restore(varCurrentPath)
            End If
        Catch ex As Exception
            Succeeded = False
        End Try
        Me.Invoke(New OperationCompleted_Delegate(AddressOf OperationCompleted), Succeeded)
    End Sub

    Private Sub OperationCompleted(ByVal Succeeded As Boolean)
        varSucceeded = Succeeded
        progStatus.Style = ProgressBarStyle.Blocks
        progStatus.Value = If(Succeeded, progStatus.Maximum, 0)
        If varCurrentOperation = BackupRestoreOperation.Backup Then
            lblStatus.Text = If(Succeeded, "The backup completed successfully.", "The backup could not be completed.")
        Else
            lblStatus.Text = If(Succeeded, "The restore completed successfully.", "The restore could not be completed.")
        End If
        btnClose.Enabled = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.DialogResult = If(varSucceeded, DialogResult.OK, DialogResult.Cancel)
    End Sub

    ''' <summary>The window stays open until the operation has finished.</summary>
    Private Sub frmBackupRestore_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not btnClose.Enabled Then e.Cancel = True
    End Sub

End Class
