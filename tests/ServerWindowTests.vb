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

    ' The folder tree makes a folder under Work Orders with New Folder and renames it through the
    ' tree's label edit; a drop moves it into another, and Delete removes it.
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
            Raise(Tree, "OnAfterLabelEdit", New NodeLabelEditEventArgs(Created, Name))
            Assert.Equal(Name, Created.Text)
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
    <Fact>
    Public Sub ConnectedClientGetsAMessageAndIsDisconnected()
        Dim Management As Object = ServerType("DranoTro.Session.Server").GetProperty("CurrentManagement").GetValue(Nothing)
        Management.TCPServer.Server_Start()
        Try
            Dim Desk As New Net.Sockets.TcpClient
            For Attempt As Integer = 1 To 50
                Try
                    Desk.Connect("127.0.0.1", DataManagement.Session.Settings_AuxiliarTCPipPort)
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            Dim Received As New Text.StringBuilder
            Dim ReadUntil = Function(Expected As String)
                                Dim Buffer(4095) As Byte
                                Dim Until As Date = Now.AddSeconds(10)
                                While Not Received.ToString.Contains(Expected) AndAlso Now < Until
                                    Application.DoEvents()
                                    If Desk.Available > 0 Then Received.Append(Text.Encoding.ASCII.GetString(Buffer, 0, Desk.GetStream.Read(Buffer, 0, Buffer.Length)))
                                End While
                                Return Received.ToString
                            End Function
            Dim Identifier As String = ReadUntil("ClientGUID|").Split("|"c)(1).Substring(0, 36)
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
            Assert.Contains("ServerMessage|" & dtFunctions.EncodeString("Back up at noon"), ReadUntil("ServerMessage|"))

            Clients.Items(0).Selected = True
            AnswerMessage(DialogResult.Yes)
            Find(Of Button)(Main, "btnClientDisconnect").PerformClick()
            Assert.Contains("Disconnect|System Disconnected", ReadUntil("Disconnect|"))
            Assert.Empty(Clients.Items)
            Desk.Close()
        Finally
            Management.TCPServer.Server_Stop()
            ServerType("DranoTro.Session.Server").GetProperty("CurrentConnectedClients").GetValue(Nothing).Clear()
        End Try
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
    Public Function OpenServerWindow() As Form
        ServerType("DranoTro.Session.Server").GetProperty("IsSafeMode", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).SetValue(Nothing, True)
        DataManagement.Session.Settings_TipOfTheDay = False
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
        Ticker.Start()
    End Sub

End Module
