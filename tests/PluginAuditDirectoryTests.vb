Imports System.IO
Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration
Imports FendeTix.DranoTro.Plugins.NetworkWorkstationAudit
Imports Xunit

' The workstation-audit plug-in (008), with the data layer on the private MariaDB of .ci/run.
<Collection("CoreDatabase")>
Public Class PluginAuditTests

    ' frmConfig's Add and Edit open the network dialog, whose OK stores the range in the settings;
    ' Remove takes it out again.
    <Fact>
    Public Sub NetworkRangeIsAddedEditedAndRemoved()
        Dim Plugin As New PluginNetworkStationAudit
        Dim Networks As Integer = PluginNetworkStationAudit.Settings.PluginNetworks.Length
        Using Config As Form = PluginForm(GetType(PluginNetworkStationAudit), "frmConfig")
            Config.GetType.GetProperty("CurrentPlugin").SetValue(Config, Plugin)
            Config.Show()
            Find(Of CheckBox)(Config, "chkEnableNWA").Checked = True
            WhenShown("frmNetworkAddEdit", Sub(Dialog)
                                               Find(Of TextBox)(Dialog, "txtNetworkTitle").Text = "Loopback"
                                               Find(Of TextBox)(Dialog, "txtIpFrom").Text = "127.0.0.1"
                                               Find(Of TextBox)(Dialog, "txtIpTo").Text = "127.0.0.3"
                                               Find(Of TextBox)(Dialog, "txtNetworkUsername").Text = "auditor"
                                               Find(Of Button)(Dialog, "btnOK").PerformClick()
                                           End Sub)
            Find(Of Button)(Config, "btnNetworkAdd").PerformClick()
            Assert.Equal(Networks + 1, PluginNetworkStationAudit.Settings.PluginNetworks.Length)
            Dim Added As PluginNetwork = PluginNetworkStationAudit.Settings.PluginNetworks(Networks)
            Assert.Equal("127.0.0.3", Added.Network_IP2)

            Find(Of ListBox)(Config, "lstNetworks").SelectedIndex = Networks
            WhenShown("frmNetworkAddEdit", Sub(Dialog)
                                               Find(Of TextBox)(Dialog, "txtIpTo").Text = "127.0.0.9"
                                               Find(Of Button)(Dialog, "btnOK").PerformClick()
                                           End Sub)
            Find(Of Button)(Config, "btnNetworkEdit").PerformClick()
            Assert.Equal("127.0.0.9", Added.Network_IP2)

            Assert.True(CType(Config, Object).DeleteArrayItem(Added))
            Assert.Equal(Networks, PluginNetworkStationAudit.Settings.PluginNetworks.Length)
        End Using
    End Sub

    ' The server's audit of one host, which the client's Audit Now asks for, runs through the plug-in
    ' the server loaded: this machine is answered with its name and processors; a host WMI cannot
    ' reach gives the audit's own failure.
    <Fact>
    Public Sub ServerAuditsOneHostThroughTheLoadedPlugin()
        Assert.NotNull(LoadedByServer("DranoTro.Plugins.NetworkWorkstationAudit.dll"))
        Dim Server As Object = ServerComponent()
        Dim Answer As Response = Response.FromSerializedArray(Server.Asset_Audit("localhost", "", ""), GetType(Asset))
        Assert.Equal(TheRequestResponse.True, Answer.Response)
        Dim Audited As Asset = CType(Answer.ReturnObject, Asset)
        Assert.Equal(Environment.MachineName, Audited.Asset_ComputerName)
        Assert.NotEqual(0, Audited.Asset_Processors.Count)
        Assert.Equal(TheRequestResponse.WmiAudit_Failure_RpcUnavailable,
                     Response.FromSerializedArray(Server.Asset_Audit("nohost.invalid", "auditor", "secret"), GetType(Asset)).Response)
    End Sub

    ' The audit over a range saves each answering host as an asset, with the account the server's
    ' plug-in loader creates and hands to every plug-in.
    <Fact>
    Public Sub RangeAuditSavesEachAnsweringHostAsAnAsset()
        UserManagement.User_Create(New User With {.User_Name = "DranoTro Plugin Account", .User_Type = 1, .Path = "\Users"})
        Dim Plugin As New PluginNetworkStationAudit With {.PluginServerUsername = "DranoTro Plugin Account", .PluginServerPassword = ""}
        Plugin.Audit_ScanRange(New PluginNetwork With {.Network_IP1 = "127.0.0.1", .Network_IP2 = "127.0.0.1", .Network_Username = "auditor", .Network_KeepUpToDate = True})
        Dim Saved As Response = AssetManagement.Asset_Retrieve("127.0.0.1")
        Assert.Equal(TheRequestResponse.True, Saved.Response)
        Assert.Equal("Workstation: " & Environment.MachineName, Asset.FromRecordBase(Saved.ReturnObject).Asset_Name)
    End Sub

