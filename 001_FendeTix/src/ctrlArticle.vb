' Edits one knowledge base article inside a docked document tab. The tab-page constructor picks
' Add or Edit mode from the article ID; Edit mode fetches the article on a worker thread and hands
' rendering back to the UI thread through Invoke. Form fields, the FAQ list and the child field,
' attachment and link controls are copied into CurrentArticle by GenerateArticle just before Add
' or Edit sends it to the knowledge base service. Every user change sets CurrentChangesSaved to
' False, which enables the OK button, and a successful load or save sets it back to True. Close
' reads that flag to decide whether to prompt, and stores the selected right-dock pane index that
' GenerateTabImage restores on the next open.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Management.CurrentSession
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Forms.modForms
Imports FendeTix.DranoTro.RemoteAccess
Imports FendeTix.DranoTro.RemoteAccess.Service
Imports FendeTix.DranoTro.TransactionHistories

''' <summary>
''' The fill-docked pnlStat covers the editor as a status overlay: it is shown while an existing
''' article loads and hidden in Add mode and once the article renders.
''' </summary>
Public Class ctrlArticle

    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Parameterless constructor: it sets no tab page, ID, mode or security policy, so
    ''' CurrentTabPage stays Nothing and the members that use it (Close, Add's caption branch,
    ''' GenerateTabImage) need the other constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Dock the stat panel to the current control.
        pnlStat.Dock = DockStyle.Fill

    End Sub

    Public Sub GenerateTabImage()

        ' This line is outside the Try, so CurrentTabPage must already be assigned or it throws.
        CurrentTabPage.TabImage = ImageContainerDranoTro.GetImageFromObjectType(TheObjectType.KnowledgeBase)

        Try
            ' Reselects the pane whose index Close saved under this control's Name; a missing
            ' setting or an out-of-range index is swallowed, leaving the designer's default pane
            ' selected.
            CType(rightSandDock.LayoutSystem.LayoutSystems(0), TD.SandDock.ControlLayoutSystem).SelectedControl = CType(rightSandDock.LayoutSystem.LayoutSystems(0), TD.SandDock.ControlLayoutSystem).Controls(Settings(Name))
        Catch ex As Exception

        End Try

    End Sub


    Public Sub New(ByVal TabPage As TD.SandDock.DockControl, Optional ByVal ArticleID As Integer = 0)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Initialize the appropriate double buffering.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        ' DoubleBuffer only takes effect together with AllPaintingInWmPaint and UserPaint, so all
        ' three are set.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        CurrentTabPage = TabPage
        ' Assigning the property to itself runs its setter with the default Add value, so the
        ' Add-mode button text and panel state are applied before the branch below.
        CurrentMode = CurrentMode
        CurrentKBID = ArticleID

        ' Pushes the current user's restrictions to the policy renderers before any article
        ' content is shown.
        RenderSecurityPolicy()

        'Set the balloon tab page.
        MagnoBalloon.TabDocumentContainer = modForms.frmMain.CenterDocumentContainer()

        'Set the tab image.
        GenerateTabImage()

        ' The Integer is converted to Boolean: 0 takes the Add branch, and any non-zero ID such as
        ' 42 or -1 takes the Edit branch and starts a retrieval.
        If ArticleID Then

            CurrentChangesSaved = True

            'Dock the stat panel to the current control.
            pnlStat.Dock = DockStyle.Fill
            ' The overlay stays visible until RenderArticle hides it or RenderError writes its
            ' message.
            pnlStat.Visible = True

            CurrentMode = TheCurrentMode.Edit
            ' Returns at once; the article arrives later through GetArticle_Thread and
            ' RenderArticle.
            GetArticle()

        Else
            CurrentMode = TheCurrentMode.Add
            CurrentChangesSaved = True

        End If

    End Sub

    ''' <summary>
    ''' Backing field; starts in Add so a control built without a mode assignment behaves as a new
    ''' article.
    ''' </summary>
    Private xCurrentMode As TheCurrentMode = TheCurrentMode.Add
    Public Property CurrentMode() As TheCurrentMode
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheCurrentMode)

            ' The value is stored before the UI branch, and only Add and Edit change any controls.
            xCurrentMode = Value

            Select Case Value

                Case TheCurrentMode.Add

                    btnOK.Text = "C&reate"
                    btnClose.Enabled = True
                    pnlStat.Visible = False

                ' Edit only relabels OK; it leaves btnClose and pnlStat as they were, so Add's
                ' hidden panel stays hidden after a create.
                Case TheCurrentMode.Edit

                    btnOK.Text = "&Save"

            End Select

        End Set
    End Property

    Private xCurrentTabPage As TD.SandDock.DockControl
    Public Property CurrentTabPage() As TD.SandDock.DockControl
        Get
            Return xCurrentTabPage
        End Get
        Set(ByVal Value As TD.SandDock.DockControl)
            xCurrentTabPage = Value
        End Set
    End Property

    Private xCurrentChangesSaved As Boolean = True
    Public Property CurrentChangesSaved() As Boolean
        Get
            Return xCurrentChangesSaved
        End Get
        Set(ByVal Value As Boolean)

            ' OK is enabled exactly while there are unsaved changes: False enables it, True
            ' disables it, so a freshly loaded or saved article cannot be resubmitted unchanged.
            Const ChangesMade As Boolean = True
            xCurrentChangesSaved = Value

            If Not Value Then
                btnOK.Enabled = ChangesMade
            ElseIf Value = ChangesMade Then
                btnOK.Enabled = False
            End If

        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty article for Add mode; a retrieval replaces it, and GenerateArticle writes
    ''' the form values into whichever instance is current.
    ''' </summary>
    Private xCurrentArticle As New KnowledgeBaseArticle
    Public Property CurrentArticle() As KnowledgeBaseArticle
        Get
            Return xCurrentArticle
        End Get
        Set(ByVal Value As KnowledgeBaseArticle)
            xCurrentArticle = Value
        End Set
    End Property


    ''' <summary>
    ''' Zero until an ID is given to the constructor or returned by Add; Edit, Preview and retrieval
    ''' all send this value.
    ''' </summary>
    Private xCurrentKBID As Integer
    Public Property CurrentKBID() As Integer
        Get
            Return xCurrentKBID
        End Get
        Set(ByVal Value As Integer)
            xCurrentKBID = Value
        End Set
    End Property

    Public Sub GetArticle()
        ' Retrieval runs on a separate thread so the constructor and UI thread are not blocked by
        ' the service call.
        Dim GetThread As New System.Threading.Thread(AddressOf GetArticle_Thread)
        GetThread.Start()
    End Sub

    Public Sub GetArticle_Thread()

        If Not MainFormClosed Then

            ' This runs on a worker thread, so the UI stays responsive during retrieval.
            ' MainFormClosed is checked again after the pause and before each Invoke, and an
            ' Invoke that fails because this control was disposed is ignored.
            System.Threading.Thread.Sleep(500)

            If Not MainFormClosed Then

                ' The service call runs on the worker thread with the ID set in the constructor;
                ' only the Invoke calls below touch controls.
                Dim KbManagementResponse As Response = KnowledgeBaseManagement.Article_Retrieve(CurrentKBID)

                'Check the response to the request.
                If KbManagementResponse.Response = TheRequestResponse.[True] Then

                    'Set the current article.
                    CurrentArticle = KbManagementResponse.ReturnObject

                    'Render the article.
                    If Not MainFormClosed Then
                        Try
                            ' CurrentArticle was assigned on this thread, so RenderArticle reads
                            ' it on the UI thread after it is set.
                            Invoke(New RenderArticle_Delegate(AddressOf RenderArticle))
                        Catch ex As InvalidOperationException When IsDisposed OrElse Disposing
                        End Try
                    End If

                Else

                    If Not MainFormClosed Then
                        Try
                            ' The failed Response is passed through Invoke so RenderError can
                            ' build its message on the UI thread.
                            Invoke(New del_RenderError(AddressOf RenderError), KbManagementResponse)
                        Catch ex As InvalidOperationException When IsDisposed OrElse Disposing
                        End Try
                    End If

                End If

            End If

        End If


    End Sub

    Public Delegate Sub del_RenderError(ByVal Response As Response)
    ''' <summary>
    ''' Leaves the overlay in place with the error text, and keeps Close usable so the tab can still
    ''' be dismissed.
    ''' </summary>
    Public Sub RenderError(ByVal Response As Response)

        'Disable the okay button.
        btnOK.Enabled = False
        btnClose.Enabled = True

        'Display the warning image.
        imgWarning.Visible = True
        lblStat.Text = Response.ToErrorMessage()

    End Sub

    Public Delegate Sub RenderArticle_Delegate()
    ''' <summary>
    ''' Must run on the UI thread; GetArticle_Thread reaches it only through Invoke.
    ''' </summary>
    Public Sub RenderArticle()

        If ModSettings.UseDocumentTitlesForTabs Then
            Parent.Text = ObjectParent.GenerateCaption(CurrentArticle, True)
        End If

        lstCategories.SelectedItem = CurrentArticle.Article_Category
        ' Description, resolution and activity log are stored encoded; DecodeString here mirrors
        ' the EncodeString calls in GenerateArticle.
        txtDescription.Text = DecodeString(CurrentArticle.Article_Description)
        txtKeywords.Text = CurrentArticle.Article_Keywords
        txtResolution.Text = DecodeString(CurrentArticle.Article_Resolution)
        txtTitle.Text = CurrentArticle.Article_Title

        'Set the default information to the control collections.
        FieldControlCollection.CurrentUserDefinedFieldCollection = CurrentArticle.UserDefinedFields
        AttachmentsControl.AttachmentCollection = CurrentArticle.Attachments
        txtActivityLog.Text = DecodeString(CurrentArticle.ActivityLog)
        LinkedItemsControl.LinkCollection = CurrentArticle.RelatedItems

        Dim KnowledgeBaseFaq As KnowledgeBaseFaq
        For Each KnowledgeBaseFaq In CurrentArticle.Article_FAQs
            ' Each FAQ becomes a list item whose Text holds the question and Tag holds the answer,
            ' the same mapping GenerateArticle and the FAQ edit dialog read back.
            lstItems.Items.Add(New MagnoListBoxItem(KnowledgeBaseFaq.FAQ_Question, KnowledgeBaseFaq.FAQ_Answer))
        Next

        'Do we need to render the item in the side panel.
        If Not modForms.frmMain.pnlFenraNor.txtArticleDatePublished.Tag Is Nothing AndAlso modForms.frmMain.pnlFenraNor.txtArticleDatePublished.Tag Is Me Then

            ' Updates the side panel only when RenderSidePanel last tagged it with this control,
            ' so another open article's values are not overwritten.
            modForms.frmMain.pnlFenraNor.txtArticleDatePublished.Value = CurrentArticle.Article_PublishDate
            modForms.frmMain.pnlFenraNor.txtArticlePublisher.Text = CurrentArticle.Article_PublishedBy

        End If

        ' Setting the text boxes above raised TextChanged and marked the article unsaved;
        ' resetting here after all fields are filled leaves OK disabled.
        CurrentChangesSaved = True
        pnlStat.Visible = False
        btnClose.Enabled = True
        btnPrint.Enabled = True
        btnPreview.Enabled = True

    End Sub

    ''' <summary>
    ''' Tagging both side-panel fields with this control lets a later RenderArticle recognise that
    ''' the panel belongs to it.
    ''' </summary>
    Public Sub RenderSidePanel()

        'Next render the article to the side panel.
        modForms.frmMain.pnlFenraNor.txtArticleDatePublished.Tag = Me
        modForms.frmMain.pnlFenraNor.txtArticlePublisher.Tag = Me

        modForms.frmMain.pnlFenraNor.txtArticleDatePublished.Value = CurrentArticle.Article_PublishDate
        modForms.frmMain.pnlFenraNor.txtArticlePublisher.Text = CurrentArticle.Article_PublishedBy

        RenderSecurityPolicy()

    End Sub


    ''' <summary>
    ''' Applies the same user restrictions to the main form's side-panel renderer, this control's
    ''' renderer and the field collection's renderer.
    ''' </summary>
    Public Sub RenderSecurityPolicy()

        modForms.frmMain.pnlFenraNor.CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentUser.User_SecurityRestrictions
        modForms.frmMain.pnlFenraNor.CurrentPolicyRenderer.Refresh()

        CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentUser.User_SecurityRestrictions
        CurrentPolicyRenderer.Refresh()

        ' Unlike the two renderers above, the field collection renderer is assigned without a
        ' Refresh call.
        FieldControlCollection.CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentUser.User_SecurityRestrictions

    End Sub

    ''' <summary>
    ''' Copies every editable value into CurrentArticle; Add and Edit call it right before sending
    ''' the article.
    ''' </summary>
    Public Sub GenerateArticle()

        'Render the article object.
        CurrentArticle.Article_Category = lstCategories.SelectedItem
        CurrentArticle.Article_Description = EncodeString(txtDescription.Text)
        CurrentArticle.Article_Keywords = txtKeywords.Text
        ' Every article saved from this editor gets this fixed path.
        CurrentArticle.Path = "\Knowledge Base"
        CurrentArticle.Article_Resolution = EncodeString(txtResolution.Text)
        CurrentArticle.Article_Title = txtTitle.Text

        'Gather the control information.
        CurrentArticle.UserDefinedFields = FieldControlCollection.CurrentUserDefinedFieldCollection
        CurrentArticle.Attachments = AttachmentsControl.AttachmentCollection
        CurrentArticle.RelatedItems = LinkedItemsControl.LinkCollection

        'Clear the faqs.
        CurrentArticle.Article_FAQs.Clear()

        Dim KbFaq As KnowledgeBaseFaq
        Dim MagnoListBoxItem As MagnoListBoxItem
        For Each MagnoListBoxItem In lstItems.Items

            'Generate the temporary faq and add it to the article object.
            KbFaq = New KnowledgeBaseFaq
            KbFaq.FAQ_Question = MagnoListBoxItem.Text
            KbFaq.FAQ_Answer = MagnoListBoxItem.Tag
            CurrentArticle.Article_FAQs.Add(KbFaq)

        Next

    End Sub

    ''' <summary>
    ''' Without KbAdd permission nothing is generated or sent, and a security dialog is shown
    ''' instead.
    ''' </summary>
    Public Sub Add()

        'Ensure the user can add knowledge base articles.
        If (CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.KbAdd)) Then

            'Generate the new object.
            GenerateArticle()

            'Add the object.
            Dim KbManagementResponse As Response = KnowledgeBaseManagement.Article_Create(CurrentArticle)

            'Check the response.
            If KbManagementResponse.Response = TheRequestResponse.[True] Then

                ' Switching to Edit mode and storing the returned ID makes the next OK click
                ' update this article instead of creating a duplicate.
                CurrentMode = TheCurrentMode.Edit
                CurrentChangesSaved = True
                CurrentKBID = KbManagementResponse.ReturnID

                'Enable the print buttons.
                btnPrint.Enabled = True
                btnPreview.Enabled = True

                'Retrieve the new activity log.
                txtActivityLog.Text = DecodeString(KbManagementResponse.ReturnObject2)

                If ModSettings.UseDocumentTitlesForTabs Then
                    Parent.Text = ObjectParent.GenerateCaption(CurrentArticle, True)
                Else
                    ' Without document-title tabs the caption is built from the new ID, for
                    ' example "KB Article #15" for ID 15.
                    CurrentTabPage.Text = "KB Article #" & KbManagementResponse.ReturnID
                End If

                CurrentArticle.Identifier = KbManagementResponse.ReturnID
                CurrentArticle.GUID = KbManagementResponse.ReturnGUID

                'Do we need to add this article to the list.
                If modForms.frmMain.CurrentFolderType = TheFolderType.KnowledgeBase Then
                    ' The article is added to the main list view only while the main form shows
                    ' the knowledge base folder.
                    modForms.frmMain.AddKbArticleToListView(CType(CurrentArticle.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames()), Object()), -1)
                End If


            Else
                ' On failure the mode, ID and saved flag stay unchanged, so the user can retry
                ' with the same content.
                MessageBox.Show(KbManagementResponse.ToErrorMessage(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim frm As New frmSecurityDialog
            frm.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Same flow as Add, but requires KbEdit permission and updates the article identified by
    ''' CurrentKBID.
    ''' </summary>
    Public Sub Edit()

        'Ensure the user can edit knowledge base articles.
        If (CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.KbEdit)) Then

            'Generate the current article.
            GenerateArticle()

            'Update the kb article.
            Dim KbManagementResponse As Response = KnowledgeBaseManagement.Article_Edit(CurrentKBID, CurrentArticle)

            'Check the response.
            If KbManagementResponse.Response = TheRequestResponse.[True] Then

                'Restuff the control.
                CurrentMode = TheCurrentMode.Edit
                ' A successful update disables OK until the next change; the tab caption is
                ' refreshed only when document titles are used.
                CurrentChangesSaved = True

                'Update the tabpage information.
                If ModSettings.UseDocumentTitlesForTabs Then
                    Parent.Text = ObjectParent.GenerateCaption(CurrentArticle, True)
                End If

                'Retrieve the new activity log.
                txtActivityLog.Text = DecodeString(KbManagementResponse.ReturnObject2)

                'Do we need to update this listview item.
                If modForms.frmMain.CurrentFolderType = TheFolderType.KnowledgeBase Then
                    ' Refreshes the article's row in the main list only when the knowledge base
                    ' folder is showing.
                    modForms.frmMain.EditKbArticleToListView(CType(CurrentArticle.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames()), Object()))
                End If

            Else
                MessageBox.Show(KbManagementResponse.ToErrorMessage(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim frm As New frmSecurityDialog
            frm.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the tab was disposed and removed, and False when the user cancels the save
    ''' prompt.
    ''' </summary>
    Public Function Close() As Boolean

        'Save the current focus.
        Try
            Dim objDockContainer As TD.SandDock.ControlLayoutSystem = CType(rightSandDock.LayoutSystem.LayoutSystems(0), TD.SandDock.ControlLayoutSystem)
            ' Stores the selected pane index under this control's Name for GenerateTabImage; any
            ' failure is ignored so closing continues.
            Settings(Name) = objDockContainer.Controls.IndexOf(objDockContainer.SelectedControl)
        Catch ex As Exception

        End Try

        Const YesAction As Boolean = True
        ' YesAction is simply True, so the second case is the branch where nothing is unsaved and
        ' the tab closes without a prompt.
        Select Case CurrentChangesSaved

            Case False

                'Changes have been made.
                Select Case MessageBox.Show("Would you like to save changes made to this knowledge base article?", Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

                    'Generate yes action.
                    Case DialogResult.Yes
                        ' Add or Edit saves, then Close runs again. If the save was accepted,
                        ' CurrentChangesSaved is True and the tab is removed. Otherwise the save
                        ' prompt appears again.
                        If CurrentMode = TheCurrentMode.Add Then
                            Add()
                        Else
                            Edit()
                        End If
                        Close()

                        'Generate no action.
                    Case DialogResult.No

                        ' The flag is set before disposal so no later check sees unsaved changes
                        ' for a tab the user chose to discard.
                        CurrentChangesSaved = True

                        'Remove the current tab.
                        Me.Dispose()
                        modForms.frmMain.CenterDocumentContainer.RemoveDocument(CurrentTabPage)
                        Return True

                        'Generate cancel.
                    Case DialogResult.Cancel
                        Return False

                End Select

            ' Disposing raises the Disposed handler, which detaches the child control events
            ' before the tab is removed.
            Case YesAction

                'Remove the current tab.
                Me.Dispose()
                modForms.frmMain.CenterDocumentContainer.RemoveDocument(CurrentTabPage)
                Return True

        End Select

    End Function

    ''' <summary>
    ''' Rebuilds the combo box with a blank first entry, so no category can be chosen; for Items
    ''' {"Network","Hardware"} the list becomes "", "Network", "Hardware". A Nothing array leaves
    ''' only the blank, and any failure while adding is swallowed, keeping the entries already
    ''' added.
    ''' </summary>
    Public Sub RenderCollectionList(ByVal Items As Object(), ByVal List As ComboBox)

        'Render the collection string.
        List.Items.Clear()
        List.Items.Add("")

        'Render list.
        Try
            If Not Items Is Nothing Then

                Dim Collection As String
                For Each Collection In Items
                    List.Items.Add(Collection)
                Next

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Detaches the four child-control events wired through Handles, so no update events from those
    ''' controls reach a disposed editor.
    ''' </summary>
    Private Sub ctrlArticle_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler LinkedItemsControl.OnLinkUpdateMade, AddressOf LinkedItemsControl_OnLinkUpdateMade
        RemoveHandler LinkedItemsControl.OnSelected, AddressOf LinkedItemsControl_OnSelected
        RemoveHandler FieldControlCollection.OnFieldUpdateMade, AddressOf FieldControlCollection_OnFieldUpdateMade
        RemoveHandler AttachmentsControl.OnAttachmentUpdateMade, AddressOf AttachmentsControl_OnAttachmentUpdateMade
    End Sub

    Private Sub ctrlArticle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fills the category list from the session's knowledge base categories when the control
        ' loads.
        RenderCollectionList(CurrentKbCategories, lstCategories)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'Set the cursor.
        Cursor = Cursors.WaitCursor

        'Ensure that we have a valid summary.
        If txtTitle.Text.Trim.Length > 0 Then

            Select Case CurrentMode

                Case TheCurrentMode.Add
                    Add()

                Case TheCurrentMode.Edit
                    Edit()

            End Select

        Else
            MessageBox.Show("Please specify a title for this knowledge base article.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        'Set the cursor.
        Cursor = Cursors.Default

    End Sub

    Private Sub txtTitle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.TextChanged
        ' These handlers, and the others that set CurrentChangesSaved to False, are what enable OK
        ' and trigger the save prompt in Close.
        CurrentChangesSaved = False
    End Sub

    Private Sub txtKeywords_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKeywords.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtResolution_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResolution.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub btnItemAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemAdd.Click

        'Set the cursor.
        Cursor.Current = Cursors.WaitCursor

        ' On OK the new question and answer are appended, the last index (Count - 1) is selected,
        ' which enables Edit and Remove, and the article is marked unsaved.
        Dim frm As New frmFaqAddEdit
        With frm

            .CurrentMode = TheCurrentMode.Add
            Dim Result As DialogResult = .ShowDialog()

            If Result = DialogResult.OK Then

                'Create the new item.
                lstItems.Items.Add(New MagnoListBoxItem(frm.CurrentQuestion, frm.CurrentAnswer))

                'Select the last item.
                lstItems.SelectedIndex = (lstItems.Items.Count - 1)

                'Set the current changes saved property.
                CurrentChangesSaved = False

            End If

        End With


        'Set the cursor.
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lstItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.DoubleClick
        ' Reuses the edit handler, which does nothing unless exactly one item is selected.
        btnItemEdit_Click(sender, e)
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged

        ' Edit and Remove work on a single item, so they are enabled only when exactly one item is
        ' selected.
        If lstItems.SelectedItems.Count = 1 Then
            btnItemEdit.Enabled = True
            btnItemRemove.Enabled = True
        Else
            btnItemEdit.Enabled = False
            btnItemRemove.Enabled = False
        End If

    End Sub

    Private Sub btnItemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemEdit.Click

        'Set the cursor.
        Cursor.Current = Cursors.WaitCursor

        If lstItems.SelectedItems.Count = 1 Then

            Dim FaqItem As MagnoListBoxItem = lstItems.SelectedItems(0)
            With New frmFaqAddEdit

                .CurrentMode = TheCurrentMode.Edit
                .CurrentQuestion = FaqItem.Text
                .CurrentAnswer = FaqItem.Tag

                Dim Result As DialogResult = .ShowDialog()

                If Result = DialogResult.OK Then

                    'Update the item.
                    FaqItem.Text = .CurrentQuestion
                    ' The existing item object is changed in place instead of being replaced, so
                    ' the list box is refreshed to redraw its text.
                    FaqItem.Tag = .CurrentAnswer

                    'Refresh the listbox.
                    lstItems.Refresh()

                    'Set the current changes saved property.
                    CurrentChangesSaved = False

                End If

            End With

        End If

        'Set the cursor.
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnItemRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemRemove.Click

        'Set the cursor.
        Cursor.Current = Cursors.WaitCursor

        If lstItems.SelectedItems.Count = 1 Then

            ' Removal needs confirmation; declining leaves the list and the saved flag unchanged.
            Dim Result As DialogResult = MessageBox.Show("Are you sure you'd like to remove the selected item?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result = DialogResult.Yes Then

                'Remove the item.
                lstItems.Items.Remove(lstItems.SelectedItem)

                'Set the current changes saved property.
                CurrentChangesSaved = False

            End If

        End If

        'Set the current cursor.
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Cursor.Current = Cursors.WaitCursor
        Close()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCategory.Click

        'Set the cursor.
        Cursor.Current = Cursors.WaitCursor

        'Gather information about the collection.
        Dim frm As New frmCollectionManagement
        ' Opens collection management for knowledge base categories; on OK the list is rebuilt
        ' from the returned collection and its selected item is reselected.
        frm.CurrentMode = TheObjectType.KnowledgeBaseCategory

        Dim Result As DialogResult = frm.ShowDialog()
        If Result = DialogResult.OK Then
            RenderCollectionList(frm.CurrentCollection, lstCategories)
            lstCategories.SelectedItem = frm.CurrentSelectedItem
        End If

        'Set the cursor.
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lstCategories_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCategories.SelectedIndexChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' Only an article that has an ID can be previewed, so Add mode shows a notice instead.
        If CurrentMode = TheCurrentMode.Edit Then
            ' Opens the default browser at the web client on the current host, using the port from
            ' Server_GetWebClientPort and this article's ID as the KBID query value.
            System.Diagnostics.Process.Start("http://" & CurrentHost & ":" & Server_GetWebClientPort() & "/Home.aspx?CurrentPage=7&KBID=" & CurrentKBID)
        Else
            MessageBox.Show("You must first add the knowledge base article.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub FieldControlCollection_OnFieldUpdateMade() Handles FieldControlCollection.OnFieldUpdateMade
        CurrentChangesSaved = False
    End Sub

    Private Sub AttachmentsControl_OnAttachmentUpdateMade() Handles AttachmentsControl.OnAttachmentUpdateMade
        CurrentChangesSaved = False
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Cursor.Current = Cursors.WaitCursor

        ' Builds an object report for the in-memory CurrentArticle, so unsaved edits in the form
        ' are not included unless GenerateArticle ran first.
        If btnPrint.Enabled Then

            'Generate the report.
            Dim frm As New frmReportWizardGenerator
            frm.CurrentReportType = frmReportWizardGenerator.ReportType.ObjectReport
            frm.CurrentReportObjectParent = CurrentArticle
            frm.ShowDialog()

        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub LinkedItemsControl_OnSelected(ByVal Mode As QuickSearchDialog.TheCurrentMode, ByVal ObjectType As TheObjectType, ByVal Identifier As Integer) Handles LinkedItemsControl.OnSelected

        Try

            Select Case Mode

                Case QuickSearchDialog.TheCurrentMode.Link

                    'Retrieve the selected item information.
                    Dim ManagementResponse As Response = ObjectManagement.Objects_RetrieveObject(New Fields.Field("Identifier", Identifier), ObjectType)

                    'Check the response.
                    If ManagementResponse.Response = TheRequestResponse.[True] Then

                        'Add the object to the relationship container.
                        Dim ObjectParent As ObjectParent = ManagementResponse.ReturnObject
                        ' Link mode retrieves the chosen object by its Identifier field and
                        ' appends its related-item form; reassigning LinkCollection then makes the
                        ' links control show the updated collection.
                        CurrentArticle.RelatedItems.Add(ObjectParent.GenerateRelatedItem)

                        Me.LinkedItemsControl.LinkCollection = CurrentArticle.RelatedItems

                    Else
                        MessageBox.Show(ManagementResponse.ToErrorMessage(), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If


                Case QuickSearchDialog.TheCurrentMode.Open
                    ' Open mode hands the type and identifier to the main form instead of linking
                    ' them.
                    modForms.frmMain.Item_Open(ObjectType, Identifier)

            End Select

        Catch ex As Exception
            ' Any exception from retrieval or opening produces this one generic message, and the
            ' article is left unchanged.
            MessageBox.Show("An error occurred while accessing the remote item.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Link changes reported by the links control mark the article unsaved, which enables OK.
    ''' </summary>
    Private Sub LinkedItemsControl_OnLinkUpdateMade() Handles LinkedItemsControl.OnLinkUpdateMade
        CurrentChangesSaved = False
    End Sub

End Class
