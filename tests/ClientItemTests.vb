Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Forms
Imports Xunit
Imports SuiteTests.ClientServerTests

' The desktop client's item jobs against the server that RunningServer starts, through the
' client's own windows, logged on as ClientServerTests does.
<Collection("CoreDatabase")>
Public Class ClientItemTests
    Implements IClassFixture(Of RunningServer), IDisposable
    Private ReadOnly UserName As String

    Public Sub New(Database As CoreDatabase, Server As RunningServer)
        UserName = Server.UserName
        WindowErrors.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If modForms.frmMain IsNot Nothing Then modForms.frmMain.notificationIcon.Dispose()
        DataManagement.CurrentDataMode = TheDataMode.Database
    End Sub

    ' Browse: Ctrl+1..5 on the main window go to the five top folders, Back returns to the one
    ' before and Forward goes on again.
    <Fact>
    Public Sub ControlDigitsBrowseTopFoldersAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        WaitFor(Function() Not Main.CurrentIsProcessing AndAlso Main.CurrentDirectory = "\Work Orders", 60)
        Dim KeyDown As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim Folders() As String = {"\Users", "\Companies", "\Knowledge Base", "\Assets", "\Work Orders"}
        Dim Digits() As Keys = {Keys.D2, Keys.D3, Keys.D4, Keys.D5, Keys.D1}
        For i As Integer = 0 To 4
            KeyDown.Invoke(Main, New Object() {New KeyEventArgs(Keys.Control Or Digits(i))})
            WaitFor(Function() Not Main.CurrentIsProcessing, 60)
            Assert.Equal(Folders(i), Main.CurrentDirectory)
        Next
        Main.GetBack()
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Assert.Equal("\Assets", Main.CurrentDirectory)
        Main.GetForward()
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Assert.Equal("\Work Orders", Main.CurrentDirectory)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Knowledge base: New KB Article opens a tab whose Create saves the article on the server.
    <Fact>
    Public Sub ArticleIsCreatedAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.Article_Add()
        Dim Window As ctrlArticle = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlArticle)
        Window.txtTitle.Text = "Resetting printers " & UserName
        Window.btnOK.PerformClick()
        Assert.Empty(WindowErrors)
        Assert.True(Window.CurrentChangesSaved)
        Dim Saved As DranoTro.Components.KnowledgeBaseArticle = DranoTro.Components.KnowledgeBaseManagement.Article_Retrieve(Window.CurrentKBID).ReturnObject
        Assert.Equal("Resetting printers " & UserName, Saved.Article_Title)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Assets: New Asset, answered with a blank asset, opens a tab whose Create saves the asset on
    ' the server.
    <Fact>
    Public Sub AssetIsCreatedAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Using Chooser As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Chooser.Tick, Sub()
                                         For Each Box As frmAssetCreateNew In Application.OpenForms.OfType(Of frmAssetCreateNew).ToArray
                                             Box.DialogResult = DialogResult.OK
                                         Next
                                     End Sub
            Chooser.Start()
            Answering(DialogResult.OK, AddressOf Main.Asset_Add)
        End Using
        Dim Window As ctrlAsset = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlAsset)
        Window.txtName.Text = "PC " & UserName
        Window.btnOK.PerformClick()
        Assert.Empty(WindowErrors)
        Assert.True(Window.CurrentChangesSaved)
        Dim Saved As DranoTro.Components.Asset = DranoTro.Components.AssetManagement.Asset_Retrieve(Window.CurrentAssetID).ReturnObject
        Assert.Equal("PC " & UserName, Saved.Asset_Name)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Raises a control's Click as a mouse click does.
    Private Shared Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

    ' Knowledge base: an FAQ entry added through its window is saved with the article.
    <Fact>
    Public Sub ArticleFaqEntryIsSavedAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.Article_Add()
        Dim Window As ctrlArticle = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlArticle)
        Window.txtTitle.Text = "Toner FAQ " & UserName
        Using Filler As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Filler.Tick, Sub()
                                        For Each Box As frmFaqAddEdit In Application.OpenForms.OfType(Of frmFaqAddEdit).ToArray
                                            Box.CurrentQuestion = "Where is the toner?"
                                            Box.CurrentAnswer = "In the cupboard."
                                            Box.btnOK.PerformClick()
                                        Next
                                    End Sub
            Filler.Start()
            Answering(DialogResult.OK, Sub() Click(Window.btnItemAdd))
        End Using
        Window.btnOK.PerformClick()
        Assert.Empty(WindowErrors)
        Dim Saved As DranoTro.Components.KnowledgeBaseArticle = DranoTro.Components.KnowledgeBaseManagement.Article_Retrieve(Window.CurrentKBID).ReturnObject
        Dim Faq As DranoTro.Components.KnowledgeBaseFaq = Assert.Single(Saved.Article_FAQs.Cast(Of DranoTro.Components.KnowledgeBaseFaq))
        Assert.Equal("Where is the toner?", Faq.FAQ_Question)
        Assert.Equal("In the cupboard.", Faq.FAQ_Answer)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Knowledge base: Convert to Knowledge Article on an open work order opens an article tab
    ' filled from the order, which saves as an article.
    <Fact>
    Public Sub WorkOrderIsConvertedToArticleAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(UserName, "secret", New DranoTro.Components.WorkOrder With {
            .WoSummary = "Fax offline " & UserName, .WoProblemDescription = "No dial tone", .WoProblemResolution = "Replugged the line", .Path = "\Work Orders"})
        Main.Item_Open(TheObjectType.WorkOrder, Created.ReturnID)
        Dim Order As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        WaitFor(Function() Order.txtSummary.Text = "Fax offline " & UserName, 60)
        Click(Main.pnlFenraNor.lblConvertToArticle)
        Dim Window As ctrlArticle = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlArticle)
        Window.btnOK.PerformClick()
        Assert.Empty(WindowErrors)
        Dim Saved As DranoTro.Components.KnowledgeBaseArticle = DranoTro.Components.KnowledgeBaseManagement.Article_Retrieve(Window.CurrentKBID).ReturnObject
        Assert.Equal("Fax offline " & UserName, Saved.Article_Title)
        Assert.Equal("Replugged the line", Saved.Article_Resolution)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Notes: File > New > Note, linked through the quick search to a work order, adds the note
    ' to the order on the server.
    <Fact>
    Public Sub NoteIsAddedToWorkOrderAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(UserName, "secret", New DranoTro.Components.WorkOrder With {.WoSummary = "Noted " & UserName, .Path = "\Work Orders"})
        Main.mnuNewNote.PerformClick()
        Dim Window As frmNoteNew = Application.OpenForms.OfType(Of frmNoteNew).Single
        Window.Lookup()
        Dim Search As QuickSearchDialog = Application.OpenForms.OfType(Of QuickSearchDialog).Single
        Find(Of ComboBox)(Search, "lstFindType").SelectedIndex = 0
        Find(Of TextBox)(Search, "txtFindCriteria").Text = "Noted " & UserName
        Find(Of Button)(Search, "btnFind").PerformClick()
        Dim Link As Button = Find(Of Button)(Search, "btnLink")
        WaitFor(Function() Search.AcceptButton Is Link, 60)
        Link.PerformClick()
        Window.WorkOrderNoteControl.txtItemTask.Text = "Called back"
        Window.btnOK.PerformClick()
        Assert.Empty(WindowErrors)
        Assert.True(Window.IsDisposed)
        Dim Saved As DranoTro.Components.WorkOrder = DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Created.ReturnID).ReturnObject
        Assert.Contains(Saved.WoItems.Cast(Of DranoTro.Components.WorkOrderNote), Function(n) n.Item_Task = "Called back")
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Selects the row of the main list that shows Identifier.
    Private Shared Sub SelectRow(ByVal Main As frmMain, ByVal Identifier As Integer)
        Dim Column As Integer = Main.GenerateListViewFieldIndex("Identifier")
        WaitFor(Function() Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(Column).Text = CStr(Identifier)), 60)
        Main.CenterListViewPanel.lstMain.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(Column).Text = CStr(Identifier)).Selected = True
    End Sub

    ' Delete: an article selected in the Knowledge Base folder, answered Yes, is deleted on the
    ' server through the operations window.
    <Fact>
    Public Sub ArticleIsDeletedAgainstServer()
        Dim Created = DranoTro.Components.KnowledgeBaseManagement.Article_Create(New DranoTro.Components.KnowledgeBaseArticle With {.Article_Title = "Old tip " & UserName, .Path = "\Knowledge Base"})
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.SetCurrentDirectory("\Knowledge Base")
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        SelectRow(Main, Created.ReturnID)
        Answering(DialogResult.Yes, AddressOf Main.Item_Delete)
        Assert.Empty(WindowErrors)
        Assert.Null(DranoTro.Components.KnowledgeBaseManagement.Article_Retrieve(Created.ReturnID).ReturnObject)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Move to folder: the chosen folder of the browse window receives the selected work order,
    ' and a copy pasted into it adds a second order there.
    <Fact>
    Public Sub WorkOrderIsMovedAndCopiedToFolderAgainstServer()
        Dim Target As String = "\Work Orders\Moved " & UserName
        Assert.Equal(TheRequestResponse.True, DranoTro.Components.FolderManagement.Folder_Create(New DranoTro.Components.Folder(TheFolderType.Folder, Target)))
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(New DranoTro.Components.WorkOrder With {.WoSummary = "Moving " & UserName, .Path = "\Work Orders"})
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.SetCurrentDirectory("\Work Orders")
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        SelectRow(Main, Created.ReturnID)
        Using Chooser As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Chooser.Tick, Sub()
                                         For Each Box As frmBrowseForFolder In Application.OpenForms.OfType(Of frmBrowseForFolder).ToArray
                                             Box.lstFolders.SelectedNode = AllNodes(Box.lstFolders.Nodes).Single(Function(n) "\" & n.FullPath = Target)
                                             Box.btnOK.PerformClick()
                                         Next
                                     End Sub
            Chooser.Start()
            Answering(DialogResult.OK, AddressOf Main.WorkOrder_MoveToFolder)
        End Using
        Assert.Empty(WindowErrors)
        Assert.Equal(Target, DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Created.ReturnID).ReturnObject.Path)
        Main.SetCurrentDirectory(Target)
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        SelectRow(Main, Created.ReturnID)
        Main.WorkOrder_Copy()
        Main.WorkOrder_Paste(Target, True)
        Assert.Empty(WindowErrors)
        Main.GetRefresh()
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Assert.Equal(2, Main.CenterListViewPanel.lstMain.Items.Count)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    Private Shared Function AllNodes(ByVal Nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return Nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ' Tools > Manage Follow-ups lists the server's follow-ups, and Details shows the chosen one.
    <Fact>
    Public Sub FollowUpIsListedAndShownAgainstServer()
        Dim Created = DranoTro.Components.FollowUpManagement.FollowUp_Create(New DranoTro.Components.FollowUp With {.FollowUp_Summary = "Call back " & UserName, .FollowUp_ObjectParent_Identifier = 7, .FollowUp_ObjectParent_Type = TheObjectType.WorkOrder})
        LogOn(UserName, "secret")
        Using Window As New frmFollowUps
            Window.Show()
            WaitFor(Function() Window.lstFollowUps.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = CStr(Created.ReturnID)), 60)
            Dim Row As ListViewItem = Window.lstFollowUps.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = CStr(Created.ReturnID))
            Assert.Equal("Call back " & UserName, Row.SubItems(1).Text)
            Row.Selected = True
            Dim Subject As String = Nothing, Parent As String = Nothing
            Using Reader As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler Reader.Tick, Sub()
                                            For Each Box As frmFollowUp In Application.OpenForms.OfType(Of frmFollowUp).ToArray
                                                Subject = Box.txtFollowUpSubject.Text
                                                Parent = Box.txtWoID.Text
                                                Box.btnClose.PerformClick()
                                            Next
                                        End Sub
                Reader.Start()
                Answering(DialogResult.OK, AddressOf Window.btnDetails.PerformClick)
            End Using
            Assert.Equal("Call back " & UserName, Subject)
            Assert.Equal("7", Parent)
        End Using
        Assert.Empty(WindowErrors)
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Tools > Manage Bulletins: New adds a bulletin on the server, which the list then shows.
    <Fact>
    Public Sub BulletinIsAddedAgainstServer()
        LogOn(UserName, "secret")
        Using Window As New frmBulletins
            Window.Show()
            Using Filler As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler Filler.Tick, Sub()
                                            For Each Box As frmBulletinAddEdit In Application.OpenForms.OfType(Of frmBulletinAddEdit).ToArray
                                                Filler.Stop()
                                                Box.txtSummary.Text = "Network down " & UserName
                                                Box.btnOK.PerformClick()
                                            Next
                                        End Sub
                Filler.Start()
                Answering(DialogResult.OK, AddressOf Window.btnNew.PerformClick)
            End Using
            Assert.Contains(Window.lstBulletins.Items.Cast(Of MagnoListBoxItem), Function(i) i.Text.Contains("Network down " & UserName))
        End Using
        Assert.Empty(WindowErrors)
        Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
    End Sub

    ' Log Off: the server drops the client, and the log-on window shows again.
    <Fact>
    Public Sub LogOffDisconnectsFromServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Clients As Func(Of Integer) = Function() CType(DranoTro.Components.WebServicesLayer.Services.Service.Server_GetClients(), Object()).Length
        WaitFor(Function() Not String.IsNullOrEmpty(DranoTro.Settings.ModSettings.ClientProperties.Client_GUID), 30)
        WaitFor(Function() Clients() > 0, 30)
        Dim Before As Integer = Clients()
        Answering(DialogResult.No, AddressOf Main.LogOff)
        Assert.Empty(WindowErrors)
        Assert.Equal(Before - 1, Clients())
        Assert.False(Main.Visible)
        Assert.True(modForms.frmLogin.Visible)
        Assert.Empty(Application.OpenForms.OfType(Of frmLoggingOff))
        modForms.frmLogin.Hide()
    End Sub

    ' Go > Go To Folder opens the folder chosen in the browse window.
    <Fact>
    Public Sub GoToFolderOpensChosenFolderAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Using Chooser As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Chooser.Tick, Sub()
                                         For Each Box As frmBrowseForFolder In Application.OpenForms.OfType(Of frmBrowseForFolder).ToArray
                                             Box.lstFolders.SelectedNode = AllNodes(Box.lstFolders.Nodes).First(Function(n) n.FullPath = "Companies")
                                             Box.btnOK.PerformClick()
                                         Next
                                     End Sub
            Chooser.Start()
            Answering(DialogResult.OK, AddressOf Main.mnuGoToFolder.PerformClick)
        End Using
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Assert.Equal("\Companies", Main.CurrentDirectory)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Attachments: a file added on a work order's Attachments tab is uploaded to the server and
    ' kept with the saved order.
    <Fact>
    Public Sub WorkOrderAttachmentIsUploadedAgainstServer()
        Dim Upload As String = IO.Path.Combine(IO.Path.GetTempPath, "scanner" & UserName & ".log")
        IO.File.WriteAllText(Upload, "Paper feed error " & UserName)
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.WorkOrder_Add()
        Dim Window As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        Window.txtSummary.Text = "Scanner " & UserName
        Answering(DialogResult.OK, Sub() Window.AttachmentsControl.AddAttachment_File({Upload}))
        Window.btnOK.PerformClick()
        Assert.Empty(WindowErrors)
        Dim Saved As DranoTro.Components.WorkOrder = DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Window.CurrentWorkOrderID).ReturnObject
        Assert.Equal("scanner" & UserName, Assert.Single(Saved.Attachments.Cast(Of DranoTro.Components.Attachment)).Attachment_FileName)
        IO.File.Delete(Upload)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub
End Class
