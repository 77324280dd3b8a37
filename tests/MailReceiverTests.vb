Imports System.IO
Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Plugins.Receiver.Accounts
Imports FendeTix.DranoTro.Plugins.Receiver.Protocols
Imports Xunit

''' <summary>
''' A private dovecot (Debian's dovecot-pop3d and dovecot-imapd) on 127.0.0.1: POP3 on 10110 and
''' IMAP on 10143, plain-text login, one Maildir per user, password "secret" for every user.
''' </summary>
Public Class DovecotFixture
    Implements IDisposable
    Public Shared ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "dranotro-dovecot")
    Private ReadOnly Config As String = Path.Combine(Root, "dovecot.conf")

    Public Sub New()
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
        Directory.CreateDirectory(Path.Combine(Root, "mail"))
        File.WriteAllText(Path.Combine(Root, "passwd"), "popuser:{PLAIN}secret" & vbLf & "imapuser:{PLAIN}secret" & vbLf & "ruleuser:{PLAIN}secret" & vbLf)
        File.WriteAllText(Config, String.Join(vbLf, {
            "base_dir = " & Root & "/run", "state_dir = " & Root & "/state", "log_path = " & Root & "/log",
            "protocols = pop3 imap", "listen = 127.0.0.1", "ssl = no", "disable_plaintext_auth = no",
            "first_valid_uid = 8", "auth_failure_delay = 0", "mail_location = maildir:" & Root & "/mail/%u",
            "passdb {", "driver = passwd-file", "args = " & Root & "/passwd", "}",
            "userdb {", "driver = static", "args = uid=mail gid=mail home=" & Root & "/mail/%u", "}",
            "service pop3-login {", "inet_listener pop3 {", "port = 10110", "}", "inet_listener pop3s {", "port = 0", "}", "}",
            "service imap-login {", "inet_listener imap {", "port = 10143", "}", "inet_listener imaps {", "port = 0", "}", "}", ""}))
        Run("chmod", "-R a+rwX " & Root & "/mail")
        Run("dovecot", "-c " & Config)
    End Sub

    Private Shared Sub Run(ByVal Program As String, ByVal Arguments As String)
        Process.Start(Program, Arguments).WaitForExit()
    End Sub

    ''' <summary>Delivers a message straight into a user's Maildir, as seen or unseen mail, with an optional text file attached.</summary>
    Public Shared Sub Deliver(ByVal User As String, ByVal Subject As String, ByVal Seen As Boolean, ByVal Optional Attached As String = Nothing)
        Dim Folder As String = Path.Combine(Root, "mail", User, If(Seen, "cur", "new"))
        Directory.CreateDirectory(Folder)
        Dim Name As String = Guid.NewGuid().ToString("N") & If(Seen, ":2,S", "")
        Dim Body As String = "Content-Type: text/plain" & vbCrLf & vbCrLf & "Body of " & Subject & vbCrLf
        If Attached IsNot Nothing Then Body = "Content-Type: multipart/mixed; boundary=part" & vbCrLf & vbCrLf & "--part" & vbCrLf & Body &
            "--part" & vbCrLf & "Content-Type: text/plain" & vbCrLf & "Content-Disposition: attachment; filename=" & Attached & vbCrLf & vbCrLf & "log" & vbCrLf & "--part--" & vbCrLf
        File.WriteAllText(Path.Combine(Folder, Name), "From: alice@example.test" & vbCrLf & "To: help@example.test" & vbCrLf &
            "Subject: " & Subject & vbCrLf & "Date: " & Now.ToString("r") & vbCrLf & "MIME-Version: 1.0" & vbCrLf & Body)
        Run("chmod", "-R a+rwX " & Path.Combine(Root, "mail", User))
    End Sub

    Public Shared Function Account(ByVal Type As MailServer.AccountType, ByVal User As String) As MailServer
        Dim Result As New MailServer
        Result.MailAccountType = Type
        Result.MailServer = "127.0.0.1"
        Result.MailServerPort = If(Type = MailServer.AccountType.POP3, "10110", "10143")
        Result.MailUsername = User
        Result.MailPassword = "secret"
        Result.MailConversionDate = Nothing
        Return Result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("dovecot", "-c " & Config & " stop")
    End Sub
End Class

<CollectionDefinition("MailReceiver")>
Public Class MailReceiverCollection
    Implements ICollectionFixture(Of DovecotFixture)
End Class

<Collection("MailReceiver")>
Public Class MailReceiverTests

    Private Shared Function Find(Of T As Control)(ByVal Parent As Control, ByVal Name As String) As T
        Return CType(Parent.Controls.Find(Name, True)(0), T)
    End Function

    ''' <summary>Brings the button's tab to the front, as a user would, and clicks it.</summary>
    Private Shared Sub Click(ByVal Parent As Control, ByVal Name As String)
        Dim Target As Button = Find(Of Button)(Parent, Name)
        Dim Page As Control = Target.Parent
        Do Until Page Is Nothing OrElse TypeOf Page Is TabPage
            Page = Page.Parent
        Loop
        If Page IsNot Nothing Then CType(Page.Parent, TabControl).SelectedTab = CType(Page, TabPage)
        Target.PerformClick()
    End Sub

    ''' <summary>
    ''' Clicks a link of the plug-in's window; when the account dialog it opens is idle, fills in
    ''' the host (and an exclusion condition) and presses OK.
    ''' </summary>
    Private Shared Sub UseAccountDialog(ByVal Receive As frmReceive, ByVal Link As String, ByVal Host As String, ByVal User As String, ByVal Optional Criteria As String = Nothing)
        Dim Fill As EventHandler = Nothing
        Fill = Sub(Sender, e)
                   Dim Dialog As Form = Application.OpenForms.OfType(Of frmAccountSettings)().FirstOrDefault()
                   If Dialog Is Nothing Then Return
                   RemoveHandler Application.Idle, Fill
                   Find(Of TextBox)(Dialog, "txtAccountName").Text = "Support"
                   Find(Of TextBox)(Dialog, "txtUsername").Text = User
                   Find(Of TextBox)(Dialog, "txtServer").Text = Host
                   If Criteria IsNot Nothing Then
                       Click(Dialog, "btnAddCondition")
                       Dim Condition As ctrlCondition = Find(Of ctrlCondition)(Dialog, "ctrlCondition")
                       Find(Of ComboBox)(Condition, "lstOperand").SelectedIndex = MailServer.AccountRuleOperand.Contains
                       Find(Of TextBox)(Condition, "txtCriteria").Text = Criteria
                   End If
                   Click(Dialog, "btnOK")
               End Sub
        AddHandler Application.Idle, Fill
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(Of Control)(Receive, Link), {EventArgs.Empty})
    End Sub

    Private Shared Function OpenReceive(ByVal ParamArray Accounts() As MailServer) As frmReceive
        Dim Plugin As New PluginReceiver
        Plugin.Settings.PluginEmailAccounts.Clear()
        Plugin.Settings.PluginEmailAccounts.AddRange(Accounts)
        Dim Receive As New frmReceive
        Receive.Plugin = Plugin
        Receive.Show()
        Return Receive
    End Function

    <Fact>
    Public Sub AddSavesTheEnteredAccount()
        Dim Receive As frmReceive = OpenReceive()
        UseAccountDialog(Receive, "btnAccountAdd", "127.0.0.1", "imapuser")
        Receive.Close()
        Assert.Equal("Support", Receive.Plugin.Settings.PluginEmailAccounts(0).MailAccountName)
        Assert.Equal("127.0.0.1", Receive.Plugin.Settings.PluginEmailAccounts(0).MailServer)
    End Sub

    <Fact>
    Public Sub EditKeepsTheChangesOnTheStoredAccount()
        Dim Stored As MailServer = DovecotFixture.Account(MailServer.AccountType.IMAP, "imapuser")
        Stored.MailServer = "old.host"
        Dim Receive As frmReceive = OpenReceive(Stored)
        Find(Of ListBox)(Receive, "lstEmailAccounts").SelectedIndex = 0
        UseAccountDialog(Receive, "btnAccountView", "127.0.0.2", "imapuser")
        Receive.Close()
        Assert.Equal("127.0.0.2", Stored.MailServer)
    End Sub

    <Fact>
    Public Sub SavedRulesKeepMatchingMailFromBeingConverted()
        DovecotFixture.Deliver("ruleuser", "You won the LOTTERY", False)
        Dim Receive As frmReceive = OpenReceive(DovecotFixture.Account(MailServer.AccountType.IMAP, "ruleuser"))
        Find(Of ListBox)(Receive, "lstEmailAccounts").SelectedIndex = 0
        UseAccountDialog(Receive, "btnAccountView", "127.0.0.1", "ruleuser", "lottery")
        Receive.Close()
        Dim Plugin As PluginReceiver = Receive.Plugin
        Plugin.Settings_Save()
        Plugin.Settings_Load()
        Dim Statuses As New List(Of String)
        AddHandler Plugin.OnUpdateStatus, Sub(Account, Status) Statuses.Add(Status)
        Plugin.Server_CheckAccounts()
        File.Delete(Path.Combine(Application.StartupPath, "email_receiver_settings.xml"))
        Assert.Contains(Statuses, Function(Status) Status.StartsWith("Converting message 1 of 1"))
        Assert.DoesNotContain(Statuses, Function(Status) Status.StartsWith("Download attachments"))
    End Sub

    <Fact>
    Public Sub ImapReceivesOnlyTheUnreadMailAskedFor()
        DovecotFixture.Deliver("imapuser", "Already read", True)
        DovecotFixture.Deliver("imapuser", "Printer jammed", False)
        Dim Account As MailServer = DovecotFixture.Account(MailServer.AccountType.IMAP, "imapuser")
        Account.MailConversionUnreadOnly = True
        Dim Received As New List(Of String)
        Dim Imap As New ImapManagement
        AddHandler Imap.EventMessageProcessed, Sub(Box, Server, Message, Iteration, Count) Received.Add(Message.Subject)
        Assert.True(Imap.Connect(Account))
        Assert.True(Imap.Login(Account))
        Imap.ProcessMessages(Account, Account.MailInboxPath)
        Imap.Disconnect()
        Assert.Equal({"Printer jammed"}, Received.ToArray())
    End Sub

    <Fact>
    Public Sub PopReceivesEachMessage()
        DovecotFixture.Deliver("popuser", "Screen flickers", False)
        Dim Account As MailServer = DovecotFixture.Account(MailServer.AccountType.POP3, "popuser")
        Dim Received As New List(Of String)
        Dim Pop As New PopManagement
        AddHandler Pop.EventMessageProcessed, Sub(Box, Server, Message, Iteration, Count) Received.Add(Message.Subject)
        Assert.True(Pop.Connect(Account))
        Assert.True(Pop.Login(Account))
        Pop.ProcessMessages(Account, Account.MailInboxPath)
        Pop.Disconnect()
        Assert.Equal({"Screen flickers"}, Received.ToArray())
    End Sub

    <Fact>
    Public Sub TestingAnAccountTellsWhetherItsLoginWorks()
        Dim Account As MailServer = DovecotFixture.Account(MailServer.AccountType.IMAP, "imapuser")
        Assert.Equal({"Connection was successfully established to the IMAP server."},
                     MessagesShownBy(Sub() PluginReceiver.Server_TestMailServerConnection(Account)))
        Account.MailPassword = "wrong"
        Assert.Equal({"A connection to the server was established, however the system was unable to login to the mailbox."},
                     MessagesShownBy(Sub() PluginReceiver.Server_TestMailServerConnection(Account)))
    End Sub

    ' The server loads the receiver from bin/Plugins into its plug-in list and sends a reply through the
    ' plug-in's account that has SMTP: it reaches an SMTP sink (Python's smtpd) on 127.0.0.1. An account
    ' without SMTP is not handed to the server.
    <Fact>
    Public Sub ServerSendsRepliesThroughThePluginsSmtpAccount()
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        Listener.Stop()
        Dim Plugin As PluginReceiver = LoadedByServer("DranoTro.Plugins.Receiver.dll")
        Plugin.Settings.PluginEnabled = True
        Plugin.Settings.PluginEmailAccounts.Clear()
        For Each Name As String In {"Support", "Incoming"}
            Dim Account As MailServer = DovecotFixture.Account(MailServer.AccountType.POP3, "popuser")
            Account.MailAccountName = Name
            Account.MailEmailAddress = "help@example.test"
            Account.MailSMTPServer = "127.0.0.1"
            Account.MailSMTPPort = Port
            Account.MailSMTP = (Name = "Support")
            Plugin.Settings.PluginEmailAccounts.Add(Account)
        Next
        Dim Sink As Process = Process.Start(New ProcessStartInfo("python3", "-u -m smtpd -n -c DebuggingServer 127.0.0.1:" & Port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Try
            Threading.Thread.Sleep(1000)
            Dim Server As Object = ServerComponent()
            Assert.False(Server.Server_SendMail("Re: printer", "Fixed.", {"alice@example.test"}, "Incoming", Nothing))
            Assert.True(Server.Server_SendMail("Re: printer", "Fixed.", {"alice@example.test"}, "Support", Nothing))
            Threading.Thread.Sleep(1000)
            ' Waited for, so that the Finally below does not kill it again while it goes.
            Sink.Kill()
            Sink.WaitForExit()
            Dim Received As String = Sink.StandardOutput.ReadToEnd()
            Assert.Contains("'Subject: Re: printer'", Received)
            Assert.Contains("'To: alice@example.test'", Received)
        Finally
            If Not Sink.HasExited Then Sink.Kill()
            Plugin.Settings.PluginEnabled = False
        End Try
    End Sub

    <Fact>
    Public Sub AnExpiredTrialKeepsThePluginOff()
        Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RegistrationManagement.RegistrationPath(RegistrationManagement.RegisteredProduct.EmailReceiver))
        Dim TrialEnd As Object = Key.GetValue("SystemProvider2"), FirstRun As Object = Key.GetValue("SystemProvider3")
        Key.SetValue("SystemProvider3", False)
        Key.SetValue("SystemProvider2", Now.AddDays(-1))
        Try
            Dim Plugin As New PluginReceiver
            Plugin.PluginEnabled = True
            Assert.False(Plugin.PluginEnabled)
            Assert.True(Plugin.SpecialMethod5(Nothing))
        Finally
            If TrialEnd Is Nothing Then Key.DeleteValue("SystemProvider2") Else Key.SetValue("SystemProvider2", TrialEnd)
            If FirstRun Is Nothing Then Key.DeleteValue("SystemProvider3") Else Key.SetValue("SystemProvider3", FirstRun)
            File.Delete(Path.Combine(Application.StartupPath, "email_receiver_settings.xml"))
        End Try
    End Sub

    ' The check rate's arrows (010's MagnoUp) clicked with the mouse: twice the upper arrow, once the
    ' lower one, and OK keeps the rate.
    <Fact>
    Public Sub CheckRateArrowsRaiseAndLowerTheKeptRate()
        Dim Plugin As New PluginReceiver
        Plugin.Settings.PluginMonitorIntervalRate = 5
        Using Settings As Form = PluginForm(GetType(PluginReceiver), "frmSettings")
            CType(Settings, Object).Plugin = Plugin
            Settings.Show()
            Dim Arrows As Control = Find(Of Control)(Settings, "MagnoUpDown")
            Dim Rate As TextBox = Find(Of TextBox)(Settings, "txtSyncRate")
            For Each Press In {(Y:=4, Rate:="6"), (Y:=4, Rate:="7"), (Y:=12, Rate:="6")}
                ClientServerTests.WaitFor(Function() False, 1)
                Dim At As System.Drawing.Point = Arrows.PointToScreen(New System.Drawing.Point(Arrows.Width \ 2, Press.Y))
                XdoTool("mousemove " & At.X & " " & At.Y & " click 1")
                ClientServerTests.WaitFor(Function() Rate.Text = Press.Rate, 5)
                Assert.Equal(Press.Rate, Rate.Text)
            Next
            Find(Of Button)(Settings, "btnOK").PerformClick()
        End Using
        Assert.Equal(6, Plugin.Settings.PluginMonitorIntervalRate)
    End Sub

    ' The account list (010's MagnoListBox) draws the account's name: its row on the screen holds
    ' the dark pixels of the text.
    <Fact>
    Public Sub AccountListShowsTheAccountsName()
        Dim Account As MailServer = DovecotFixture.Account(MailServer.AccountType.IMAP, "imapuser")
        Account.MailAccountName = "Support"
        Dim Receive As frmReceive = OpenReceive(Account)
        Dim List As ListBox = Find(Of ListBox)(Receive, "lstEmailAccounts")
        ClientServerTests.WaitFor(Function() False, 1)
        Dim Row As System.Drawing.Rectangle = List.RectangleToScreen(List.GetItemRectangle(0))
        Using Shot As New System.Drawing.Bitmap(100, 12)
            Using Canvas As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Shot)
                Canvas.CopyFromScreen(Row.X + 23, Row.Y + 6, 0, 0, Shot.Size)
            End Using
            Receive.Close()
            Assert.True(Enumerable.Range(0, 1200).Any(Function(I) Shot.GetPixel(I Mod 100, I \ 100).GetBrightness < 0.3))
        End Using
    End Sub

End Class

''' <summary>Conversion into work orders, on the database of CoreDataTests' fixture.</summary>
<Collection("CoreDatabase")>
Public Class MailReceiverWorkOrderTests
    Implements IClassFixture(Of DovecotFixture)

    Public Sub New(ByVal Database As CoreDatabase)
    End Sub

    <Fact>
    Public Sub MailBecomesAWorkOrderAndATaggedReplyItsCorrespondence()
        Dim Subject As String = "Printer jammed " & Guid.NewGuid.ToString("N")
        DovecotFixture.Deliver("imapuser", Subject, False, "printer.log")
        Dim Account As MailServer = DovecotFixture.Account(MailServer.AccountType.IMAP, "imapuser")
        Dim Plugin As New PluginReceiver
        Plugin.Settings.PluginEmailAccounts.Clear()
        Plugin.Settings.PluginEmailAccounts.Add(Account)
        Plugin.Server_CheckAccounts()
        Dim Created As WorkOrder = ObjectManagement.Objects_RetrieveObject(New Fields.Field("Work_Order_Summary", Subject), TheObjectType.WorkOrder).ReturnObject
        Assert.Equal("alice@example.test", Created.WoRequester)
        Assert.Equal(Account.MailIncomingFolder, Created.Path)
        Assert.Equal(1, Created.Attachments.Count)

        DovecotFixture.Deliver("imapuser", "RE: [dt-ticket-" & Created.Identifier & "] " & Subject, False)
        Dim Cached As Integer = Account.MailMessageIDCache.Count
        Plugin.Server_CheckAccounts()
        ' The reply, once added to the work order, is marked done and not fetched again.
        Assert.Equal(Cached + 1, Account.MailMessageIDCache.Count)
        Dim Updated As WorkOrder = WorkOrderManagement.WorkOrder_Retrieve(Created.Identifier).ReturnObject
        Assert.Equal({Subject, "RE: [dt-ticket-" & Created.Identifier & "] " & Subject},
                     Updated.Correspondence.Cast(Of Correspondence).Select(Function(Item) Item.Correspondence_Subject).ToArray())
    End Sub
End Class
