Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data
Imports Microsoft.Win32
Imports Xunit

' The service console (007), the command launcher (009) and the Enterprise Database Connector plug-in (005),
' run from bin/ as the programs join them, with a screen (DISPLAY).
Partial Public Class ConsoleLauncherTests
    Implements IDisposable

    ' The tests are built into bin/tests (tests/run): the programs are one folder up.
    Private Shared ReadOnly Bin As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))
    Private Shared ReadOnly ConfigFile As String = Path.Combine(Bin, "Database Configuration Settings.xml")
    ' mono-service keeps the service's process id in its lock file, which the console's Service Control
    ' Manager stand-in names after the service.
    Private Shared ReadOnly LockFile As String = Path.Combine(Path.GetTempPath(), "DranoTro Server Service.lock")
    Private ReadOnly SavedConfig As Byte() = If(File.Exists(ConfigFile), File.ReadAllBytes(ConfigFile), Nothing)

    Public Sub Dispose() Implements IDisposable.Dispose
        StopService()
        If SavedConfig Is Nothing Then File.Delete(ConfigFile) Else File.WriteAllBytes(ConfigFile, SavedConfig)
    End Sub

#Region " Command launcher (009) "

    ' Under Mono other programs' processes are named mono-sgen: the launcher must still find a running
    ' program by its name, and tell one instance from two.
    <Fact>
    Public Sub LauncherFindsRunningMonoProgramsByName()
        Dim Launcher As Type = Assembly.LoadFrom(Path.Combine(Bin, "DranoTro Launcher.exe")).GetType("Fendetix.modMain")
        Dim Shell As String = Path.Combine(System.Runtime.InteropServices.RuntimeEnvironment.GetRuntimeDirectory(), "csharp.exe")
        Dim Programs As New List(Of Process)
        Try
            Assert.False(CBool(Launcher.GetMethod("ExistingInstance").Invoke(Nothing, {"csharp"})))
            For i As Integer = 1 To 2
                ' The C# shell waits on its input until it is ended.
                Programs.Add(Process.Start(New ProcessStartInfo("mono", """" & Shell & """") With {.UseShellExecute = False, .RedirectStandardInput = True}))
            Next
            Threading.Thread.Sleep(1000)
            Assert.True(CBool(Launcher.GetMethod("ExistingInstance").Invoke(Nothing, {"csharp"})))
            Assert.True(CBool(Launcher.GetMethod("IsSecondInstanceAvailable").Invoke(Nothing, {"csharp"})))
            Programs(1).Kill()
            Programs(1).WaitForExit()
            Assert.False(CBool(Launcher.GetMethod("IsSecondInstanceAvailable").Invoke(Nothing, {"csharp"})))
        Finally
            For Each Program As Process In Programs
                If Not Program.HasExited Then Program.Kill()
            Next
        End Try
    End Sub

    ' With no client running, the launcher starts the client from its own folder with the command; the
    ' next command goes over the running client's pipe, and no second client starts.
    <Fact>
    Public Sub LauncherStartsTheClientThenHandsItTheNextCommand()
        Dim Clients = Function() NamedPipeManagement.GetProcessesByName("DranoTro Desktop Client")
        Assert.Empty(Clients())
        Try
            RunLauncher("Client-New-WO")
            For i As Integer = 1 To 120
                If Clients().Length > 0 Then Exit For
                Threading.Thread.Sleep(250)
            Next
            Dim Client As Process = Assert.Single(Clients())
            Assert.Contains("Client-New-WO", File.ReadAllText("/proc/" & Client.Id & "/cmdline").Split(ChrW(0)))
            RunLauncher("Client-New-KB")
            Assert.Equal({Client.Id}, Clients().Select(Function(p) p.Id).ToArray())
        Finally
            For Each Client As Process In Clients()
                Client.Kill()
            Next
        End Try
    End Sub

    ' With no server running, the launcher starts the server with its command: "dbconfig" opens the
    ' server's database configuration (or its wizard, when the database is missing) on a configured
    ' database, in place of its main window.
    <Fact>
    Public Sub LauncherStartsTheServerWithItsCommand()
        Dim Servers = Function() NamedPipeManagement.GetProcessesByName("DranoTro Server")
        Assert.Empty(Servers())
        SaveConfig(DbType.MySql, DbProvider.MySql, "127.0.0.1")
        Try
            RunLauncher("dbconfig")
            Dim Shown As Boolean = False
            For i As Integer = 1 To 120
                Threading.Thread.Sleep(1000)
                Shown = XdoTool("search --onlyvisible --name ""^Database (Configuration|Setup Wizard)$""") <> ""
                If Shown Then Exit For
            Next
            Assert.True(Shown)
        Finally
            For Each Server As Process In Servers()
                If Not Server.HasExited Then Server.Kill()
            Next
        End Try
    End Sub

    ' "migrate <file>" (as the upgrade tool starts the server) restores the file through the backup
    ' window before the start goes on: once its Close is pressed, the server serves on the restored
    ' database.
    <Fact>
    Public Sub MigrateRestoresTheFileBeforeTheServerStarts()
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "migrate" & Guid.NewGuid.ToString("N") & ".xml")
        Dim Name As String = "Migrated " & Guid.NewGuid.ToString("N")
        Dim Created As Response = CompanyManagement.Company_Create(New Company With {.Company_Name = Name, .Path = "\Companies"})
        Assert.True(BackupManagement.Backup(FileName))
        Assert.Equal(FendeTix.TheRequestResponse.True, CompanyManagement.Company_Delete(Created.ReturnID).Response)
        SaveConfig(DbType.MySql, DbProvider.MySql, "127.0.0.1")
        Dim Info As New ProcessStartInfo("mono", """" & Path.Combine(Bin, "DranoTro Server.exe") & """ migrate """ & FileName & """") With {.UseShellExecute = False}
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using Server As Process = Process.Start(Info)
            Try
                Dim Serving As Boolean = False
                For i As Integer = 1 To 120
                    Threading.Thread.Sleep(1000)
                    ' The window's Close button (at 333,84 in it) is pressed until the restore has
                    ' enabled it and the window goes.
                    For Each Window As String In XdoTool("search --onlyvisible --name ""^Backup and Restore$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                        XdoTool("mousemove --window " & Window & " 370 96 click 1")
                    Next
                    Using Probe As New Net.Sockets.TcpClient
                        Try
                            Probe.Connect("127.0.0.1", 1988)
                            Serving = True
                            Exit For
                        Catch ex As Net.Sockets.SocketException
                        End Try
                    End Using
                Next
                Assert.True(Serving)
                Assert.Equal(FendeTix.TheRequestResponse.True, CompanyManagement.Company_Retrieve(Name).Response)
            Finally
                If Not Server.HasExited Then Server.Kill() : Server.WaitForExit()
                File.Delete(FileName)
            End Try
        End Using
    End Sub

    Private Shared Sub RunLauncher(ByVal Command As String)
        Dim Info As New ProcessStartInfo("mono", """" & Path.Combine(Bin, "DranoTro Launcher.exe") & """ " & Command) With {.UseShellExecute = False}
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using Launcher As Process = Process.Start(Info)
            Dim Ended As Boolean = Launcher.WaitForExit(60000)
            If Not Ended Then Launcher.Kill()
            Assert.True(Ended)
        End Using
    End Sub

#End Region

#Region " Enterprise Database Connector (005) "

    ' The server's loader reads the connector's assembly attributes and asks it for its licence state:
    ' within the trial the database wizard goes on to a MySQL database, after the stored trial date it
    ' shows its disabled panel.
    <Fact>
    Public Sub EdcLoadedByTheServerGatesTheWizardsServerDatabases()
        WithConnectorTrial(Sub(Key)
                               Try
                                   Key.SetValue("SystemProvider2", Now.AddDays(-1))
                                   DataManagement.EdcEnabled = False
                                   Assert.True(LoadedByServer("DranoTro.Plugins.EnterpriseDatabaseConnector.dll", True).PluginExpired)
                                   Assert.Equal("pnlEdcDisabled", WizardPanelForMySql())

                                   Key.SetValue("SystemProvider2", Now.AddDays(10))
                                   Assert.False(LoadedByServer("DranoTro.Plugins.EnterpriseDatabaseConnector.dll", True).PluginExpired)
                                   Assert.Equal("pnlMySqlSpecifyDatabase", WizardPanelForMySql())
                               Finally
                                   DataManagement.EdcEnabled = False
                               End Try
                           End Sub)
    End Sub

    ' Once the connector's trial is over, the server's start shows its expired-plug-in notice for a SQL
    ' Server or Access configuration. There is no Jet (OLE DB) here: the start's error messages are
    ' answered first.
    <Fact>
    Public Sub ServerStartShowsTheExpiredConnectorNotice()
        WithConnectorTrial(Sub(Key)
                               Key.SetValue("SystemProvider2", Now.AddDays(-1))
                               SaveConfig(DbType.Access, DbProvider.OLEDB, Path.Combine(Path.GetTempPath(), "dranotro.mdb"))
                               Dim Info As New ProcessStartInfo("mono", """" & Path.Combine(Bin, "DranoTro Server.exe") & """") With {.UseShellExecute = False}
                               Info.EnvironmentVariables("MONO_IOMAP") = "all"
                               Using Server As Process = Process.Start(Info)
                                   Try
                                       Dim Shown As Boolean = False
                                       For i As Integer = 1 To 90
                                           Threading.Thread.Sleep(1000)
                                           Shown = XdoTool("search --onlyvisible --name ""^Plugin Expired$""") <> ""
                                           If Shown Then Exit For
                                           For Each Window As String In XdoTool("search --onlyvisible --name ""^(DranoTro Server|Plugins Expired)$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                                               SendKey(Window, "Return")
                                           Next
                                       Next
                                       Assert.True(Shown)
                                   Finally
                                       If Not Server.HasExited Then Server.Kill() : Server.WaitForExit()
                                   End Try
                               End Using
                           End Sub)
    End Sub

    ' Runs a test on the connector's stored registration (unregistered, past its first run), which is
    ' restored afterwards.
    Private Shared Sub WithConnectorTrial(ByVal Test As Action(Of RegistryKey))
        Dim Key As RegistryKey = Registry.CurrentUser.CreateSubKey(RegistrationManagement.RegistrationPath(RegistrationManagement.RegisteredProduct.EnterpriseDatabaseConnector))
        Dim Names As String() = {"SystemProvider1", "SystemProvider2", "SystemProvider3"}
        Dim Saved As Object() = Names.Select(Function(Name) Key.GetValue(Name)).ToArray()
        Try
            Key.SetValue("SystemProvider1", False)
            Key.SetValue("SystemProvider3", False)
            Test(Key)
        Finally
            For i As Integer = 0 To Names.Length - 1
                If Saved(i) Is Nothing Then Key.DeleteValue(Names(i), False) Else Key.SetValue(Names(i), Saved(i))
            Next
        End Try
    End Sub

    ' The server's database configuration in bin/, as its wizard saves it.
    Private Shared Sub SaveConfig(ByVal Type As DbType, ByVal Provider As DbProvider, ByVal Server As String)
        Using Writer As New StreamWriter(ConfigFile)
            Call New Serialization.XmlSerializer(GetType(DatabaseConfigurationSettings)).Serialize(Writer, New DatabaseConfigurationSettings With {
                .DatabaseType = Type, .DatabaseProvider = Provider, .DatabaseServer = Server, .DatabaseUsername = "root", .DatabasePassword = "",
                .DatabaseName = "dranotro", .DatabaseAuthenticationType = DatabaseConfigurationSettings.AuthenticationType.DatabaseAuthentication})
        End Using
    End Sub

    ' The wizard's panel after choosing to create a MySQL database.
    Private Shared Function WizardPanelForMySql() As String
        Using Wizard As New FendeTix.frmDatabaseWizard
            Wizard.Show()
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Control)(Wizard, "imgCreateDatabase"), {EventArgs.Empty})
            Find(Of RadioButton)(Wizard, "chkCreateMySQL").Checked = True
            Find(Of Button)(Wizard, "btnNext").PerformClick()
            Return Find(Of Control)(Wizard, "pnlBackground").Controls(0).Name
        End Using
    End Function

#End Region

    Private Shared Sub RunConsole(ByVal Argument As String)
        Dim Info As New ProcessStartInfo("mono", """" & Path.Combine(Bin, "Service Management Console.exe") & """ " & Argument) With {.UseShellExecute = False}
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using ConsoleProcess As Process = Process.Start(Info)
            Assert.True(ConsoleProcess.WaitForExit(60000))
        End Using
    End Sub

    Private Shared Sub SetRestarts(ByVal Count As Integer, ByVal Maximum As Integer)
        Dim Doc As New XmlDocument
        If File.Exists(ConfigFile) Then Doc.Load(ConfigFile) Else Doc.LoadXml("<DatabaseConfigurationSettings />")
        For Each Setting In {({"ServiceAutoRestart", "true"}), ({"ServiceAutoRestartCount", Count.ToString}), ({"ServiceAutoRestartMax", Maximum.ToString})}
            Dim Element As XmlNode = Doc.DocumentElement(Setting(0))
            If Element Is Nothing Then Element = Doc.DocumentElement.AppendChild(Doc.CreateElement(Setting(0)))
            Element.InnerText = Setting(1)
        Next
        Doc.Save(ConfigFile)
    End Sub

    ' The console, the service and the server write the file while the tests read it: a file read
    ' half-written is read again.
    Private Shared Function ReadConfig(ByVal Name As String) As String
        Dim Doc As New XmlDocument
        For Attempt As Integer = 1 To 50
            Try
                Doc.Load(ConfigFile)
                Exit For
            Catch ex As XmlException When Attempt < 50
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return Doc.DocumentElement(Name).InnerText
    End Function

    ' The service's process id, or 0 when it does not run.
    Private Shared Function ServiceProcessId() As Integer
        Dim Id As Integer
        If File.Exists(LockFile) AndAlso Integer.TryParse(File.ReadAllText(LockFile).Trim(), Id) AndAlso Directory.Exists("/proc/" & Id) Then Return Id
        Return 0
    End Function

    Private Shared Sub StopService()
        Dim Id As Integer = ServiceProcessId()
        If Id = 0 Then Return
        Process.Start("kill", Id.ToString).WaitForExit()
        For i As Integer = 1 To 80
            If ServiceProcessId() = 0 Then Return
            Threading.Thread.Sleep(250)
        Next
    End Sub

End Class
