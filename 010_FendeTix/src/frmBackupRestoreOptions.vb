' Form with backup, restore and close buttons; the backup and restore handlers pass the work to
' BackupManagement with a wait cursor shown, and the form is placed through dtFunctions when it
' loads.
Imports FendeTix.DranoTro.Components
Imports System.Windows.Forms

Public Class frmBackupRestoreOptions

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Form"

    Private Sub frmBackupRestoreOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        ' The wait cursor is set before the blocking call and put back once it returns.
        Cursor.Current = Cursors.WaitCursor

        BackupManagement.Backup_WithInterface()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        ' Restore follows the same cursor pattern as backup.
        Cursor.Current = Cursors.WaitCursor

        BackupManagement.Restore_WithInterface()

        Cursor.Current = Cursors.Default
    End Sub

#End Region


End Class
