Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data
Imports Xunit

' The server's window (002 frmMain) in this process, in safe mode (no serving, no threads), on the
' database of the shared CoreDatabase fixture. The server's classes share names with the desktop
' client's, so they are reached through the server's assembly in bin/, one folder above the tests.
<Collection("CoreDatabase")>
Public Class ServerWindowTests
    Implements IDisposable

    Private ReadOnly Main As Form = OpenServerWindow()

    Public Sub New(Database As CoreDatabase)
        Assert.Equal(DatabaseManagement.CreationStatus.Complete, Database.Status)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndPendingAnswers()
        Main.Dispose()
    End Sub

    Private Function UserRows() As String()
        Return CType(Member(Main, "lstDraderelUsers"), ListBox).Items.Cast(Of Object).Select(Function(Item) CStr(CType(Item, Object).Tag)).ToArray
    End Function

    ' New, Edit and Delete on the Users page go through the user form and the data layer; the list
    ' follows each change, and its filter shows one user type.
    <Fact>
    Public Sub UsersAreCreatedEditedFilteredAndDeleted()
        Dim Name As String = "desk" & Guid.NewGuid.ToString("N").Substring(0, 10)
        CType(Main, Object).CurrentMode = 1
        WhenShown("frmUserAddEdit", Sub(Dialog)
                                        Dim Generator As Object = Member(Dialog, "UserGenerator")
                                        Member(Generator, "txtUsername").Text = Name
                                        CType(Member(Generator, "lstUserType"), ComboBox).SelectedIndex = 2
                                        Find(Of Button)(Dialog, "btnOK").PerformClick()
                                    End Sub)
        Find(Of Button)(Main, "btnUserNew").PerformClick()
        Assert.True(UserManagement.User_Exists(Name))
        Assert.Contains(Name, UserRows)

        Dim Users As ListBox = Member(Main, "lstDraderelUsers")
        Users.SelectedIndex = Array.IndexOf(UserRows, Name)
        WhenShown("frmUserAddEdit", Sub(Dialog)
                                        Member(Member(Dialog, "UserGenerator"), "txtEmail").Text = "desk@example.com"
                                        Find(Of Button)(Dialog, "btnOK").PerformClick()
                                    End Sub)
        Find(Of Button)(Main, "btnUserEdit").PerformClick()
        Assert.Equal("desk@example.com", User.FromRecordBase(UserManagement.User_Retrieve(Name).ReturnObject).User_Email)

        ' The filter's order is TheUserType's: Customers shows no technician, Technicians does.
        Dim Filter As ComboBox = Member(Main, "lstType")
        Filter.SelectedIndex = TheUserType.Customer
        Assert.DoesNotContain(Name, UserRows)
        Filter.SelectedIndex = TheUserType.Technician
        Assert.Contains(Name, UserRows)

        Users.SelectedIndex = Array.IndexOf(UserRows, Name)
        AnswerMessage(DialogResult.Yes)
        Find(Of Button)(Main, "btnUserDelete").PerformClick()
        Assert.False(UserManagement.User_Exists(Name))
        Assert.DoesNotContain(Name, UserRows)
    End Sub

    ' A double-click on a user opens the user form on that user. The form's Manage... adds a
    ' department to its list; the department chosen and the location are saved with the user and
    ' shown when the form opens again, where Manage... removes the department.
    <Fact>
    Public Sub DoubleClickedUserKeepsTheDepartmentAndLocationTheFormGives()
        Dim Name As String = NewMailedUser("dept")
        Dim Department As String = "Dept " & Name
        CType(Main, Object).CurrentMode = 1
        ' The Customers filter fills the list again, this new customer among them (another test may
        ' have left it on Technicians).
        CType(Member(Main, "lstType"), ComboBox).SelectedIndex = TheUserType.Customer
        Dim Users As ListBox = Member(Main, "lstDraderelUsers")
        Dim Shown As New List(Of String)
        For Each Adds As Boolean In {True, False}
            WhenShown("frmUserAddEdit", Sub(Dialog)
                                            Dim Generator As Object = Member(Dialog, "UserGenerator")
                                            Dim Departments As ComboBox = Member(Generator, "lstDepartment")
                                            Shown.AddRange({Dialog.Text, CStr(Departments.SelectedItem), Member(Generator, "txtLocation").Text})
                                            WhenShown("frmCollectionManagement", Sub(Lists)
                                                                                     If Adds Then
                                                                                         Member(Lists, "txtItem").Text = Department
                                                                                         Member(Lists, "btnItemAdd").PerformClick()
                                                                                     Else
                                                                                         CType(Member(Lists, "lstItems"), ListView).Items.Cast(Of ListViewItem).Single(Function(Item) Item.Text = Department).Selected = True
                                                                                         AnswerMessage(DialogResult.Yes)
                                                                                         Member(Lists, "btnItemRemove").PerformClick()
                                                                                     End If
                                                                                     Lists.Close()
                                                                                 End Sub)
                                            Dim Manage As LinkLabel = Member(Generator, "lnkDepartment")
                                            Raise(Manage, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Manage.Links(0)))
                                            If Adds Then Departments.SelectedItem = Department : Member(Generator, "txtLocation").Text = "Floor 3"
                                            Find(Of Button)(Dialog, "btnOK").PerformClick()
                                        End Sub)
            Users.SelectedIndex = Array.IndexOf(UserRows, Name)
            Raise(Users, "OnDoubleClick", EventArgs.Empty)
        Next
        Assert.Equal({"Edit " & Name, "", "", "Edit " & Name, Department, "Floor 3"}, Shown)
        Dim Stored As User = User.FromRecordBase(UserManagement.User_Retrieve(Name).ReturnObject)
        Assert.Equal("", "" & Stored.User_Department)
        Assert.Equal("Floor 3", Stored.User_Location)
        Assert.DoesNotContain(Department, ListManagement.List_GetCollectionList(TheObjectType.Department).Cast(Of String))
    End Sub

    ' Group Policies on the Users page opens the group policy editor; a policy changed there is
    ' saved, handed on to the users that inherit it, and listed so when the editor opens again.
    <Fact>
    Public Sub GroupPolicyChangedInTheEditorIsSavedWithItsUsers()
        Dim Name As String = NewMailedUser("policy")
        Dim Group As New UserSecurityPolicy With {.PolicyName = "Group " & Name}
        Assert.True(PolicyManagement.Policy_Add(Group))
        ' As the client's restrictions dialog makes a user inherit a group's policy.
        Dim Inheriting As User = User.FromRecordBase(UserManagement.User_Retrieve(Name).ReturnObject)
        Inheriting.User_SecurityRestrictions = New UserSecurityPolicy().InheritFrom(Group)
        UserManagement.User_Edit(Name, Inheriting)
        CType(Main, Object).CurrentMode = 1
        Dim Listed As UserSecurityPolicy = Nothing
        For Each Changes As Boolean In {True, False}
            WhenShown("GroupPolicyEditor", Sub(Editor)
                                               Dim Policies As ListBox = Find(Of ListBox)(Editor, "lstPolicies")
                                               Policies.SelectedItem = Policies.Items.Cast(Of MagnoListBoxItem).Single(Function(Item) Item.Text = Group.PolicyName)
                                               Listed = CType(Editor, Object).CurrentSelectedPolicy
                                               If Not Changes Then Exit Sub
                                               WhenShown("RestrictionsDialog", Sub(Dialog)
                                                                                   Dim Operations As CheckedListBox = Find(Of CheckedListBox)(Dialog, "lstOperations")
                                                                                   Operations.SetItemChecked(Operations.Items.IndexOf(UserSecurityPolicy.GetRestrictionCaption("Users_Delete").Replace("{USER}", "Group")), False)
                                                                                   Dialog.AcceptButton.PerformClick()
                                                                               End Sub)
                                               Find(Of Button)(Editor, "btnModify").PerformClick()
                                           End Sub)
            Raise(Member(Main, "btnUserConfigurePolicies"), "OnClick", EventArgs.Empty)
        Next
        Try
            Assert.True(Listed.IsRestricted("Users_Delete"))
            Assert.True(PolicyManagement.Policy_Retrieve(Group.PolicyName).IsRestricted("Users_Delete"))
            Assert.True(User.FromRecordBase(UserManagement.User_Retrieve(Name).ReturnObject).User_SecurityRestrictions.IsRestricted("Users_Delete"))
        Finally
            PolicyManagement.Policy_Remove(Group.PolicyName)
        End Try
    End Sub

    ' The folder tree makes a folder under Work Orders with New Folder and renames it through the
    ' tree's label edit; a drop moves it into another, and Delete removes it (never the Users folder).
    <Fact>
    Public Sub FoldersAreCreatedRenamedMovedAndDeleted()
        Dim Tree As TreeView = Member(Member(Main, "pnlFolders"), "lstFolders")
        Dim WorkOrders As TreeNode = Tree.Nodes.Cast(Of TreeNode).First(Function(Node) Node.Text = "Work Orders")
        Dim Names As New List(Of String)
        For Each Name As String In {"Moved " & Guid.NewGuid.ToString("N"), "Target " & Guid.NewGuid.ToString("N")}
            Tree.SelectedNode = WorkOrders
            Dim Before As TreeNode() = WorkOrders.Nodes.Cast(Of TreeNode).ToArray
            Find(Of Button)(Main, "btnFolderNew").PerformClick()
            Dim Created As TreeNode = WorkOrders.Nodes.Cast(Of TreeNode).Single(Function(Node) Not Before.Contains(Node))
            Created.EndEdit(True)
            ' With a Properties window open on the folder, the rename reaches the node too.
            Tree.SelectedNode = Created
            Find(Of Button)(Main, "btnProperties").PerformClick()
            Raise(Tree, "OnAfterLabelEdit", New NodeLabelEditEventArgs(Created, Name))
            CType(Member(Member(Main, "pnlFolders"), "WindowsList_Properties"), ArrayList).Cast(Of Form).Last.Close()
            Assert.Equal(Name, Created.Text)
            Assert.Equal("\Work Orders\" & Name, CType(Created.Tag, Folder).Path)
            Assert.NotNull(FolderManagement.Folder_Retrieve("\Work Orders\" & Name))
            Names.Add(Name)
        Next

        Dim Moved As TreeNode = WorkOrders.Nodes.Cast(Of TreeNode).First(Function(Node) Node.Text = Names(0))
        Dim Target As TreeNode = WorkOrders.Nodes.Cast(Of TreeNode).First(Function(Node) Node.Text = Names(1))
        Dim DropAt As Drawing.Point = Tree.PointToScreen(New Drawing.Point(Target.Bounds.X + 2, Target.Bounds.Y + 2))
        Raise(Tree, "OnDragDrop", New DragEventArgs(New DataObject(Moved), 0, DropAt.X, DropAt.Y, DragDropEffects.Move, DragDropEffects.Move))
        Dim MovedPath As String = "\Work Orders\" & Names(1) & "\" & Names(0)
        Assert.NotNull(FolderManagement.Folder_Retrieve(MovedPath))
        Assert.Null(FolderManagement.Folder_Retrieve("\Work Orders\" & Names(0)))

        ' Delete, enabled on the folder, is off on the built-in Users folder selected next.
        Tree.SelectedNode = Target
        Tree.SelectedNode = Tree.Nodes.Cast(Of TreeNode).First(Function(Node) Node.Text = "Users")
        Assert.False(Find(Of Button)(Main, "btnFolderDelete").Enabled)

        Tree.SelectedNode = Target.Nodes.Cast(Of TreeNode).Single(Function(Node) Node.Text = Names(0))
        Find(Of Button)(Main, "btnFolderDelete").PerformClick()
        Assert.Null(FolderManagement.Folder_Retrieve(MovedPath))
        Assert.Empty(Target.Nodes)
    End Sub

    Private Function BulletinRows() As String()
        Return CType(Member(Main, "lstBulletins"), ListBox).Items.Cast(Of MagnoListBoxItem).Select(Function(Item) Item.Text).ToArray
    End Function

    ' New, Edit and Delete on the Bulletins page go through the bulletin form and the data layer,
    ' and the list follows each change.
    <Fact>
    Public Sub BulletinsAreCreatedEditedAndDeleted()
        Dim Summary As String = "Outage " & Guid.NewGuid.ToString("N")
        CType(Main, Object).CurrentMode = 4
        WhenShown("frmBulletinAddEdit", Sub(Dialog)
                                            Find(Of TextBox)(Dialog, "txtSummary").Text = Summary
                                            Find(Of Button)(Dialog, "btnOK").PerformClick()
                                        End Sub)
        Find(Of Button)(Main, "btnBulletinNew").PerformClick()
        Dim Bulletins As ListBox = Member(Main, "lstBulletins")
        Dim Row As Integer = Array.FindIndex(BulletinRows, Function(Text) Text.StartsWith(Summary & "|"))
        Assert.True(Row >= 0)
        Dim Identifier As Integer = CInt(CType(Bulletins.Items(Row), MagnoListBoxItem).Tag)
        Assert.Equal(Summary, CType(BulletinManagement.Bulletin_Retrieve(Identifier).ReturnObject, Bulletin).Bulletin_Summary)

        Bulletins.SelectedIndex = Row
        Dim Shown As String = Nothing
        WhenShown("frmBulletinAddEdit", Sub(Dialog)
                                            Shown = Find(Of TextBox)(Dialog, "txtSummary").Text
                                            Find(Of TextBox)(Dialog, "txtSummary").Text = Summary & " over"
                                            Find(Of Button)(Dialog, "btnOK").PerformClick()
                                        End Sub)
        Find(Of Button)(Main, "btnBulletinEdit").PerformClick()
        Assert.Equal(Summary, Shown)
        Assert.Equal(Summary & " over", CType(BulletinManagement.Bulletin_Retrieve(Identifier).ReturnObject, Bulletin).Bulletin_Summary)
        Assert.StartsWith(Summary & " over|", BulletinRows(Row))

        Bulletins.SelectedIndex = Row
        AnswerMessage(DialogResult.Yes)
        Find(Of Button)(Main, "btnBulletinDelete").PerformClick()
        Assert.NotEqual(TheRequestResponse.True, BulletinManagement.Bulletin_Retrieve(Identifier).Response)
        Assert.DoesNotContain(BulletinRows, Function(Text) Text.StartsWith(Summary))
    End Sub

    ' The Users, Server Log and Bulletins pages keep their buttons inside the page, where they are
    ' drawn: a mouse click at New User's place on the screen opens the user form.
    <Fact>
    Public Sub PageButtonsAreClickedWhereTheyAreDrawn()
        For Each Name As String In {"btnUserNew", "btnUserEdit", "btnUserDelete", "btnUserConfigurePolicies", "btnLogRefresh", "btnLogClear", "btnBulletinNew", "btnBulletinEdit", "btnBulletinDelete"}
            Dim Shown As Control = Find(Of Control)(Main, Name)
            Assert.True(Shown.Parent.ClientRectangle.Contains(Shown.Bounds), Name & " lies at " & Shown.Bounds.ToString & " in " & Shown.Parent.ClientRectangle.ToString)
        Next
        CType(Main, Object).CurrentMode = 1
        Application.DoEvents()
        Dim Button As Button = Find(Of Button)(Main, "btnUserNew")
        Dim Place As Drawing.Rectangle = Button.RectangleToScreen(Button.ClientRectangle)
        Dim Opened As Boolean
        WhenShown("frmUserAddEdit", Sub(Dialog) Opened = True)
        XdoTool("mousemove " & Place.X + Place.Width \ 2 & " " & Place.Y + Place.Height \ 2 & " click 1")
        Dim Until As Date = Now.AddSeconds(10)
        While Not Opened AndAlso Now < Until
            Application.DoEvents()
        End While
        Assert.True(Opened)
    End Sub

    ' The log page's Refresh reads the log back, and Clear empties it after asking.
    <Fact>
    Public Sub ServerLogIsRefreshedAndCleared()
        Dim Summary As String = "Logged " & Guid.NewGuid.ToString("N")
        Assert.True(LogManagement.Log_CreateEntry(Summary, "Tester"))
        CType(Main, Object).CurrentMode = 3
        Dim Log As ListView = Member(Main, "lstLog")
        Log.Items.Clear()
        Find(Of Button)(Main, "btnLogRefresh").PerformClick()
        Assert.Contains(Summary, Log.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text))

        AnswerMessage(DialogResult.No)
        Find(Of Button)(Main, "btnLogClear").PerformClick()
        Assert.NotEmpty(Log.Items)
        AnswerMessage(DialogResult.Yes)
        Find(Of Button)(Main, "btnLogClear").PerformClick()
        Assert.Empty(Log.Items)
        Assert.Equal(0, DataManagement.Objects_ExecuteDataSet("SELECT * FROM " & DataManagement.Objects_GetTableName(TheObjectType.Log)).Tables(0).Rows.Count)
    End Sub

    ' A desktop client on the TCP message port, logged on through the remoting component, shows in
    ' the Clients page; Send Message reaches it, and Disconnect tells it to go and takes its row.
    ' Logged on again on a new connection, the old one still open as the client keeps it, it is
    ' listed once.
    <Fact>
    Public Sub ConnectedClientGetsAMessageAndIsDisconnected()
        Dim Management As Object = ServerType("DranoTro.Session.Server").GetProperty("CurrentManagement").GetValue(Nothing)
        Management.TCPServer.Server_Start()
        Try
            Dim Desk As Net.Sockets.TcpClient = ConnectToMessagePort()
            Dim Identifier As String = Told(Desk, "ClientGUID|").Split("|"c)(1).Substring(0, 36)
            Dim Properties As New ClientProperties With {.Client_GUID = Identifier, .Client_Name = "Desk"}
            Dim Component As Object = Activator.CreateInstance(ServerType("DranoTro.Server.ServerComponent"))
            Assert.Equal(1, Component.Server_CreateClient("Tester", dtFunctions.GetSerializedClass(Properties, GetType(ClientProperties))))

            CType(Main, Object).CurrentMode = 2
            Dim Clients As ListView = Member(Main, "lstClients")
            Assert.Equal({Identifier}, Clients.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text).ToArray)
            Clients.Items(0).Selected = True
            WhenShown("frmServerMessage", Sub(Dialog)
                                              Member(Dialog, "txtMessage").Text = "Back up at noon"
                                              Member(Dialog, "btnSend").PerformClick()
                                          End Sub)
            Find(Of Button)(Main, "btnClientMessage").PerformClick()
            Assert.Contains("ServerMessage|" & dtFunctions.EncodeString("Back up at noon"), Told(Desk, "ServerMessage|"))

            Clients.Items(0).Selected = True
            AnswerMessage(DialogResult.Yes)
            Find(Of Button)(Main, "btnClientDisconnect").PerformClick()
            Assert.Contains("Disconnect|System Disconnected", Told(Desk, "Disconnect|"))
            Assert.Empty(Clients.Items)

            Dim Disconnected As Net.Sockets.TcpClient = Desk
            Desk = ConnectToMessagePort()
            Dim Again As String = Told(Desk, "ClientGUID|").Split("|"c)(1).Substring(0, 36)
            Assert.Equal(1, Component.Server_CreateClient("Tester", dtFunctions.GetSerializedClass(New ClientProperties With {.Client_GUID = Again, .Client_Name = "Desk"}, GetType(ClientProperties))))
            Assert.Equal({Again}, Clients.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text).ToArray)
            Disconnected.Close()
            Desk.Close()
        Finally
            Management.TCPServer.Server_Stop()
            ServerType("DranoTro.Session.Server").GetProperty("CurrentConnectedClients").GetValue(Nothing).Clear()
        End Try
    End Sub

    ' Properties on a folder opens on its General tab, whose labels Type:, Path: and Created: read
    ' beside their values.
    <Fact>
    Public Sub FolderPropertiesLabelsRead()
        Dim Folders As Object = Member(Main, "pnlFolders")
        Dim Tree As TreeView = Member(Folders, "lstFolders")
        Tree.SelectedNode = Tree.Nodes.Cast(Of TreeNode).First(Function(Node) Node.Text = "Work Orders")
        Find(Of Button)(Main, "btnProperties").PerformClick()
        Dim Window As Form = CType(Member(Folders, "WindowsList_Properties"), ArrayList).Cast(Of Form).Last
        Try
            Application.DoEvents()
            For Each Name As String In {"Label5", "Label4", "Label2"}
                Assert.True(CoreUiClientTests.LabelReads(Member(Window, "tbGeneral"), Find(Of Label)(Window, Name)), Name)
            Next
        Finally
            Window.Close()
        End Try
    End Sub

    ' Properties on a folder made by New Folder under Work Orders, and on one made inside it, names
    ' the plain folder type and shows the count of the work orders each holds, as for Work Orders.
    <Fact>
    Public Sub FolderPropertiesOfANewFolderShowTypeAndCount()
        Dim Name As String = "Queue " & Guid.NewGuid.ToString("N")
        FolderManagement.Folder_Retrieve("\Work Orders").CreateSubFolder(Name).CreateSubFolder("Inner")
        For Each Summary As String In {"One", "Two"}
            WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = Summary & " " & Name, .Path = "\Work Orders\" & Name})
        Next
        Dim Folders As Object = Member(Main, "pnlFolders")
        MessagesShownBy(Sub() Find(Of Button)(Main, "btnRefresh").PerformClick())
        Dim Tree As TreeView = Member(Folders, "lstFolders")
        Dim Queue As TreeNode = Tree.Nodes.Cast(Of TreeNode).First(Function(Node) Node.Text = "Work Orders").Nodes.Cast(Of TreeNode).First(Function(Node) Node.Text = Name)
        For Each Expected In {(Queue, "File Folder", "2 Item(s)"), (Queue.Nodes(0), "File Folder", "0 Item(s)"), (Queue.Parent, "Work Orders", Nothing)}
            Tree.SelectedNode = Expected.Item1
            Find(Of Button)(Main, "btnProperties").PerformClick()
            Dim Window As Form = CType(Member(Folders, "WindowsList_Properties"), ArrayList).Cast(Of Form).Last
            Try
                Assert.Equal(Expected.Item2, Member(Window, "txtFolderType").Text)
                Application.DoEvents()
                Dim Contains As Label = Find(Of Label)(Window, "Label6")
                Assert.True(Contains.Visible AndAlso Member(Window, "txtFolderContains").Visible AndAlso CoreUiClientTests.LabelReads(Member(Window, "tbGeneral"), Contains))
                If Expected.Item3 IsNot Nothing Then Assert.Equal(Expected.Item3, Member(Window, "txtFolderContains").Text)
            Finally
                Window.Close()
            End Try
        Next
    End Sub

    ' Properties on a folder with a subfolder: its Permissions tab restricts the folder and adds a
    ' permission, which OK writes to the subfolder too when the apply dialog says so; an edited
    ' permission applied to this folder only leaves the subfolder's as it was.
    <Fact>
    Public Sub FolderPermissionsAreAddedEditedAndAppliedToSubfolders()
        Dim Name As String = "Restricted " & Guid.NewGuid.ToString("N")
        Dim Path As String = "\Work Orders\" & Name
        FolderManagement.Folder_Retrieve("\Work Orders").CreateSubFolder(Name).CreateSubFolder("Inner")
        Dim Folders As Object = Member(Main, "pnlFolders")
        MessagesShownBy(Sub() Find(Of Button)(Main, "btnRefresh").PerformClick())
        Dim OpenProperties = Function() As Form
                                 Dim Tree As TreeView = Member(Folders, "lstFolders")
                                 Tree.SelectedNode = Tree.Nodes.Cast(Of TreeNode).First(Function(Node) Node.Text = "Work Orders").Nodes.Cast(Of TreeNode).First(Function(Node) Node.Text = Name)
                                 Find(Of Button)(Main, "btnProperties").PerformClick()
                                 Dim Window As Form = CType(Member(Folders, "WindowsList_Properties"), ArrayList).Cast(Of Form).Last
                                 CType(Member(Window, "TabControl1"), TabControl).SelectedTab = Member(Window, "tbPermissions")
                                 Return Window
                             End Function
        Dim ApplyTo = Sub(Window As Form, Choice As String)
                          WhenShown("frmApplyChanges", Sub(Dialog)
                                                           Find(Of RadioButton)(Dialog, Choice).Checked = True
                                                           Find(Of Button)(Dialog, "btnOK").PerformClick()
                                                       End Sub)
                          Find(Of Button)(Window, "btnOK").PerformClick()
                      End Sub
        Dim Entries = Function(FolderPath As String) FolderManagement.Folder_Retrieve(FolderPath).FolderPermissionEntries.Cast(Of FolderPermissionEntry).Select(Function(Entry) Entry.User & " " & Entry.Read & " " & Entry.Write).ToArray

        ' Folder permissions are turned on for the server as a whole; that is put back for the other tests.
        Dim RestrictionsOff As Boolean = DataManagement.Session.DisableFolderRestrictions
        Try
            Dim Properties As Form = OpenProperties()
            Find(Of CheckBox)(Properties, "chkEnableFolderPermission").Checked = True
            Find(Of RadioButton)(Properties, "chkRestrictedFolder").Checked = True
            WhenShown("frmPermissionAddEdit", Sub(Dialog)
                                                  Find(Of TextBox)(Dialog, "txtName").Text = "Tester"
                                                  Member(Dialog, "chkRead").Checked = True
                                                  Member(Dialog, "chkWrite").Checked = False
                                                  Find(Of Button)(Dialog, "btnOK").PerformClick()
                                              End Sub)
            Find(Of Button)(Properties, "btnAdd").PerformClick()
            ApplyTo(Properties, "chkFolderAndSubfolders")
            For Each FolderPath As String In {Path, Path & "\Inner"}
                Assert.True(FolderManagement.Folder_Retrieve(FolderPath).FolderIsRestricted)
                Assert.Equal({"Tester True False"}, Entries(FolderPath))
            Next

            Properties = OpenProperties()
            Find(Of ListBox)(Properties, "lstPermissions").SelectedIndex = 0
            WhenShown("frmPermissionAddEdit", Sub(Dialog)
                                                  Member(Dialog, "chkWrite").Checked = True
                                                  Find(Of Button)(Dialog, "btnOK").PerformClick()
                                              End Sub)
            Find(Of Button)(Properties, "btnEdit").PerformClick()
            ApplyTo(Properties, "chkFolderOnly")
            Assert.Equal({"Tester True True"}, Entries(Path))
            Assert.Equal({"Tester True False"}, Entries(Path & "\Inner"))
        Finally
            DataManagement.Session.DisableFolderRestrictions = RestrictionsOff
            FolderManagement.Folder_Delete(Path & "\Inner")
            FolderManagement.Folder_Delete(Path)
        End Try
    End Sub

    ' The startup password set through Configure Server Options (frmSetPassword) locks the next
    ' server window, which opens only for that password; hidden to the tray with the lock on, it is
    ' locked again when shown.
    <Fact>
    Public Sub StartupPasswordLocksTheWindowUntilGiven()
        Try
            WhenShown("frmSettings", Sub(Options)
                                         WhenShown("frmSetPassword", Sub(Dialog)
                                                                         Member(Dialog, "txtPassword").Text = "open sesame"
                                                                         Member(Dialog, "txtConfirm").Text = "open sesame"
                                                                         Member(Dialog, "btnOK").PerformClick()
                                                                     End Sub)
                                         Raise(Find(Of CheckBox)(Options, "chkStartupSecurity"), "OnClick", EventArgs.Empty)
                                         Find(Of CheckBox)(Options, "chkLockServer").Checked = True
                                         Raise(Find(Of Button)(Options, "btnOK"), "OnClick", EventArgs.Empty)
                                     End Sub)
            Raise(Member(Member(Main, "pnlMain"), "lblConfigSettings"), "OnClick", EventArgs.Empty)
            Assert.True(SessionManagement.Session_Retrieve.Settings_StartupSecurity)

            Using Locked As Form = OpenServerWindow()
                Dim Lock As Control = Member(Locked, "pnlLock")
                Assert.True(Lock.Visible)
                Member(Lock, "txtPassword").Text = "wrong"
                Assert.Equal({"Incorrect password.  Please try again."}, MessagesShownBy(Sub() Member(Lock, "btnOK").PerformClick()))
                Assert.True(Lock.Visible)
                Member(Lock, "txtPassword").Text = "open sesame"
                Member(Lock, "btnOK").PerformClick()
                Assert.False(Lock.Visible)
                Assert.True(Member(Locked, "pnlMain").Enabled)

                Dim ShowHide As MenuItem = Member(Locked, "mnuShow")
                ShowHide.PerformClick()
                ShowHide.PerformClick()
                Assert.True(Locked.Visible)
                Assert.True(Lock.Visible)
                Assert.Equal("", Member(Lock, "txtPassword").Text)
                Assert.False(Member(Locked, "pnlMain").Enabled)
            End Using
        Finally
            DataManagement.Session.Settings_StartupSecurity = False
            DataManagement.Session.Settings_LockServer = False
            DataManagement.Session.Organization_Password = ""
            SettingsManagement.Settings_SaveNow()
        End Try
    End Sub

    ' The tray menu's Show/Hide hides the window to the tray and shows it again; Hide When
    ' Minimized turns its setting over (minimizing needs a window manager, which Xvfb has not).
    <Fact>
    Public Sub TrayMenuHidesAndShowsTheWindow()
        Dim ShowHide As MenuItem = Member(Main, "mnuShow")
        ShowHide.PerformClick()
        Assert.False(Main.Visible)
        ShowHide.PerformClick()
        Assert.True(Main.Visible)

        Dim HideWhenMinimized As MenuItem = Member(Main, "mnuHideWhenMinimized")
        Dim Before As Boolean = DataManagement.Session.Settings_HideToTrayWhenMinimized
        HideWhenMinimized.PerformClick()
        Assert.Equal(Not Before, DataManagement.Session.Settings_HideToTrayWhenMinimized)
        Assert.Equal(Not Before, HideWhenMinimized.Checked)
        HideWhenMinimized.PerformClick()
        Assert.Equal(Before, DataManagement.Session.Settings_HideToTrayWhenMinimized)
    End Sub

    ' The toolbar's Help opens the Help Center, which is not installed here and says so; About
    ' opens the About box; with Tip of the Day on, the start shows a tip, whose check box turns the
    ' setting off.
    <Fact>
    Public Sub HelpAboutAndTipOfTheDayOpen()
        Assert.Equal({"The DranoTro Help Center is either missing or is not presently installed.  Please contact your system administrator or reinstall the DranoTro System software."},
                     MessagesShownBy(Sub() Raise(Member(Main, "lnkHelpCenter"), "OnClick", EventArgs.Empty)))
        Dim About As Form = Nothing
        WhenShown("frmAbout", Sub(Dialog) About = Dialog)
        Raise(Member(Main, "lnkAbout"), "OnClick", EventArgs.Empty)
        Assert.NotNull(About)

        Dim Tip As String = Nothing
        WhenShown("frmTipOfTheDay", Sub(Dialog)
                                        Tip = Find(Of TextBox)(Dialog, "txtTip").Text
                                        Find(Of CheckBox)(Dialog, "chkEnableTips").Checked = False
                                    End Sub)
        Using Started As Form = OpenServerWindow(TipOfTheDay:=True)
            Dim Until As Date = Now.AddSeconds(30)
            While Tip Is Nothing AndAlso Now < Until
                Application.DoEvents()
            End While
        End Using
        Assert.Contains(Tip, CStr(ServerType("modMain").GetField("AssemblyTips", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)).Split("|"c))
        Assert.False(SessionManagement.Session_Retrieve.Settings_TipOfTheDay)
    End Sub

    ''' <summary>
    ''' Runs Body while the server mails through a sink on 127.0.0.1: its data-event handler joined
    ''' as modMain joins it, and its dispatch thread running as the start's management threads run it.
    ''' </summary>
    Private Sub WhileServerMails(ByVal Body As Action(Of SmtpSink))
        Dim Session As Session = DataManagement.Session
        Dim Saved As String() = {Session.Settings_Email_SMTP, Session.Settings_Email_SMTP_Port, Session.Settings_Email_Email}
        Dim Free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Free.Start()
        Dim Port As Integer = CType(Free.LocalEndpoint, Net.IPEndPoint).Port
        Free.Stop()
        Dim Handler As DataManagement.OnEventInvokedEventHandler = [Delegate].CreateDelegate(GetType(DataManagement.OnEventInvokedEventHandler), ServerType("DranoTro.Session.ManagementService").GetMethod("ServerManagement_OnEventInvoked"))
        Dim Dispatch As New Threading.Thread(Sub() ServerType("DranoTro.Components.NotificationManagement").GetMethod("NotificationDispatchThread").Invoke(Nothing, Nothing)) With {.IsBackground = True}
        Using Sink As New SmtpSink(Port)
            Try
                Session.Settings_Email_SMTP = "127.0.0.1" : Session.Settings_Email_SMTP_Port = Port : Session.Settings_Email_Email = "helpdesk@example.test"
                AddHandler DataManagement.OnEventInvoked, Handler
                Dispatch.Start()
                Body(Sink)
            Finally
                Dispatch.Abort()
                RemoveHandler DataManagement.OnEventInvoked, Handler
                Session.Settings_Email_SMTP = Saved(0) : Session.Settings_Email_SMTP_Port = Saved(1) : Session.Settings_Email_Email = Saved(2)
            End Try
        End Using
    End Sub

    ' A user with an address of their own, on the shared database.
    Private Shared Function NewMailedUser(ByVal Prefix As String) As String
        Dim Name As String = Prefix & Guid.NewGuid.ToString("N").Substring(0, 10)
        Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(New User With {.User_Name = Name, .User_Email = Name & "@example.test", .User_Type = TheUserType.Customer, .Path = "\Users"}).Response)
        Return Name
    End Function

    ' A notice turned on with its default text, as the setup wizard turns it on.
    Private Shared Function Enabled(ByVal Kind As TheNotificationType) As Notification
        Return New Notification With {.NotificationType = Kind, .NotificationEnabled = True,
            .NotificationSubject = Notification.GetDefaultSubjectLine(Kind), .NotificationBody = Notification.GetDefaultBodyLine(Kind)}
    End Function

    ' A new bulletin with Notify on, for a chosen user, mails that user its notice; the background
    ' thread's bulletin pass removes a bulletin once it has expired, and leaves the others.
    <Fact>
    Public Sub BulletinNoticeIsMailedAndExpiredBulletinsAreRemoved()
        Dim Name As String = NewMailedUser("notice")
        ' The forms give every bulletin an expiration date; one that other tests made without it
        ' stops the removal at its row, so those go first.
        For Each Undated As Bulletin In ObjectManagement.Objects_RetrieveCollection(TheObjectType.Bulletin, Nothing)
            If Not IsDate(Undated.Bulletin_ExpirationDate) Then BulletinManagement.Bulletin_Delete(Undated.Identifier)
        Next
        Dim Expired As Response = BulletinManagement.Bulletin_Create(New Bulletin With {.Bulletin_Summary = "Expired " & Name, .Bulletin_ExpirationDate = Now.AddDays(-1)})
        Assert.Equal(TheRequestResponse.True, Expired.Response)
        WhileServerMails(Sub(Sink)
                             CType(Main, Object).CurrentMode = 4
                             WhenShown("frmBulletinAddEdit", Sub(Dialog)
                                                                 Find(Of TextBox)(Dialog, "txtSummary").Text = "Notice " & Name
                                                                 Find(Of CheckBox)(Dialog, "chkNotify").Checked = True
                                                                 ' As the user picker (frmBrowseUsers) hands its choice back.
                                                                 CType(Dialog, Object).CurrentBulletin.Bulletin_Usernames.Add(Name)
                                                                 Find(Of Button)(Dialog, "btnOK").PerformClick()
                                                             End Sub)
                             Find(Of Button)(Main, "btnBulletinNew").PerformClick()
                             Assert.True(Sink.Mailed("To: " & Name & "@example.test"))
                             Assert.Contains("Subject: New Bulletin Posted", Sink.Received)

                             ' What the background thread runs every seventh second.
                             ServerType("DranoTro.Session.Server").GetProperty("CurrentManagement").GetValue(Nothing).ManageBulletins()
                             Assert.NotEqual(TheRequestResponse.True, BulletinManagement.Bulletin_Retrieve(Expired.ReturnID).Response)
                             Assert.Contains(BulletinRows, Function(Text) Text.StartsWith("Notice " & Name & "|"))
                         End Sub)
    End Sub

    ' With the assignment and completion notices on, a technician put on a work order is mailed
    ' once, not again on a later update, and its requester is mailed when it reaches the closure
    ' status.
    <Fact>
    Public Sub WorkOrderAssignmentAndCompletionAreMailed()
        Dim Technician As String = NewMailedUser("tech")
        Dim Requester As String = NewMailedUser("requester")
        Dim Notifications As NotificationCollection = DataManagement.Session.Notifications
        Notifications.Add(Enabled(TheNotificationType.WorkOrderAssignment))
        Notifications.Add(Enabled(TheNotificationType.WorkOrderCompletion))
        Try
            WhileServerMails(Sub(Sink)
                                 Dim Identifier As Integer = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = "Assigned " & Technician, .WoRequester = Requester, .Path = "\Work Orders"}).ReturnID
                                 Dim Stored As WorkOrder = WorkOrderManagement.WorkOrder_Retrieve(Identifier).ReturnObject
                                 Stored.WoTechnician.Add(Technician)
                                 Assert.Equal(TheRequestResponse.True, WorkOrderManagement.WorkOrder_Edit(Stored).Response)
                                 Assert.True(Sink.Mailed("To: " & Technician & "@example.test"))
                                 Assert.Contains("Subject: New Work Order Assigned: #" & Identifier & " - Assigned " & Technician, Sink.Received)

                                 Stored = WorkOrderManagement.WorkOrder_Retrieve(Identifier).ReturnObject
                                 Stored.WoStatus = DataManagement.Session.Settings_ClosureStatus
                                 Assert.Equal(TheRequestResponse.True, WorkOrderManagement.WorkOrder_Edit(Stored).Response)
                                 Assert.True(Sink.Mailed("To: " & Requester & "@example.test"))
                                 Assert.Contains("Subject: Work Order " & Identifier & " Completed", Sink.Received)
                                 Threading.Thread.Sleep(1000)
                                 Assert.Single(Text.RegularExpressions.Regex.Matches(Sink.Received, "To: " & Technician))
                             End Sub)
        Finally
            Notifications.Remove(TheNotificationType.WorkOrderAssignment)
            Notifications.Remove(TheNotificationType.WorkOrderCompletion)
        End Try
    End Sub

    ' With the overdue notice on, the notification thread's pass over a work order past due puts
    ' it with the overdue ones, mails their list to the notice's recipients and marks the order, so
    ' that the next pass leaves it out.
    <Fact>
    Public Sub OverdueWorkOrdersAreMailedByTheNotificationPass()
        Dim Recipient As String = NewMailedUser("overdue")
        Dim Overdue As Notification = Enabled(TheNotificationType.WorkOrderOverdue)
        Overdue.NotificationRecipients.Add(Recipient)
        DataManagement.Session.Notifications.Add(Overdue)
        Dim Identifier As Integer = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = "Late " & Recipient, .WoDateDue = Now.AddDays(-1).ToString, .Path = "\Work Orders"}).ReturnID
        Dim Management As Type = ServerType("DranoTro.Components.NotificationManagement")
        ' One order's turn in the thread's pass: its caches of overdue, submitted and followed-up orders.
        Dim Pass = Function() As ObjectBaseCollection()
                       Dim Caches As Object() = {WorkOrderManagement.WorkOrder_Retrieve(Identifier).ReturnObject, New ObjectBaseCollection, New ObjectBaseCollection, New ObjectBaseCollection}
                       Management.GetMethod("NotificationAndAutomationWorkSubroutine").Invoke(Nothing, Caches)
                       Return {Caches(1), Caches(2), Caches(3)}
                   End Function
        Try
            WhileServerMails(Sub(Sink)
                                 Dim Found As ObjectBaseCollection() = Pass()
                                 Assert.Equal(Identifier, CInt(CType(Assert.Single(Found(0)), WorkOrder).Identifier))
                                 Management.GetMethod("Send_WorkOrderOverdueNotification").Invoke(Nothing, {Found(0)})
                                 Assert.True(Sink.Mailed("To: " & Recipient & "@example.test"))
                                 Assert.Contains("Subject: 1 Work Orders Overdue", Sink.Received)
                                 Assert.Empty(Pass()(0))
                             End Sub)
        Finally
            DataManagement.Session.Notifications.Remove(TheNotificationType.WorkOrderOverdue)
        End Try
    End Sub

    ' A rule whose action creates a notification mails the work order's requester its own subject
    ' when a matching order is made, and keeps the mail with the order.
    <Fact>
    Public Sub AutomationRuleNotificationIsMailed()
        Dim Requester As String = NewMailedUser("ruled")
        Dim Summary As String = "Ruled " & Requester
        Dim Notifying As New Rule With {.RuleName = "Notify " & Summary}
        Notifying.RuleConditions.Add(New RuleCondition With {.ConditionFieldDefinition = FieldManagement.Field_Retrieve("Work_Order_Summary", TheObjectType.WorkOrder), .ConditionValue = Summary})
        Notifying.RuleAction.Add(New RuleAction With {.ActionType = TheAutomationAction.CreateNotification, .ActionValueInformation = "Notify work order requester",
                                                      .ActionNotificationSubject = "Rule fired for [Work_Order_Summary]", .ActionNotificationBody = "Dear [USER]"})
        Dim Automated As Boolean = DataManagement.Session.Settings_AutomationEnabled
        Try
            DataManagement.Session.AutomationRules.Items.Add(Notifying)
            DataManagement.Session.Settings_AutomationEnabled = True
            WhileServerMails(Sub(Sink)
                                 Dim Identifier As Integer = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = Summary, .WoRequester = Requester, .Path = "\Work Orders"}).ReturnID
                                 Assert.True(Sink.Mailed("Subject: Rule fired for " & Summary))
                                 Assert.Contains("To: " & Requester & "@example.test", Sink.Received)
                                 Assert.Contains("Dear " & Requester, Sink.Received)
                                 Dim Stored As WorkOrder = WorkOrderManagement.WorkOrder_Retrieve(Identifier).ReturnObject
                                 Assert.Contains("Rule fired for " & Summary, Stored.Correspondence.Cast(Of Correspondence).Select(Function(Mail) Mail.Correspondence_Subject))
                             End Sub)
        Finally
            DataManagement.Session.Settings_AutomationEnabled = Automated
            DataManagement.Session.AutomationRules.Remove(Notifying.RuleName)
        End Try
    End Sub

    ' An automatic backup (what the backup thread runs) writes the database into its folder and
    ' removes the oldest files beyond the maximum count.
    <Fact>
    Public Sub AutomaticBackupKeepsTheMaximumCount()
        Dim Session As Session = DataManagement.Session
        Dim Saved As Object() = {Session.Settings_AutoBackupPath, Session.Settings_AutoBackupMaxCount}
        Dim Folder As String = Path.Combine(Path.GetTempPath, "backups" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        Try
            For Each Age As Integer In {3, 2}
                Dim Older As String = Path.Combine(Folder, "Older" & Age & ".xml")
                File.WriteAllText(Older, "<old/>")
                File.SetCreationTime(Older, Now.AddDays(-Age))
                File.SetLastWriteTime(Older, Now.AddDays(-Age))
            Next
            Session.Settings_AutoBackupPath = Folder
            Session.Settings_AutoBackupMaxCount = 2
            BackupManagement.Backup_Automatic()
            Dim Kept As String() = Directory.GetFiles(Folder).Select(Function(File) Path.GetFileName(File)).OrderBy(Function(Name) Name).ToArray
            Assert.Equal(2, Kept.Length)
            Assert.StartsWith("Backup_[1]_(", Kept(0))
            Assert.Equal("Older2.xml", Kept(1))
            Assert.Contains(DataManagement.Objects_GetTableName(TheObjectType.WorkOrder), File.ReadAllText(Path.Combine(Folder, Kept(0))))
        Finally
            Session.Settings_AutoBackupPath = Saved(0)
            Session.Settings_AutoBackupMaxCount = Saved(1)
            Directory.Delete(Folder, True)
        End Try
    End Sub

    ' Closing the server's window asks through frmServerClose: Cancel keeps it serving; Exit saves
    ' the settings, tells each connected client to disconnect and ends the server.
    <Fact>
    Public Sub ClosingTheWindowAsksThenDisconnectsClientsAndExits()
        ' The keyboard follows the pointer (X's PointerRoot, 1), as on a fresh screen: a program
        ' that an earlier test ended can leave it on the root window, where the prompt gets no keys.
        XdoTool("windowfocus 1")
        ' This process's own server window is hidden, so the only one shown is the started server's.
        Main.Hide()
        Application.DoEvents()
        Using Started As New RunningServer
            Dim Server As Diagnostics.Process = NamedPipeManagement.GetProcessesByName("DranoTro Server").Single
            ' A prompt answered before is left out, as it may still be closing when the next one shows.
            Dim Answered As New List(Of String)
            Dim Visible = Function(Title As String) XdoTool("search --onlyvisible --name ""^" & Title & "$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim Shown = Function(Title As String) If(Visible(Title).Except(Answered).FirstOrDefault, "")
            ' A window is taken once two looks a second apart find it: a window that Mono makes
            ' again as it shows, under load, is found and then gone.
            Dim WindowOf = Function(Title As String) As String
                               Dim Before As String = ""
                               For Attempt As Integer = 1 To 30
                                   Dim Found As String = Shown(Title)
                                   If Found <> "" AndAlso Found = Before Then Return Found
                                   Before = Found
                                   Threading.Thread.Sleep(1000)
                               Next
                               Return ""
                           End Function
            ' The prompt takes keys once it has the focus, which no window manager gives it here: it
            ' is given the focus and the key until it goes.
            Dim Answer = Sub(Key As String)
                             Dim Prompt As String = WindowOf("Exit DranoTro Server")
                             Answered.Add(Prompt)
                             For Attempt As Integer = 1 To 10
                                 XdoTool("windowfocus " & Prompt)
                                 SendKey(Prompt, Key)
                                 Threading.Thread.Sleep(1000)
                                 If Not Visible("Exit DranoTro Server").Contains(Prompt) OrElse Server.HasExited Then Exit For
                             Next
                         End Sub
            Using Desk As Net.Sockets.TcpClient = ConnectToMessagePort()
                Dim Window As String = WindowOf("DranoTro Server")
                CloseWindow(Window)
                Answer("Escape")
                Threading.Thread.Sleep(1000)
                Assert.False(Server.HasExited)

                ' A setting changed in the database behind the server's back is written over with
                ' the server's own on Exit.
                Dim Saved As String = SessionManagement.Session_Retrieve.Settings_Email_Email
                Dim Changed As Session = SessionManagement.Session_Retrieve
                Changed.SetSettings("Settings_Email_Email", Guid.NewGuid.ToString("N") & "@example.test")
                Assert.Equal(TheRequestResponse.True, SessionManagement.Session_Save(Changed))

                CloseWindow(Window)
                Answer("Return")
                ' Exit ends with End. Mono's runtime then waits up to 40 seconds for its finalizer
                ' thread, which can be held in a library's Monitor.Wait, before the process ends.
                Assert.True(Server.WaitForExit(60000))
                Assert.Contains("Disconnect|System Disconnected", New IO.StreamReader(Desk.GetStream).ReadToEnd)
                Assert.Equal(Saved, SessionManagement.Session_Retrieve.Settings_Email_Email)
            End Using
        End Using
    End Sub

    ' Stop Server, then Start Server (what the task panel's link runs) serves the remoting endpoint
    ' again, on a free port here; a conflict would be offered for repair, which is declined.
    <Fact>
    Public Sub ServerIsStoppedAndStartedAgain()
        Dim Session = DataManagement.Session
        Dim Port As Integer = Session.Settings_DefaultTCPipPort, Web As Boolean = Session.Settings_WebServerEnabled
        Dim Free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Free.Start() : Session.Settings_DefaultTCPipPort = CType(Free.LocalEndpoint, Net.IPEndPoint).Port : Free.Stop()
        Session.Settings_WebServerEnabled = False
        Dim Remoting As Object = Activator.CreateInstance(ServerType("DranoTro.Server.RemotingServer"))
        Try
            AnswerMessage(DialogResult.No)
            Remoting.StartServer() : Remoting.StopServer() : Remoting.StartServer()
            Assert.True(Remoting.ServerStarted)
            Assert.True(New Services.Server.ServerComponentService With {.Url = "http://127.0.0.1:" & Session.Settings_DefaultTCPipPort & "/DranoTro.soap"}.IsConnected())
        Finally
            Remoting.StopServer()
            Session.Settings_DefaultTCPipPort = Port : Session.Settings_WebServerEnabled = Web
        End Try
    End Sub

    ' The task panel's Start Server / Stop Server link, clicked with the mouse, serves as out of safe
    ' mode: the remoting endpoint on a free port here (the web server off) and the message port. The
    ' message-port connections Body returns close once the server has stopped, while the window's
    ' thread waits: the server takes a client's going off the list on the thread that received it.
    Private Sub WhileServing(ByVal Body As Func(Of Action, Net.Sockets.TcpClient()))
        Dim Session = DataManagement.Session, Safe As PropertyInfo = ServerType("DranoTro.Session.Server").GetProperty("IsSafeMode")
        Dim Port As Integer = Session.Settings_DefaultTCPipPort, Web As Boolean = Session.Settings_WebServerEnabled
        Dim Free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Free.Start() : Session.Settings_DefaultTCPipPort = CType(Free.LocalEndpoint, Net.IPEndPoint).Port : Free.Stop()
        Session.Settings_WebServerEnabled = False
        Safe.SetValue(Nothing, False)
        Dim Link As Control = Member(Member(Main, "pnlMain"), "lblStartServer"), Desks As Net.Sockets.TcpClient() = {}
        Try
            ' The pointer leaves the link first: xdotool's synced move to where it already is waits.
            Desks = Body(Sub()
                             XdoTool("mousemove 0 0")
                             ClientServerTests.ClickOn(Link, Link.ClientRectangle)
                         End Sub)
        Finally
            Session.Settings_DefaultTCPipPort = Port : Session.Settings_WebServerEnabled = Web
            Safe.SetValue(Nothing, True)
            ServerType("DranoTro.Session.Server").GetProperty("CurrentManagement").GetValue(Nothing).Server_Stop()
            Array.ForEach(Desks, Sub(Desk) Desk.Close())
            ' The session also saves itself half a second after a change.
            Threading.Thread.Sleep(1000)
        End Try
    End Sub

    ' What the server has sent a message-port connection once Expected came, or ten seconds passed.
    Private Shared Function Told(ByVal Desk As Net.Sockets.TcpClient, ByVal Expected As String) As String
        Dim Received As String = "", Buffer(4095) As Byte, Until As Date = Now.AddSeconds(10)
        While Not Received.Contains(Expected) AndAlso Now < Until
            Application.DoEvents()
            If Desk.Available > 0 Then Received &= Text.Encoding.ASCII.GetString(Buffer, 0, Desk.GetStream.Read(Buffer, 0, Buffer.Length))
        End While
        Return Received
    End Function

    ' Started, then stopped and started again twice, the server takes one client after another on
    ' its message port, and tells each its ID, also after clients that left at once (port probes).
    <Fact>
    Public Sub MessagePortTakesClientsAfterStopAndStart()
        WhileServing(Function(Click)
                         For Turn As Integer = 1 To 5 : Click() : Next
                         For Probe As Integer = 1 To 100 : ConnectToMessagePort().Close() : Next
                         Dim Desks As Net.Sockets.TcpClient() = {ConnectToMessagePort(), ConnectToMessagePort(), ConnectToMessagePort()}
                         For Each Desk As Net.Sockets.TcpClient In Desks
                             Assert.StartsWith("ClientGUID|", Told(Desk, "ClientGUID|"))
                         Next
                         Return Desks
                     End Function)
    End Sub

    ' Stop Server ends the sessions of the clients logged on: after Start Server the Clients page
    ' lists only the client that logged on since.
    <Fact>
    Public Sub StopServerEndsTheSessionsOfLoggedOnClients()
        Dim Component As Object = Activator.CreateInstance(ServerType("DranoTro.Server.ServerComponent"))
        Dim LogOn = Function(Desk As Net.Sockets.TcpClient) As String
                        Dim Identifier As String = Told(Desk, "ClientGUID|").Split("|"c)(1).Substring(0, 36)
                        Component.Server_CreateClient("Tester", dtFunctions.GetSerializedClass(New ClientProperties With {.Client_GUID = Identifier, .Client_Name = "Desk"}, GetType(ClientProperties)))
                        Return Identifier
                    End Function
        WhileServing(Function(Click)
                         Click()
                         Dim Before As Net.Sockets.TcpClient = ConnectToMessagePort()
                         LogOn(Before)
                         Click() : Click()
                         Dim After As Net.Sockets.TcpClient = ConnectToMessagePort()
                         Dim Again As String = LogOn(After)
                         CType(Main, Object).CurrentMode = 2
                         Assert.Equal({Again}, CType(Member(Main, "lstClients"), ListView).Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text).ToArray)
                         Return {Before, After}
                     End Function)
    End Sub

    ' A desktop client's connection to the TCP message port, tried until the server listens there.
    Private Shared Function ConnectToMessagePort() As Net.Sockets.TcpClient
        Dim Desk As New Net.Sockets.TcpClient
        For Attempt As Integer = 1 To 50
            Try
                Desk.Connect("127.0.0.1", DataManagement.Session.Settings_AuxiliarTCPipPort)
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return Desk
    End Function

    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XOpenDisplay(ByVal Name As IntPtr) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XInternAtom(ByVal Display As IntPtr, ByVal Name As String, ByVal OnlyIfExists As Boolean) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XSendEvent(ByVal Display As IntPtr, ByVal Window As IntPtr, ByVal Propagate As Boolean, ByVal Mask As IntPtr, ByRef Message As ClientMessage) As Integer
    End Function
    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XCloseDisplay(ByVal Display As IntPtr) As Integer
    End Function
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, Size:=192)>
    Private Structure ClientMessage
        Public Type As Integer, Serial As IntPtr, SendEvent As Integer, Display As IntPtr, Window As IntPtr, MessageType As IntPtr, Format As Integer, Data0 As IntPtr
    End Structure

    ''' <summary>
    ''' Asks another program's window to close, as a window manager's close button does
    ''' (WM_DELETE_WINDOW); Mono turns it into the form's Close.
    ''' </summary>
    Private Shared Sub CloseWindow(ByVal Window As String)
        Dim Display As IntPtr = XOpenDisplay(IntPtr.Zero)
        Dim Message As New ClientMessage With {.Type = 33, .Display = Display, .Window = New IntPtr(CLng(Window)), .Format = 32,
            .MessageType = XInternAtom(Display, "WM_PROTOCOLS", False), .Data0 = XInternAtom(Display, "WM_DELETE_WINDOW", False)}
        XSendEvent(Display, Message.Window, False, IntPtr.Zero, Message)
        XCloseDisplay(Display)
    End Sub

