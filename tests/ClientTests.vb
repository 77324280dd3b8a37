Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.Components.Toolbar
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Settings
Imports Xunit

' The desktop client's jobs, through its own classes. The tests named ...AgainstServer need the
' server (bin/DranoTro Server.exe) and its database; ClientServer starts the server when nothing
' listens on 127.0.0.1:1988.
Public Class ClientTests

    ' Start: a launcher command that arrives before log-on waits in the log-on window and runs
    ' once the first folder is shown.
    <Fact>
    Public Sub StartupCommandWaitsForLogOn()
        modForms.frmMain = Nothing
        modForms.frmLogin = New frmLogin
        modForms.ProcessStartupCommand("Client-New-WO")
        Assert.Equal("Client-New-WO", modForms.frmLogin.StartupCommand)
    End Sub

    ' Log in: the server's notices on the message port reach the session, and its closing ends it.
    <Fact>
    Public Sub MessageChannelReportsNoticesAndDisconnect()
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        Dim Received As String = Nothing
        Dim Closed As New ManualResetEvent(False)
        Dim Client As New DranoTro.Components.TCPConnection
        AddHandler Client.DataReceived, Sub(s, Data, n) Received = Data
        AddHandler Client.Disconnected, Sub(s) Closed.Set()
        Client.Connect("127.0.0.1", CType(Listener.LocalEndpoint, IPEndPoint).Port)
        Dim ServerSide As TcpClient = Listener.AcceptTcpClient()
        Dim Notice() As Byte = Text.Encoding.ASCII.GetBytes("ClientGUID|1234")
        ServerSide.GetStream.Write(Notice, 0, Notice.Length)
        For i As Integer = 1 To 50
            If Received IsNot Nothing Then Exit For
            Thread.Sleep(100)
        Next
        Assert.Equal("ClientGUID|1234", Received)
        Assert.Equal(1, Client.State)
        ServerSide.Close()
        Assert.True(Closed.WaitOne(5000))
        Assert.Equal(0, Client.State)
        Listener.Stop()
    End Sub

    ' The main window's menus: an entry runs for its shortcut key, after its menu updated it.
    <Fact>
    Public Sub MenuEntryRunsForItsShortcut()
        Dim Window As New Form
        Dim Bar As New MagnoBar(MagnoBarStyle.Menu)
        Dim FileMenu As New MagnoBarItem("&File")
        Dim NewItem As New MagnoBarItem("&New", Nothing, Nothing, Keys.Control Or Keys.N)
        NewItem.Enabled = False
        Dim Clicked As Boolean = False
        AddHandler FileMenu.DropDown, Sub(s, e) NewItem.Enabled = True
        AddHandler NewItem.Click, Sub(s, e) Clicked = True
        FileMenu.Items.Add(NewItem)
        Bar.Items.Add(FileMenu)
        Window.Controls.Add(Bar)
        Dim KeyDown As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        KeyDown.Invoke(Window, New Object() {New KeyEventArgs(Keys.Control Or Keys.N)})
        Assert.True(Clicked)
        Window.Dispose()
    End Sub

    ' Asset audit: a range of addresses names every host in it, and a bad address is refused with
    ' its message.
    <Fact>
    Public Sub AuditRangeListsEveryHost()
        Using Audit As New frmAssetAudit
            Audit.txtIps.Text = "127.0.0.1-127.0.0.3"
            Assert.Equal(New String() {"127.0.0.1", "127.0.0.2", "127.0.0.3"}, Audit.GenerateIps().Cast(Of String)())
            Audit.txtIps.Text = "127.0.0.1-127.0.0.300"
            Assert.Null(Audit.GenerateIps())
            Assert.Contains("second IP address", Audit.txtAuditIpConfirm.Text)
        End Using
    End Sub

    ' Connection settings: OK stays off for a port that is no number; otherwise the host, ports and
    ' auto log-on go into the settings file and come back at the next start.
    <Fact>
    Public Sub ConnectionSettingsAreSavedAndReadBack()
        Dim File As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Configuration Settings.xml"
        Dim Saved As Byte() = If(IO.File.Exists(File), IO.File.ReadAllBytes(File), Nothing)
        Try
            Using Window As New frmConnectionSettings
                Window.Show()
                Window.txtHost.Text = "127.0.0.1"
                Window.txtPort.Text = "port"
                Assert.False(Window.btnOK.Enabled)
                Window.txtPort.Text = "2988"
                Window.txtAuxPort.Text = "2989"
                Window.chkAutoConnect.Checked = True
                Window.btnOK.PerformClick()
            End Using
            DranoTro.Settings.ModSettings.Port = 1988
            DranoTro.Settings.ModSettings.EnableAutoLogOn = False
            DranoTro.Settings.ModSettings.LoadSettings()
            Assert.Equal({"127.0.0.1", "2988", "2989", "True"}, {DranoTro.Settings.ModSettings.Host, CStr(DranoTro.Settings.ModSettings.Port), CStr(DranoTro.Settings.ModSettings.AuxPort), CStr(DranoTro.Settings.ModSettings.EnableAutoLogOn)})
        Finally
            If Saved Is Nothing Then IO.File.Delete(File) Else IO.File.WriteAllBytes(File, Saved)
            DranoTro.Settings.ModSettings.LoadSettings()
        End Try
    End Sub

    ' Organize Favorites: a new folder goes under the selected one with the first free name.
    <Fact>
    Public Sub NewFavoritesFolderTakesFreeName()
        DranoTro.Settings.ModSettings.FavoritesFolder = New DranoTro.Components.Folder_OLDVERSION
        Using Organize As New frmFavoritesOrganize
            Organize.CreateControl()
            DranoTro.Management.Favorites.Favorites_Populate(Organize.lstFolders, True, True)
            For i As Integer = 1 To 2
                Organize.lstFolders.SelectedNode = Organize.lstFolders.Nodes(0)
                Organize.NewFolder()
            Next
            Dim Paths = DranoTro.Settings.ModSettings.FavoritesFolder.Folders.Cast(Of DranoTro.Components.Folder_OLDVERSION).Select(Function(f) f.GetFolderPath)
            Assert.Equal(New String() {"\New Folder", "\New Folder (1)"}, Paths)
        End Using
    End Sub

