Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The service console's jobs (007), beside the launcher's and the connector's in ConsoleLauncherTests.vb.
Partial Public Class ConsoleLauncherTests

    #Region " Service console (007) "

    ' "restart" (from the service on a database error) stops and starts the service while the count is
    ' under the maximum, counting each restart in the database configuration file; at the maximum the
    ' service is only stopped.
    <Fact>
    Public Sub RestartCountsUpToTheMaximumThenLeavesTheServiceStopped()
        SetRestarts(0, 3)
        RunConsole("restart")
        Assert.NotEqual(0, ServiceProcessId())
        Assert.Equal("1", ReadConfig("ServiceAutoRestartCount"))

        SetRestarts(3, 3)
        RunConsole("restart")
        Assert.Equal(0, ServiceProcessId())
        Assert.Equal("3", ReadConfig("ServiceAutoRestartCount"))
    End Sub

    ' "start" (from the desktop-mode server on a management error) starts the server program again.
    <Fact>
    Public Sub StartRunsTheServerAndCountsTheStart()
        Dim Launcher As Type = Assembly.LoadFrom(Path.Combine(Bin, "DranoTro Launcher.exe")).GetType("Fendetix.modMain")
        SetRestarts(0, 3)
        RunConsole("start")
        Assert.Equal("1", ReadConfig("ServiceAutoRestartCount"))
        Dim Servers = CType(Launcher.GetMethod("GetProcessesByName").Invoke(Nothing, {"DranoTro Server"}), Process())
        Assert.NotEmpty(Servers)
        For Each Server As Process In Servers
            Server.Kill()
        Next
    End Sub

    <Fact>
    Public Sub WindowShowsTheRunningServiceAndStopsIt()
        SetRestarts(0, 3)
        RunConsole("restart")
        Dim Window = CType(Assembly.LoadFrom(Path.Combine(Bin, "Service Management Console.exe")).CreateInstance("Fendetix.ServiceManagementConsole"), Form)
        Window.Show()
        Assert.Equal("Status: Running", Window.Controls("lblStatus").Text)
        CType(Window.Controls("btnStop"), Button).PerformClick()
        Assert.Equal(0, ServiceProcessId())
        Assert.Equal("Status: Stopped", Window.Controls("lblStatus").Text)
        Window.Close()
    End Sub

#End Region

End Class
