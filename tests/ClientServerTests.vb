Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.Components.Toolbar
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Forms
Imports Xunit

' Jobs that need the server: it is started from bin/ (the tests are built into bin/tests), on the
' database that the shared CoreDatabase fixture creates, when nothing listens on 127.0.0.1:1988, and
' ended with the tests.
Public Class RunningServer
    Implements IDisposable
    Public Shared ReadOnly Folder As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))
    Private ReadOnly ConfigFile As String = IO.Path.Combine(Folder, "Database Configuration Settings.xml")
    Private ReadOnly SavedConfig As Byte() = If(IO.File.Exists(ConfigFile), IO.File.ReadAllBytes(ConfigFile), Nothing)
    Private Started As Diagnostics.Process
    ' A user of the Administrator type, as the template's Administrator, on the shared database.
    Public ReadOnly UserName As String = "admin" & Guid.NewGuid.ToString("N").Substring(0, 12)

    Private Shared Function Listening(Optional ByVal Port As Integer = 1988) As Boolean
        Using Probe As New TcpClient
            Try
                Probe.Connect("127.0.0.1", Port)
                Return True
            Catch ex As SocketException
                Return False
            End Try
        End Using
    End Function

    Public Sub New()
        Assert.Equal(TheRequestResponse.True, DranoTro.Components.UserManagement.User_Create(New DranoTro.Components.User With {
            .User_Name = UserName, .User_Password = "secret", .User_Type = TheUserType.Administrator, .Path = "\Users"}).Response)
        If Listening() Then Exit Sub
        Dim Settings As New DatabaseConfigurationSettings With {.DatabaseType = DbType.MySql, .DatabaseProvider = DbProvider.MySql,
            .DatabaseAuthenticationType = DatabaseConfigurationSettings.AuthenticationType.DatabaseAuthentication,
            .DatabaseServer = "127.0.0.1", .DatabaseUsername = "root", .DatabasePassword = "", .DatabaseName = "dranotro"}
        Using Writer As New IO.StreamWriter(ConfigFile)
            Dim Serializer As New Xml.Serialization.XmlSerializer(GetType(DatabaseConfigurationSettings))
            Serializer.Serialize(Writer, Settings)
        End Using
        Dim Start As New Diagnostics.ProcessStartInfo("mono", """" & IO.Path.Combine(Folder, "DranoTro Server.exe") & """")
        Start.UseShellExecute = False
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Started = Diagnostics.Process.Start(Start)
        ' A client logs on through the SOAP port, then connects to the message port, which the
        ' server may open a little later.
        For i As Integer = 1 To 120
            Thread.Sleep(1000)
            If Listening() AndAlso Listening(DataManagement.Session.Settings_AuxiliarTCPipPort) Then Exit Sub
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Started Is Nothing Then Exit Sub
        If Not Started.HasExited Then Started.Kill() : Started.WaitForExit()
        If SavedConfig Is Nothing Then IO.File.Delete(ConfigFile) Else IO.File.WriteAllBytes(ConfigFile, SavedConfig)
    End Sub
End Class

<Collection("CoreDatabase")>
Public Class ClientServerTests
    Implements IClassFixture(Of RunningServer), IDisposable
    Private ReadOnly UserName As String

    ' Window errors, which the client's Main hands to its log, fail the test that raised them
    ' instead of ending the run.
    Friend Shared ReadOnly WindowErrors As New List(Of Exception)

    Shared Sub New()
        AddHandler Application.ThreadException, Sub(s, e) WindowErrors.Add(e.Exception)
    End Sub

    Public Sub New(Database As CoreDatabase, Server As RunningServer)
        UserName = Server.UserName
        WindowErrors.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndClient()
    End Sub

    ' The shared database's tests read it directly again. The main window's tray icon goes with the
    ' test, so that no balloon is left for the runner's shutdown. As when the main window closes,
    ' background loads still waiting on the server leave the windows alone; those that reached a
    ' window already run now, while the next test's log-on has not yet dropped the main window.
    Friend Shared Sub EndClient()
        If modForms.frmMain IsNot Nothing Then modForms.frmMain.notificationIcon.Dispose()
        modForms.MainFormClosed = True
        WaitFor(Function() False, 1)
        DranoTro.Components.Data.DataManagement.CurrentDataMode = TheDataMode.Database
    End Sub

    ' Selects the row of the main list that shows Identifier.
    Friend Shared Sub SelectRow(ByVal Main As frmMain, ByVal Identifier As Integer)
        Dim Column As Integer = Main.GenerateListViewFieldIndex("Identifier")
        WaitFor(Function() Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(Column).Text = CStr(Identifier)), 60)
        Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(Column).Text = CStr(Identifier)).Selected = True
    End Sub

    ' Logs on through the log-on window, as its Log On button does, and waits until the main
    ' window shows or the window is ready for another try.
    Friend Shared Function LogOn(ByVal UserName As String, ByVal Password As String) As frmLogin
        modForms.frmMain = Nothing
        DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser = Nothing
        ' As the client's Main: its data classes ask the server.
        DranoTro.Components.Data.DataManagement.CurrentDataMode = TheDataMode.WebService
        DranoTro.Settings.ModSettings.Host = "127.0.0.1"
        DranoTro.Settings.ModSettings.Port = 1988
        modForms.frmLogin = New frmLogin
        Dim Window As frmLogin = modForms.frmLogin
        Window.Show()
        Window.txtUserName.Text = UserName
        Window.txtPassword.Text = Password
        Window.btnLogin.PerformClick()
        WaitFor(Function() (modForms.frmMain IsNot Nothing AndAlso modForms.frmMain.Visible) OrElse Window.btnLogin.Enabled, 180)
        Assert.Empty(WindowErrors)
        Return Window
    End Function

    ' Runs Action, answering each message box it shows with Answer; any other window still open
    ' after a minute is closed, so that no test waits on a dialog.
    Friend Shared Sub Answering(ByVal Answer As DialogResult, ByVal Action As Action)
        Dim Until As Date = Now.AddSeconds(60)
        Using Closer As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Closer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(F) F.Modal).ToArray
                                            If Box.GetType.Name = "MessageBoxForm" Then Box.DialogResult = Answer Else If Now > Until Then Box.Close()
                                        Next
                                    End Sub
            Closer.Start()
            Action()
        End Using
    End Sub

    Friend Shared Sub WaitFor(ByVal Condition As Func(Of Boolean), ByVal Seconds As Integer)
        Dim Until As Date = Now.AddSeconds(Seconds)
        While Not Condition() AndAlso Now < Until
            Application.DoEvents()
            Thread.Sleep(50)
        End While
    End Sub

    ' Log in and browse: the main window opens on the server's folders, and a folder's contents
    ' are listed.
    <Fact>
    Public Sub LogOnListsFolderAgainstServer()
        LogOn(UserName, "secret")
        Assert.NotNull(DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser)
        Dim Main As frmMain = modForms.frmMain
        Assert.True(Main.Visible)
        WaitFor(Function() Main.pnlFenraNor.lstFolders.Nodes.Count > 0, 60)
        Main.SetCurrentDirectory("\Users")
        WaitFor(Function() Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = UserName), 60)
        Assert.Contains(Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem), Function(i) i.Text = UserName)
        Main.LogOff()
    End Sub

    ' Work orders: New opens a tab whose Create saves the order on the server and lists it in its
    ' folder, and Delete, answered Yes, removes it through the operations window.
    <Fact>
    Public Sub WorkOrderIsCreatedAndDeletedAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.SetCurrentDirectory("\Work Orders")
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Main.WorkOrder_Add()
        Dim Window As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        Window.txtSummary.Text = "Printer jams " & UserName
        Window.btnOK.PerformClick()
        Assert.Empty(WindowErrors)
        Assert.True(Window.CurrentChangesSaved)
        Dim Saved As DranoTro.Components.WorkOrder = DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Window.CurrentWorkOrderID).ReturnObject
        Assert.Equal("Printer jams " & UserName, Saved.WoSummary)
        Dim Column As Integer = Main.GenerateListViewFieldIndex("Identifier")
        Dim Row As ListViewItem = Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(Column).Text = CStr(Window.CurrentWorkOrderID))
        Main.CenterDocumentContainer.ActiveDocument = Main.CenterDocument
        Row.Selected = True
        Answering(DialogResult.Yes, AddressOf Main.Item_Delete)
        Assert.DoesNotContain(Row, Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem))
        Assert.Null(DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Window.CurrentWorkOrderID).ReturnObject)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Companies: the company window adds a company on the server, and opened by the company's
    ' name it shows what was saved.
    <Fact>
    Public Sub CompanyIsAddedAgainstServer()
        LogOn(UserName, "secret")
        Using Window As New frmCompanyAddEdit With {.CurrentMode = TheCurrentMode.Add}
            Window.Show()
            Window.Controls.OfType(Of TextBox).First.Text = "Acme " & UserName
            Answering(DialogResult.OK, AddressOf Window.btnOK.PerformClick)
            Assert.Equal(DialogResult.OK, Window.DialogResult)
        End Using
        Using Window As New frmCompanyAddEdit With {.CurrentCompanyName = "Acme " & UserName}
            Window.Show()
            Assert.Equal("Acme " & UserName, Window.CurrentCompany.Company_Name)
            Assert.Equal("Acme " & UserName & " - Company Properties", Window.Text)
        End Using
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Users: New User opens a tab whose Create adds the user on the server and names the tab.
    <Fact>
    Public Sub NewUserIsCreatedAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.User_Add()
        Dim Window As ctrlUser = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlUser)
        Window.txtUsername.Text = "tech" & UserName
        Window.btnOK.PerformClick()
        Assert.Empty(WindowErrors)
        Assert.True(Window.CurrentChangesSaved)
        Assert.Equal("tech" & UserName, Main.CenterDocumentContainer.ActiveDocument.Text)
        Assert.NotNull(DranoTro.Components.UserManagement.User_Retrieve("tech" & UserName).ReturnObject)
        ' "<Create Item>" in the location list opens the locations, in the department list the
        ' departments.
        Dim Opened As New List(Of TheObjectType)
        For Each List As ComboBox In {Window.lstLocation, Window.lstDepartment}
            WhenShown("frmCollectionManagement", Sub(Box) Opened.Add(CType(Box, frmCollectionManagement).CurrentMode))
            List.SelectedItem = "<Create Item>"
        Next
        EndPendingAnswers()
        Assert.Equal({TheObjectType.Location, TheObjectType.Department}, Opened.ToArray)
        ' A tab closed while its user still loads: the loader, ending after the close, finds the
        ' window gone and leaves it.
        Answering(DialogResult.No, Sub() Window.Close())
        Window.GetType.GetMethod("xGetUser", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window, Nothing)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Users: one who may change only their own details gets the security notice when saving
    ' another user's account, also with their own name typed into its username box.
    <Fact>
    Public Sub OwnDetailsRightDoesNotEditAnotherUserAgainstServer()
        Dim Limited As New DranoTro.Components.User With {.User_Name = "own" & UserName, .User_Password = "secret", .User_Type = TheUserType.Technician, .Path = "\Users"}
        Dim Policy As New DranoTro.Components.UserSecurityPolicy
        Policy.RestrictedOperations.Add("User_Edit")
        Limited.User_SecurityRestrictions = Policy
        DranoTro.Components.UserManagement.User_Create(Limited)
        Dim Other As Integer = DranoTro.Components.UserManagement.User_Create(New DranoTro.Components.User With {.User_Name = "other" & UserName, .Path = "\Users"}).ReturnID
        LogOn(Limited.User_Name, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.Open_UserItem(Other, True)
        Dim Window As ctrlUser = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlUser)
        WaitFor(Function() Window.txtUsername.Text = "other" & UserName AndAlso Window.CurrentUser.Identifier = Other, 60)
        Window.txtUsername.Text = Limited.User_Name
        Dim Notice As Boolean
        WhenShown("frmSecurityDialog", Sub(Box) Notice = True)
        Answering(DialogResult.OK, AddressOf Window.btnOK.PerformClick)
        EndPendingAnswers()
        Assert.True(Notice)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Tools > Manage Departments: an added department is kept by the server and listed again
    ' when the window opens next.
    <Fact>
    Public Sub DepartmentIsAddedAgainstServer()
        LogOn(UserName, "secret")
        Using Window As New frmCollectionManagement
            Window.CurrentMode = TheObjectType.Department
            Window.Show()
            Window.txtItem.Text = "Dept " & UserName
            Answering(DialogResult.OK, AddressOf Window.btnItemAdd.PerformClick)
        End Using
        Using Window As New frmCollectionManagement
            Window.CurrentMode = TheObjectType.Department
            Assert.Contains("Dept " & UserName, Window.lstItems.Items.Cast(Of Object).Select(Function(i) CStr(i)))
        End Using
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Search: View > Search looks in the shown folder, and the server's folder search lists the
    ' work order whose summary holds the words.
    <Fact>
    Public Sub SearchListsMatchingWorkOrderAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(UserName, "secret", New DranoTro.Components.WorkOrder With {.WoSummary = "Scanner " & UserName, .Path = "\Work Orders"})
        Main.SetCurrentDirectory("\Work Orders")
        ' The folder's own load, listing the new order, ends first: a later one would replace the results.
        SelectRow(Main, Created.ReturnID)
        Main.CurrentManagementMode = TheCurrentManagementMode.Search
        Assert.Equal("\Work Orders", Main.pnlFenraNor.MagnoSearchPanel.txtDirectory.Text)
        Main.pnlFenraNor.MagnoSearchPanel.txtCriteria.Text = "Scanner " & UserName
        Main.pnlFenraNor.MagnoSearchPanel.btnSearch.PerformClick()
        Dim Column As Integer = Main.GenerateListViewFieldIndex("Identifier")
        Assert.Equal({CStr(Created.ReturnID)}, Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(Column).Text))
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' The launcher (009) finds the running server under Mono and hands it "Server-Add-User" over the
    ' pipe: the server opens its Add User window, and no second server starts.
    <Fact>
    Public Sub LauncherAddUserReachesRunningServer()
        Dim Servers As Integer = DranoTro.Components.NamedPipeManagement.GetProcessesByName("DranoTro Server").Length
        Assert.NotEqual(0, Servers)
        Dim Start As New Diagnostics.ProcessStartInfo("mono", """" & IO.Path.Combine(RunningServer.Folder, "DranoTro Launcher.exe") & """ Server-Add-User")
        Start.UseShellExecute = False
        Using Launcher As Diagnostics.Process = Diagnostics.Process.Start(Start)
            Assert.True(Launcher.WaitForExit(60000))
        End Using
        Assert.Equal(Servers, DranoTro.Components.NamedPipeManagement.GetProcessesByName("DranoTro Server").Length)
        Dim Search As New Diagnostics.ProcessStartInfo("xdotool", "search --sync --name ""^Add User$""") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Found As Diagnostics.Process = Diagnostics.Process.Start(Search)
            Assert.True(Found.WaitForExit(30000))
            Assert.NotEmpty(Found.StandardOutput.ReadToEnd().Trim())
        End Using
    End Sub

    ' When the server disconnects the client (as it does when its program ends), the log-on window
    ' the client shows logs on again into its main window, which lists its folders afresh.
    <Fact>
    Public Sub LogOnAgainAfterServerDisconnectsListsFoldersAgainstServer()
        Dim Window As frmLogin = LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Listed As Func(Of Boolean) = Function() Main.Visible AndAlso Not Main.CurrentIsProcessing AndAlso Main.pnlFenraNor.lstFolders.Nodes.Count > 0
        WaitFor(Listed, 60)
        Main.Disconnect()
        Assert.False(Main.Visible)
        Window.txtPassword.Text = "secret"
        Window.btnLogin.PerformClick()
        WaitFor(Listed, 60)
        Assert.Same(Main, modForms.frmMain)
        Assert.Equal("\Work Orders", Main.CurrentDirectory)
        Assert.Contains(Main.pnlFenraNor.lstFolders.Nodes.Cast(Of TreeNode), Function(Node) Node.Text = "Work Orders")
        Assert.Null(modForms.frmLoading)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' A note from the server window opens and closes with OK, and a Disconnect after it shows the
    ' log-on window, whose Log In lists the folders again at once: the thread that received the note
    ' receives the server's next notices as it was, with no window's synchronization context (Mono's
    ' calls to the server that finish on such a thread wait for the main window's thread).
    <Fact>
    Public Sub LogOnAgainAfterServerNoteAndDisconnectListsFoldersAgainstServer()
        Dim Window As frmLogin = LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Listed As Func(Of Boolean) = Function() Main.Visible AndAlso Not Main.CurrentIsProcessing AndAlso Main.pnlFenraNor.lstFolders.Nodes.Count > 0
        WaitFor(Listed, 60)
        ' The message port, on which the server window's Message and Disconnect reach the client.
        Dim Port As New TcpListener(IPAddress.Loopback, 0)
        Port.Start()
        Dim Session As New DranoTro.Components.TCPConnection
        Session.Connect("127.0.0.1", CType(Port.LocalEndpoint, IPEndPoint).Port)
        DranoTro.Management.CurrentSession.modCurrentSession.CurrentClient = Session
        Dim Contexts As New List(Of SynchronizationContext), Note As String = Nothing
        AddHandler Session.DataReceived, Sub(s, Data, n) Contexts.Add(SynchronizationContext.Current)
        WhenShown("frmNote", Sub(Box)
                                 Note = CType(Box, frmNote).txtNote.Text
                                 ClickOn(CType(Box, frmNote).btnOK, CType(Box, frmNote).btnOK.ClientRectangle)
                             End Sub)
        Dim Server As TcpClient = Port.AcceptTcpClient()
        For Each Notice As String In {"ServerMessage|" & dtFunctions.EncodeString("Back at noon"), "Disconnect|System Disconnected"}
            Dim Received As Integer = Contexts.Count
            Server.GetStream.Write(Text.Encoding.ASCII.GetBytes(Notice), 0, Notice.Length)
            WaitFor(Function() Contexts.Count > Received, 60)
        Next
        EndPendingAnswers()
        Assert.Equal("Back at noon", Note)
        Assert.Equal(New SynchronizationContext() {Nothing, Nothing}, Contexts)
        Assert.False(Main.Visible)
        Window.txtPassword.Text = "secret"
        Window.btnLogin.PerformClick()
        WaitFor(Listed, 60)
        Assert.True(Listed())
        Answering(DialogResult.No, AddressOf Main.LogOff)
        Server.Close()
        Port.Stop()
    End Sub

    ' A message another client sends through the server opens in a window of its own, which Close
    ' closes.
    <Fact>
    Public Sub ReceivedMessageWindowClosesAgainstServer()
        DranoTro.Settings.ModSettings.ClientProperties.Client_GUID = Nothing
        LogOn(UserName, "secret")
        WaitFor(Function() DranoTro.Settings.ModSettings.ClientProperties.Client_GUID IsNot Nothing, 60)
        Using Peer As New TcpClient("127.0.0.1", DataManagement.Session.Settings_AuxiliarTCPipPort)
            Dim Note As Byte() = Text.Encoding.ASCII.GetBytes("Message|peer|" & DranoTro.Settings.ModSettings.ClientProperties.Client_GUID & "|Back at noon|Peer|" & UserName)
            Peer.GetStream.Write(Note, 0, Note.Length)
            Dim Shown As Func(Of frmMessage) = Function() Application.OpenForms.OfType(Of frmMessage).FirstOrDefault(Function(Box) Box.Text.StartsWith("Message from Peer at "))
            WaitFor(Function() Shown() IsNot Nothing, 60)
            Dim Received As frmMessage = Shown()
            Assert.Equal("Back at noon", Received.txtMessage.Text)
            Received.btnCancel.PerformClick()
            Assert.False(Received.Visible)
        End Using
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' The server's notification pass mails the follow-up of a work order completed more than the
    ' follow-up days ago, and keeps it: Tools > Configure Follow-ups lists it, and Details opens it.
    <Fact>
    Public Sub FollowUpSentIsListedInConfigureFollowUpsAgainstServer()
        Dim Requester As String = "pat" & UserName
        Assert.Equal(TheRequestResponse.True, DranoTro.Components.UserManagement.User_Create(New DranoTro.Components.User With {.User_Name = Requester, .User_Email = Requester & "@example.test", .User_Type = TheUserType.Customer, .Path = "\Users"}).Response)
        Dim Session As DranoTro.Components.Session = DataManagement.Session
        Dim Identifier As Integer = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(New DranoTro.Components.WorkOrder With {.WoSummary = "Printer jams " & UserName, .WoRequester = Requester,
            .WoStatus = Session.Settings_ClosureStatus, .WoDateCompleted = Now.AddDays(-Session.Settings_FollowUp_Days - 1).ToString, .Path = "\Work Orders"}).ReturnID
        Dim Subject As String = "Follow-up on work order #" & Identifier
        Dim Pending As ArrayList = ServerType("DranoTro.Session.Server").GetProperty("CurrentPendingNotifications").GetValue(Nothing)
        Session.Notifications.Add(New DranoTro.Components.Notification With {.NotificationType = TheNotificationType.WorkOrderFollowUp, .NotificationEnabled = True,
            .NotificationSubject = DranoTro.Components.Notification.GetDefaultSubjectLine(TheNotificationType.WorkOrderFollowUp), .NotificationBody = DranoTro.Components.Notification.GetDefaultBodyLine(TheNotificationType.WorkOrderFollowUp)})
        Try
            ' The work order's turn in the server's notification pass.
            ServerType("DranoTro.Components.NotificationManagement").GetMethod("NotificationAndAutomationWorkSubroutine").Invoke(Nothing,
                {DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Identifier).ReturnObject, New DranoTro.Components.ObjectBaseCollection, New DranoTro.Components.ObjectBaseCollection, New DranoTro.Components.ObjectBaseCollection})
            Dim Mail As Net.Mail.MailMessage = Pending.OfType(Of Net.Mail.MailMessage).Single(Function(Message) Message.Subject = Subject)
            Pending.Remove(Mail)
            Assert.Equal(Requester & "@example.test", Mail.To.Single.Address)
        Finally
            Session.Notifications.Remove(TheNotificationType.WorkOrderFollowUp)
        End Try

        LogOn(UserName, "secret")
        Dim Rows As String() = Nothing, Opened As String = Nothing
        WhenShown("frmFollowUps", Sub(Dialog)
                                      Dim List As ListView = CType(Dialog, frmFollowUps).lstFollowUps
                                      WaitFor(Function() List.Items.Cast(Of ListViewItem).Any(Function(Row) Row.SubItems(2).Text = CStr(Identifier)), 60)
                                      Dim Sent As ListViewItem() = List.Items.Cast(Of ListViewItem).Where(Function(Row) Row.SubItems(2).Text = CStr(Identifier)).ToArray
                                      Rows = Sent.Select(Function(Row) Row.SubItems(1).Text).ToArray
                                      If Sent.Length = 0 Then Exit Sub
                                      Sent(0).Selected = True
                                      WhenShown("frmFollowUp", Sub(Details) Opened = CType(Details, frmFollowUp).txtFollowUpSubject.Text)
                                      CType(Dialog, frmFollowUps).btnDetails.PerformClick()
                                  End Sub)
        modForms.frmMain.mnuManageFollowUps.PerformClick()
        EndPendingAnswers()
        Assert.Equal({Subject}, Rows)
        Assert.Equal(Subject, Opened)
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Log in: the server answers, refuses a wrong password, and no session starts.
    <Fact>
    Public Sub WrongPasswordIsRefusedAgainstServer()
        Dim Window As frmLogin = LogOn(UserName, "not the password")
        Assert.Equal("Authenticating " & UserName & "...", Window.lblStat.Text)
        Assert.Null(modForms.frmMain)
        Assert.Null(DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser)
        Assert.True(Window.btnLogin.Enabled)
        Window.Hide()
    End Sub

End Class