End Class

' The tray icon's menu and File > Exit, against the server that ClientServerTests' fixture starts.
Partial Public Class ClientServerTests

    ' Tray icon: its menu's first entry hides the main window, then names and does the opposite.
    <Fact>
    Public Sub TrayMenuHidesAndShowsMainWindowAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim ShowHide As MenuItem = Main.notificationIcon.ContextMenu.MenuItems(0)
        ShowHide.PerformClick()
        Assert.False(Main.Visible)
        Assert.Equal("Show the DranoTro", ShowHide.Text)
        ShowHide.PerformClick()
        Assert.True(Main.Visible)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' File > Exit in the client program, logged on automatically from its saved settings: the
    ' program ends by itself, and saves its settings again on the way out.
    <Fact>
    Public Sub FileExitEndsTheClientProgramAgainstServer()
        Dim Own As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Configuration Settings.xml"
        Dim Saved As Byte() = If(IO.File.Exists(Own), IO.File.ReadAllBytes(Own), Nothing)
        Dim Config As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "client" & Guid.NewGuid.ToString("N"))).FullName
        Dim Settings As String = IO.Path.Combine(Config, "Configuration Settings.xml")
        Try
            ModSettings.Host = "127.0.0.1"
            ModSettings.Port = 1988
            ModSettings.DefaultUserName = UserName
            ModSettings.DefaultPassword = "secret"
            ModSettings.AuthenticationRemember2 = True
            ModSettings.EnableAutoLogOn = True
            ModSettings.SaveSettings()
            IO.File.Copy(Own, Settings)
        Finally
            If Saved Is Nothing Then IO.File.Delete(Own) Else IO.File.WriteAllBytes(Own, Saved)
            ModSettings.LoadSettings()
        End Try
        ' Mono keeps the application data folder where XDG_CONFIG_HOME names.
        Dim Start As New Diagnostics.ProcessStartInfo("mono", """" & IO.Path.Combine(RunningServer.Folder, "DranoTro Desktop Client.exe") & """") With {.UseShellExecute = False}
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Start.EnvironmentVariables("XDG_CONFIG_HOME") = Config
        ' Windows that this test process already shows (an earlier test's client) are not the program's.
        Dim Before As String() = XdoTool("search --onlyvisible --name ""^(DranoTro Desktop Client|Work Order Tasks)$""").Split(CChar(vbLf))
        Using Client As Diagnostics.Process = Diagnostics.Process.Start(Start)
            Try
                ' Alt+F opens the File menu and X is Exit's key, typed into the main window: the
                ' program's only new top-level window shown once its task pane shows (the log-on
                ' window, hidden by then, has the same title). Keys that a still loading window
                ' drops are sent again.
                Dim Found As Boolean = False
                For i As Integer = 1 To 120
                    Dim Shown As String() = XdoTool("search --onlyvisible --maxdepth 1 --name ""^DranoTro Desktop Client$""").Split(CChar(vbLf)).Except(Before).ToArray
                    If Shown.Length = 1 AndAlso XdoTool("search --onlyvisible --name ""^Work Order Tasks$""").Split(CChar(vbLf)).Except(Before).Any Then
                        If Not Found Then IO.File.Delete(Settings) : Found = True
                        XdoTool("windowfocus " & Shown(0) & " key alt+f sleep 1 key x")
                    End If
                    If Client.WaitForExit(2000) Then Exit For
                Next
                Assert.True(Client.WaitForExit(60000))
                Assert.Equal(0, Client.ExitCode)
                Assert.Contains(UserName, IO.File.ReadAllText(Settings))
            Finally
                If Not Client.HasExited Then Client.Kill()
                ' The keyboard goes back to the window under the pointer (X's PointerRoot, 1), as
                ' the screen had it, instead of the root window that the closed one leaves it to.
                XdoTool("windowfocus 1")
                IO.Directory.Delete(Config, True)
            End Try
        End Using
    End Sub

