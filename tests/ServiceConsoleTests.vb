Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The service console's jobs (007), beside the launcher's and the connector's in ConsoleLauncherTests.vb.
<Collection("CoreDatabase")>
Partial Public Class ConsoleLauncherTests

    ' The service and the server that the console starts connect to the shared database that the
    ' CoreDatabase fixture creates (Dispose puts the configuration file back).
    Public Sub New(ByVal Database As CoreDatabase)
        Dim Settings As New FendeTix.DranoTro.Components.Data.DatabaseConfigurationSettings With {.DatabaseType = FendeTix.DranoTro.Components.Data.DbType.MySql,
            .DatabaseProvider = FendeTix.DranoTro.Components.Data.DbProvider.MySql, .DatabaseServer = "127.0.0.1", .DatabaseUsername = "root", .DatabasePassword = "", .DatabaseName = "dranotro"}
        Using Writer As New StreamWriter(ConfigFile)
            Call New Xml.Serialization.XmlSerializer(Settings.GetType).Serialize(Writer, Settings)
        End Using
    End Sub

    #Region " Service console (007) "

    ' "restart" (from the service on a database error) stops and starts the service while the count is
    ' under the maximum, counting each restart in the database configuration file, which the service
    ' clears once it has connected; at the maximum the service is only stopped.
    <Fact>
    Public Sub RestartCountsUpToTheMaximumThenLeavesTheServiceStopped()
        SetRestarts(1, 3)
        RunConsole("restart")
        Assert.NotEqual(0, ServiceProcessId())
        Assert.Equal("0", WaitForCountCleared())

        SetRestarts(3, 3)
        RunConsole("restart")
        Assert.Equal(0, ServiceProcessId())
        Assert.Equal("3", ReadConfig("ServiceAutoRestartCount"))
    End Sub

    ' A service whose database is gone has the console restart it, with no window on the way, until
    ' the count reaches the maximum; then it stays stopped.
    <Fact>
    Public Sub ServiceWithoutItsDatabaseIsRestartedUpToTheMaximum()
        SetRestarts(0, 2)
        Dim Doc As New Xml.XmlDocument
        Doc.Load(ConfigFile)
        Doc.DocumentElement("DatabaseName").InnerText = "dranotro_gone"
        Doc.Save(ConfigFile)
        RunConsole("restart")
        ' A console that has saved the count may not have started the service yet: the chain has
        ' ended once no console runs (a service started after the test would find its database back).
        Dim Consoles = Function() FendeTix.DranoTro.Components.NamedPipeManagement.GetProcessesByName("Service Management Console").Length
        Dim Until As Date = Now.AddSeconds(60)
        Do
            Threading.Thread.Sleep(500)
        Loop Until (ReadConfig("ServiceAutoRestartCount") = "2" AndAlso ServiceProcessId() = 0 AndAlso Consoles() = 0) OrElse Now > Until
        Assert.Equal("2", ReadConfig("ServiceAutoRestartCount"))
        Assert.Equal(0, ServiceProcessId())
    End Sub

    ' "start" (from the desktop-mode server on a management error) starts the server program again,
    ' counting the start as "restart" does; the server clears the count once it has connected.
    <Fact>
    Public Sub StartRunsTheServerAndCountsTheStart()
        Dim Servers = Function() FendeTix.DranoTro.Components.NamedPipeManagement.GetProcessesByName("DranoTro Server")
        Dim Running = Servers().Select(Function(Server) Server.Id).ToList()
        SetRestarts(1, 3)
        RunConsole("start")
        Assert.Equal("0", WaitForCountCleared())
        Dim Started = Servers().Where(Function(Server) Not Running.Contains(Server.Id)).ToList()
        Assert.NotEmpty(Started)
        For Each Server As Process In Started
            Server.Kill()
        Next
    End Sub

    <Fact>
    Public Sub WindowShowsTheRunningServiceAndStopsIt()
        SetRestarts(1, 3)
        RunConsole("restart")
        Assert.Equal("0", WaitForCountCleared())
        Dim Window = CType(Assembly.LoadFrom(Path.Combine(Bin, "Service Management Console.exe")).CreateInstance("Fendetix.ServiceManagementConsole"), Form)
        Window.Show()
        Assert.Equal("Status: Running", Window.Controls("lblStatus").Text)
        CType(Window.Controls("btnStop"), Button).PerformClick()
        Assert.Equal(0, ServiceProcessId())
        Assert.Equal("Status: Stopped", Window.Controls("lblStatus").Text)
        Window.Close()
    End Sub

#End Region

    ' The count the console raised (from 1 to 2) is cleared by the server it started once that has
    ' connected to its database; a count left at 1 or 2 shows that one of the two did not do its part.
    Private Shared Function WaitForCountCleared() As String
        Dim Count As String = Nothing
        Dim Until As Date = Now.AddSeconds(60)
        Do
            Threading.Thread.Sleep(250)
            Count = ReadConfig("ServiceAutoRestartCount")
        Loop Until Count = "0" OrElse Now > Until
        ' The server's start saves the file a second time right after (CheckForDatabase).
        Threading.Thread.Sleep(2000)
        Return Count
    End Function

End Class
