''' <summary>
''' The console's window: shows whether the server's service runs, and starts, stops, restarts or
''' uninstalls it through ServiceControlManager.
''' </summary>
Public Class ServiceManagementConsole

    Private ServiceManager As New ServiceControlManager

    Private Sub ServiceManagementConsole_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblService.Text = "Service: " & Main.CurrentServiceName
        RefreshStatus()
    End Sub

    Private Sub RefreshStatus()
        Dim Installed As Boolean = False
        Dim Stopped As Boolean = True
        Try
            Installed = ServiceManager.IsServiceInstalled(Main.CurrentServiceName)
            If Installed Then Stopped = ServiceManager.CheckStatusOfService(Main.CurrentServiceName, ".")
        Catch ex As Exception
        End Try
        lblStatus.Text = "Status: " & If(Not Installed, "Not installed", If(Stopped, "Stopped", "Running"))
        btnStart.Enabled = Installed And Stopped
        btnStop.Enabled = Installed And Not Stopped
        btnRestart.Enabled = Installed
        btnUninstall.Enabled = Installed
    End Sub

    Private Sub RunTask(ByVal Task As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            If Task = "Uninstall" Then
                ServiceManager.UninstallService(Main.CurrentServiceName)
            Else
                ServiceManager.ControlServices(Main.CurrentServiceName, Task)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
        RefreshStatus()
    End Sub

    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click
        RunTask("Start")
    End Sub

    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStop.Click
        RunTask("Stop")
    End Sub

    Private Sub btnRestart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestart.Click
        RunTask("Reset")
    End Sub

    Private Sub btnUninstall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUninstall.Click
        RunTask("Uninstall")
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
