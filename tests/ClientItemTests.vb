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
        EndClient()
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

    ' Knowledge base: Close on a new article not yet saved asks to save it, and Yes creates the
    ' article on the server and closes the tab without asking again.
    <Fact>
    Public Sub NewArticleIsSavedOnCloseAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.Article_Add()
        Dim Window As ctrlArticle = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlArticle)
        Window.txtTitle.Text = "Closing " & UserName
        Dim Asked As Integer = 0
        Using Answer As New System.Windows.Forms.Timer With {.Interval = 200}
            ' The first message is the save question, answered Yes; any later one is cancelled.
            AddHandler Answer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(F) F.Modal AndAlso F.GetType.Name = "MessageBoxForm").ToArray
                                            Asked += 1
                                            Box.DialogResult = If(Asked = 1, DialogResult.Yes, DialogResult.Cancel)
                                        Next
                                    End Sub
            Answer.Start()
            Window.btnClose.PerformClick()
        End Using
        Assert.Empty(WindowErrors)
        Assert.Equal(1, Asked)
        Dim Saved As DranoTro.Components.KnowledgeBaseArticle = DranoTro.Components.KnowledgeBaseManagement.Article_Retrieve(Window.CurrentKBID).ReturnObject
        Assert.Equal("Closing " & UserName, Saved.Article_Title)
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

    ' Assets: an asset saved in its window keeps the drive sizes, memory and clock speed that the
    ' window shows formatted ("1 GB", "2.40 GHz") as they were stored.
    <Fact>
    Public Sub AssetKeepsItsStoredSizesWhenSavedAgainstServer()
        Dim Stored As New DranoTro.Components.Asset With {.Asset_Name = "Sized " & UserName, .Path = "\Assets", .Asset_PhysicalMemoryTotal = "2097152"}
        Stored.Asset_LogicalDrives.Add(New DranoTro.Components.AssetLogicalDrive With {.Name = "C:", .FreeSpace = "1073741824", .Size = "2147483648"})
        Stored.Asset_Processors.Add(New DranoTro.Components.AssetProcessor With {.Name = "CPU", .Speed = "2400"})
        Dim Created = DranoTro.Components.AssetManagement.Asset_Create(Stored)
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.Item_Open(TheObjectType.Asset, Created.ReturnID)
        Dim Window As ctrlAsset = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlAsset)
        WaitFor(Function() Not Window.CurrentIsLoading, 60)
        ' An edit in a section of the side panel reaches the window once, though the window gave
        ' the panel two assets (the blank one it starts with and the one loaded).
        Dim Relayed As Integer = 0
        AddHandler Window.ctrlAssetInformation.OnItemModified, Sub() Relayed += 1
        Window.ctrlAssetInformation.ctrlAssetHardware.lblComputerName.ControlValue = "SIZED"
        Assert.Equal(1, Relayed)
        Window.txtName.Text = "Resized " & UserName
        Window.btnOK.PerformClick()
        Assert.Empty(WindowErrors)
        Dim Saved As DranoTro.Components.Asset = DranoTro.Components.AssetManagement.Asset_Retrieve(Created.ReturnID).ReturnObject
        Assert.Equal("Resized " & UserName, Saved.Asset_Name)
        Assert.Equal({"1073741824", "2147483648"}, {Saved.Asset_LogicalDrives(0).FreeSpace, Saved.Asset_LogicalDrives(0).Size})
        Assert.Equal("2097152", Saved.Asset_PhysicalMemoryTotal)
        Assert.Equal("2400", Saved.Asset_Processors(0).Speed)
        ' A tab closed while its asset still loads: the loader, ending after the close, finds the
        ' window gone and leaves it.
        Window.Close()
        Window.GetAsset_Thread()
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Raises a control's Click as a mouse click does.
    Friend Shared Sub Click(ByVal Target As Control)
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
    ' filled from the order, its line breaks shown as such and its lines wrapped at the box's
    ' width, which saves as an article.
    <Fact>
    Public Sub WorkOrderIsConvertedToArticleAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(UserName, "secret", New DranoTro.Components.WorkOrder With {
            .WoSummary = "Fax offline " & UserName, .WoProblemDescription = "No dial tone on the fax in the second floor office{NewLine}on line 2", .WoProblemResolution = "Replugged the line", .Path = "\Work Orders"})
        Main.Item_Open(TheObjectType.WorkOrder, Created.ReturnID)
        Dim Order As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        WaitFor(Function() Order.txtSummary.Text = "Fax offline " & UserName, 60)
        Click(Main.pnlFenraNor.lblConvertToArticle)
        Dim Window As ctrlArticle = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlArticle)
        Assert.Equal({"No dial tone on the fax in the second floor office", "on line 2"}, Window.txtDescription.Text.Replace(vbCr, "").Split(CChar(vbLf)))
        Assert.Equal(1, Window.txtDescription.GetLineFromCharIndex(Window.txtDescription.TextLength - 1))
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

    ' Logs UserName on with a new work order (of that summary and stored description) selected in
    ' \Work Orders, after making the folder Target when one is named; returns the order's identifier.
    Friend Shared Function SelectNewOrder(ByVal UserName As String, ByVal Summary As String, Optional ByVal Target As String = Nothing, Optional ByVal Description As String = Nothing) As Integer
        If Target IsNot Nothing Then Assert.Equal(TheRequestResponse.True, DranoTro.Components.FolderManagement.Folder_Create(New DranoTro.Components.Folder(TheFolderType.Folder, Target)))
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(New DranoTro.Components.WorkOrder With {.WoSummary = Summary, .WoProblemDescription = Description, .Path = "\Work Orders"})
        LogOn(UserName, "secret")
        modForms.frmMain.SetCurrentDirectory("\Work Orders")
        WaitFor(Function() Not modForms.frmMain.CurrentIsProcessing, 60)
        SelectRow(modForms.frmMain, Created.ReturnID)
        Return Created.ReturnID
    End Function

    ' Move to folder: the chosen folder of the browse window receives the selected work order,
    ' and a copy pasted into it adds a second order there.
    <Fact>
    Public Sub WorkOrderIsMovedAndCopiedToFolderAgainstServer()
        Dim Target As String = "\Work Orders\Moved " & UserName
        Dim Created As Integer = SelectNewOrder(UserName, "Moving " & UserName, Target)
        Dim Main As frmMain = modForms.frmMain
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
        Assert.Equal(Target, DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Created).ReturnObject.Path)
        Main.SetCurrentDirectory(Target)
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        SelectRow(Main, Created)
        Main.WorkOrder_Copy()
        Main.WorkOrder_Paste(Target, True)
        Assert.Empty(WindowErrors)
        Main.GetRefresh()
        WaitFor(Function() Main.CenterListViewPanel.lstMain.Items.Count = 2, 60)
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
    ' kept with the saved order, and opened again it is downloaded from the server.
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
        ' Opened again, the attachment is downloaded from the server, then the open/save question
        ' is cancelled.
        Dim Downloaded As String = Nothing
        Window.AttachmentsControl.lstFileAttachments.Items(0).Selected = True
        Using Reader As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Reader.Tick, Sub()
                                        For Each Box As AttachmentOpenSave In Application.OpenForms.OfType(Of AttachmentOpenSave).ToArray
                                            Downloaded = Application.OpenForms.OfType(Of AttachmentDownload).Single.AttachmentDownloadedPath
                                            Box.btnCancel.PerformClick()
                                        Next
                                    End Sub
            Reader.Start()
            Window.AttachmentsControl.OpenAttachment()
        End Using
        Assert.Equal("Paper feed error " & UserName, IO.File.ReadAllText(Downloaded))
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Open As: a work order selected in its folder opens in a tab under the other user whose
    ' name and password the authentication window takes.
    <Fact>
    Public Sub WorkOrderOpensAsOtherUserAgainstServer()
        Assert.Equal(TheRequestResponse.True, DranoTro.Components.UserManagement.User_Create(New DranoTro.Components.User With {
            .User_Name = "other" & UserName, .User_Password = "pw2", .User_Type = TheUserType.Technician, .Path = "\Users"}).Response)
        SelectNewOrder(UserName, "Keyboard " & UserName)
        Dim Main As frmMain = modForms.frmMain
        Using Filler As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Filler.Tick, Sub()
                                        For Each Box As frmAuthentication In Application.OpenForms.OfType(Of frmAuthentication).ToArray
                                            Box.txtUserName.Text = "other" & UserName
                                            Box.txtPassword.Text = "pw2"
                                            Box.btnLogin.PerformClick()
                                        Next
                                    End Sub
            Filler.Start()
            Answering(DialogResult.OK, AddressOf Main.Item_OpenAs)
        End Using
        Dim Order As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        WaitFor(Function() Order.txtSummary.Text = "Keyboard " & UserName, 60)
        Assert.Empty(WindowErrors)
        Assert.Equal("other" & UserName, Order.CurrentUser.User_Name)
        Assert.Equal("Keyboard " & UserName, Order.txtSummary.Text)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Send To: the folder added to the Send To menu receives the selected work order, moved when
    ' the copy box is cleared.
    <Fact>
    Public Sub WorkOrderIsSentToFolderAgainstServer()
        Dim Target As String = "\Work Orders\Sent " & UserName
        Dim Created As Integer = SelectNewOrder(UserName, "Sending " & UserName, Target)
        Dim Main As frmMain = modForms.frmMain
        Dim SavedItems As New ArrayList(DranoTro.Settings.ModSettings.SendToItems)
        DranoTro.Settings.ModSettings.SendToItems.Add(Target)
        Main.RenderSendToMenu()
        DranoTro.Settings.ModSettings.SendToItems = SavedItems
        Using Chooser As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Chooser.Tick, Sub()
                                         For Each Box As frmSendToOption In Application.OpenForms.OfType(Of frmSendToOption).ToArray
                                             Box.chkCopy.Checked = False
                                             Box.btnOK.PerformClick()
                                         Next
                                     End Sub
            Chooser.Start()
            Answering(DialogResult.OK, AddressOf Main.mnuSendTo.Items.OfType(Of FendeTix.Components.Toolbar.MagnoBarItem).Single(Function(i) Target.Equals(i.Tag)).PerformClick)
        End Using
        Assert.Empty(WindowErrors)
        Assert.Equal(Target, DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Created).ReturnObject.Path)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Send To at start: File > Send To, opened with the mouse, lists its entries, and Send to Email
    ' Recipient hands the selected work order's summary and description to the desktop's mail
    ' program, xdg-email, here a script first in the path that writes down what it was given.
    <Fact>
    Public Sub WorkOrderIsSentToEmailRecipientAgainstServer()
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath, "mail" & UserName)
        IO.Directory.CreateDirectory(Folder)
        IO.File.WriteAllText(IO.Path.Combine(Folder, "xdg-email"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" > """ & Folder & "/given""" & vbLf)
        Diagnostics.Process.Start("chmod", "+x """ & IO.Path.Combine(Folder, "xdg-email") & """").WaitForExit()
        Dim SavedPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & SavedPath)
        Try
            SelectNewOrder(UserName, "Mailed " & UserName, Description:="Paper tray{NewLine}is empty")
            Dim Main As frmMain = modForms.frmMain
            Dim File As ToolStripMenuItem = CType(Main.mnubar, MenuStrip).Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Tag Is Main.mnuFile)
            ClickOn(Main.mnubar, File.Bounds)
            Dim SendTo As ToolStripMenuItem = File.DropDownItems.OfType(Of ToolStripMenuItem).Single(Function(i) i.Tag Is Main.mnuSendTo)
            ClickOn(File.DropDown, SendTo.Bounds)
            Dim Entries As ToolStripMenuItem() = SendTo.DropDownItems.OfType(Of ToolStripMenuItem).ToArray
            Assert.Equal({Main.mnuSendEmailRecipient, Main.mnuSendToCustomize}, Entries.Select(Function(i) i.Tag))
            ClickOn(SendTo.DropDown, Entries(0).Bounds)
            WaitFor(Function() IO.File.Exists(IO.Path.Combine(Folder, "given")), 30)
            Assert.Equal({"--utf8", "--subject", "Mailed " & UserName, "--body", "Paper tray", "is empty"}, IO.File.ReadAllLines(IO.Path.Combine(Folder, "given")))
            Assert.Empty(WindowErrors)
            Answering(DialogResult.No, AddressOf Main.LogOff)
        Finally
            Environment.SetEnvironmentVariable("PATH", SavedPath)
            IO.Directory.Delete(Folder, True)
        End Try
    End Sub

    ' Undo and redo: Edit > Undo takes a pasted work order back to the folder it was cut from, and
    ' Edit > Redo moves it again.
    <Fact>
    Public Sub MoveIsUndoneAndRedoneAgainstServer()
        Dim Target As String = "\Work Orders\Undo " & UserName
        Dim Created As Integer = SelectNewOrder(UserName, "Undoing " & UserName, Target)
        Dim Main As frmMain = modForms.frmMain
        Main.WorkOrder_Cut()
        Main.WorkOrder_Paste(Target, True)
        Assert.Equal(Target, DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Created).ReturnObject.Path)
        Main.mnuEdit.PerformDropDown()
        Main.mnuUndo.PerformClick()
        Assert.Equal("\Work Orders", DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Created).ReturnObject.Path)
        Main.mnuEdit.PerformDropDown()
        Main.mnuRedo.PerformClick()
        Assert.Equal(Target, DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Created).ReturnObject.Path)
        Assert.Empty(WindowErrors)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Requester "...": the user chosen in the browser and confirmed with Select becomes the open
    ' work order's requester.
    <Fact>
    Public Sub RequesterIsChosenInBrowserAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(New DranoTro.Components.WorkOrder With {.WoSummary = "Requester " & UserName, .Path = "\Work Orders"})
        Main.Item_Open(TheObjectType.WorkOrder, Created.ReturnID)
        Dim Order As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        WaitFor(Function() Order.txtSummary.Text = "Requester " & UserName, 60)
        Using Chooser As New System.Windows.Forms.Timer With {.Interval = 500}
            AddHandler Chooser.Tick, Sub()
                                         For Each Browser As frmObjectBrowser In Application.OpenForms.OfType(Of frmObjectBrowser).ToArray
                                             Dim Row = Browser.lstItems.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = UserName)
                                             If Row IsNot Nothing Then Row.Selected = True : Browser.btnOK.PerformClick()
                                         Next
                                     End Sub
            Chooser.Start()
            Answering(DialogResult.OK, Sub() Click(Main.pnlFenraNor.btnGetRequester))
        End Using
        Assert.Empty(WindowErrors)
        Assert.Equal(UserName, Order.CurrentWorkOrder.WoRequester)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ''' <summary>
    ''' Opens an object browser with Open; its Add brings up a T dialog, which, once Ready, is filled
    ''' in and confirmed by Fill. True when the browser then lists Name.
    ''' </summary>
    Private Function AddedInBrowser(Of T As Form)(Name As String, Ready As Func(Of T, Boolean), Fill As Action(Of T), Open As Action) As Boolean
        Dim Listed As Boolean = False
        Using Adder As New System.Windows.Forms.Timer With {.Interval = 500}, Filler As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Adder.Tick, Sub()
                                       For Each Browser As frmObjectBrowser In Application.OpenForms.OfType(Of frmObjectBrowser).Where(Function(b) Not b.txtFilter.ReadOnly).ToArray
                                           Adder.Stop()
                                           Browser.AddItem()
                                           Listed = Browser.lstItems.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = Name)
                                           Browser.Close()
                                       Next
                                   End Sub
            AddHandler Filler.Tick, Sub()
                                        For Each Box As T In Application.OpenForms.OfType(Of T).Where(Ready).ToArray
                                            Fill(Box)
                                        Next
                                    End Sub
            Adder.Start()
            Filler.Start()
            Answering(DialogResult.OK, Open)
        End Using
        Return Listed
    End Function

    ' Tools > Manage Products: Add in the product browser saves the product named in the product
    ' window on the server and lists it.
    <Fact>
    Public Sub ProductIsAddedAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Listed As Boolean = AddedInBrowser(Of frmProductAddEdit)("Scanner X" & UserName, Function(Box) Box.btnOK.Enabled AndAlso Box.lstProductType.Items.Count > 0,
            Sub(Box)
                Box.txtProductName.Text = "Scanner X" & UserName
                Box.btnOK.PerformClick()
            End Sub, AddressOf Main.mnuManageProducts.PerformClick)
        Assert.Empty(WindowErrors)
        Assert.True(Listed)
        Assert.NotNull(DranoTro.Components.ProductManagement.Product_Retrieve("Scanner X" & UserName).ReturnObject)
        ' Configure Asset Products: the product checked, with no row selected, is the one OK hands on.
        Dim Chosen() As Object = Nothing
        Using Chooser As New System.Windows.Forms.Timer With {.Interval = 500}
            AddHandler Chooser.Tick, Sub()
                                         For Each Browser As frmObjectBrowser In Application.OpenForms.OfType(Of frmObjectBrowser).ToArray
                                             Dim Row = Browser.lstItems.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = "Scanner X" & UserName)
                                             If Row Is Nothing Then Continue For
                                             If Row.Checked AndAlso Browser.btnOK.Enabled Then Browser.btnOK.PerformClick() : Chosen = Browser.CurrentSelectedItems
                                             Browser.lstItems.SelectedItems.Clear() : Row.Checked = True
                                         Next
                                     End Sub
            Chooser.Start()
            Answering(DialogResult.OK, Sub() Click(Main.pnlFenraNor.lblAssetConfigProducts))
        End Using
        Assert.Equal("Scanner X" & UserName, CType(Assert.Single(Chosen), DranoTro.Components.Product).Product_Name)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' Quick Add: Add in the requester's user browser stores the user as the type shown, Customer,
    ' and OK closes the dialog, so the browser lists the new user.
    <Fact>
    Public Sub CustomerIsQuickAddedAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Listed As Boolean = AddedInBrowser(Of frmAddUserLimited)("cust" & UserName, Function(Box) Box.btnOK.Enabled,
            Sub(Box)
                Box.txtUsername.Text = "cust" & UserName
                Box.btnOK.PerformClick()
            End Sub, Sub() Click(Main.pnlFenraNor.btnGetRequester))
        Assert.Empty(WindowErrors)
        Assert.True(Listed)
        Dim Saved As DranoTro.Components.User = DranoTro.Components.UserManagement.User_Retrieve("cust" & UserName).ReturnObject
        Assert.Equal(TheUserType.Customer, CType(Saved.User_Type, TheUserType))
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub

    ' The main window with the mouse: the document area leaves the menu bar free, so a click on
    ' Help's place opens it, and a new work order from the task pane fills its tab in its first
    ' showing, where its Summary and its Description, which opens empty, take typed text, and its
    ' Create button saves them as typed.
    <Fact>
    Public Sub MenuAndNewWorkOrderAreReachedWithTheMouseAgainstServer()
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        WaitFor(Function() Not Main.CurrentIsProcessing, 60)
        Dim Help As ToolStripMenuItem = CType(Main.mnubar, MenuStrip).Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Tag Is Main.mnuHelp)
        ClickOn(Main.mnubar, Help.Bounds)
        Assert.True(Help.DropDown.Visible)
        Help.HideDropDown()
        ClickOn(Main.pnlFenraNor.lblNewWorkOrder, Main.pnlFenraNor.lblNewWorkOrder.ClientRectangle)
        WaitFor(Function() TypeOf Main.CenterDocumentContainer.ActiveDocument.Controls(0) Is ctrlWorkOrder, 30)
        Dim Window As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        Assert.Equal(Main.CenterDocumentContainer.ActiveDocument.ClientSize, Window.Size)
        ClickOn(Window.txtSummary, Window.txtSummary.ClientRectangle)
        XdoTool("type --delay 50 ""Toner low " & UserName & """")
        WaitFor(Function() Window.txtSummary.Text = "Toner low " & UserName, 10)
        Assert.Equal("", Window.txtProblemDescription.Text)
        ClickOn(Window.txtProblemDescription, Window.txtProblemDescription.ClientRectangle)
        XdoTool("type --delay 50 ""First line here""")
        XdoTool("key Return")
        XdoTool("type --delay 50 ""Second line here""")
        WaitFor(Function() Window.txtProblemDescription.Text.EndsWith("Second line here"), 10)
        ClickOn(Window.btnOK, Window.btnOK.ClientRectangle)
        WaitFor(Function() Window.CurrentWorkOrderID <> 0, 30)
        Assert.NotEqual(0, Window.CurrentWorkOrderID)
        Assert.Empty(WindowErrors)
        Dim Saved As DranoTro.Components.WorkOrder = DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(Window.CurrentWorkOrderID).ReturnObject
        Assert.Equal("Toner low " & UserName, Saved.WoSummary)
        Assert.Equal("First line here{NewLine}Second line here", Saved.WoProblemDescription)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub
End Class

' The server that RunningServer starts, with the mail receiver's settings written beside it first:
' the plug-in is enabled, and its one account sends through an SMTP sink on this machine.
Public Class MailingServer
    Implements IDisposable
    Private ReadOnly SettingsFile As String = IO.Path.Combine(RunningServer.Folder, "email_receiver_settings.xml")
    Public ReadOnly SmtpPort As Integer = WebClientServer.FreePort
    Public ReadOnly Server As RunningServer

    Public Sub New()
        Dim Settings As New DranoTro.Plugins.Receiver.Accounts.PluginReceiveSettings With {.PluginEnabled = True}
        Settings.PluginEmailAccounts.Add(New DranoTro.Components.MailServer With {.MailAccountName = "Support", .MailEmailAddress = "help@example.test",
            .MailSMTP = True, .MailSMTPServer = "127.0.0.1", .MailSMTPPort = SmtpPort})
        IO.File.WriteAllText(SettingsFile, dtFunctions.GetSerializedClass(Settings, Settings.GetType))
        Server = New RunningServer
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
        IO.File.Delete(SettingsFile)
    End Sub
End Class

<Collection("CoreDatabase")>
Public Class ClientMailTests
    Implements IClassFixture(Of MailingServer), IDisposable
    Private ReadOnly UserName As String
    Private ReadOnly SmtpPort As Integer

    Public Sub New(Database As CoreDatabase, Server As MailingServer)
        UserName = Server.Server.UserName
        SmtpPort = Server.SmtpPort
        WindowErrors.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndClient()
    End Sub

    ' Correspondence: New E-mail on an open work order sends through the server's mail account to
    ' the order's requester, and the sent mail is kept with the order.
    <Fact>
    Public Sub EmailIsSentFromWorkOrderAgainstServer()
        Using Sink As New SmtpSink(SmtpPort)
            Dim OrderID As Integer
            Dim Window As SendEmail = NewEmailOnWorkOrder("Monitor", OrderID)
            Window.txtSubject.Text = "Replacement monitor " & UserName
            Window.txtBody.Text = "It ships today."
            ' A send whose call to the server fails (its port closed) says so and leaves the window
            ' open with Send usable again.
            Dim Url As String = DranoTro.Components.WebServicesLayer.Services.Service.Url
            DranoTro.Components.WebServicesLayer.Services.Service.Url = "http://127.0.0.1:" & WebClientServer.FreePort & "/DranoTro.soap"
            Answering(DialogResult.OK, Sub()
                                           Window.btnSend.PerformClick()
                                           WaitFor(Function() Window.btnSend.Enabled, 60)
                                       End Sub)
            DranoTro.Components.WebServicesLayer.Services.Service.Url = Url
            Assert.False(Window.IsDisposed OrElse Window.pnlSendMail.Visible)
            Window.btnSend.PerformClick()
            WaitFor(Function() Window.IsDisposed, 60)
            Assert.Empty(WindowErrors)
            Assert.Contains("Subject: Replacement monitor " & UserName, Sink.Received)
            Assert.Contains("To: carol@example.test", Sink.Received)
            Dim Saved As DranoTro.Components.WorkOrder = DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(OrderID).ReturnObject
            Assert.True(Assert.Single(Saved.Correspondence.Cast(Of DranoTro.Components.Correspondence)).Correspondence_Sent)
            Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
        End Using
    End Sub

    ' Send E-mail's recipient browser: the technician checked in it and confirmed with Select
    ' replaces the recipients, and the mail goes to that technician's address.
    <Fact>
    Public Sub RecipientIsChosenInBrowserAgainstServer()
        Dim Technician As String = "tech" & UserName
        DranoTro.Components.UserManagement.User_Create(New DranoTro.Components.User With {
            .User_Name = Technician, .User_Password = "secret", .User_Type = TheUserType.Technician, .User_Email = "dave@example.test", .Path = "\Users"})
        Using Sink As New SmtpSink(SmtpPort)
            Dim Window As SendEmail = NewEmailOnWorkOrder("Keyboard", Nothing)
            Using Chooser As New System.Windows.Forms.Timer With {.Interval = 500}
                AddHandler Chooser.Tick, Sub()
                                             For Each Browser As frmObjectBrowser In Application.OpenForms.OfType(Of frmObjectBrowser).ToArray
                                                 Dim Row = Browser.lstItems.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = Technician)
                                                 If Row IsNot Nothing Then Row.Checked = True : Browser.btnOK.PerformClick()
                                             Next
                                         End Sub
                Chooser.Start()
                Answering(DialogResult.OK, AddressOf Window.btnBrowseRecipients.PerformClick)
            End Using
            Window.txtSubject.Text = "New keyboard " & UserName
            Window.btnSend.PerformClick()
            WaitFor(Function() Window.IsDisposed, 60)
            Assert.Empty(WindowErrors)
            Assert.Contains("To: dave@example.test", Sink.Received)
            Answering(DialogResult.No, AddressOf modForms.frmMain.LogOff)
        End Using
    End Sub

    ''' <summary>
    ''' Logs on, opens a new work order for carol@example.test with that summary (and the user's
    ''' name) and clicks its New E-mail: the Send E-mail window once its accounts and recipients
    ''' are listed. OrderID is the work order's.
    ''' </summary>
    Private Function NewEmailOnWorkOrder(ByVal Summary As String, ByRef OrderID As Integer) As SendEmail
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Dim Created = DranoTro.Components.WorkOrderManagement.WorkOrder_Create(UserName, "secret", New DranoTro.Components.WorkOrder With {
            .WoSummary = Summary & " " & UserName, .WoRequester = "carol@example.test", .Path = "\Work Orders"})
        OrderID = Created.ReturnID
        Main.Item_Open(TheObjectType.WorkOrder, OrderID)
        Dim Order As ctrlWorkOrder = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
        WaitFor(Function() Order.txtSummary.Text = Summary & " " & UserName, 60)
        ClientItemTests.Click(Order.WorkOrderCorrespondence.btnNewEmail)
        Dim Window As SendEmail = Application.OpenForms.OfType(Of SendEmail).Single
        WaitFor(Function() Window.lstAccounts.Items.Count > 0 AndAlso Window.lstRecipients.Items.Count > 0, 60)
        Return Window
    End Function
End Class

' The server that RunningServer starts with the workstation-audit plug-in enabled in the settings
' file beside it, as the plug-in's own Settings_Save writes it; the plug-in's trial still decides.
Public Class AuditingServer
    Implements IDisposable
    Private ReadOnly SettingsFile As String = IO.Path.Combine(RunningServer.Folder, "NWA settings.config")
    Public ReadOnly Server As RunningServer

    Public Sub New()
        Dim Settings = DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings
        Dim Before As Boolean = Settings.PluginEnabled
        Settings.PluginEnabled = True
        DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings_Save()
        IO.File.Copy(IO.Path.Combine(Application.StartupPath, "NWA settings.config"), SettingsFile, True)
        Settings.PluginEnabled = Before
        DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit.Settings_Save()
        Server = New RunningServer
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
        IO.File.Delete(SettingsFile)
    End Sub
End Class

<Collection("CoreDatabase")>
Public Class ClientAuditTests
    Implements IClassFixture(Of AuditingServer), IDisposable
    Private ReadOnly UserName As String

    Public Sub New(Database As CoreDatabase, Server As AuditingServer)
        UserName = Server.Server.UserName
        WindowErrors.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndClient()
    End Sub

    ' Assets: Audit Now on an asset whose host is this machine runs the audit wizard once, which
    ' saves the audited computer's details to that asset on the server. The update finds the asset
    ' by its address, so the address is a loopback one of this run alone.
    <Fact>
    Public Sub AssetIsAuditedNowAgainstServer()
        Dim Host As String = "127." & String.Join(".", Guid.NewGuid.ToByteArray.Take(3))
        Dim Created = DranoTro.Components.AssetManagement.Asset_Create(New DranoTro.Components.Asset With {.Asset_Name = "Audited " & UserName, .Asset_Host = Host, .Path = "\Assets"})
        LogOn(UserName, "secret")
        Dim Main As frmMain = modForms.frmMain
        Main.Item_Open(TheObjectType.Asset, Created.ReturnID)
        Dim Window As ctrlAsset = CType(Main.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlAsset)
        WaitFor(Function() Not Window.CurrentIsLoading, 60)
        ' Nothing is changed here: under load a field that fills late can mark the asset changed,
        ' and the save question Audit Now then asks would keep the wizard from opening.
        Window.CurrentChangesSaved = True
        Dim Wizards As Integer = 0
        Using Driver As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Driver.Tick, Sub()
                                        For Each Audit As frmAssetAudit In Application.OpenForms.OfType(Of frmAssetAudit).ToArray
                                            If Audit.CurrentStep = TheCurrentStep.Step_Three Then Audit.txtNetworkUsername.Text = "auditor"
                                            If Audit.CurrentStep <> TheCurrentStep.Step_Six Then Audit.btnNext.PerformClick() Else Audit.Close() : Wizards += 1
                                        Next
                                    End Sub
            Driver.Start()
            ' The audit's worker shows its progress on the wizard; a control touched from another
            ' thread throws.
            Control.CheckForIllegalCrossThreadCalls = True
            Try
                Answering(DialogResult.OK, Sub() ClientItemTests.Click(Window.ctrlAssetInformation.CtrlAssetAuditOptions.btnAuditNow))
            Finally
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
        End Using
        Assert.Empty(WindowErrors)
        Assert.Equal(1, Wizards)
        Dim Saved As DranoTro.Components.Asset = DranoTro.Components.AssetManagement.Asset_Retrieve(Created.ReturnID).ReturnObject
        Assert.Equal(Environment.MachineName, Saved.Asset_ComputerName)
        Assert.NotEmpty(Saved.Asset_Processors)
        Answering(DialogResult.No, AddressOf Main.LogOff)
    End Sub
End Class
