Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml
Imports FendeTix.DranoTro.Components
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

#End Region

#Region " Enterprise Database Connector (005) "

    ' The server's loader reads the plug-in's assembly attributes and asks SpecialMethod5 for its licence
    ' state: within the trial it is live (which lets the database wizard create server databases), after
    ' the stored trial date it is expired.
    <Fact>
    Public Sub EdcPluginIsLiveWithinTheTrialAndExpiredAfterIt()
        Dim PluginAssembly = Assembly.LoadFrom(Path.Combine(Bin, "Plugins", "DranoTro.Plugins.EnterpriseDatabaseConnector.dll"))
        Assert.Equal("DranoTro Plugin", PluginAssembly.GetCustomAttribute(Of AssemblyDescriptionAttribute).Description)
        Assert.Equal("DranoTro Enterprise Database Connector", PluginAssembly.GetCustomAttribute(Of AssemblyTitleAttribute).Title)
        Dim Connector = CType(PluginAssembly.CreateInstance(PluginAssembly.GetCustomAttribute(Of AssemblyProductAttribute).Product), Plugin)

        Dim Key As RegistryKey = Registry.CurrentUser.CreateSubKey(RegistrationManagement.RegistrationPath(RegistrationManagement.RegisteredProduct.EnterpriseDatabaseConnector))
        Dim Names As String() = {"SystemProvider1", "SystemProvider2", "SystemProvider3"}
        Dim Saved As Object() = Names.Select(Function(Name) Key.GetValue(Name)).ToArray()
        Try
            Key.SetValue("SystemProvider1", False)
            Key.SetValue("SystemProvider3", False)
            Key.SetValue("SystemProvider2", Now.AddDays(10))
            Assert.False(CBool(Connector.SpecialMethod5(Nothing)))
            Assert.False(Connector.PluginExpired)

            Key.SetValue("SystemProvider2", Now.AddDays(-1))
            Assert.True(CBool(Connector.SpecialMethod5(Nothing)))
            Assert.True(Connector.PluginExpired)
            Assert.False(Connector.PluginEnabled)
        Finally
            For i As Integer = 0 To Names.Length - 1
                If Saved(i) Is Nothing Then Key.DeleteValue(Names(i), False) Else Key.SetValue(Names(i), Saved(i))
            Next
        End Try
    End Sub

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

    Private Shared Function ReadConfig(ByVal Name As String) As String
        Dim Doc As New XmlDocument
        Doc.Load(ConfigFile)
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