End Class

' The directory-integration plug-in (011) against a private slapd with a small tree, with the data
' layer on the private MariaDB of .ci/run.
<Collection("CoreDatabase")>
Public Class PluginDirectoryTests
    Implements IClassFixture(Of PrivateDirectory)

    Private Directory As PrivateDirectory

    Public Sub New(ByVal Directory As PrivateDirectory)
        Me.Directory = Directory
    End Sub

    ' frmConfig's OK keeps the server, credentials and base, and saves them to the settings file.
    <Fact>
    Public Sub ServerCredentialsAndBaseAreSaved()
        Using Config As Form = PluginForm(GetType(PluginActiveDirectoryIntegration), "frmConfig")
            Config.GetType.GetProperty("CurrentPlugin").SetValue(Config, New PluginActiveDirectoryIntegration)
            Config.Show()
            Find(Of TextBox)(Config, "txtAdServer").Text = Directory.Server
            Find(Of TextBox)(Config, "txtAdUserName").Text = PrivateDirectory.AdminName
            Find(Of TextBox)(Config, "txtAdPassword").Text = PrivateDirectory.AdminPassword
            Find(Of Button)(Config, "btnOK").PerformClick()
        End Using
        Dim Saved = PluginActiveDirectoryIntegration.Settings_Load()
        Assert.Equal(Directory.Server, Saved.AdServer)
        Assert.Equal(PrivateDirectory.AdminName, Saved.AdUsername)
    End Sub

    ' The connection test connects with the typed credentials, and fails with a wrong password.
    <Fact>
    Public Sub ConnectionTestNeedsTheRightPassword()
        For Each Password As String In {PrivateDirectory.AdminPassword, "wrong"}
            Using Test As New frmEstablishConnection
                Test.CurrentServer = Directory.Server
                Test.CurrentUsername = PrivateDirectory.AdminName
                Test.CurrentPassword = Password
                Assert.Equal(Password = PrivateDirectory.AdminPassword, Test.ShowDialog() = DialogResult.OK)
            End Using
        Next
    End Sub

    ' The synchronisation dialog keeps the username attribute and the rate; the excluded users
    ' dialog adds a name the import then skips.
    <Fact>
    Public Sub SynchronisationSettingsAndExcludedUsersAreKept()
        Using Sync As New frmSynchronizationSettings
            Sync.Show()
            Find(Of ComboBox)(Sync, "lstUsername").SelectedIndex = 0
            Find(Of TextBox)(Sync, "txtSyncRate").Text = "30"
            Find(Of Button)(Sync, "btnOK").PerformClick()
        End Using
        Assert.Equal(0, PluginActiveDirectoryIntegration.Settings.Settings_ImportUsernameType)
        Assert.Equal(30, PluginActiveDirectoryIntegration.Settings.Settings_ImportSyncRatePrimary)
        Using Excluded As New frmExcludedUsers
            Excluded.Show()
            Find(Of TextBox)(Excluded, "txtItem").Text = "Guest Account"
            Find(Of Button)(Excluded, "btnUserExclude").PerformClick()
        End Using
        Assert.True(New PluginActiveDirectoryIntegration().UserIsExcluded("guest account"))
    End Sub

    ' Synchronising creates the directory's new users, passes over those already present without
    ' logging an error, and skips the excluded ones.
    <Fact>
    Public Sub SynchronisingCreatesTheNewDirectoryUsers()
        Dim Settings = PluginActiveDirectoryIntegration.Settings
        Settings.AdServer = Directory.Server
        Settings.AdUsername = PrivateDirectory.AdminName
        Settings.AdPassword = PrivateDirectory.AdminPassword
        Settings.Settings_ImportUsernameType = 1
        Settings.AdExcludedItems.Add(Directory.Logon("gguest"))
        Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(New User With {.User_Name = Directory.Logon("rroe"), .Path = "\Users"}).Response)
        Dim Logged As New List(Of String)
        Dim Log As LogManagement.OnNewLogEntryCreatedEventHandler = Sub(Summary, Username, At) Logged.Add(Summary)
        AddHandler LogManagement.OnNewLogEntryCreated, Log
        Try
            Call New PluginActiveDirectoryIntegration().Sync_BeginImport()
        Finally
            RemoveHandler LogManagement.OnNewLogEntryCreated, Log
        End Try
        Assert.True(UserManagement.User_Exists(Directory.Logon("jdoe")))
        Assert.False(UserManagement.User_Exists(Directory.Logon("gguest")))
        Assert.Equal({"IMPORTED USER: " & Directory.Logon("jdoe") & " imported from Active Directory."}, Logged)
    End Sub

    ' Import passes, one after another as the server's sync loop runs them, read the users in their
    ' one search and close their connections with nothing left to read: a read of one user still
    ' open when its connection closed (abandoned) could end the program in the LDAP client's reader
    ' thread. (A close can still end Mono's LDAP client by itself, rarely, so the passes are few.)
    <Fact>
    Public Sub ImportPassesLeaveNothingOpen()
        Dim Settings = PluginActiveDirectoryIntegration.Settings
        Settings.AdServer = Directory.Server
        Settings.AdUsername = PrivateDirectory.AdminName
        Settings.AdPassword = PrivateDirectory.AdminPassword
        ' Named by cn, so that the users the next tests name by sAMAccountName are still new there.
        Settings.Settings_ImportUsernameType = 0
        Dim Plugin As New PluginActiveDirectoryIntegration
        For Pass As Integer = 1 To 3
            Plugin.Sync_BeginImport()
        Next
        Assert.True(UserManagement.User_Exists("Jane Doe"))
        Dim Operations As String = File.ReadAllText(Directory.LogFile)
        Assert.DoesNotContain("SRCH base=""cn=", Operations)
        Assert.DoesNotContain(" ABANDON ", Operations)
    End Sub

    ' Directory log-on through the server's own log-on code and the plug-in it loaded: an account
    ' that authenticates against the directory is let in with the directory's password only, and
    ' not while the plug-in is disabled; once deleted on the server it is no longer let in. (slapd
    ' binds by the entry's DN, where a domain controller also takes the bare logon name, so the
    ' account is named by its DN.)
    <Fact>
    Public Sub DirectoryUserLogsOnToTheServer()
        Dim Settings = PluginActiveDirectoryIntegration.Settings
        Settings.AdServer = Directory.Server
        Settings.PluginEnabled = True
        Try
            LoadedByServer("DranoTro.Plugins.ActiveDirectoryIntegration.dll").Disable()
            Dim Name As String = "cn=Jane Doe,ou=People,dc=dranotro,dc=test"
            UserManagement.User_Delete(Name)
            Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(New User With {.User_Name = Name, .User_Password = "helpdesk", .User_AuthenticateActiveDirectory = True, .Path = "\Users"}).Response)
            Dim Server As Object = ServerComponent()
            Assert.True(Server.User_Authenticate(Name, "jdoepass"))
            Assert.False(Server.User_Authenticate(Name, "helpdesk"))
            Settings.PluginEnabled = False
            Assert.False(Server.User_Authenticate(Name, "jdoepass"))
            Settings.PluginEnabled = True
            Assert.Equal(TheRequestResponse.True, UserManagement.User_Delete(Name).Response)
            Assert.False(Server.User_Authenticate(Name, "jdoepass"))
        Finally
            Settings.PluginEnabled = False
        End Try
    End Sub

    ' A user deleted on the server is excluded from later imports, whatever the case of the name.
    <Fact>
    Public Sub DeletedUserIsExcluded()
        Dim Plugin As New PluginActiveDirectoryIntegration
        Assert.True(Plugin.SpecialMethod2(New Object() {"RRoe"}))
        Assert.True(Plugin.UserIsExcluded("rroe"))
    End Sub