End Class

Public Module ServerWindowHelpers

    ''' <summary>
    ''' Raises a control's event as Windows Forms does, through its protected On... method.
    ''' </summary>
    Public Sub Raise(ByVal Source As Control, ByVal Method As String, ByVal Arguments As EventArgs)
        Source.GetType.GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Source, {Arguments})
    End Sub

    Public ReadOnly ServerAssembly As Assembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "DranoTro Server.exe"))

    ''' <summary>
    ''' A control or field of one of the server's forms by its name (most are Friend there).
    ''' </summary>
    Public Function Member(ByVal Owner As Object, ByVal Name As String) As Object
        Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim Found As PropertyInfo = Owner.GetType.GetProperty(Name, Flags)
        If Found IsNot Nothing Then Return Found.GetValue(Owner)
        Return Owner.GetType.GetField(Name, Flags).GetValue(Owner)
    End Function

    Public Function ServerType(ByVal Name As String) As Type
        Return ServerAssembly.GetType("FendeTix." & Name, True)
    End Function

    ''' <summary>
    ''' Starts the server's window as modMain does, in safe mode, and waits until its start
    ''' (ManagementService's LoadProcedure, then RenderStartup) has filled the lists.
    ''' </summary>
    Public Function OpenServerWindow(Optional ByVal TipOfTheDay As Boolean = False) As Form
        ServerType("DranoTro.Session.Server").GetProperty("IsSafeMode", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).SetValue(Nothing, True)
        DataManagement.Session.Settings_TipOfTheDay = TipOfTheDay
        Dim Main As Form = CType(Activator.CreateInstance(ServerType("frmMain")), Form)
        ServerType("DranoTro.Forms.modForms").GetField("frmMain", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, Main)
        Main.Show()
        Dim Folders As TreeView = Member(Member(Main, "pnlFolders"), "lstFolders")
        Dim Until As Date = Now.AddSeconds(60)
        While Folders.Nodes.Count = 0 AndAlso Now < Until
            Application.DoEvents()
        End While
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Answers the next message box with the button of that result.
    ''' </summary>
    Public Sub AnswerMessage(ByVal Answer As DialogResult)
        Dim Ticker As New Timer With {.Interval = 200}
        AddHandler Ticker.Tick, Sub()
                                    Dim Box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.GetType.Name = "MessageBoxForm" AndAlso F.Visible)
                                    If Box Is Nothing Then Exit Sub
                                    Ticker.Stop()
                                    Box.DialogResult = Answer
                                End Sub
        PendingAnswers.Add(Ticker)
        Ticker.Start()
    End Sub

End Module
