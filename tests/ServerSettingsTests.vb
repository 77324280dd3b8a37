Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data
Imports Xunit

' The server's settings tree (002 frmSettings with ctrlSettings), opened from the server's window.
<Collection("CoreDatabase")>
Public Class ServerSettingsTests
    Implements IDisposable

    Private ReadOnly Main As Form = OpenServerWindow()

    Public Sub New(Database As CoreDatabase)
        Assert.Equal(DatabaseManagement.CreationStatus.Complete, Database.Status)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndPendingAnswers()
        Main.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the settings from the task panel's link Link and runs Use on the shown dialog, which
    ''' is closed afterwards; a failure inside is thrown here.
    ''' </summary>
    Private Sub UseSettings(ByVal Link As String, ByVal Use As Action(Of Form))
        Dim Failure As Exception = Nothing
        Dim Ticker As New Timer With {.Interval = 200}
        AddHandler Ticker.Tick, Sub()
                                    Dim Options As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.GetType.Name = "frmSettings" AndAlso F.Visible)
                                    If Options Is Nothing Then Exit Sub
                                    Ticker.Stop()
                                    Try
                                        Use(Options)
                                    Catch ex As Exception
                                        Failure = ex
                                    Finally
                                        If Options.Visible Then Options.Close()
                                    End Try
                                End Sub
        Ticker.Start()
        Try
            Raise(Member(Member(Main, "pnlMain"), Link), "OnClick", EventArgs.Empty)
        Finally
            Ticker.Dispose()
        End Try
        If Failure IsNot Nothing Then Throw Failure
    End Sub

    ' Configure Server Options: Apply saves a changed setting through SettingsManagement, TCP/IP's
    ' Default resets the ports, and OK saves and closes, after the restart message a port change
    ' gives.
    <Fact>
    Public Sub ServerOptionsAreSavedOnApplyAndOK()
        Dim Company As String = "Acme " & Guid.NewGuid.ToString("N")
        Dim Port As Integer = DataManagement.Session.Settings_AuxiliarTCPipPort
        Try
            UseSettings("lblConfigSettings", Sub(Options)
                                                 Find(Of TextBox)(Options, "txtCompany").Text = Company
                                                 Raise(Find(Of Button)(Options, "btnApply"), "OnClick", EventArgs.Empty)
                                                 Assert.Equal(Company, SessionManagement.Session_Retrieve.Organization_Name)
                                                 Assert.False(Find(Of Button)(Options, "btnApply").Enabled)

                                                 ' TCP/IP Default puts the three ports back to theirs, after asking.
                                                 Find(Of TextBox)(Options, "txtAuxPort").Text = "2989"
                                                 AnswerMessage(DialogResult.Yes)
                                                 Raise(Find(Of Button)(Options, "btnTCPDefault"), "OnClick", EventArgs.Empty)
                                                 Assert.Equal({"1988", "1989", "80"}, {"txtDefaultPort", "txtAuxPort", "txtWebClient"}.Select(Function(Box) Find(Of TextBox)(Options, Box).Text))

                                                 Find(Of TextBox)(Options, "txtAuxPort").Text = CStr(Port + 100)
                                                 Dim Shown As String() = MessagesShownBy(Sub() Raise(Find(Of Button)(Options, "btnOK"), "OnClick", EventArgs.Empty))
                                                 Assert.Equal({"In order for some changes to take effect, you will have to exit the DranoTro Server software and then restart it."}, Shown)
                                                 Assert.False(Options.Visible)
                                             End Sub)
            Assert.Equal(Port + 100, SessionManagement.Session_Retrieve.Settings_AuxiliarTCPipPort)
        Finally
            DataManagement.Session.Settings_AuxiliarTCPipPort = Port
            SettingsManagement.Settings_SaveNow()
        End Try
    End Sub

    ' General: Export writes every field definition to the chosen folder, and Import reads them
    ' back from it, bringing back a field removed since.
    <Fact>
    Public Sub FieldDefinitionsAreExportedAndImportedBack()
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath, "fields" & Guid.NewGuid.ToString("N"))
        Dim Name As String = "Bay " & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Definition As New Fields.FieldDefinition With {.Field_ReferenceName = Name.Replace(" ", "_"), .Field_Name = Name, .Field_IsUserDefined = True, .Field_ObjectType = TheObjectType.WorkOrder}
        Assert.True(FieldManagement.Field_Add(Definition))
        Try
            UseSettings("lblConfigSettings", Sub(Options)
                                                 Dim Page As Object = Member(Options, "pnlSettings")
                                                 AnswerFileDialog(Folder)
                                                 Raise(Member(Page, "btnExport"), "OnClick", EventArgs.Empty)
                                                 Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "WorkOrder." & Definition.Field_ReferenceName & ".xml")))

                                                 Assert.True(FieldManagement.Field_Remove(Definition.Field_ReferenceName, TheObjectType.WorkOrder))
                                                 Assert.Null(FieldManagement.Field_Retrieve(Definition.Field_ReferenceName, TheObjectType.WorkOrder))
                                                 AnswerFileDialog(Folder)
                                                 Raise(Member(Page, "btnImport"), "OnClick", EventArgs.Empty)
                                                 Assert.Equal(Name, FieldManagement.Field_Retrieve(Definition.Field_ReferenceName, TheObjectType.WorkOrder).Field_Name)
                                                 Assert.Contains(Name, CType(Member(Page, "lstUserFields"), ListView).Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text))
                                             End Sub)
        Finally
            FieldManagement.Field_Remove(Definition.Field_ReferenceName, TheObjectType.WorkOrder)
            If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        End Try
    End Sub

    ' The attachments folder chosen with Browse is saved on Apply, and an attachment uploaded then
    ' is stored in it.
    <Fact>
    Public Sub AttachmentsFolderIsSavedAndUsed()
        Dim Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, "attachments" & Guid.NewGuid.ToString("N"))).FullName
        Dim Saved As String = DataManagement.Session.Settings_AttachmentsSavePath
        Try
            UseSettings("lblConfigSettings", Sub(Options)
                                                 AnswerFileDialog(Folder)
                                                 Raise(Member(Member(Options, "pnlSettings"), "btnBrowseAttachments"), "OnClick", EventArgs.Empty)
                                                 Raise(Find(Of Button)(Options, "btnApply"), "OnClick", EventArgs.Empty)
                                             End Sub)
            Assert.Equal(Folder, SessionManagement.Session_Retrieve.Settings_AttachmentsSavePath)
            Dim Stored As New Attachment("log", ".txt", Nothing) With {.Attachment_ObjectType = TheObjectType.WorkOrder, .Attachment_ByteData = {1, 2, 3}}
            Assert.Equal(TheRequestResponse.True, AttachmentManagement.Attachment_Upload(Stored).Response)
            Assert.Equal({1, 2, 3}, IO.File.ReadAllBytes(IO.Path.Combine(Folder, Stored.GetFileSystemName)).Select(Function(Value) CInt(Value)))
        Finally
            DataManagement.Session.Settings_AttachmentsSavePath = Saved
            SettingsManagement.Settings_SaveNow()
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub

    ' In Configuration Mode (a second instance) Apply saves the settings and has the serving
    ' instance read them again (RefreshSettings over its SOAP port): it then answers with the new
    ' web client port.
    <Fact>
    Public Sub SecondInstancePushesItsSettingsToTheFirst()
        Dim Second As Reflection.PropertyInfo = ServerType("DranoTro.Session.Server").GetProperty("IsSecondInstance")
        Dim Port As Integer = DataManagement.Session.Settings_WebClientTCPipPort
        ' Apply replaces the shared proxy, which the client's tests log on through.
        Dim Proxy As Services.Server.ServerComponentService = WebServicesLayer.Services.Service
        Using Primary As New RunningServer
            Dim Service As New Services.Server.ServerComponentService With {.Url = "http://localhost:" & DataManagement.Session.Settings_DefaultTCPipPort & "/DranoTro.soap"}
            Assert.Equal(Port, Service.Server_GetWebClientPort)
            Second.SetValue(Nothing, True)
            Try
                UseSettings("lblConfigSettings", Sub(Options)
                                                     Find(Of TextBox)(Options, "txtWebClient").Text = CStr(Port + 1)
                                                     MessagesShownBy(Sub() Raise(Find(Of Button)(Options, "btnApply"), "OnClick", EventArgs.Empty))
                                                 End Sub)
                Assert.Equal(Port + 1, Service.Server_GetWebClientPort)
            Finally
                Second.SetValue(Nothing, False)
                WebServicesLayer.Services.Service = Proxy
                DataManagement.Session.Settings_WebClientTCPipPort = Port
                SettingsManagement.Settings_SaveNow()
            End Try
        End Using
    End Sub

    Private Shared Function RuleNames() As String()
        Return DataManagement.Session.AutomationRules.Items.Cast(Of Rule).Select(Function(Rule) Rule.RuleName).ToArray
    End Function

    ' Rules-based Automation (the task panel's link opens its node): Add stores a rule made in the
    ' rule form, Edit renames it, Up and Down move it in the rules' order, Export and Import copy it
    ' through a file, Delete removes it.
    <Fact>
    Public Sub AutomationRulesAreAddedEditedMovedAndDeleted()
        Dim Names As String() = {"First " & Guid.NewGuid.ToString("N"), "Second " & Guid.NewGuid.ToString("N")}
        Try
            UseSettings("lblAutomationSettings", Sub(Options)
                                                     Dim Page As Object = Member(Options, "pnlSettings")
                                                     Dim Rules As ListBox = Member(Page, "lstAutomations")
                                                     For Each Name As String In {Names(0), "Draft"}
                                                         WhenShown("frmAutomationAddEdit", Sub(Dialog)
                                                                                               Member(Dialog, "txtName").Text = Name
                                                                                               Raise(Member(Dialog, "btnOK"), "OnClick", EventArgs.Empty)
                                                                                           End Sub)
                                                         Raise(Member(Page, "btnAutomationAdd"), "OnClick", EventArgs.Empty)
                                                     Next
                                                     Dim Shown As String = Nothing
                                                     WhenShown("frmAutomationAddEdit", Sub(Dialog)
                                                                                           Shown = Member(Dialog, "txtName").Text
                                                                                           Member(Dialog, "txtName").Text = Names(1)
                                                                                           Raise(Member(Dialog, "btnOK"), "OnClick", EventArgs.Empty)
                                                                                       End Sub)
                                                     Raise(Member(Page, "btnAutomationEdit"), "OnClick", EventArgs.Empty)
                                                     Assert.Equal("Draft", Shown)
                                                     Dim Stored As String() = SessionManagement.Session_Retrieve.AutomationRules.Items.Cast(Of Rule).Select(Function(Rule) Rule.RuleName).ToArray
                                                     Assert.Equal(Names, Stored.Skip(Stored.Length - 2))
                                                     Assert.Equal(Names(1), CType(Rules.SelectedItem, MagnoListBoxItem).Text)

                                                     Raise(Member(Page, "btnAutomationUp"), "OnClick", EventArgs.Empty)
                                                     Assert.Equal({Names(1), Names(0)}, RuleNames.Skip(RuleNames.Length - 2))
                                                     Assert.Equal(Rules.Items.Count - 2, Rules.SelectedIndex)
                                                     Raise(Member(Page, "btnAutomationDown"), "OnClick", EventArgs.Empty)
                                                     Assert.Equal(Names, RuleNames.Skip(RuleNames.Length - 2))
                                                     Assert.Equal(Rules.Items.Count - 1, Rules.SelectedIndex)

                                                     ' Export writes the selected rule to a file, and Import reads it back under
                                                     ' a name no rule holds.
                                                     Dim Exported As String = IO.Path.Combine(IO.Path.GetTempPath, "rule" & Guid.NewGuid.ToString("N") & ".xml")
                                                     Rules.SelectedIndex = Rules.Items.Cast(Of MagnoListBoxItem).ToList.FindIndex(Function(Item) Item.Text = Names(0))
                                                     AnswerFileDialog(Exported)
                                                     Raise(Member(Page, "btnAutomationExport"), "OnClick", EventArgs.Empty)
                                                     AnswerFileDialog(Exported)
                                                     Raise(Member(Page, "btnAutomationImport"), "OnClick", EventArgs.Empty)
                                                     IO.File.Delete(Exported)
                                                     Assert.Equal(Names(0) & " 2", CType(Rules.SelectedItem, MagnoListBoxItem).Text)
                                                     Assert.Contains(Names(0) & " 2", SessionManagement.Session_Retrieve.AutomationRules.Items.Cast(Of Rule).Select(Function(Rule) Rule.RuleName))

                                                     For Each Name As String In Names.Concat({Names(0) & " 2"})
                                                         Rules.SelectedIndex = Rules.Items.Cast(Of MagnoListBoxItem).ToList.FindIndex(Function(Item) Item.Text = Name)
                                                         AnswerMessage(DialogResult.Yes)
                                                         Raise(Member(Page, "btnAutomationDelete"), "OnClick", EventArgs.Empty)
                                                     Next
                                                     Assert.DoesNotContain(Rules.Items.Cast(Of MagnoListBoxItem), Function(Item) Item.Text.StartsWith(Names(0)) OrElse Item.Text = Names(1))
                                                     Assert.Empty(SessionManagement.Session_Retrieve.AutomationRules.Items.Cast(Of Rule).Where(Function(Rule) Rule.RuleName.StartsWith(Names(0)) OrElse Rule.RuleName = Names(1)))
                                                 End Sub)
        Finally
            For Each Name As String In Names.Concat({"Draft", Names(0) & " 2"}).Where(Function(Left) RuleNames.Contains(Left))
                DataManagement.Session.AutomationRules.Remove(Name)
            Next
            SettingsManagement.Settings_SaveNow()
        End Try
    End Sub

    ' The commands that the launcher (009) hands a running server over its pipe (one pipe server a
    ' process: each window here starts one, so the command is handed to the current window's
    ' management as its pipe does) open the settings on a thread of their own at each one's node.
    <Fact>
    Public Sub PipeCommandsOpenTheSettingsAtTheirNode()
        Dim Expected As New Dictionary(Of String, String) From {{"Server-Configure-Server-Options", "General"}, {"Server-Configure-Automation", "Rules-based Automation"},
            {"Server-Configure-Email-Notifications", "Email Notifications"}, {"dbconfig", "Database"}}
        ' The settings that the server's management opened (Nothing once closed).
        Dim Management As Object = ServerType("DranoTro.Session.Server").GetProperty("CurrentManagement").GetValue(Nothing)
        Dim Settings = Function() CType(Member(Management, "frmSettings"), Form)
        For Each Command As KeyValuePair(Of String, String) In Expected
            Management.ProcessStartupCommand(Command.Key)
            Dim Until As Date = Now.AddSeconds(60)
            While (Settings() Is Nothing OrElse Not Settings().IsHandleCreated) AndAlso Now < Until
                Threading.Thread.Sleep(200)
            End While
            Dim Options As Form = Settings()
            Assert.NotNull(Options)
            ' The window may still be adding its controls when first asked (the lookup then sees
            ' their collection change; Mono's Invoke hands that on inside a
            ' TargetInvocationException): it is asked again.
            Dim Selected As String = Nothing
            While Selected Is Nothing AndAlso Now < Until
                Try
                    Selected = CStr(Options.Invoke(Function() Find(Of TreeView)(Options, "lstSettings").SelectedNode.Text))
                Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex.InnerException Is InvalidOperationException
                    Threading.Thread.Sleep(200)
                End Try
            End While
            Assert.Equal(Command.Value, Selected)
            Options.Invoke(Sub() Options.Close())
            Until = Now.AddSeconds(30)
            While Settings() IsNot Nothing AndAlso Now < Until
                Threading.Thread.Sleep(200)
            End While
        Next
    End Sub

    ''' <summary>
    ''' A rule named after Summary: a work order whose summary is Summary gets Action.
    ''' </summary>
    Private Shared Function SummaryRule(ByVal Summary As String, ByVal Action As RuleAction) As Rule
        Dim Made As New Rule With {.RuleName = "Rule " & Summary}
        Made.RuleConditions.Add(New RuleCondition With {.ConditionFieldDefinition = FieldManagement.Field_Retrieve("Work_Order_Summary", TheObjectType.WorkOrder), .ConditionValue = Summary})
        Made.RuleAction.Add(Action)
        Return Made
    End Function

    ''' <summary>
    ''' The action that the rule form's action dialog makes from its list's entry at Index (Notify,
    ''' Delete, Move, Modify) and Value.
    ''' </summary>
    Private Shared Function ActionMade(ByVal Index As Integer, ByVal Value As String) As RuleAction
        Using Dialog As Form = CType(Activator.CreateInstance(ServerType("frmAutomationActionCreate")), Form)
            Member(Dialog, "lstActionTypes").SelectedIndex = Index
            Member(Dialog, "txtValue").Text = Value
            Raise(Member(Dialog, "btnActionCreate"), "OnClick", EventArgs.Empty)
            Return CType(Dialog, Object).CurrentAction
        End Using
    End Function

    ''' <summary>
    ''' Runs Act with Rules added and automation on, the server's data-event handler joined as modMain
    ''' joins it.
    ''' </summary>
    Private Shared Sub WithRules(ByVal Rules As Rule(), ByVal Act As Action)
        Dim Handler As DataManagement.OnEventInvokedEventHandler = [Delegate].CreateDelegate(GetType(DataManagement.OnEventInvokedEventHandler), ServerType("DranoTro.Session.ManagementService").GetMethod("ServerManagement_OnEventInvoked"))
        Dim Enabled As Boolean = DataManagement.Session.Settings_AutomationEnabled
        AddHandler DataManagement.OnEventInvoked, Handler
        Try
            DataManagement.Session.AutomationRules.Items.AddRange(Rules)
            DataManagement.Session.Settings_AutomationEnabled = True
            Act()
        Finally
            RemoveHandler DataManagement.OnEventInvoked, Handler
            DataManagement.Session.Settings_AutomationEnabled = Enabled
            For Each Added As Rule In Rules
                DataManagement.Session.AutomationRules.Remove(Added.RuleName)
            Next
        End Try
    End Sub

    ' With automation on, the server's data-event handler runs the rules on a new work order: one
    ' whose condition the order meets applies its Change Path action; Run Now applies them to the
    ' stored orders.
    <Fact>
    Public Sub AutomationRuleRunsOnWorkOrderCreateAndOnRunNow()
        Dim Summary As String = "Automated " & Guid.NewGuid.ToString("N")
        Dim Target As String = "\Work Orders\Rule " & Guid.NewGuid.ToString("N")
        Assert.Equal(TheRequestResponse.True, FolderManagement.Folder_Create(New Folder(TheFolderType.Folder, Target)))
        WithRules({SummaryRule(Summary, New RuleAction With {.ActionType = TheAutomationAction.ChangePath, .ActionValueInformation = Target})},
                  Sub()
                      DataManagement.Session.Settings_AutomationEnabled = False
                      Dim Untouched As Response = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = Summary, .Path = "\Work Orders"})
                      Assert.Equal("\Work Orders", WorkOrderManagement.WorkOrder_Retrieve(Untouched.ReturnID).ReturnObject.Path)
                      DataManagement.Session.Settings_AutomationEnabled = True
                      Dim Created As Response = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = Summary, .Path = "\Work Orders"})
                      Assert.Equal(Target, WorkOrderManagement.WorkOrder_Retrieve(Created.ReturnID).ReturnObject.Path)
                      Dim Other As Response = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = "Other " & Summary, .Path = "\Work Orders"})
                      Assert.Equal("\Work Orders", WorkOrderManagement.WorkOrder_Retrieve(Other.ReturnID).ReturnObject.Path)

                      ' Run Now (on the automation page) runs the rules over the stored work orders on a
                      ' thread: the order made while automation was off moves too.
                      Dim Shown As String() = Nothing
                      UseSettings("lblAutomationSettings", Sub(Options) Shown = MessagesShownBy(Sub() Raise(Member(Member(Options, "pnlSettings"), "btnAutomationRunNow"), "OnClick", EventArgs.Empty)))
                      Assert.Equal({"The automation rules are presently being processed."}, Shown)
                      Dim Until As Date = Now.AddSeconds(60)
                      While WorkOrderManagement.WorkOrder_Retrieve(Untouched.ReturnID).ReturnObject.Path <> Target AndAlso Now < Until
                          Threading.Thread.Sleep(500)
                      End While
                      Assert.Equal(Target, WorkOrderManagement.WorkOrder_Retrieve(Untouched.ReturnID).ReturnObject.Path)
                      Assert.Equal("\Work Orders", WorkOrderManagement.WorkOrder_Retrieve(Other.ReturnID).ReturnObject.Path)
                  End Sub)
    End Sub

    ' A client's save reaches the server as its remoting call Objects_Save: a rule that the updated
    ' work order now meets runs on it (here a Modify Value action from the action dialog).
    <Fact>
    Public Sub AutomationRuleRunsWhenAClientSavesAWorkOrder()
        Dim Summary As String = "Updated " & Guid.NewGuid.ToString("N")
        Dim Name As String = "saver" & Guid.NewGuid.ToString("N").Substring(0, 12)
        Assert.Equal(TheRequestResponse.True, UserManagement.User_Create(New User With {.User_Name = Name, .User_Password = "secret", .User_Type = TheUserType.Administrator, .Path = "\Users"}).Response)
        WithRules({SummaryRule(Summary, ActionMade(3, "[Priority]=High"))},
                  Sub()
                      Dim Identifier As Integer = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = "Draft " & Summary, .WoPriority = TheWorkOrderPriority.Low, .Path = "\Work Orders"}).ReturnID
                      Dim Saved As WorkOrder = WorkOrderManagement.WorkOrder_Retrieve(Identifier).ReturnObject
                      Assert.Equal(TheWorkOrderPriority.Low, Saved.WoPriority)
                      Saved.WoSummary = Summary
                      Dim Component As Object = Activator.CreateInstance(ServerType("DranoTro.Server.ServerComponent"))
                      Dim Answer As Object() = Component.Objects_Save(Name, "secret", dtFunctions.GetSerializedClass(Saved, GetType(WorkOrder)), New Object() {"Identifier", Identifier}, TheObjectType.WorkOrder)
                      Assert.Equal(CInt(TheRequestResponse.True), CInt(Answer(0)))
                      Dim Stored As WorkOrder = WorkOrderManagement.WorkOrder_Retrieve(Identifier).ReturnObject
                      Assert.Equal(Summary, Stored.WoSummary)
                      Assert.Equal(TheWorkOrderPriority.High, Stored.WoPriority)
                  End Sub)
    End Sub

    ' The rule form's Add Condition link gives the rule a condition row: a rule made by the page's
    ' Add with Summary contains "printer" and a Modify Value action raises the priority of a new
    ' work order about a printer and leaves another one's.
    <Fact>
    Public Sub AutomationRuleFromTheRuleFormActsWhereItsConditionHolds()
        Dim Tag As String = Guid.NewGuid.ToString("N")
        Dim Name As String = "Rule " & Tag
        Try
            UseSettings("lblAutomationSettings", Sub(Options)
                                                     WhenShown("frmAutomationAddEdit", Sub(Dialog)
                                                                                           Member(Dialog, "txtName").Text = Name
                                                                                           Raise(Member(Dialog, "lblAddCondition"), "OnClick", EventArgs.Empty)
                                                                                           Dim Row As Object = Assert.Single(CType(Member(Member(Dialog, "ctrlConditions"), "pnlControls"), Control).Controls.Cast(Of Control))
                                                                                           Member(Row, "lstFields").SelectedItem = "Summary"
                                                                                           Member(Row, "lstOperator").SelectedItem = "Contains..."
                                                                                           Member(Row, "FieldControl").CurrentControlValue = "printer"
                                                                                           WhenShown("frmAutomationActionCreate", Sub(Action)
                                                                                                                                      Member(Action, "lstActionTypes").SelectedIndex = 3
                                                                                                                                      Member(Action, "txtValue").Text = "[Priority]=High"
                                                                                                                                      Raise(Member(Action, "btnActionCreate"), "OnClick", EventArgs.Empty)
                                                                                                                                  End Sub)
                                                                                           Raise(Member(Dialog, "btnAddAction"), "OnClick", EventArgs.Empty)
                                                                                           Raise(Member(Dialog, "btnOK"), "OnClick", EventArgs.Empty)
                                                                                       End Sub)
                                                     Raise(Member(Member(Options, "pnlSettings"), "btnAutomationAdd"), "OnClick", EventArgs.Empty)
                                                 End Sub)
            Dim Made As Rule = DataManagement.Session.AutomationRules.Item(Name)
            DataManagement.Session.AutomationRules.Remove(Name)
            WithRules({Made}, Sub()
                                  Dim Priority = Function(Summary As String) CType(WorkOrderManagement.WorkOrder_Retrieve(WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = Summary, .WoPriority = TheWorkOrderPriority.Low, .Path = "\Work Orders"}).ReturnID).ReturnObject, WorkOrder).WoPriority
                                  Assert.Equal(TheWorkOrderPriority.High, Priority("Printer jams " & Tag))
                                  Assert.Equal(TheWorkOrderPriority.Low, Priority("Monitor flickers " & Tag))
                              End Sub)
        Finally
            If RuleNames.Contains(Name) Then DataManagement.Session.AutomationRules.Remove(Name)
            SettingsManagement.Settings_SaveNow()
        End Try
    End Sub

    ' The rule form's actions Delete and Modify Value: a work order that meets the first rule is
    ' deleted; one that meets the second gets the rule's date, a week from today.
    <Fact>
    Public Sub AutomationRuleDeletesOrModifiesTheWorkOrder()
        Dim Summary As String = "Acted " & Guid.NewGuid.ToString("N")
        WithRules({SummaryRule("Delete " & Summary, ActionMade(1, "")), SummaryRule("Due " & Summary, ActionMade(3, "[Date Due]=today + 1 week"))},
                  Sub()
                      Dim Deleted As Integer = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = "Delete " & Summary, .Path = "\Work Orders"}).ReturnID
                      Assert.NotEqual(TheRequestResponse.True, WorkOrderManagement.WorkOrder_Retrieve(Deleted).Response)
                      Dim Due As Integer = WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = "Due " & Summary, .Path = "\Work Orders"}).ReturnID
                      Dim Stored As WorkOrder = WorkOrderManagement.WorkOrder_Retrieve(Due).ReturnObject
                      Assert.Equal(Today.AddDays(7), CDate(Stored.WoDateDue).Date)
                  End Sub)
    End Sub

    ' E-mail Notifications: the SMTP settings (pointed at a sink on 127.0.0.1) send a test mail, the
    ' setup wizard turns on the submission receipt, and the server's dispatch thread mails it to the
    ' requester of a new work order (the data-event handler joined as modMain joins it).
    <Fact>
    Public Sub EmailNotificationsAreConfiguredTestedAndSent()
        Dim Session As Session = DataManagement.Session
        Dim Saved As String() = {Session.Settings_Email_SMTP, Session.Settings_Email_SMTP_Port, Session.Settings_Email_Email}
        Dim Port As Integer = WebClientServer.FreePort
        Dim Sink As New SmtpSink(Port)
        Dim Handler As DataManagement.OnEventInvokedEventHandler = [Delegate].CreateDelegate(GetType(DataManagement.OnEventInvokedEventHandler), ServerType("DranoTro.Session.ManagementService").GetMethod("ServerManagement_OnEventInvoked"))
        Dim Dispatch As New Threading.Thread(Sub() ServerType("DranoTro.Components.NotificationManagement").GetMethod("NotificationDispatchThread").Invoke(Nothing, Nothing))
        Try
            Dim Shown As String() = Nothing
            UseSettings("lblEmailSettings", Sub(Options)
                                                Assert.Equal("Email Notifications", Find(Of TreeView)(Options, "lstSettings").SelectedNode.Text)
                                                Dim Page As Object = Member(Options, "pnlSettings")
                                                WhenShown("NotificationSettingsForm", Sub(Dialog)
                                                                                          Find(Of TextBox)(Dialog, "txtSettingsAdmin").Text = "helpdesk@example.test"
                                                                                          Find(Of TextBox)(Dialog, "txtSettingsSMTPServer").Text = "127.0.0.1"
                                                                                          Find(Of TextBox)(Dialog, "txtSettingsSMTPPort").Text = CStr(Port)
                                                                                          Shown = MessagesShownBy(Sub() Raise(Find(Of Button)(Dialog, "btnTestNotification"), "OnClick", EventArgs.Empty))
                                                                                          Raise(Find(Of Button)(Dialog, "btnOK"), "OnClick", EventArgs.Empty)
                                                                                      End Sub)
                                                Raise(Member(Page, "btnConfigEmailServerSettings"), "OnClick", EventArgs.Empty)
                                                WhenShown("NotificationSetupWizard", Sub(Dialog)
                                                                                         Member(Dialog, "lstType").SelectedIndex = 1
                                                                                         Member(Dialog, "chkEnabled").Checked = True
                                                                                         Raise(Member(Dialog, "btnOK"), "OnClick", EventArgs.Empty)
                                                                                     End Sub)
                                                Raise(Member(Member(Page, "ConfigureNotificationsManagementControl"), "btnNotificationSetup"), "OnClick", EventArgs.Empty)
                                            End Sub)
            Assert.Equal({"Message sent!  Please check your inbox."}, Shown)
            Assert.True(Sink.Mailed("Subject: DranoTro Server Test Notification"))
            Dim Stored As Session = SessionManagement.Session_Retrieve
            Assert.Equal("127.0.0.1", Stored.Settings_Email_SMTP)
            Assert.True(Stored.Notifications.IsEnabled(TheNotificationType.WorkOrderSubmissionReceipt))

            Dim Requester As String = "requester" & Guid.NewGuid.ToString("N").Substring(0, 10) & "@example.test"
            AddHandler DataManagement.OnEventInvoked, Handler
            Dispatch.Start()
            WorkOrderManagement.WorkOrder_Create(New WorkOrder With {.WoSummary = "Receipt " & Requester, .WoRequester = Requester, .Path = "\Work Orders"})
            Assert.True(Sink.Mailed("To: " & Requester))
        Finally
            RemoveHandler DataManagement.OnEventInvoked, Handler
            If Dispatch.IsAlive Then Dispatch.Abort()
            Sink.Dispose()
            Session.Notifications.Remove(TheNotificationType.WorkOrderSubmissionReceipt)
            Session.Settings_Email_SMTP = Saved(0) : Session.Settings_Email_SMTP_Port = Saved(1) : Session.Settings_Email_Email = Saved(2)
            SettingsManagement.Settings_SaveNow()
        End Try
    End Sub

    ''' <summary>
    ''' Answers the next file or folder dialog with FileName.
    ''' </summary>
    Private Shared Sub AnswerFileDialog(ByVal FileName As String)
        Dim Ticker As New Timer With {.Interval = 200}
        AddHandler Ticker.Tick, Sub()
                                    Dim Shown As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Visible AndAlso F.GetType.Name = "DialogForm")
                                    If Shown Is Nothing Then Exit Sub
                                    Ticker.Stop()
                                    Dim Dialog As Object = Member(Shown, "owner")
                                    Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                    If TypeOf Dialog Is FolderBrowserDialog Then
                                        Dialog.SelectedPath = FileName
                                        CType(GetType(FolderBrowserDialog).GetField("okButton", Flags).GetValue(Dialog), Button).PerformClick()
                                        Exit Sub
                                    End If
                                    CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(Dialog), ComboBox).Text = FileName
                                    CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(Dialog), Button).PerformClick()
                                End Sub
        Ticker.Start()
    End Sub

    ''' <summary>
    ''' Answers the next file dialog with FileName, then closes the backup window that follows once
    ''' its operation has finished.
    ''' </summary>
    Private Shared Sub AnswerBackupRestore(ByVal FileName As String)
        AnswerFileDialog(FileName)
        Dim Ticker As New Timer With {.Interval = 200}
        AddHandler Ticker.Tick, Sub()
                                    Dim Shown As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Visible AndAlso F.GetType.Name = "frmBackupRestore")
                                    If Shown Is Nothing OrElse Not Member(Shown, "btnClose").Enabled Then Exit Sub
                                    Ticker.Stop()
                                    Member(Shown, "btnClose").PerformClick()
                                End Sub
        Ticker.Start()
    End Sub

    ' Backup & Restore: Backup writes the database to the chosen file through the backup window, and
    ' Restore, after its warning, brings back from it a company deleted since.
    <Fact>
    Public Sub DatabaseIsBackedUpToAFileAndRestored()
        Dim FileName As String = IO.Path.Combine(IO.Path.GetTempPath, "backup" & Guid.NewGuid.ToString("N") & ".xml")
        Dim Name As String = "Kept " & Guid.NewGuid.ToString("N")
        Dim Created As Response = CompanyManagement.Company_Create(New Company With {.Company_Name = Name, .Path = "\Companies"})
        Assert.Equal(TheRequestResponse.True, Created.Response)
        Try
            UseSettings("lblConfigSettings", Sub(Options)
                                                 Dim Page As Object = Member(Options, "pnlSettings")
                                                 AnswerBackupRestore(FileName)
                                                 Raise(Member(Page, "btnBackup"), "OnClick", EventArgs.Empty)
                                                 Assert.Contains(Name, IO.File.ReadAllText(FileName))

                                                 Assert.Equal(TheRequestResponse.True, CompanyManagement.Company_Delete(Created.ReturnID).Response)
                                                 Assert.NotEqual(TheRequestResponse.True, CompanyManagement.Company_Retrieve(Name).Response)
                                                 AnswerMessage(DialogResult.Yes)
                                                 AnswerBackupRestore(FileName)
                                                 Raise(Member(Page, "btnRestore"), "OnClick", EventArgs.Empty)
                                             End Sub)
            Assert.Equal(TheRequestResponse.True, CompanyManagement.Company_Retrieve(Name).Response)
        Finally
            IO.File.Delete(FileName)
        End Try
    End Sub

    ''' <summary>
    ''' Clicks Opener, whose registration dialog registers a key online with the Central stand-in
    ''' (started by the caller), which refuses it: Product stays unregistered.
    ''' </summary>
    Private Shared Sub RegistrationIsRefused(ByVal Opener As Object, ByVal Product As RegistrationManagement.RegisteredProduct)
        Dim Refused As String() = Nothing
        WhenShown("ProductRegistrationDialog", Sub(Dialog)
                                                   Find(Of TextBox)(Dialog, "txtLicenseKey").Text = "ABCD1234-EFGH5678"
                                                   Refused = MessagesShownBy(Sub() CType(Dialog, Object).RegisterOnline())
                                                   Dialog.Close()
                                               End Sub)
        Raise(Opener, "OnClick", EventArgs.Empty)
        Assert.Equal({"You have specified an incorrect license for this software.  Please try again."}, Refused)
        Assert.False(RegistrationManagement.GetRegistered(Product))
    End Sub

    ' Register Product (the task panel's link) asks the Central stand-in on 127.0.0.1, which refuses
    ' every licence: the server stays unregistered. Check for Updates (General page) finds none there.
    <Fact>
    Public Sub RegistrationIsRefusedAndNoUpdateIsFound()
        Using Central As Net.HttpListener = Global.Central.StandIn.Start(Global.Central.StandIn.DefaultPrefix)
            RegistrationIsRefused(Member(Member(Main, "pnlMain"), "lblProductRegistration"), RegistrationManagement.RegisteredProduct.Server)

            Dim Status As String = Nothing
            UseSettings("lblConfigSettings", Sub(Options)
                                                 Dim Ticker As New Timer With {.Interval = 200}
                                                 AddHandler Ticker.Tick, Sub()
                                                                             Dim Update As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.GetType.Name = "frmUpdate" AndAlso F.Visible)
                                                                             If Update Is Nothing OrElse Member(Update, "lblStatus").Text.StartsWith("Checking") Then Exit Sub
                                                                             Ticker.Stop()
                                                                             Status = Member(Update, "lblStatus").Text
                                                                             Update.Close()
                                                                         End Sub
                                                 Ticker.Start()
                                                 Raise(Find(Of Button)(Options, "btnCheckForUpdates"), "OnClick", EventArgs.Empty)
                                             End Sub)
            Assert.Equal("No available software updates.", Status)
        End Using
    End Sub

    ' User-defined Fields: Add makes a work-order field through the field form, Edit renames it, and
    ' Remove (after asking) takes it out of the field definitions.
    <Fact>
    Public Sub UserDefinedFieldIsAddedRenamedAndRemoved()
        Dim Name As String = "Cost centre " & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Stored = Function(FieldName As String) FieldManagement.Field_Retrieve(FieldName.Replace(" ", "_"), TheObjectType.WorkOrder)
        UseSettings("lblConfigSettings", Sub(Options)
                                             Dim Page As Object = Member(Options, "pnlSettings")
                                             Dim Fields As ListView = Member(Page, "lstUserFields")
                                             Dim Row = Function(FieldName As String) Fields.Items.Cast(Of ListViewItem).SingleOrDefault(Function(Item) Item.Text = FieldName)
                                             WhenShown("frmUserDefinedFieldAddEdit", Sub(Dialog)
                                                                                         Member(Dialog, "txtFieldName").Text = Name
                                                                                         Member(Dialog, "txtFieldDataType").SelectedIndex = 0
                                                                                         Raise(Member(Dialog, "btnOK"), "OnClick", EventArgs.Empty)
                                                                                     End Sub)
                                             Raise(Member(Page, "btnUserFieldAdd"), "OnClick", EventArgs.Empty)
                                             Assert.NotNull(Row(Name))
                                             Assert.Equal(Name, Stored(Name).Field_Name)

                                             Row(Name).Selected = True
                                             WhenShown("frmUserDefinedFieldAddEdit", Sub(Dialog)
                                                                                         Member(Dialog, "txtFieldName").Text = Name & " b"
                                                                                         Raise(Member(Dialog, "btnOK"), "OnClick", EventArgs.Empty)
                                                                                     End Sub)
                                             Raise(Member(Page, "btnUserFieldEdit"), "OnClick", EventArgs.Empty)
                                             Assert.NotNull(Row(Name & " b"))
                                             Assert.Equal(Name & " b", Stored(Name & " b").Field_Name)

                                             Row(Name & " b").Selected = True
                                             AnswerMessage(DialogResult.Yes)
                                             Raise(Member(Page, "btnUserFieldRemove"), "OnClick", EventArgs.Empty)
                                             Assert.Null(Row(Name & " b"))
                                         End Sub)
        Assert.Null(Stored(Name & " b"))
    End Sub

    ' The lists (Configure Statuses here; categories, departments, locations and product types share
    ' its window): Add stores a status in the database's list, Remove (after asking) takes it out.
    <Fact>
    Public Sub StatusIsAddedToAndRemovedFromItsList()
        Dim Status As String = "Waiting " & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Stored = Function() ListManagement.List_GetCollectionList(TheObjectType.WorkOrderStatus).Cast(Of String).ToArray
        UseSettings("lblConfigSettings", Sub(Options)
                                             WhenShown("frmCollectionManagement", Sub(Dialog)
                                                                                      Member(Dialog, "txtItem").Text = Status
                                                                                      Member(Dialog, "btnItemAdd").PerformClick()
                                                                                      Assert.Contains(Status, Stored())
                                                                                      Assert.Contains(Status, CType(Member(Dialog, "lstClosureStatus"), ComboBox).Items.Cast(Of String))
                                                                                      Dim Items As ListView = Member(Dialog, "lstItems")
                                                                                      Items.Items.Cast(Of ListViewItem).Single(Function(Item) Item.Text = Status).Selected = True
                                                                                      AnswerMessage(DialogResult.Yes)
                                                                                      Member(Dialog, "btnItemRemove").PerformClick()
                                                                                      Assert.DoesNotContain(Status, Items.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text))
                                                                                  End Sub)
                                             Raise(Member(Member(Options, "pnlSettings"), "btnConfigureStatuses"), "OnClick", EventArgs.Empty)
                                         End Sub)
        Assert.DoesNotContain(Status, Stored())
    End Sub

    ''' <summary>
    ''' Answers the next message boxes, one answer each, in turn; returns their texts as they come.
    ''' </summary>
    Private Shared Function AnswerMessages(ByVal ParamArray Answers As DialogResult()) As List(Of String)
        Dim Shown As New List(Of String)
        Dim Ticker As New Timer With {.Interval = 200}
        Dim Answered As New List(Of Form)
        AddHandler Ticker.Tick, Sub()
                                    Dim Box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.GetType.Name = "MessageBoxForm" AndAlso F.Visible AndAlso Not Answered.Contains(F))
                                    If Box Is Nothing Then Exit Sub
                                    Answered.Add(Box)
                                    Shown.Add(CStr(Box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)))
                                    Box.DialogResult = Answers(Shown.Count - 1)
                                    If Shown.Count = Answers.Length Then Ticker.Stop()
                                End Sub
        Ticker.Start()
        Return Shown
    End Function

    ' The Database Viewer shows a table's rows; a cell edited in its grid is written to the table,
    ' every row is still listed after it, and Delete (after asking) removes the selected row.
    <Fact>
    Public Sub DatabaseViewerEditsAndDeletesARow()
        Dim Name As String = "Viewed " & Guid.NewGuid.ToString("N")
        Dim Created As Response = CompanyManagement.Company_Create(New Company With {.Company_Name = Name, .Path = "\Companies"})
        UseSettings("lblConfigSettings", Sub(Options)
                                             Dim Tree As TreeView = Find(Of TreeView)(Options, "lstSettings")
                                             Tree.SelectedNode = Tree.Nodes.Cast(Of TreeNode).Single(Function(Node) Node.Text = "Database").Nodes.Cast(Of TreeNode).Single(Function(Node) Node.Text = "Database Viewer")
                                             Dim Explorer As Object = Member(Member(Options, "pnlSettings"), "DataExplorer")
                                             Member(Explorer, "lstTypes").SelectedIndex = 2
                                             Dim Grid As DataGridView = Member(Explorer, "viewDataGrid")
                                             Dim Row As DataGridViewRow = Grid.Rows.Cast(Of DataGridViewRow).Single(Function(Line) CInt(Line.Cells(0).Value) = Created.ReturnID)
                                             Dim Column As Integer = Row.Cells.Cast(Of DataGridViewCell).Single(Function(Cell) CStr(If(TypeOf Cell.Value Is String, Cell.Value, "")) = Name).ColumnIndex
                                             Row.Cells(Column).Value = Name & " edited"
                                             Dim Shown As List(Of String) = AnswerMessages(DialogResult.OK)
                                             Raise(Grid, "OnCellEndEdit", New DataGridViewCellEventArgs(Column, Row.Index))
                                             Assert.Equal({"Update performed successfully."}, Shown)
                                             Assert.Equal(Name & " edited", Company.FromRecordBase(CompanyManagement.Company_Retrieve(Created.ReturnID).ReturnObject).Company_Name)

                                             ' With the mouse, a click on the line under the last row (a new-row line
                                             ' where there is one), then on that row: Refresh, and another table after
                                             ' it, still list every stored row.
                                             Dim Stored = Function() DataManagement.Objects_ExecuteDataSet("SELECT * FROM " & CStr(Explorer.GetTableName())).Tables(0).Rows.Count
                                             Dim Listed = Function() Grid.Rows.Cast(Of DataGridViewRow).Count(Function(Line) Not Line.IsNewRow)
                                             Grid.FirstDisplayedScrollingRowIndex = Stored() - 1
                                             Dim Last As Drawing.Rectangle = Grid.GetCellDisplayRectangle(1, Stored() - 1, False)
                                             ClientServerTests.ClickOn(Grid, New Drawing.Rectangle(Last.X, Last.Bottom, Last.Width, Last.Height))
                                             ClientServerTests.ClickOn(Grid, Last)
                                             Raise(Member(Explorer, "btnRetrieve"), "OnClick", EventArgs.Empty)
                                             Assert.Equal(Stored(), Listed())
                                             Member(Explorer, "lstTypes").SelectedIndex = 1
                                             Assert.Equal(Stored(), Listed())
                                             Member(Explorer, "lstTypes").SelectedIndex = 2

                                             Grid.ClearSelection()
                                             Grid.Rows.Cast(Of DataGridViewRow).Single(Function(Line) CInt(Line.Cells(0).Value) = Created.ReturnID).Selected = True
                                             Shown = AnswerMessages(DialogResult.Yes, DialogResult.OK)
                                             Raise(Member(Explorer, "btnDelete"), "OnClick", EventArgs.Empty)
                                             Assert.Equal("Selected row(s) were deleted.", Shown.Last)
                                             Assert.DoesNotContain(Grid.Rows.Cast(Of DataGridViewRow), Function(Line) Line.Cells(0).Value IsNot Nothing AndAlso Line.Cells(0).Value IsNot DBNull.Value AndAlso CInt(Line.Cells(0).Value) = Created.ReturnID)
                                         End Sub)
        Assert.NotEqual(TheRequestResponse.True, CompanyManagement.Company_Retrieve(Created.ReturnID).Response)
    End Sub

    ' The Database Viewer's settings are keyed by Setting, not Identifier: Delete (after asking)
    ' removes the selected setting's row.
    <Fact>
    Public Sub DatabaseViewerDeletesASetting()
        Dim Name As String = "Viewed_" & Guid.NewGuid.ToString("N")
        Dim Stored = Function() DataManagement.Objects_ExecuteDataSet("SELECT Setting FROM settings").Tables(0).Rows.Cast(Of DataRow).Count(Function(Row) CStr(Row(0)) = Name)
        DataManagement.Session.Settings_DefaultSecurityPolicies(Name) = "Viewed"
        Try
            ClientServerTests.WaitFor(Function() Stored() = 1, 30)
            UseSettings("lblConfigSettings", Sub(Options)
                                                 Dim Tree As TreeView = Find(Of TreeView)(Options, "lstSettings")
                                                 Tree.SelectedNode = Tree.Nodes.Cast(Of TreeNode).Single(Function(Node) Node.Text = "Database").Nodes.Cast(Of TreeNode).Single(Function(Node) Node.Text = "Database Viewer")
                                                 Dim Explorer As Object = Member(Member(Options, "pnlSettings"), "DataExplorer")
                                                 CType(Member(Explorer, "lstTypes"), ComboBox).SelectedItem = "Settings"
                                                 Raise(Member(Explorer, "btnRetrieve"), "OnClick", EventArgs.Empty)
                                                 Dim Grid As DataGridView = Member(Explorer, "viewDataGrid")
                                                 Grid.ClearSelection()
                                                 Grid.Rows.Cast(Of DataGridViewRow).Single(Function(Line) Equals(Line.Cells(0).Value, Name)).Selected = True
                                                 Dim Shown As List(Of String) = AnswerMessages(DialogResult.Yes, DialogResult.OK)
                                                 Raise(Member(Explorer, "btnDelete"), "OnClick", EventArgs.Empty)
                                                 Assert.Equal("Selected row(s) were deleted.", Shown.Last)
                                             End Sub)
            Assert.Equal(0, Stored())
        Finally
            ' An empty value is not written back.
            DataManagement.Session.Settings_DefaultSecurityPolicies(Name) = ""
        End Try
    End Sub

    ' The Database Viewer's Log lists the server log's rows.
    <Fact>
    Public Sub DatabaseViewerListsTheLog()
        Dim Summary As String = "Viewed " & Guid.NewGuid.ToString("N")
        Assert.True(LogManagement.Log_CreateEntry(Summary, "Tester"))
        UseSettings("lblConfigSettings", Sub(Options)
                                             Dim Tree As TreeView = Find(Of TreeView)(Options, "lstSettings")
                                             Tree.SelectedNode = Tree.Nodes.Cast(Of TreeNode).Single(Function(Node) Node.Text = "Database").Nodes.Cast(Of TreeNode).Single(Function(Node) Node.Text = "Database Viewer")
                                             Dim Explorer As Object = Member(Member(Options, "pnlSettings"), "DataExplorer")
                                             ' An error box would otherwise wait for an answer.
                                             AnswerMessage(DialogResult.OK)
                                             CType(Member(Explorer, "lstTypes"), ComboBox).SelectedItem = "Log"
                                             Dim Grid As DataGridView = Member(Explorer, "viewDataGrid")
                                             Assert.Contains(Grid.Rows.Cast(Of DataGridViewRow), Function(Row) Equals(Row.Cells("Log_Summary").Value, Summary))
                                         End Sub)
    End Sub

    ' Plugins: Configure opens the selected plug-in's own settings, whose change the page shows;
    ' Register opens the registration for it, which the Central stand-in refuses: it stays a trial.
    <Fact>
    Public Sub PluginIsConfiguredAndItsRegistrationIsRefused()
        Dim Audit As Plugin = LoadedByServer("DranoTro.Plugins.NetworkWorkstationAudit.dll")
        Dim Before As Boolean = Audit.PluginEnabled
        Try
            Using Central As Net.HttpListener = Global.Central.StandIn.Start(Global.Central.StandIn.DefaultPrefix)
                UseSettings("lblConfigSettings", Sub(Options)
                                                     Dim Page As Object = Member(Options, "pnlSettings")
                                                     Dim Row As ListViewItem = Assert.Single(CType(Member(Page, "lstPlugins"), ListView).Items.Cast(Of ListViewItem))
                                                     Row.Selected = True
                                                     WhenShown("frmConfig", Sub(Dialog)
                                                                                Member(Dialog, "chkEnableNWA").Checked = Not Before
                                                                                Raise(Member(Dialog, "btnOK"), "OnClick", EventArgs.Empty)
                                                                            End Sub)
                                                     Raise(Member(Page, "btnPluginConfigure"), "OnClick", EventArgs.Empty)
                                                     Assert.Equal(Not Before, Audit.PluginEnabled)
                                                     Assert.Equal(If(Before, "Disabled", "Enabled"), Row.SubItems(1).Text)

                                                     RegistrationIsRefused(Member(Page, "btnPluginRegister"), RegistrationManagement.RegisteredProduct.NetworkWorkstationAudit)
                                                 End Sub)
            End Using
        Finally
            Audit.PluginEnabled = Before
        End Try
    End Sub

    ' Web Client Settings (the task panel's link opens its node): a changed option is saved on
    ' Apply and shown when the settings open again; in the field editor, a field's box on the
    ' "Submit Work Order" page stores that the page shows the field.
    <Fact>
    Public Sub WebClientSettingsAndFieldsAreSavedAndReadBack()
        Dim About As Boolean = DataManagement.Session.Settings_WebClientShowAboutLink
        Dim Name As String = "Dock " & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Definition As New Fields.FieldDefinition With {.Field_ReferenceName = Name.Replace(" ", "_"), .Field_Name = Name, .Field_IsUserDefined = True, .Field_ObjectType = TheObjectType.WorkOrder}
        Definition.Field_DefinitionQueryPolicy.IsPolicy(Fields.FieldQueryPolicy.VisibleInWebClient) = True
        Assert.True(FieldManagement.Field_Add(Definition))
        ' The settings page, its Forms and Fields tab shown as its click shows it, with the field
        ' editor showing the "Submit Work Order" page's fields.
        Dim Open = Function(Options As Form) As Object
                       Dim Page As Object = Member(Member(Options, "pnlSettings"), "SettingsWebClientControl")
                       Dim Tab As Object = Member(Page, "tbFormsFields")
                       Tab.LayoutSystem.SelectedControl = Tab
                       Member(Member(Page, "WebClientFieldEditor"), "lstOptions").SelectedIndex = 1
                       Return Page
                   End Function
        ' The field, added last, is the list's bottom row: the list scrolls down to it.
        Dim Shown = Function(Page As Object) As CheckBox
                        Dim Rows As Panel = Member(Member(Page, "WebClientFieldEditor"), "pnlControls")
                        Dim Row As Control = Rows.Controls.Cast(Of Control).Single(Function(Item) Member(Item, "lblFieldName").Text = Name)
                        Rows.ScrollControlIntoView(Row)
                        Assert.True(Rows.ClientRectangle.Contains(Row.Bounds))
                        Return Member(Row, "chk1")
                    End Function
        Try
            UseSettings("lblWebClientSettings", Sub(Options)
                                                    Dim Page As Object = Open(Options)
                                                    Member(Page, "chkShowAboutLink").Checked = Not About
                                                    Shown(Page).Checked = True
                                                    Raise(Find(Of Button)(Options, "btnApply"), "OnClick", EventArgs.Empty)
                                                End Sub)
            Assert.Equal(Not About, SessionManagement.Session_Retrieve.Settings_WebClientShowAboutLink)
            Assert.Contains("VisibleOnWebClientSubmitForm", FieldManagement.Field_Retrieve(Definition.Field_ReferenceName, TheObjectType.WorkOrder).Field_Properties.Cast(Of String))
            UseSettings("lblWebClientSettings", Sub(Options)
                                                    Dim Page As Object = Open(Options)
                                                    Assert.Equal(Not About, CType(Member(Page, "chkShowAboutLink"), CheckBox).Checked)
                                                    Assert.True(Shown(Page).Checked)
                                                End Sub)
        Finally
            DataManagement.Session.Settings_WebClientShowAboutLink = About
            SettingsManagement.Settings_SaveNow()
            FieldManagement.Field_Remove(Definition.Field_ReferenceName, TheObjectType.WorkOrder)
        End Try
    End Sub

    ' Web Client Settings: unchecking the default policy that registered accounts inherit is saved
    ' on Apply, and the settings open again with it unchecked.
    <Fact>
    Public Sub WebClientRegistrationPolicyIsNoLongerInherited()
        Const Policy As String = "DefaultPolicy_WebClientRegistration"
        Dim Before As String = DataManagement.Session.Settings_DefaultSecurityPolicies(Policy)
        Dim Inherit = Function(Options As Form) CType(Member(Member(Member(Options, "pnlSettings"), "SettingsWebClientControl"), "chkUsersDefaultPolicyInherit"), CheckBox)
        DataManagement.Session.Settings_DefaultSecurityPolicies(Policy) = "Standard"
        Try
            UseSettings("lblWebClientSettings", Sub(Options)
                                                    Assert.True(Inherit(Options).Checked)
                                                    Inherit(Options).Checked = False
                                                    Raise(Find(Of Button)(Options, "btnApply"), "OnClick", EventArgs.Empty)
                                                End Sub)
            UseSettings("lblWebClientSettings", Sub(Options) Assert.False(Inherit(Options).Checked))
        Finally
            DataManagement.Session.Settings_DefaultSecurityPolicies(Policy) = Before
        End Try
    End Sub

    ' Plugins: the page lists the plug-ins the server loaded with their state, and the Enable/Disable
    ' button turns the selected one over and back.
    <Fact>
    Public Sub PluginIsListedDisabledAndEnabled()
        Dim Audit As Plugin = LoadedByServer("DranoTro.Plugins.NetworkWorkstationAudit.dll")
        Dim Before As Boolean = Audit.PluginEnabled
        Dim State = Function(Enabled As Boolean) If(Enabled, "Enabled", "Disabled")
        UseSettings("lblConfigSettings", Sub(Options)
                                             Dim Page As Object = Member(Options, "pnlSettings")
                                             Dim Plugins As ListView = Member(Page, "lstPlugins")
                                             Dim Row As ListViewItem = Assert.Single(Plugins.Items.Cast(Of ListViewItem))
                                             Assert.Equal({Audit.PluginName, State(Before), Audit.PluginVersion}, Row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(Item) Item.Text))
                                             Row.Selected = True
                                             Dim Toggle As Button = Member(Page, "btnPluginEnable")
                                             Assert.Equal(If(Before, "Disable", "Enable"), Toggle.Text)
                                             Toggle.PerformClick()
                                             Assert.Equal(Not Before, Audit.PluginEnabled)
                                             Assert.Equal({State(Not Before), If(Before, "Enable", "Disable")}, {Row.SubItems(1).Text, Toggle.Text})
                                             Toggle.PerformClick()
                                             Assert.Equal(Before, Audit.PluginEnabled)
                                             Assert.Equal(State(Before), Row.SubItems(1).Text)
                                         End Sub)
    End Sub

    ' The Backup & Restore page draws the Automatic Backups panel in its own light colour, and its
    ' labels "Keep the last:" and "Backup Folder:" on it.
    <Fact>
    Public Sub BackupPanelLabelsRead()
        UseSettings("lblConfigSettings", Sub(Options)
                                             Dim Tree As TreeView = Find(Of TreeView)(Options, "lstSettings")
                                             Tree.SelectedNode = Tree.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First(Function(n) n.Text = "Backup & Restore")
                                             Application.DoEvents()
                                             Dim Panel As Control = Find(Of Control)(Options, "pnlAutoBackup")
                                             Assert.True(CoreUiClientTests.LabelReads(Panel, Find(Of Label)(Options, "Label22")))
                                             Assert.True(CoreUiClientTests.LabelReads(Panel, Find(Of Label)(Options, "Label24")))
                                         End Sub)
    End Sub

    ' Each settings page, chosen in the tree, shows its top whole: it begins below the frame's top bar.
    <Fact>
    Public Sub SettingsPagesShowTheirTopsWhole()
        UseSettings("lblConfigSettings", Sub(Options)
                                             Dim Tree As TreeView = Find(Of TreeView)(Options, "lstSettings")
                                             Dim Bar As Control = Find(Of Control)(Options, "DraderelPanel6")
                                             For Each Node As TreeNode In Tree.Nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(n.Nodes.Cast(Of TreeNode)))
                                                 Tree.SelectedNode = Node
                                                 Application.DoEvents()
                                                 Dim Page As Control = CType(Member(Options, "pnlSettings"), Control).Controls(0)
                                                 Assert.True(Page.RectangleToScreen(Page.ClientRectangle).Top >= Bar.RectangleToScreen(Bar.ClientRectangle).Bottom, Node.Text)
                                             Next
                                         End Sub)
    End Sub

End Class
