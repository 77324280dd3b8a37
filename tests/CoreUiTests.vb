Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports Xunit
Imports SuiteTests.ClientServerTests
Imports FendeTix.DranoTro.Forms

Public Class CoreUiTests

    ' The database wizard builds from its embedded resources and, through CurrentStep, opens on its
    ' welcome page.
    <Fact>
    Public Sub DatabaseWizardOpensOnWelcomePage()
        Using Wizard As New frmDatabaseWizard
            Assert.Equal(TheCurrentStep.First, Wizard.CurrentStep)
            Dim Welcome As Control = Wizard.Controls.Find("pnlWelcome", True)(0)
            Assert.Equal(0, Welcome.Parent.Controls.GetChildIndex(Welcome))
        End Using
    End Sub

    ' In the restrictions dialog a checked operation is allowed: unchecking one restricts it, and
    ' the operations already restricted stay restricted.
    <Fact>
    Public Sub RestrictionsDialogRestrictsUncheckedOperations()
        Dim Policy As New UserSecurityPolicy
        Policy.RestrictedOperations.Add("Users_Delete")
        Using Dialog As New RestrictionsDialog
            Dialog.CurrentUserName = "Tester"
            Dialog.CurrentSecurityPolicy = Policy
            Dialog.Show()
            Dim Operations As CheckedListBox = CType(Dialog.Controls.Find("lstOperations", True)(0), CheckedListBox)
            Dim AddUsers As Integer = Operations.Items.IndexOf("Tester may create users.")
            Assert.True(Operations.GetItemChecked(AddUsers))
            Operations.SetItemChecked(AddUsers, False)
            Dialog.AcceptButton.PerformClick()
            Assert.Equal(DialogResult.OK, Dialog.DialogResult)
            Assert.True(Dialog.CurrentSecurityPolicy.IsRestricted("Users_Add"))
            Assert.True(Dialog.CurrentSecurityPolicy.IsRestricted("Users_Delete"))
            Assert.False(Dialog.CurrentSecurityPolicy.IsRestricted("Users_Edit"))
        End Using
    End Sub

    ' "MySQL database" chosen in Connect to Existing Database connects through the MySQL provider,
    ' with database authentication only.
    <Fact>
    Public Sub ExistingDatabaseChosenAsMySqlUsesTheMySqlProvider()
        Using Dialog As New frmDatabaseUseExistingDatabase
            Dialog.Show()
            Dim Types As ComboBox = CType(Dialog.Controls.Find("lstDatabaseType", True)(0), ComboBox)
            Types.SelectedItem = "MySQL database"
            Dialog.Controls.Find("txtDatabaseName", True)(0).Text = "127.0.0.1"
            Assert.False(Dialog.Controls.Find("chkUseWindowsAuthentication", True)(0).Enabled)
            Dim Manager As Data.DatabaseManagement = Dialog.GenerateDatabaseManager()
            Assert.Equal(Data.DbProvider.MySql, Manager.DatabaseProvider)
            Assert.Equal("127.0.0.1", Manager.DatabaseServer)
        End Using
    End Sub

End Class

