' Shows the program's folders as a tree in which each node's Tag holds a
' DranoTro.Components.Folder, and turns tree actions (select, rename, drag-and-drop, new, delete,
' properties) into FolderManagement calls. Every server call is addressed by a path that
' GetFolderPath builds from the node's FullPath, so node texts must match the folder names along
' that path. Rename, move and delete change the tree after FolderManagement reports success.
' WindowsList_Properties is the shared list of open property windows that ShowProperties fills and
' that rename and delete look up. The button states set in AfterSelect also decide whether
' ShowProperties does anything.
Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.BaseLibrary
Imports FendeTix.DranoTro.Common

Public Class ctrlFolders

    ''' <summary>
    ''' Open frmFolderProperties windows; each loop over this list casts every entry to
    ''' frmFolderProperties, so nothing else may be added to it.
    ''' </summary>
    Public WindowsList_Properties As New ArrayList

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Treeview Events"

    ''' <summary>
    ''' Enables New, Delete and Properties from the selected node's folder type, and also gives the
    ''' info messages for types that are managed elsewhere.
    ''' </summary>
    Private Sub lstFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFolders.AfterSelect

        If lstFolders.SelectedNode Is Nothing = False Then
            Me.btnFolderNew.Enabled = True

            ' Every node's Tag is expected to be a Folder; a node without one makes the FolderType
            ' read below throw.
            Dim theFolder As DranoTro.Components.Folder = e.Node.Tag
            Select Case theFolder.FolderType
                ' The work-orders root holds folders as a folder does (Delete spares it by path).
                Case TheFolderType.Folder, TheFolderType.WorkOrders
                    Me.btnFolderNew.Enabled = True
                    Me.btnFolderDelete.Enabled = True
                    Me.btnProperties.Enabled = True
                Case TheFolderType.cFolder_Clients
                    Me.btnFolderNew.Enabled = True
                    Me.btnFolderDelete.Enabled = False
                    Me.btnProperties.Enabled = True
                ' These info boxes appear each time such a node is selected, including when a
                ' drag-and-drop selects it as a drop target.
                Case TheFolderType.Asset
                    Me.btnFolderNew.Enabled = False
                    Me.btnFolderDelete.Enabled = False
                    Me.btnProperties.Enabled = True
                    MessageBox.Show("To manage the assets, use the DranoTro Desktop Client.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case TheFolderType.Company
                    Me.btnFolderNew.Enabled = False
                    Me.btnFolderDelete.Enabled = False
                    Me.btnProperties.Enabled = True
                    MessageBox.Show("To manage companies, use the DranoTro Desktop Client.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case TheFolderType.KnowledgeBase
                    Me.btnFolderNew.Enabled = False
                    Me.btnFolderDelete.Enabled = False
                    Me.btnProperties.Enabled = True
                    MessageBox.Show("To manage the knowledge base, use the DranoTro Desktop Client.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The built-in Users folder is never deleted. New Folder stays enabled from above,
                ' and Properties keeps whatever state it had.
                Case TheFolderType.Users
                    Me.btnFolderDelete.Enabled = False
                    ' Switches the hosting main form into spreadsheet mode; if the control is not
                    ' yet sited on a form, the mode change is skipped.
                    Dim f As frmMain = Me.FindForm
                    If f Is Nothing Then Exit Sub
                    f.CurrentMode = TheMainFormCurrentMode.cSpreadsheet
                ' Any other type, for example cOutputQueue, gets all three buttons disabled.
                Case Else
                    Me.btnFolderNew.Enabled = False
                    Me.btnFolderDelete.Enabled = False
                    Me.btnProperties.Enabled = False
            End Select
        Else
            Me.btnFolderNew.Enabled = False
            Me.btnProperties.Enabled = False
            Me.btnFolderDelete.Enabled = False
            Me.btnProperties.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Validates the new label and renames the folder on the server, keeping the node's Tag and any
    ''' open properties window in step with the result.
    ''' </summary>
    Private Sub lstFolders_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles lstFolders.AfterLabelEdit

        Try
            ' A label edit that ends without a change gives Nothing, which VB's string comparison
            ' treats as equal to "", so unchanged and empty edits are both cancelled here.
            If e.Label = "" Then
                e.CancelEdit = True
                lstFolders.SelectedNode = e.Node
                Exit Sub
            ElseIf e.Label.IndexOf("\") > -1 Or e.Label.IndexOf("|") > -1 Then
                e.CancelEdit = True
                lstFolders.SelectedNode = e.Node
                MessageBox.Show("A folder name cannot contain the character(s): ""\"" or ""|"" ", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' During AfterLabelEdit the node still shows its old text, so this is the old path;
            ' for example, renaming "Jobs" under "Work Orders" retrieves "\Work Orders\Jobs".
            Dim theFolder As DranoTro.Components.Folder = FolderManagement.Folder_Retrieve(GetFolderPath(e.Node))
            If theFolder Is Nothing = False Then
                Dim tReply As TheRequestResponse = FolderManagement.Folder_Rename(theFolder, e.Label)
                If tReply = TheRequestResponse.[True] Then
                    For Each object_frmProperties As frmFolderProperties In Me.WindowsList_Properties
                        ' Open windows are matched against the old path, which is why the window
                        ' is updated before the node text changes.
                        If object_frmProperties.CurrentFolder.Path = GetFolderPath(e.Node) Then
                            'update form object, then the node below
                            object_frmProperties.BringToFront()
                            object_frmProperties.CurrentFolder = theFolder
                            object_frmProperties.txtFolderName.Text = theFolder.FolderName
                            object_frmProperties.txtFolderPath.Text = theFolder.Path
                            Exit For
                        End If
                    Next

                    ' The Tag receives the renamed Folder object so that later path lookups and
                    ' type checks use it.
                    e.Node.Tag = theFolder
                    e.Node.Text = theFolder.FolderName
                    Application.DoEvents()

                Else
                    e.CancelEdit = True
                    lstFolders.SelectedNode = e.Node
                    MessageBox.Show(dtFunctions.ErrorGenerator(tReply), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                e.CancelEdit = True
                lstFolders.SelectedNode = e.Node
                MessageBox.Show("Unable to rename selected folder.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If


        Catch ex As Exception
            ' Any exception during the rename reverts the label without a message.
            e.CancelEdit = True
        End Try

    End Sub

    ''' <summary>
    ''' Starts a move drag carrying the TreeNode itself, which DragDrop reads back by its type name.
    ''' </summary>
    Private Sub lstFolders_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstFolders.ItemDrag

        Me.DoDragDrop(e.Item, DragDropEffects.Move)

    End Sub

    Private Sub lstFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragEnter

        ' Every drag over the tree is accepted; the checks happen on drop.
        e.Effect = DragDropEffects.Move

    End Sub

    ''' <summary>
    ''' Moves the dragged folder under the node it is dropped on, after rejecting drops on itself,
    ''' into its own subtree, and into fixed-type folders.
    ''' </summary>
    Private Sub lstFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragDrop

        Try
            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) = True Then
                Dim pt As New Point(e.X, e.Y)
                ' DragEventArgs gives screen coordinates; GetNodeAt needs client coordinates.
                pt = Me.lstFolders.PointToClient(pt)

                ' Dropping on empty space gives Nothing here, so the Equals call below throws and
                ' the Catch ends the drop with nothing changed.
                Dim DestinationNode As TreeNode = Me.lstFolders.GetNodeAt(pt)
                Dim SourceNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)

                ' Selecting the target runs AfterSelect before the move is decided, so the
                ' selection moves even when the drop is refused.
                Me.lstFolders.SelectedNode = DestinationNode

                If DestinationNode.Equals(SourceNode) = False Then
                    ' IsSubNode also returns True for any source that is not a plain Folder, so
                    ' those drops get the sub-folder message.
                    If IsSubNode(SourceNode, DestinationNode) = False Then

                        Dim _parentFolderType As TheFolderType = CType(DestinationNode.Tag, DranoTro.Components.Folder).FolderType
                        Select Case CType(DestinationNode.Tag, DranoTro.Components.Folder).FolderType
                            Case TheFolderType.Asset
                                Dim strMessage As String = "You may not place folders into the Assets folder."
                                MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Case TheFolderType.Company
                                Dim strMessage As String = "You may not place folders into the Companies folder."
                                MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Case TheFolderType.KnowledgeBase
                                Dim strMessage As String = "You may not place folders into the Knowledge Base folder."
                                MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Case TheFolderType.Users
                                Dim strMessage As String = "You may not place folders into the Users folder."
                                MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' Folder, WorkOrders, cFolder_Clients and other unlisted types accept
                            ' dropped folders.
                            Case Else
                                Dim sFolder As DranoTro.Components.Folder = SourceNode.Tag
                                ' Any reply other than True is reported as a name clash, whatever
                                ' its cause.
                                If FolderManagement.Folder_Move(sFolder, GetFolderPath(DestinationNode)) = TheRequestResponse.[True] Then
                                    ' Clone copies the node with its whole subtree, so the moved
                                    ' branch keeps its children before the original is removed.
                                    DestinationNode.Nodes.Add(CType(SourceNode.Clone, TreeNode))
                                    DestinationNode.Expand()
                                    SourceNode.Remove()
                                    SourceNode.Tag = sFolder
                                Else
                                    MessageBox.Show("A folder with the name you specified already exists.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                        End Select

                    Else
                        MessageBox.Show("You may not place a top-level folder into one of its sub-folders.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    End If
                End If
            End If
        Catch ex As Exception
            'Do nothing
        End Try


    End Sub

    ''' <summary>
    ''' Stops in-place renaming for the fixed folder types. Folder and the types not listed, such as
    ''' WorkOrders, stay editable.
    ''' </summary>
    Private Sub lstFolders_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles lstFolders.BeforeLabelEdit

        'Test specific folder types
        Dim itm As DranoTro.Components.Folder = e.Node.Tag

        Select Case itm.FolderType
            Case TheFolderType.Asset
                e.CancelEdit = True
            Case TheFolderType.Company
                e.CancelEdit = True
            Case TheFolderType.KnowledgeBase
                e.CancelEdit = True
            Case TheFolderType.Users
                e.CancelEdit = True
            Case TheFolderType.cFolder_Clients
                e.CancelEdit = True
            Case TheFolderType.cOutputQueue
                e.CancelEdit = True
            Case TheFolderType.Folder
        End Select

    End Sub

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Returns True to block a move. Only Folder-type sources may move, and siblings or root-level
    ''' targets are allowed without searching. Otherwise the target must not be among the source's
    ''' descendants: moving A onto A\B\C finds C in A's subtree and returns True. Any exception
    ''' blocks the move.
    ''' </summary>
    Private Function IsSubNode(ByVal SourceNode As TreeNode, ByVal DestinationNode As TreeNode) As Boolean

        Try
            If CType(SourceNode.Tag, DranoTro.Components.Folder).FolderType = TheFolderType.Folder Then
                If SourceNode.Parent Is DestinationNode.Parent Then
                    Return False
                ElseIf DestinationNode.Parent Is Nothing Then
                    Return False
                Else
                    Dim colSubNodes As ArrayList = Me.GetSubNodeCollection(SourceNode)
                    If colSubNodes.IndexOf(DestinationNode) = -1 Then
                        Return False
                    Else
                        Return True
                    End If

                End If
            Else
                Return True
            End If

        Catch ex As Exception
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Collects every descendant of Node in depth-first pre-order into one list passed ByRef
    ''' through the recursion. For A with children B (child C) and D, the result is [B, C, D]; a
    ''' leaf gives an empty list.
    ''' </summary>
    Public Function GetSubNodeCollection(ByVal Node As TreeNode, Optional ByRef ArrayList As ArrayList = Nothing) As ArrayList

        If ArrayList Is Nothing Then
            ArrayList = New ArrayList
        End If
        For Each subnode As TreeNode In Node.Nodes
            ArrayList.Add(subnode)
            GetSubNodeCollection(subnode, ArrayList)
        Next
        Return ArrayList

    End Function

    ''' <summary>
    ''' With the TreeView's default backslash separator, a node at "Work Orders\Jobs" maps to the
    ''' folder path "\Work Orders\Jobs".
    ''' </summary>
    Public Function GetFolderPath(ByVal SelectedNode As TreeNode) As String
        Return "\" & SelectedNode.FullPath
    End Function

#End Region

#Region "Properties"

    ''' <summary>
    ''' Runs only when the Properties button is enabled, so the folder-type rules in AfterSelect
    ''' also apply here. The folder is fetched again from the server so that a folder deleted
    ''' elsewhere opens no window.
    ''' </summary>
    Public Sub ShowProperties()

        If Me.btnProperties.Enabled = True Then

            'Make sure the folder still exists
            Cursor.Current = Cursors.WaitCursor
            Dim tFolder As DranoTro.Components.Folder = FolderManagement.Folder_Retrieve(Me.GetFolderPath(Me.lstFolders.SelectedNode))
            If tFolder Is Nothing = False Then

                Dim pForm As frmFolderProperties
                Select Case tFolder.FolderType

                    ' The Users folder opens no properties window.
                    Case TheFolderType.Users

                    Case Else

                        For Each object_frmProperties As frmFolderProperties In Me.WindowsList_Properties
                            ' Open windows are matched by object identity with the freshly
                            ' retrieved folder, not by path.
                            If object_frmProperties.CurrentFolder Is tFolder Then
                                object_frmProperties.BringToFront()
                                object_frmProperties.txtFolderName.Text = tFolder.FolderName
                                object_frmProperties.txtFolderPath.Text = tFolder.Path
                                Exit Sub
                            End If
                        Next

                        ' The new window is recorded so rename and delete can find it later
                        ' through the list.
                        pForm = New frmFolderProperties(tFolder, Me.lstFolders.SelectedNode)
                        Me.WindowsList_Properties.Add(pForm)
                        pForm.Show()


                End Select

            End If
            Cursor.Current = Cursors.Default

        End If

    End Sub

#End Region

#Region "New Folder"

    ''' <summary>
    ''' Creates a uniquely named subfolder under the selected folder, adds its node and opens it for
    ''' renaming.
    ''' </summary>
    Public Sub NewFolder()

        Try

            If Me.lstFolders.SelectedNode Is Nothing = False Then
                'Make sure the folder still exists
                Dim tFolder As DranoTro.Components.Folder = CType(Me.lstFolders.SelectedNode.Tag, DranoTro.Components.Folder)
                Dim cFolder As DranoTro.Components.Folder = FolderManagement.Folder_Retrieve(tFolder.Path)
                If cFolder Is Nothing = False Then
                    'Create folder
                    Dim nFolder As New TreeNode
                    Dim iX As Integer = 0
                    ' Probes names until Folder_Retrieve returns Nothing. If "New Folder" and "New
                    ' Folder (1)" both exist, iX reaches 2 and "New Folder (2)" is chosen.
                    Do
                        If iX = 0 Then
                            'first pass
                            Dim t As DranoTro.Components.Folder = FolderManagement.Folder_Retrieve(tFolder.Path & "\New Folder")
                            If t Is Nothing Then
                                nFolder.Text = "New Folder"
                                Exit Do
                            End If
                        Else
                            Dim t As DranoTro.Components.Folder = FolderManagement.Folder_Retrieve(tFolder.Path & "\New Folder (" & iX & ")")
                            If t Is Nothing Then
                                nFolder.Text = "New Folder (" & iX & ")"
                                Exit Do
                            End If
                        End If

                        iX = iX + 1
                    Loop

                    Dim subFolder As DranoTro.Components.Folder = cFolder.CreateSubFolder(nFolder.Text)
                    If subFolder Is Nothing Then
                        nFolder.Remove()
                    Else
                        nFolder.Tag = subFolder
                    End If

                    Me.lstFolders.SelectedNode.Nodes.Add(nFolder)
                    Me.lstFolders.SelectedNode.Expand()
                    ' The rename started here goes through AfterLabelEdit, which looks up the
                    ' folder by the generated name.
                    nFolder.BeginEdit()
                Else
                    MessageBox.Show("The folder could not be created.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End If

            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while creating the folder:" & vbCrLf & vbCrLf & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' The button is disabled while creating, so a second click cannot start another creation
    ''' meanwhile.
    ''' </summary>
    Private Sub btnFolderNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderNew.Click

        Cursor.Current = Cursors.AppStarting
        Me.btnFolderNew.Enabled = False
        Me.NewFolder()
        Me.btnFolderNew.Enabled = True
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds the tree from the server. The buttons stay disabled until a node is selected again,
    ''' because AfterSelect is what re-enables them.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Cursor.Current = Cursors.WaitCursor
        Me.pnlStat.Visible = True
        Me.btnFolderNew.Enabled = False
        Me.btnProperties.Enabled = False
        Me.btnFolderDelete.Enabled = False
        Me.btnProperties.Enabled = False
        Call FolderManagement.Folder_PopulateTreeView(Me.lstFolders.Nodes, Nothing, True, True)
        Me.pnlStat.Visible = False
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes the selected folder on the server, then closes its properties window and removes its
    ''' node.
    ''' </summary>
    Private Sub btnFolderDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderDelete.Click

        Dim selectFolder As DranoTro.Components.Folder
        If Me.lstFolders.SelectedNode Is Nothing = False Then

            selectFolder = Me.lstFolders.SelectedNode.Tag
            ' The Work Orders root is never deleted; the path is compared case-insensitively.
            If selectFolder Is Nothing = False AndAlso selectFolder.Path.ToLower <> "\Work Orders".ToLower Then
                If FolderManagement.Folder_Delete(selectFolder.Path) = TheRequestResponse.[True] Then

                    Dim pNode As TreeNode = Me.lstFolders.SelectedNode.Parent
                    For Each object_frmProperties As frmFolderProperties In Me.WindowsList_Properties
                        ' Windows are matched by node reference, so the window is found even if
                        ' its stored folder object differs from the selected one.
                        If object_frmProperties.CurrentNode Is Me.lstFolders.SelectedNode Then
                            object_frmProperties.Close()
                            Exit For
                        End If
                    Next

                    Me.lstFolders.SelectedNode.Remove()
                    Me.btnFolderDelete.Enabled = False

                End If
            End If

        End If

    End Sub

    Private Sub btnExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpandAll.Click
        Me.lstFolders.ExpandAll()
    End Sub

    Private Sub btnCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollapseAll.Click
        Me.lstFolders.CollapseAll()
    End Sub

    ''' <summary>
    ''' Exceptions from ShowProperties are swallowed, so a failed lookup shows nothing.
    ''' </summary>
    Private Sub btnProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProperties.Click

        Try
            If Me.lstFolders.SelectedNode Is Nothing = False Then
                Me.ShowProperties()
            End If
        Catch ex As Exception

        End Try


    End Sub

#End Region

#Region "Load"

    ''' <summary>
    ''' Builds the 16-pixel image list from the image component; image 0 is the default icon for
    ''' nodes without their own.
    ''' </summary>
    Private Sub ctrlFolders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.imgComponent.imgContainer16.ConvertItemsToImageList(Me.lstImages16, True)
        Me.lstFolders.ImageList = Me.lstImages16
        Me.lstFolders.ImageIndex = 0

    End Sub

#End Region

End Class