End Class

''' <summary>
''' A private slapd on a free port of 127.0.0.1 (Debian's slapd and ldap-utils), holding three
''' directory users under the directory's own schema for users (msuser), where objectCategory is
''' made a plain text the plug-in's filter can match.
''' </summary>
Public Class PrivateDirectory
    Implements IDisposable

    Public Const AdminName As String = "cn=admin,dc=dranotro,dc=test"
    Public Const AdminPassword As String = "secret"
    Public ReadOnly Server As String
    Private ReadOnly Suffix As String = Guid.NewGuid.ToString("N").Substring(0, 8)
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath, "dranotro-ldap-" & Guid.NewGuid.ToString("N"))
    ' The operations slapd was asked for, one a line.
    Public ReadOnly LogFile As String = Path.Combine(Folder, "slapd.log")

    Public Sub New()
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        Listener.Stop()
        Server = "127.0.0.1:" & Port & "/dc=dranotro,dc=test"
        IO.Directory.CreateDirectory(Path.Combine(Folder, "db"))
        File.WriteAllText(Path.Combine(Folder, "msuser.schema"), File.ReadAllText("/etc/ldap/schema/msuser.schema").Replace(
            "NAME 'objectCategory'" & vbLf & vbTab & "SYNTAX '1.3.6.1.4.1.1466.115.121.1.12'",
            "NAME 'objectCategory'" & vbLf & vbTab & "EQUALITY caseIgnoreMatch SYNTAX '1.3.6.1.4.1.1466.115.121.1.15'"))
        File.WriteAllText(Path.Combine(Folder, "slapd.conf"), String.Join(vbLf,
            "include /etc/ldap/schema/core.schema", "include /etc/ldap/schema/cosine.schema",
            "include /etc/ldap/schema/inetorgperson.schema", "include /etc/ldap/schema/nis.schema",
            "include " & Folder & "/msuser.schema", "pidfile " & Folder & "/slapd.pid",
            "modulepath /usr/lib/ldap", "moduleload back_mdb", "database mdb", "suffix ""dc=dranotro,dc=test""",
            "rootdn """ & AdminName & """", "rootpw " & AdminPassword, "directory " & Folder & "/db"))
        File.WriteAllText(Path.Combine(Folder, "tree.ldif"), String.Join(vbLf,
            "dn: dc=dranotro,dc=test", "objectClass: dcObject", "objectClass: organization", "dc: dranotro", "o: DranoTro", "",
            "dn: ou=People,dc=dranotro,dc=test", "objectClass: organizationalUnit", "ou: People", "",
            DirectoryUser("Jane", "Doe", "jdoe"), "", DirectoryUser("Rick", "Roe", "rroe"), "", DirectoryUser("Gail", "Guest", "gguest"), ""))
        Run("/usr/sbin/slapadd", "-f " & Folder & "/slapd.conf -l " & Folder & "/tree.ldif")
        ' In the foreground, writing the operations it is asked for (-d stats) to LogFile.
        Process.Start(New ProcessStartInfo("/bin/sh", "-c ""/usr/sbin/slapd -d stats -f " & Folder & "/slapd.conf -h ldap://127.0.0.1:" & Port & "/ 2>" & LogFile & " &""") With {.UseShellExecute = False}).WaitForExit()
        Dim Until As Date = Now.AddSeconds(30)
        Do Until WebClientServer.Listening(Port)
            If Now > Until Then Throw New TimeoutException("slapd does not answer on port " & Port)
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    ' A user's logon name in this run's tree, so that the users a run creates are its own.
    Public Function Logon(ByVal Name As String) As String
        Return Name & Suffix
    End Function

    Private Function DirectoryUser(ByVal GivenName As String, ByVal Surname As String, ByVal Name As String) As String
        Return String.Join(vbLf, "dn: cn=" & GivenName & " " & Surname & ",ou=People,dc=dranotro,dc=test",
            "objectClass: user", "objectClass: extensibleObject", "cn: " & GivenName & " " & Surname, "sn: " & Surname,
            "givenName: " & GivenName, "sAMAccountName: " & Logon(Name), "mail: " & Name & "@dranotro.test", "department: Support",
            "userPassword: " & Name & "pass", "objectCategory: Person", "instanceType: 4", "nTSecurityDescriptor: none")
    End Function

    Private Shared Sub Run(ByVal Program As String, ByVal Arguments As String)
        Using Started As Process = Process.Start(New ProcessStartInfo(Program, Arguments) With {.UseShellExecute = False})
            Started.WaitForExit()
            If Started.ExitCode <> 0 Then Throw New InvalidOperationException(Program & " failed (" & Started.ExitCode & ")")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim PidFile As String = Path.Combine(Folder, "slapd.pid")
        If File.Exists(PidFile) Then Process.GetProcessById(CInt(File.ReadAllText(PidFile).Trim)).Kill()
        IO.Directory.Delete(Folder, True)
    End Sub

End Class

Public Module PluginFormHelpers

    ' What xdotool prints, to find and answer the programs' windows.
    Public Function XdoTool(ByVal Arguments As String) As String
        Using Tool As Process = Process.Start(New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim Output As String = Tool.StandardOutput.ReadToEnd()
            Tool.WaitForExit()
            Return Output.Trim()
        End Using
    End Function

    ' Sends the key to the window, then lets it go: a window that goes on the key's press leaves
    ' xdotool unable to release it, and the held key would repeat into later windows.
    Public Sub SendKey(ByVal Window As String, ByVal Key As String)
        XdoTool("key --window " & Window & " " & Key)
        XdoTool("keyup " & Key)
    End Sub

    ' The tests are built into bin/tests: the server and bin/Plugins are one folder up.
    Public ReadOnly ServerFolder As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))

    ''' <summary>
    ''' Loads one plug-in of bin/Plugins as the server's loader does (in the connector-only pass when
    ''' OnlyEdc), into the server's emptied plug-in list, and returns what the list then holds.
    ''' </summary>
    Public Function LoadedByServer(ByVal FileName As String, ByVal Optional OnlyEdc As Boolean = False) As Plugin
        Dim Server As Reflection.Assembly = Reflection.Assembly.LoadFrom(Path.Combine(ServerFolder, "DranoTro Server.exe"))
        Dim Loaded As Hashtable = Server.GetType("FendeTix.DranoTro.Session.Server").GetProperty("CurrentLoadedPlugins").GetValue(Nothing)
        Loaded.Clear()
        Server.GetType("FendeTix.DranoTro.Plugins.Plugins").GetMethod("Plugin_LoadPlugin").Invoke(Nothing, {Path.Combine(ServerFolder, "Plugins", FileName), OnlyEdc})
        Return Loaded.Values.Cast(Of Plugin).SingleOrDefault()
    End Function

    ' The server's remoting object, whose methods the clients call.
    Public Function ServerComponent() As Object
        Return Reflection.Assembly.LoadFrom(Path.Combine(ServerFolder, "DranoTro Server.exe")).CreateInstance("FendeTix.DranoTro.Server.ServerComponent")
    End Function

    ' Both plug-ins hold a FendeTix.frmConfig, so each is taken from its own assembly.
    Public Function PluginForm(ByVal PluginType As Type, ByVal Name As String) As Form
        Return CType(Activator.CreateInstance(PluginType.Assembly.GetType("FendeTix." & Name)), Form)
    End Function

    Public Function Find(Of T As Control)(ByVal Parent As Control, ByVal Name As String) As T
        Return CType(Parent.Controls.Find(Name, True)(0), T)
    End Function

    ''' <summary>
    ''' Answers the next dialog of that type once it shows. One still open a second later is closed,
    ''' so that a button that does nothing fails the test instead of hanging it.
    ''' </summary>
    Public Sub WhenShown(ByVal TypeName As String, ByVal Answer As Action(Of Form))
        Dim Ticker As New Timer With {.Interval = 200}
        Dim Answered As Form = Nothing
        Dim Ticks As Integer
        AddHandler Ticker.Tick, Sub()
                                    If Answered Is Nothing Then
                                        Answered = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.GetType.Name = TypeName AndAlso F.Visible)
                                        If Answered IsNot Nothing Then Answer(Answered)
                                    Else
                                        Ticks += 1
                                        If Not Answered.Visible OrElse Ticks > 5 Then Ticker.Stop() : Answered.Close()
                                    End If
                                End Sub
        PendingAnswers.Add(Ticker)
        Ticker.Start()
    End Sub

    ' The answers still waiting for their window. The classes that set them end them after each
    ' test, so that one a failed test left can't answer a later test's window.
    Public ReadOnly PendingAnswers As New List(Of Timer)

    Public Sub EndPendingAnswers()
        PendingAnswers.ForEach(Sub(Ticker) Ticker.Dispose())
        PendingAnswers.Clear()
    End Sub

End Module