End Class

' The main window's tabs and task pane with the mouse, against the server that ClientServerTests'
' fixture starts.
Partial Public Class ClientServerTests

    ' Clicks the middle of Place, in Target's client area, with the mouse (twice for a double-click),
    ' then lets the window act on it.
    Friend Shared Sub ClickOn(ByVal Target As Control, ByVal Place As Drawing.Rectangle, Optional ByVal Clicks As Integer = 1)
        Dim Centre As Drawing.Point = Target.PointToScreen(New Drawing.Point(Place.X + Place.Width \ 2, Place.Y + Place.Height \ 2))
        XdoTool("mousemove --sync " & Centre.X & " " & Centre.Y & " click --repeat " & Clicks & " --delay 80 1")
        WaitFor(Function() False, 1)
    End Sub

    ' Opens Menu in the main window's menu bar and clicks its Entry, with the mouse.
    Private Shared Sub ClickMenu(ByVal Main As frmMain, ByVal Menu As MagnoBarItem, ByVal Entry As MagnoBarItem)
        Dim Top As ToolStripMenuItem = CType(Main.mnubar, MenuStrip).Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Tag Is Menu)
        ClickOn(Main.mnubar, Top.Bounds)
        Dim Item As ToolStripItem = Top.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Tag Is Entry)
        ClickOn(Top.DropDown, Item.Bounds)
    End Sub

    ' Whether the listing's column headers show on the screen: the header's grey, not the white of
    ' the rows, beside the first column's caption.
    Private Shared Function HeadersShown(ByVal Main As frmMain) As Boolean
        WaitFor(Function() False, 1)
        Dim Place As Drawing.Point = Main.CenterListViewPanel.lstMain.PointToScreen(New Drawing.Point(Main.CenterListViewPanel.lstMain.Columns(0).Width - 6, 8))
        Using Screen As New Drawing.Bitmap(1, 1), Canvas As Drawing.Graphics = Drawing.Graphics.FromImage(Screen)
            Canvas.CopyFromScreen(Place, Drawing.Point.Empty, Screen.Size)
            Return Screen.GetPixel(0, 0).ToArgb <> Drawing.Color.White.ToArgb
        End Using
    End Function

    ' Close Tab on a new work order shows the listing again with its own task pane: the work order's
    ' Personnel and Requester panels go, and New Work Order is there again.
    <Fact>
    Public Sub ClosedTabLeavesThePaneOfTheTabShownAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        ClickOn(Main.pnlFenraNor.lblNewWorkOrder, Main.pnlFenraNor.lblNewWorkOrder.ClientRectangle)
        WaitFor(Function() TypeOf Main.CenterDocumentContainer.ActiveDocument.Controls(0) Is ctrlWorkOrder, 30)
        Dim Window As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        Assert.True(Main.pnlFenraNor.pnlManagement_WorkOrderInformation.Visible)
        ClickOn(Window.btnClose, Window.btnClose.ClientRectangle)
        WaitFor(Function() Main.CenterDocumentContainer.ActiveDocument Is Main.CenterDocument, 30)
        Assert.Same(Main.CenterDocument, Main.CenterDocumentContainer.ActiveDocument)
        Assert.False(Main.pnlFenraNor.pnlManagement_WorkOrderInformation.Visible)
        Assert.True(Main.pnlFenraNor.lblNewWorkOrder.Visible)
        Assert.Empty(WindowErrors)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' A work order double-clicked in the listing fills its tab as soon as it shows: its Summary box
    ' keeps the designer's right margin (8) in the widened form.
    <Fact>
    Public Sub DoubleClickedWorkOrderFillsItsTabAgainstServer()
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(UserName, "secret", New DranoTro.Components.WorkOrder With {.WoSummary = "Plotter " & UserName, .Path = "\Work Orders"})
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Dim Column As Integer = Main.GenerateListViewFieldIndex("Identifier")
        WaitFor(Function() Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(Column).Text = CStr(Created.ReturnID)), 60)
        Dim Row As ListViewItem = Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(Column).Text = CStr(Created.ReturnID))
        Row.EnsureVisible()
        ClickOn(Main.CenterListViewPanel.lstMain, Row.Bounds, 2)
        Dim Window As Func(Of ctrlWorkOrder) = Function() TryCast(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        WaitFor(Function() Window() IsNot Nothing AndAlso Window().txtSummary.Text = "Plotter " & UserName, 60)
        Assert.Equal(Main.CenterDocumentContainer.ActiveDocument.ClientSize, Window().Size)
        Assert.Equal(Window().pnlJobInformation.ClientSize.Width - 8, Window().txtSummary.Right)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Go > Go to Folder: the listing's tab is painted with the chosen folder's name.
    <Fact>
    Public Sub TabCaptionFollowsGoToFolderAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Dim Painted As String = Nothing
        AddHandler Main.CenterDocumentContainer.Paint, Sub() Painted = Main.CenterDocument.TabText
        Using Chooser As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Chooser.Tick, Sub()
                                         For Each Box As frmBrowseForFolder In Application.OpenForms.OfType(Of frmBrowseForFolder).ToArray
                                             Box.lstFolders.SelectedNode = Box.lstFolders.Nodes.Cast(Of TreeNode).First(Function(n) n.FullPath = "Knowledge Base")
                                             Box.btnOK.PerformClick()
                                         Next
                                     End Sub
            Chooser.Start()
            ClickMenu(Main, Main.mnuGo, Main.mnuGoToFolder)
        End Using
        WaitFor(Function() Not Main.CurrentIsProcessing AndAlso Painted = "Knowledge Base", 60)
        Assert.Equal("\Knowledge Base", Main.CurrentDirectory)
        Assert.Equal("Knowledge Base", Painted)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' The listing keeps its column headers on the screen: after a work order made in another tab
    ' joined it, and after View > Refresh, which lists the same folder again.
    <Fact>
    Public Sub ListingKeepsColumnHeadersAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Assert.True(HeadersShown(Main))
        Main.WorkOrder_Add()
        Dim Window As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        Window.txtSummary.Text = "Headers " & UserName
        ClickOn(Window.btnOK, Window.btnOK.ClientRectangle)
        WaitFor(Function() Window.CurrentWorkOrderID <> 0, 30)
        ClickOn(Window.btnClose, Window.btnClose.ClientRectangle)
        WaitFor(Function() Main.CenterDocumentContainer.ActiveDocument Is Main.CenterDocument, 30)
        Assert.True(HeadersShown(Main))
        ClickMenu(Main, Main.mnuView, Main.mnuRefresh)
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Assert.Equal("\Work Orders", Main.CurrentDirectory)
        Assert.True(HeadersShown(Main))
        Assert.Empty(WindowErrors)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' A work order tab closed with the middle button and kept by Cancel in the save question stays
    ' open with its changes.
    <Fact>
    Public Sub TabKeptByCancelStaysOpenAgainstServer()
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(UserName, "secret", New DranoTro.Components.WorkOrder With {.WoSummary = "Scanner " & UserName, .Path = "\Work Orders"})
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Main.Open_WorkOrderItem(Created.ReturnID, True)
        Dim Tab As TD.SandDock.DockControl = Main.CenterDocumentContainer.ActiveDocument
        Dim Window As ctrlWorkOrder = CType(Tab.Controls(0), ctrlWorkOrder)
        WaitFor(Function() Window.txtSummary.Text = "Scanner " & UserName, 60)
        Window.lstPriority.SelectedIndex = 0
        Window.txtSummary.Text = "Scanner jams " & UserName
        Window.CurrentChangesSaved = False
        Dim Place As Drawing.Rectangle = CType(GetType(TD.SandDock.DockContainer).GetField("tabBounds", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main.CenterDocumentContainer), List(Of Drawing.Rectangle))(Array.IndexOf(Main.CenterDocumentContainer.Documents, Tab))
        Dim Centre As Drawing.Point = Main.CenterDocumentContainer.PointToScreen(New Drawing.Point(Place.X + Place.Width \ 2, Place.Y + Place.Height \ 2))
        Answering(DialogResult.Cancel, Sub()
                                           XdoTool("mousemove --sync " & Centre.X & " " & Centre.Y & " click 2")
                                           WaitFor(Function() False, 2)
                                       End Sub)
        Assert.False(Window.IsDisposed)
        Assert.Contains(Tab, Main.CenterDocumentContainer.Documents)
        Assert.Equal("Scanner jams " & UserName, Window.txtSummary.Text)
        Window.CurrentChangesSaved = True
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

End Class