' The shared controls in the windows of the client and the server as they open them: the item
' print, the progress animation, and the panels and labels of the search pane.
<Collection("CoreDatabase")>
Public Class CoreUiClientTests
    Implements IClassFixture(Of RunningServer), IDisposable
    Private ReadOnly UserName As String

    Public Sub New(Database As CoreDatabase, Server As RunningServer)
        UserName = Server.UserName
        WindowErrors.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndPendingAnswers()
        EndClient()
    End Sub

    ' True when the label shows text darker than its panel's own colour on that colour: a blank
    ' bar, or a label on a background of its own, does not.
    Friend Shared Function LabelReads(ByVal Panel As Control, ByVal Label As Control) As Boolean
        Using Behind As New Drawing.Bitmap(Panel.Width, Panel.Height), Drawn As New Drawing.Bitmap(Label.Width, Label.Height)
            Panel.DrawToBitmap(Behind, New Drawing.Rectangle(0, 0, Panel.Width, Panel.Height))
            Label.DrawToBitmap(Drawn, New Drawing.Rectangle(0, 0, Label.Width, Label.Height))
            Dim Back As Drawing.Color = Behind.GetPixel(1, 1)
            Dim Pixels = (From X In Enumerable.Range(0, Label.Width) From Y In Enumerable.Range(0, Label.Height) Select Drawn.GetPixel(X, Y)).ToArray
            Return Back.GetBrightness > 0.6 AndAlso Pixels.Count(Function(P) P = Back) > Pixels.Length \ 2 AndAlso Pixels.Any(Function(P) P.GetBrightness < Back.GetBrightness - 0.25)
        End Using
    End Function

    ' File > Print of a work order writes its fields under its title, the attachments' row with them.
    <Fact>
    Public Sub ItemPrintShowsTheFieldsAgainstServer()
        FileIO.FileSystem.CopyDirectory(IO.Path.Combine(RunningServer.Folder, "Report Templates"), IO.Path.Combine(Application.StartupPath, "Report Templates"), True)
        IO.File.Copy(IO.Path.Combine(RunningServer.Folder, "report.css"), IO.Path.Combine(Application.StartupPath, "report.css"), True)
        Dim Report As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "report_temp.htm")
        IO.File.Delete(Report)
        Dim Created As Integer = ClientItemTests.SelectNewOrder(UserName, "Fields " & UserName)
        Dim Main As frmMain = modForms.frmMain
        Answering(DialogResult.OK, AddressOf Main.Item_Print)
        Dim Html As String = IO.File.ReadAllText(Report)
        Assert.DoesNotContain("[FIELDS]", Html)
        Assert.Contains("<td class=CssFieldName Width=140px>Summary</td><td>Fields " & UserName & "</td>", Html)
        Assert.Contains("<td class=CssFieldName Width=140px>Attachments</td>", Html)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' With Batch-Edit Selected Item(s) open the client waits for input without spinning the processor;
    ' in the object browser a work order's Requester "..." opens, Enter chooses the selected row.
    <Fact>
    Public Sub BatchEditIdlesAndBrowserTakesEnterAgainstServer()
        Dim Created As Integer = ClientItemTests.SelectNewOrder(UserName, "Idle " & UserName)
        Dim Main As frmMain = modForms.frmMain
        Dim Used As TimeSpan = TimeSpan.MaxValue
        Dim Start As TimeSpan = TimeSpan.Zero
        Using Measure As New System.Windows.Forms.Timer With {.Interval = 3000}
            AddHandler Measure.Tick, Sub()
                                         For Each Batch As BatchEditForm In Application.OpenForms.OfType(Of BatchEditForm).ToArray
                                             If Start = TimeSpan.Zero Then
                                                 Start = Diagnostics.Process.GetCurrentProcess.TotalProcessorTime
                                             Else
                                                 Used = Diagnostics.Process.GetCurrentProcess.TotalProcessorTime - Start
                                                 Batch.Close()
                                             End If
                                         Next
                                     End Sub
            Measure.Start()
            Main.mnuBatchChange.PerformClick()
        End Using
        ' Under a third: the windows earlier tests left in this process take some too.
        Assert.True(Used.TotalSeconds < 1, "Processor time in 3 s: " & Used.ToString)
        Main.Item_Open(TheObjectType.WorkOrder, Created)
        Dim Order As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        WaitFor(Function() Order.txtSummary.Text = "Idle " & UserName, 60)
        ' Enter is sent again, 3 s apart, while the browser stays open: a key that came before the
        ' browser took keys is lost.
        Dim Sent As Date = Date.MinValue
        Using Chooser As New System.Windows.Forms.Timer With {.Interval = 500}
            AddHandler Chooser.Tick, Sub()
                                         For Each Browser As frmObjectBrowser In Application.OpenForms.OfType(Of frmObjectBrowser).ToArray
                                             Dim Row = Browser.lstItems.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = UserName)
                                             If Row IsNot Nothing AndAlso Now > Sent.AddSeconds(3) Then
                                                 Row.Selected = True
                                                 Browser.lstItems.Focus()
                                                 SendKey(CStr(Browser.Handle), "Return")
                                                 Sent = Now
                                             End If
                                         Next
                                     End Sub
            Chooser.Start()
            Answering(DialogResult.OK, Sub() ClientItemTests.Click(Main.pnlFenraNor.btnGetRequester))
        End Using
        Assert.Empty(WindowErrors)
        Assert.Equal(UserName, Order.CurrentWorkOrder.WoRequester)
        ' Left unsaved, so that logging off asks nothing.
        Order.CurrentChangesSaved = True
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' View > Search shows the search pane's labels in dark letters on its light body.
    <Fact>
    Public Sub SearchPaneLabelsReadAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.CurrentManagementMode = TheCurrentManagementMode.Search
        Application.DoEvents()
        Dim Pane As MagnoSearchPanel = Main.pnlFenraNor.MagnoSearchPanel
        Assert.True(LabelReads(Pane, Pane.Controls.OfType(Of Label).Single(Function(l) l.Text = "Search for:")))
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

End Class
