' Holds the properties, display and lifecycle logic of a user control that creates or edits one
' work order inside a dock tab. A constructor picks the mode: Add starts from a blank WorkOrder,
' and Edit stores an existing ID. Each constructor also applies the user's security policy.
' RetrieveWorkOrder then fetches the record on a worker thread and hands the result back through
' Invoke, either to RenderWorkOrder, which fills the fields, or to RenderError. RenderWorkOrder
' also clears CurrentIsLoading, so later edits can set CurrentChangesSaved. That flag drives the
' Save button and menu, and Close reads it to decide whether to ask about saving before the tab is
' removed.
Imports FendeTix.DranoTro, FendeTix.DranoTro.Components, FendeTix.DranoTro.Forms, FendeTix.DranoTro.Settings
Imports System.Threading

Partial Public Class ctrlWorkOrder
    Inherits System.Windows.Forms.UserControl

#Region "  Code  "
    ''' <summary>
    ''' Sets the tab icon from the work order object type at Medium priority, whatever the record's
    ''' own priority is. It then reselects the right dock pane whose index Close stored under this
    ''' control's Name. Any exception, such as a missing setting or a bad index, is caught so the
    ''' tab still opens.
    ''' </summary>
    Public Sub GenerateTabImage()
        CurrentTabPage.TabImage = ImageContainerDranoTro.GetImageFromObjectType(TheObjectType.WorkOrder, TheWorkOrderPriority.Medium)

        Try
            ' The cast expects the first layout system of the right dock to be a
            ' ControlLayoutSystem; if it is not, the cast throws and the pane is simply not
            ' restored.
            Dim ControlLayout As TD.SandDock.ControlLayoutSystem = CType(rightSandDock2.LayoutSystem.LayoutSystems(0), TD.SandDock.ControlLayoutSystem)

            ' The stored value is the index Close writes from Controls.IndexOf(SelectedControl),
            ' so the pane that was active when the last work order closed becomes active again.
            ControlLayout.SelectedControl = ControlLayout.Controls(dtFunctions.Settings(Name))
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Constructor for a new work order: Add mode, ID 0, an empty WorkOrder, and the creation date
    ''' set to now. The session user and that user's security policy are used.
    ''' </summary>
    Public Sub New(ByVal TabPage As TD.SandDock.DockControl)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.DoubleBuffered = True
        ' pnlStat fills the control as a status overlay; this constructor hides it at the end
        ' because nothing needs to load.
        pnlStat.Dock = DockStyle.Fill

        ' Add any initialization after the InitializeComponent() call.
        CurrentTabPage = TabPage
        CurrentWorkOrder = New WorkOrder
        CurrentWorkOrderID = 0
        ' Now is turned into text by implicit conversion, so the date format follows the current
        ' culture.
        txtDateCreated.Text = Now
        ' Setting CurrentMode also changes the OK button caption, here to "C&reate".
        CurrentMode = TheCurrentMode.Add
        CurrentUser = Management.CurrentSession.CurrentUser
        CurrentSecurityPolicy = Management.CurrentSession.CurrentUser.User_SecurityRestrictions
        ' RenderSecurityPolicy reads CurrentSecurityPolicy, so the policy must be assigned first.
        RenderSecurityPolicy()
        GenerateTabImage()

        ' New records made from any of the five work order folders go into the fixed "\Work
        ' Orders" directory; from any other folder they take the main form's current directory.
        Select Case modForms.frmMain.CurrentFolderType
            Case TheFolderType.WorkOrder_Assigned, TheFolderType.WorkOrder_Unassigned, TheFolderType.WorkOrder_Overdue, TheFolderType.WorkOrder_Completed, TheFolderType.WorkOrder_Open
                txtDirectory.Text = "\Work Orders"
            Case Else
                txtDirectory.Text = modForms.frmMain.CurrentDirectory
        End Select

        pnlStat.Visible = False

        If modForms.frmMain.IsOperating = True Then

        End If

        ' Default font for the problem description editor, set after InitializeComponent so that
        ' designer settings cannot replace it.
        txtProblemDescription.DefaultFontInfo = New Font("Tahoma", 8.5, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Edit constructor for an existing record. It only stores the ID and the session user; the
    ''' data is loaded later by RetrieveWorkOrder. pnlStat stays visible until RenderWorkOrder hides
    ''' it.
    ''' </summary>
    Public Sub New(ByVal TabPage As TD.SandDock.DockControl, ByVal WorkOrderID As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.DoubleBuffered = True
        pnlStat.Dock = DockStyle.Fill

        ' Add any initialization after the InitializeComponent() call.
        CurrentMode = TheCurrentMode.Edit
        CurrentTabPage = TabPage
        CurrentSecurityPolicy = Management.CurrentSession.CurrentUser.User_SecurityRestrictions
        RenderSecurityPolicy()

        GenerateTabImage()
        CurrentUser = Management.CurrentSession.CurrentUser
        CurrentWorkOrderID = WorkOrderID

        If modForms.frmMain.IsOperating = True Then

        End If

        txtProblemDescription.DefaultFontInfo = New Font("Tahoma", 8.5, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Same as the edit constructor, but the given User supplies the security policy and, through
    ''' CurrentUser, the credentials that RetrieveWorkOrder_Thread sends.
    ''' </summary>
    Public Sub New(ByVal TabPage As TD.SandDock.DockControl, ByVal WorkOrderID As Integer, ByVal User As User)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.DoubleBuffered = True
        pnlStat.Dock = DockStyle.Fill
        ' These styles, together with DoubleBuffered, make the control paint itself off-screen
        ' inside WM_PAINT only, which cuts flicker while many fields redraw.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' Add any initialization after the InitializeComponent() call.
        CurrentMode = TheCurrentMode.Edit
        CurrentTabPage = TabPage
        CurrentSecurityPolicy = User.User_SecurityRestrictions
        RenderSecurityPolicy()

        GenerateTabImage()
        CurrentUser = User
        CurrentWorkOrderID = WorkOrderID

        txtProblemDescription.DefaultFontInfo = New Font("Tahoma", 8.5, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Attachment list for this control; it starts empty and the property can replace it as a
    ''' whole.
    ''' </summary>
    Private xWorkOrderAttachments As New ArrayList
    Private WithEvents xCurrentDateTextBox As TextBox
    Public Property WorkOrderAttachments() As ArrayList
        Get
            Return xWorkOrderAttachments
        End Get
        Set(ByVal value As ArrayList)
            xWorkOrderAttachments = value
        End Set
    End Property

    ''' <summary>
    ''' Adds one note row to lstItems and keeps the note itself in the item. The text is task,
    ''' "|Hours: (", the hours, ")  on ", and the long date; for example, task "Replace fan" with
    ''' hours "2" gives "Replace fan|Hours: (2)  on " plus the date. Hours that are not numeric,
    ''' such as an empty string, show as "None".
    ''' </summary>
    Public Sub AddItemToListView(ByVal WorkOrderNote As WorkOrderNote)
        Dim WorkOrderHours As String = "None"
        If IsNumeric(WorkOrderNote.Item_Hours) Then WorkOrderHours = WorkOrderNote.Item_Hours
        Dim myString As String = WorkOrderNote.Item_Task & "|Hours: (" & WorkOrderHours & ")  on " & FormatDateTime(WorkOrderNote.Item_Date, DateFormat.LongDate)

        lstItems.Items.Add(New MagnoListBoxItem(myString, WorkOrderNote))
        ' Marks the record as changed; while CurrentIsLoading is True the setter ignores this, so
        ' notes added by RenderWorkOrder do not count as edits.
        CurrentChangesSaved = False
        lstItems.Refresh()
    End Sub

    ''' <summary>
    ''' Rewrites an existing row in place with the same text format as AddItemToListView, so edited
    ''' and newly added rows look alike.
    ''' </summary>
    Public Sub EditItemToListView(ByVal MagnoListBoxItem As MagnoListBoxItem, ByVal WorkOrderNote As WorkOrderNote)
        Dim WorkOrderHours As String = "None"
        If IsNumeric(WorkOrderNote.Item_Hours) Then WorkOrderHours = WorkOrderNote.Item_Hours
        Dim myString As String = WorkOrderNote.Item_Task & "|Hours: (" & WorkOrderHours & ")  on " & FormatDateTime(WorkOrderNote.Item_Date, DateFormat.LongDate)

        MagnoListBoxItem.Tag = WorkOrderNote
        MagnoListBoxItem.Text = myString

        CurrentChangesSaved = False
        lstItems.Refresh()


    End Sub

    ''' <summary>
    ''' Besides storing the mode, the setter relabels btnOK: "C&amp;reate" in Add mode and
    ''' "&amp;Save" in Edit mode. Any other value leaves the caption unchanged.
    ''' </summary>
    Public Property CurrentMode() As TheCurrentMode
        Get
            Return xCurrentMode

        End Get
        Set(ByVal Value As TheCurrentMode)
            xCurrentMode = Value
            Select Case Value
                Case TheCurrentMode.Add

                    btnOK.Text = "C&reate"

                Case TheCurrentMode.Edit

                    btnOK.Text = "&Save"

            End Select

        End Set

    End Property

    Private xCurrentCurrentChangesSaved As Boolean = True
    ''' <summary>
    ''' Unsaved-changes flag. Buttons and menus only follow it in Edit mode, and only once a summary
    ''' and a priority exist. For example, in Edit mode with summary "Printer", priority index 1 and
    ''' the value False, btnOK and mnuSave are enabled and mnuSaveAs stays disabled. In Add mode
    ''' only the flag itself is stored.
    ''' </summary>
    Public Property CurrentChangesSaved() As Boolean
        Get
            Return xCurrentCurrentChangesSaved
        End Get
        Set(ByVal Value As Boolean)
            ' While loading, even the flag is not stored, so it keeps its earlier value, which
            ' starts as True.
            If CurrentIsLoading = True Then Exit Property
            xCurrentCurrentChangesSaved = Value
            If txtSummary.Text.Trim.Length > 0 And lstPriority.SelectedIndex > -1 Then
                If CurrentMode = TheCurrentMode.Edit Then
                    Select Case Value
                        Case True

                            modForms.frmMain.mnuSave.Enabled = False
                            modForms.frmMain.mnuSaveAs.Enabled = False
                            btnOK.Enabled = False

                        Case False

                            btnOK.Enabled = True
                            modForms.frmMain.mnuSave.Enabled = True
                            modForms.frmMain.mnuSaveAs.Enabled = False

                    End Select
                End If
            End If
        End Set
    End Property

    Public Property CurrentWorkOrder() As WorkOrder
        Get
            Return xCurrentWorkOrder
        End Get
        Set(ByVal Value As WorkOrder)
            xCurrentWorkOrder = Value
        End Set
    End Property

    Public Property CurrentWorkOrderID() As Integer
        Get

            Return xCurrentWorkOrderID
        End Get
        Set(ByVal Value As Integer)
            xCurrentWorkOrderID = Value
        End Set
    End Property

    Public Property CurrentTabPage() As TD.SandDock.DockControl
        Get
            Return xCurrentTabPage
        End Get
        Set(ByVal Value As TD.SandDock.DockControl)
            xCurrentTabPage = Value
        End Set
    End Property

    Public Property CurrentUser() As User
        Get
            Return xCurrentUser
        End Get
        Set(ByVal Value As User)
            xCurrentUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts True so that filling in fields during setup does not count as a change;
    ''' RenderWorkOrder sets it to False once the record is shown.
    ''' </summary>
    Private xCurrentIsLoading As Boolean = True
    Public Property CurrentIsLoading() As Boolean
        Get
            Return xCurrentIsLoading
        End Get
        Set(ByVal Value As Boolean)
            xCurrentIsLoading = Value
        End Set
    End Property

    Public Property CurrentDateTextBox() As TextBox
        Get
            Return xCurrentDateTextBox
        End Get
        Set(ByVal value As TextBox)
            xCurrentDateTextBox = value
        End Set
    End Property

    Private WithEvents xCurrentRender As New TD.SandDock.Rendering.Office2003Renderer
    Private WithEvents xCurrentSecurityPolicy As UserSecurityPolicy

    Public Property CurrentSecurityPolicy() As UserSecurityPolicy
        Get
            Return xCurrentSecurityPolicy
        End Get
        Set(ByVal Value As UserSecurityPolicy)
            xCurrentSecurityPolicy = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the asset list from the work order, one entry per asset, with the asset identifier
    ''' in Tag. CalculateLayout runs once after all items are added.
    ''' </summary>
    Public Sub RenderAssets()
        lstAssets.Items.Clear()
        For Each WoAsset As WorkOrderAsset In CurrentWorkOrder.WoAssetInformation
            Dim Assets_Name As New DraderelBoxSubItem(WoAsset.Asset_Name)
            Assets_Name.Tag = WoAsset.Asset_Identifier
            lstAssets.Items.Add(Assets_Name)

        Next
        lstAssets.CalculateLayout()
    End Sub

    ''' <summary>
    ''' Fills the main form's shared side panel from this work order. Every open work order draws
    ''' into the same panel, so each list is cleared before it is refilled.
    ''' </summary>
    Public Sub RenderSidePanel()
        modForms.frmMain.pnlFenraNor.lstTechnicians.Items.Clear()
        For Each WoTechnician As WorkOrderTechnician In CurrentWorkOrder.WoTechnician
            Dim Technicians_Name As New DraderelBoxSubItem(WoTechnician.Name)
            modForms.frmMain.pnlFenraNor.lstTechnicians.Items.Add(Technicians_Name)

        Next
        modForms.frmMain.pnlFenraNor.lstTechnicians.Reset()

        modForms.frmMain.pnlFenraNor.lstSupportRepresentative.Items.Clear()
        ' An empty representative name leaves the list empty rather than adding a blank entry.
        If Not CurrentWorkOrder.WoSupportRepresentative = "" Then
            modForms.frmMain.pnlFenraNor.lstSupportRepresentative.Items.Add(New DraderelBoxSubItem(CurrentWorkOrder.WoSupportRepresentative))
        End If
        modForms.frmMain.pnlFenraNor.lstSupportRepresentative.Reset()

        modForms.frmMain.pnlFenraNor.lstRequester.Items.Clear()
        If Not CurrentWorkOrder.WoRequester = "" Then
            modForms.frmMain.pnlFenraNor.lstRequester.Items.Add(New DraderelBoxSubItem(CurrentWorkOrder.WoRequester))
        End If
        modForms.frmMain.pnlFenraNor.lstRequester.Reset()

        ' The exclusion box is only checked when the related item "Automation_Exclude" holds
        ' exactly the text "True"; any other value unchecks it.
        If CurrentWorkOrder.RelatedItems("Automation_Exclude") = "True" Then
            modForms.frmMain.pnlFenraNor.chkWorkOrderExcludeAutomation.Checked = True
        Else
            modForms.frmMain.pnlFenraNor.chkWorkOrderExcludeAutomation.Checked = False
        End If

        modForms.frmMain.pnlFenraNor.chkApproved.Checked = CurrentWorkOrder.WoApproved

        ' A department is only selected when the list has items and contains the stored value. For
        ' example, a stored "Finance" that is not in the list clears the selection to -1 instead
        ' of keeping the last work order's choice.
        If modForms.frmMain.pnlFenraNor.lstDepartment.Items.Count > 0 Then
            If Not CurrentWorkOrder.WoDepartment = Nothing Then
                If modForms.frmMain.pnlFenraNor.lstDepartment.Items.IndexOf(CurrentWorkOrder.WoDepartment) > -1 Then
                    modForms.frmMain.pnlFenraNor.lstDepartment.SelectedItem = CurrentWorkOrder.WoDepartment
                Else
                    modForms.frmMain.pnlFenraNor.lstDepartment.SelectedIndex = -1
                End If
            Else
                modForms.frmMain.pnlFenraNor.lstDepartment.SelectedIndex = -1
            End If
        End If

        If modForms.frmMain.pnlFenraNor.lstLocation.Items.Count > 0 Then
            If Not CurrentWorkOrder.WoLocation = Nothing Then
                If modForms.frmMain.pnlFenraNor.lstLocation.Items.IndexOf(CurrentWorkOrder.WoLocation) > -1 Then
                    modForms.frmMain.pnlFenraNor.lstLocation.SelectedItem = CurrentWorkOrder.WoLocation
                Else
                    modForms.frmMain.pnlFenraNor.lstLocation.SelectedIndex = -1
                End If
            Else
                modForms.frmMain.pnlFenraNor.lstLocation.SelectedIndex = -1
            End If
        End If

        modForms.frmMain.pnlFenraNor.txtCompany.Items.Clear()
        If Not CurrentWorkOrder.WoCompany = "" Then
            modForms.frmMain.pnlFenraNor.txtCompany.Items.Add(New DraderelBoxSubItem(CurrentWorkOrder.WoCompany))
        End If
        modForms.frmMain.pnlFenraNor.lstRequester.Reset()

        ' The policy is applied again after filling, so the restrictions cover the panel's new
        ' contents.
        RenderSecurityPolicy()

    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke from RetrieveWorkOrder_Thread. It copies every field
    ''' into the controls, loads the sub-controls and notes, and records the item in the recent
    ''' list. Only then does it end loading and mark the record as saved.
    ''' </summary>
    Public Sub RenderWorkOrder()
        If Not CurrentWorkOrder Is Nothing Then
            With CurrentWorkOrder
                If UseDocumentTitlesForTabs = True Then Parent.Text = ObjectParent.GenerateCaption(CurrentWorkOrder, True)
                txtSummary.Text = .WoSummary
                lstStatus.SelectedItem = .WoStatus
                txtDateAssigned.Text = .WoDateAssigned
                txtDateDue.Text = .WoDateDue
                lstCategories.SelectedItem = .WoCategory
                txtDateCreated.Text = .DateCreated
                ' Description, resolution and activity log are stored encoded and go through
                ' DecodeString before they are shown.
                txtProblemDescription.Text = DecodeString(.WoProblemDescription)
                txtDateCompleted.Text = .WoDateCompleted
                txtHours.Text = .WoHours
                ' The charge goes through FormatDataBaseText and is then shown in currency format.
                txtCharge.Text = Format(FormatDataBaseText(.WoCharge, False), "currency")
                txtResolutionDescription.Text = DecodeString(.WoProblemResolution)
                txtActivityLog.Text = DecodeString(.ActivityLog)
                pnlJobInformation.Enabled = True
                Enabled = True
                ' Priority is stored as the list index, so the order of lstPriority items must
                ' match the stored values.
                lstPriority.SelectedIndex = .WoPriority
                txtDirectory.Text = .Path
                RenderAssets()
                ' The side panel is redrawn only when its technicians list is tagged with this
                ' control, so a background tab does not overwrite the panel of the work order in
                ' focus.
                If modForms.frmMain.pnlFenraNor.lstTechnicians.Tag IsNot Nothing Then
                    If modForms.frmMain.pnlFenraNor.lstTechnicians.Tag Is Me Then
                        RenderSidePanel()
                    End If
                End If
                WorkOrderCallLog.RenderCallLog(.WoCallLog)
                WorkOrderCorrespondence.RenderCorrespondence(Me)
                FieldControlCollection.CurrentUserDefinedFieldCollection = CurrentWorkOrder.UserDefinedFields
                AttachmentsControl.AttachmentCollection = CurrentWorkOrder.Attachments
                LinkedItemsControl.LinkCollection = CurrentWorkOrder.RelatedItems

                'Render Items
                For Each WorkOrderNote As WorkOrderNote In .WoItems
                    ' Notes are added while CurrentIsLoading is still True, so their
                    ' CurrentChangesSaved = False calls have no effect.
                    AddItemToListView(WorkOrderNote)
                Next

                ' Adds this work order to the recent items by ID and summary, then rebuilds the
                ' recent work orders menu.
                Dim Favorite As New Management.Favorites.Favorite
                Favorite.ItemID = CurrentWorkOrderID
                Favorite.ItemCaption = CurrentWorkOrder.WoSummary
                Management.RecentItems.RecentItems_Add(Favorite)
                Management.RecentItems.RecentItems_Populate(modForms.frmMain.mnuRecentWorkOrders)

                ' Loading must end first; otherwise the setter below would return early and Save
                ' would not be disabled.
                CurrentIsLoading = False
                CurrentChangesSaved = True
                btnPrint.Enabled = True
                ' Lets pending paint messages run so the filled form appears before the overlay is
                ' hidden.
                Application.DoEvents()
            End With

            btnClose.Enabled = True
            pnlStat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Gives the same policy object to this control's renderer, to the side panel's renderer and to
    ''' the field collection's renderer. It then refreshes the first two.
    ''' </summary>
    Public Sub RenderSecurityPolicy()
        CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentSecurityPolicy
        modForms.frmMain.pnlFenraNor.CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentSecurityPolicy
        FieldControlCollection.CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentSecurityPolicy
        CurrentPolicyRenderer.Refresh()
        modForms.frmMain.pnlFenraNor.CurrentPolicyRenderer.Refresh()
    End Sub

    ''' <summary>
    ''' Rebuilds the status list from the session and skips Nothing entries. An exception partway
    ''' through is caught and leaves the list with whatever was added up to that point.
    ''' </summary>
    Public Sub RenderUserDefinedStatuses()
        Try
            lstStatus.Items.Clear()
            For Each Status As String In Management.CurrentSession.CurrentWorkOrderStatuses
                If Not Status Is Nothing Then
                    lstStatus.Items.Add(Status)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Index 0 is the blank "no category" entry and index 1 is "&lt;Create New Category&gt;", so
    ''' session categories start at index 2.
    ''' </summary>
    Public Sub RenderUserDefinedCategories()
        Try
            lstCategories.Items.Clear()
            lstCategories.Items.Add("")
            lstCategories.Items.Add("<Create New Category>")

            For Each Status As String In Management.CurrentSession.CurrentWorkOrderCategories
                lstCategories.Items.Add(Status)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A work order counts as filled out when the summary is not blank, a priority is chosen and
    ''' CheckDatesAndCurrency(True) succeeds. The date check only runs after the first two pass. An
    ''' exception here returns True.
    ''' </summary>
    Public Function IsWorkOrderFilledOut() As Boolean
        Try
            If txtSummary.Text.Trim.Length > 0 And lstPriority.SelectedIndex > -1 AndAlso CheckDatesAndCurrency(True) = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Disables Print and OK until the load ends. RenderWorkOrder enables Print again, and OK
    ''' follows CurrentChangesSaved. The fetch then runs on a new thread so the UI stays responsive.
    ''' </summary>
    Public Sub RetrieveWorkOrder()
        btnPrint.Enabled = False
        btnOK.Enabled = False

        Dim newThread As New Threading.Thread(AddressOf RetrieveWorkOrder_Thread)
        newThread.Start()
    End Sub

    ''' <summary>
    ''' Worker-thread body. It asks WorkOrderManagement for the record with the current user's
    ''' credentials and never touches controls directly; results go through Invoke. MainFormClosed
    ''' is checked before each Invoke so that nothing is marshalled to a main form that has closed.
    ''' </summary>
    Public Sub RetrieveWorkOrder_Thread()
        Try
            If MainFormClosed = False Then
                Dim RetrievedResponse As Response = WorkOrderManagement.WorkOrder_Retrieve(CurrentUser.User_Name, CurrentUser.User_Password, CurrentWorkOrderID)
                If RetrievedResponse.Response = TheRequestResponse.[True] Then
                    CurrentWorkOrder = CType(RetrievedResponse.ReturnObject, WorkOrder)
                    If Not CurrentWorkOrder Is Nothing Then
                        If MainFormClosed = False Then Invoke(New RenderWorkOrder_Delegate(AddressOf RenderWorkOrder))
                    Else
                        ' A successful response with no WorkOrder object still goes to
                        ' RenderError, passing the response value as it is.
                        If MainFormClosed = False Then Invoke(New RenderError_Delegate(AddressOf RenderError), RetrievedResponse.Response)
                    End If
                Else
                    If MainFormClosed = False Then Invoke(New RenderError_Delegate(AddressOf RenderError), RetrievedResponse.Response)
                End If
            End If
        Catch ex As Exception
            ' Any exception during the fetch or the cast is reported as Unknown.
            If MainFormClosed = False Then Invoke(New RenderError_Delegate(AddressOf RenderError), TheRequestResponse.Unknown)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the side panel lists and selections so that no data from another work order stays on
    ''' show. The error text from ErrorGenerator is shown next to the warning icon.
    ''' </summary>
    Public Sub RenderError(ByVal RequestResponse As TheRequestResponse)
        modForms.frmMain.pnlFenraNor.lstTechnicians.Items.Clear()
        modForms.frmMain.pnlFenraNor.lstRequester.Items.Clear()
        modForms.frmMain.pnlFenraNor.lstDepartment.SelectedIndex = -1
        modForms.frmMain.pnlFenraNor.lstLocation.SelectedIndex = -1

        Select Case RequestResponse
            Case TheRequestResponse.ItemNotFound
                ' A record that no longer exists is removed from the recent items, and the recent
                ' menu is rebuilt.
                Management.RecentItems.RecentItems_RemoveId(CurrentWorkOrderID)
                Management.RecentItems.RecentItems_Populate(modForms.frmMain.mnuRecentWorkOrders)

        End Select

        ' A blank WorkOrder replaces the failed one, so later code that reads CurrentWorkOrder
        ' does not get Nothing.
        CurrentWorkOrder = New WorkOrder

        btnClose.Enabled = True
        lblStat.Text = ErrorGenerator(RequestResponse)
        imgWarning.Visible = True
        ' CurrentIsLoading is still True at this point, because only RenderWorkOrder clears it.
        ' The setter therefore returns early, and the flag keeps its earlier value.
        CurrentChangesSaved = True
    End Sub

    ''' <summary>
    ''' Returns False only when the user cancels the save prompt; every other path removes the tab
    ''' and returns True. The selected dock pane index is stored first, for GenerateTabImage to
    ''' restore.
    ''' </summary>
    Public Function Close() As Boolean
        Try
            Dim ControlLayout As TD.SandDock.ControlLayoutSystem = CType(rightSandDock2.LayoutSystem.LayoutSystems(0), TD.SandDock.ControlLayoutSystem)

            dtFunctions.Settings(Name) = ControlLayout.Controls.IndexOf(ControlLayout.SelectedControl)
        Catch ex As Exception

        End Try

        ' The save prompt only appears in Edit mode, with a summary and a priority set and unsaved
        ' changes; every other case closes at once.
        If CurrentMode = TheCurrentMode.Edit Then
            If txtSummary.Text.Trim.Length > 0 And lstPriority.SelectedIndex > -1 Then
                Select Case CurrentChangesSaved
                    Case False
                        Select Case MessageBox.Show("Would you like to save changes made to work order #" & CurrentWorkOrderID & "?", Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                            Case DialogResult.Yes
                                ' Yes saves through Edit(True, True) before the control is
                                ' disposed and its tab removed.
                                Edit(True, True)
                                Dispose()
                                modForms.frmMain.CenterDocumentContainer.RemoveDocument(xCurrentTabPage)
                                Application.DoEvents()
                            Case DialogResult.No
                                ' No marks the changes as saved before disposal, which also
                                ' disables the Save button and menu.
                                CurrentChangesSaved = True
                                Dispose()
                                modForms.frmMain.CenterDocumentContainer.RemoveDocument(xCurrentTabPage)
                                Application.DoEvents()
                            Case DialogResult.Cancel
                                Return False
                        End Select
                    Case True
                        Dispose()
                        modForms.frmMain.CenterDocumentContainer.RemoveDocument(xCurrentTabPage)
                        Application.DoEvents()
                    Case Else

                End Select
            Else
                Dispose()
                modForms.frmMain.CenterDocumentContainer.RemoveDocument(xCurrentTabPage)
                Application.DoEvents()
            End If
        Else
            Dispose()
            modForms.frmMain.CenterDocumentContainer.RemoveDocument(xCurrentTabPage)
            Application.DoEvents()
        End If

        ' After the tab is gone, the main form redraws its details and records this ID as closed;
        ' in Add mode the ID recorded is 0.
        modForms.frmMain.RenderDetails()
        modForms.frmMain.CurrentClosedWorkOrders.Add(CurrentWorkOrderID)

        Return True
    End Function

    Private xWorkOrderHourlyRate As Double = 0
    Private xTechnicians As New ArrayList
#End Region

End Class
