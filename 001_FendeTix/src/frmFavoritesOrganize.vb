' Lets the user reorganize favorites in a tree view by creating, renaming, dragging and deleting
' folders and favorites. Each tree node carries its model object in Tag, either a
' Folder_OLDVERSION or a Favorite, and each handler changes that object and the node together so
' the tree and the folder model stay in step. The load handler fills the tree and selects its
' first node. Selecting a node enables or disables the buttons, and the buttons and drag events
' call the model operations. NewFolder picks a free name and starts a label edit, and the
' label-edit handlers check any typed name before it reaches the model.
Imports SandDock
Imports System.Web
Imports FendeTix.DranoTro.Management.Favorites
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Forms.modForms
Public Class frmFavoritesOrganize
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Adds a subfolder under the selected folder node, both in the model and in the tree, then
    ''' puts the new node into label editing so the user can rename it at once.
    ''' </summary>
    Public Sub NewFolder()
        Dim tFolder2 As TreeNode
        Dim sCounter As Integer
        Try

            If Not lstFolders.SelectedNode Is Nothing = True Then
                Dim objFolder = CType(lstFolders.SelectedNode.Tag, Folder_OLDVERSION)

                tFolder2 = New TreeNode
                sCounter = 0

                ' Tries "New Folder", then "New Folder (1)", "New Folder (2)" and so on, until
                ' Locate finds no folder with that path. For example, if "New Folder" and "New
                ' Folder (1)" already exist, counters 0 and 1 fail and the loop stops at "New
                ' Folder (2)". The loop has no upper bound and ends only when a free name is
                ' found.
                Do While True
                    If sCounter = 0 Then
                        If Locate(objFolder.GetFolderPath & "\New Folder", FavoritesFolder.Folders) Is Nothing = True Then
                            tFolder2.Text = "New Folder"
                            Exit Do
                        End If
                    Else
                        If Locate(objFolder.GetFolderPath & "\New Folder (" & CStr(sCounter) & ")", FavoritesFolder.Folders) Is Nothing = True Then
                            tFolder2.Text = "New Folder (" & CStr(sCounter) & ")"
                            Exit Do
                        End If
                    End If
                    sCounter = sCounter + 1
                Loop
                Dim sFolder As Folder_OLDVERSION

                sFolder = CType(lstFolders.SelectedNode.Tag, Folder_OLDVERSION)
                If sFolder Is Nothing = False Then
                    Dim nwFolder As Folder_OLDVERSION
                    nwFolder = sFolder.CreateNew(tFolder2.Text, TheFolderType.Folder)
                    ' If CreateNew returns Nothing, the method leaves before anything is added to
                    ' the tree.
                    If nwFolder Is Nothing = True Then
                        tFolder2.Remove()
                        Exit Sub
                    Else
                        tFolder2.Tag = nwFolder
                    End If
                End If

                lstFolders.SelectedNode.Nodes.Add(tFolder2)
                lstFolders.SelectedNode.Expand()
                ' The edit ends in lstFolders_AfterLabelEdit, which checks the typed name against
                ' the new folder's siblings.
                tFolder2.BeginEdit()
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while creating the folder.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the source node may not be dropped on the destination; DragDrop refuses
    ''' folder moves on True. A source whose folder type is not Folder gives True. Siblings, or a
    ''' destination that is a root, give False. Otherwise the source's subtree is searched
    ''' recursively for the destination.
    ''' </summary>
    Private Function IsSubNode(ByVal SourceNode As TreeNode, ByVal DestinationNode As TreeNode) As Boolean
        Try
            Dim Node As TreeNode
            ' A node whose Tag is a Favorite fails this cast, and the Catch then returns True.
            ' DragDrop still lets favorites through because it also checks for Favorite with Or.
            If CType(SourceNode.Tag, Folder_OLDVERSION).FolderType = TheFolderType.Folder = True Then
                If SourceNode.Parent Is DestinationNode.Parent = True Then
                    Return False
                Else
                    If DestinationNode.Parent Is Nothing = True Then
                        Return False
                    End If
                End If
                For Each Node In SourceNode.Nodes
                    If Node Is DestinationNode = True Then
                        Return True
                    Else
                        If TypeOf (Node.Tag) Is Folder_OLDVERSION AndAlso IsSubNode(Node, DestinationNode) = True Then
                            Return True
                        End If
                    End If
                Next
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' Any failure counts as "is a subnode", so an unexpected error blocks the move.
            Return True
        End Try
    End Function

    Private Sub frmFavoritesOrganize_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lstFolders.ImageList = DranoTro.Forms.modForms.frmMain.lstImages16
        Favorites_Populate(Me.lstFolders, True, True)
        ' Assumes the populated tree has at least one node; the first node is selected so the
        ' buttons get their initial state.
        Me.lstFolders.SelectedNode = Me.lstFolders.Nodes.Item(0)
        dtFunctions.SetFormLocation(Me)
    End Sub

    Private Sub lstFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFolders.AfterSelect
        ' New Folder needs only a selection. Rename and Delete also need the node to have a
        ' parent, so a root node can never be renamed or deleted.
        Me.btnNewFolder.Enabled = Not lstFolders.SelectedNode Is Nothing = True
        Me.btnRename.Enabled = Not lstFolders.SelectedNode Is Nothing = True And Not lstFolders.SelectedNode.Parent Is Nothing = True
        Me.btnDelete.Enabled = Not lstFolders.SelectedNode Is Nothing = True And Not lstFolders.SelectedNode.Parent Is Nothing = True

    End Sub

    Private Sub lstFolders_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles lstFolders.AfterLabelEdit
        Try

            If TypeOf (e.Node.Tag) Is Folder_OLDVERSION = True Then
                ' e.Label is Nothing when the user leaves the text unchanged or cancels. VB treats
                ' Nothing as equal to "", so both of those and a truly empty name cancel the edit.
                If e.Label = "" = True Then
                    e.CancelEdit = True
                    Me.lstFolders.SelectedNode = e.Node
                ElseIf e.Label.IndexOf("\") > -1 Or e.Label.IndexOf("|") > -1 Then
                    e.CancelEdit = True
                    Me.lstFolders.SelectedNode = e.Node
                    MessageBox.Show("A folder name cannot contain the character(s): ""\"" or ""|"" ", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Dim objFolder, objFolder2 As Folder_OLDVERSION
                    objFolder = CType(e.Node.Tag, Folder_OLDVERSION)
                    If objFolder.ParentFolder Is Nothing = False Then
                        ' Case-insensitive duplicate check among siblings, skipping the folder
                        ' itself. Renaming "Work" to "WORK" passes, but renaming it to "news"
                        ' fails when a sibling "News" exists.
                        For Each objFolder2 In objFolder.ParentFolder.Folders
                            If objFolder2 IsNot objFolder AndAlso objFolder2.FolderName.ToLower = e.Label.ToLower = True Then
                                e.CancelEdit = True
                                MessageBox.Show("A folder with the name you specified already exists.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub
                            End If
                        Next
                    End If
                    objFolder.FolderName = e.Label
                    e.Node.Tag = objFolder
                    e.Node.Text = objFolder.FolderName
                    ' A name compared with itself is always equal, so every rename that reaches
                    ' this point ends with CancelEdit set.
                    If objFolder.FolderName = objFolder.FolderName = True Then
                        e.CancelEdit = True
                    End If

                End If
            ElseIf TypeOf (e.Node.Tag) Is Favorite = True Then
                If e.Label = "" = True Then
                    e.CancelEdit = True
                    Me.lstFolders.SelectedNode = e.Node
                Else
                    Dim sFav = CType(e.Node.Tag, Favorite)
                    sFav.ItemCaption = e.Label

                    e.Node.Text = e.Label
                End If
            End If
        Catch ex As Exception
            ' Any error while applying a rename cancels the edit without a message.
            e.CancelEdit = True
        End Try
    End Sub

    Private Sub lstFolders_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstFolders.ItemDrag

        Me.DoDragDrop(e.Item, DragDropEffects.Move)

    End Sub

    Private Sub lstFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub lstFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragDrop
        Try

            ' Only a TreeNode can be dropped, which means a node dragged from this tree by
            ' lstFolders_ItemDrag.
            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) = True Then
                Dim ptCursor As Point
                Dim tFolder, tFolder2 As TreeNode
                ptCursor = lstFolders.PointToClient(New Point(e.X, e.Y))
                ' Dropping on empty space gives Nothing here; the Equals call below then throws,
                ' and the empty Catch ends the drop with nothing changed.
                tFolder2 = lstFolders.GetNodeAt(ptCursor)
                tFolder = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
                Me.lstFolders.SelectedNode = tFolder2
                If tFolder2.Equals(tFolder) = False Then
                    ' Or evaluates both sides, so IsSubNode runs even for favorites. The Favorite
                    ' test then lets favorites through whatever IsSubNode returned.
                    If IsSubNode(tFolder, tFolder2) = False Or TypeOf (tFolder.Tag) Is Favorite = True Then
                        If TypeOf (tFolder2.Tag) Is Favorite = False Then
                            If TypeOf (tFolder.Tag) Is Favorite = True Then
                                Dim objFolder, objFolder2 As Folder_OLDVERSION
                                Dim objFav As Favorite
                                objFolder = CType(tFolder2.Tag, Folder_OLDVERSION)
                                ' A favorite is removed from its old parent folder's items before
                                ' being added to the target. The node is then cloned under the
                                ' target, and the original node is removed.
                                If tFolder.Parent Is Nothing = False Then
                                    objFolder2 = CType(tFolder.Parent.Tag, Folder_OLDVERSION)
                                    objFolder2.FolderItems.Remove(tFolder.Tag)
                                End If
                                objFav = CType(tFolder.Tag, Favorite)
                                objFolder.FolderItems.Add(objFav)
                                tFolder2.Nodes.Add(tFolder.Clone)
                                tFolder2.Expand()
                                tFolder.Remove()
                            ElseIf TypeOf (tFolder.Tag) Is Folder_OLDVERSION = True Then
                                Dim objFolder, mtFolder As Folder_OLDVERSION
                                objFolder = CType(tFolder2.Tag, Folder_OLDVERSION)
                                mtFolder = CType(tFolder.Tag, Folder_OLDVERSION)
                                ' Refuses the move if the target already has a subfolder with the
                                ' same name, ignoring case.
                                For Each Fold As Folder_OLDVERSION In objFolder.Folders
                                    If Fold.FolderName.ToLower = mtFolder.FolderName.ToLower = True Then
                                        MessageBox.Show("A folder with the name you specified already exists.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        Exit Sub
                                    End If
                                Next

                                ' The old parent must be read through ParentFolder before that
                                ' field is reassigned on the next line. Otherwise the folder would
                                ' stay listed under its old parent.
                                mtFolder.ParentFolder.Folders.Remove(mtFolder)
                                mtFolder.ParentFolder = objFolder
                                objFolder.Folders.Add(mtFolder)
                                tFolder2.Nodes.Add(tFolder.Clone)
                                tFolder2.Expand()
                                tFolder.Remove()
                            End If
                        Else
                            MessageBox.Show("You may not drag a folder or favorite into another favorite.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    Else
                        MessageBox.Show("You may not place a top-level folder into one of its sub-folders.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstFolders_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles lstFolders.BeforeLabelEdit
        ' Parent being Nothing makes this True, so root nodes can never enter label editing; the
        ' Rename button is disabled for them as well.
        e.CancelEdit = Not e.Node.Parent Is Nothing = False
    End Sub

    Private Sub btnNewFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewFolder.Click
        If btnNewFolder.Enabled = True Then
            NewFolder()
        End If
    End Sub

    ''' <summary>
    ''' Edits and moves change the model objects as they happen, so closing sets OK rather than
    ''' undoing anything.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click
        If btnRename.Enabled = True = True Then
            If Not lstFolders.SelectedNode Is Nothing = True Then
                lstFolders.SelectedNode.BeginEdit()
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If btnDelete.Enabled = True Then
            If Not lstFolders.SelectedNode Is Nothing = True And Not lstFolders.SelectedNode.Parent Is Nothing = True Then
                If TypeOf (lstFolders.SelectedNode.Tag) Is Folder_OLDVERSION = True Then
                    Dim objFolder = CType(lstFolders.SelectedNode.Tag, Folder_OLDVERSION)
                    If objFolder Is Nothing = False Then
                        ' Folders are deleted through Delete(True), and the node is removed only
                        ' when that call reports success, so a failed delete leaves the tree
                        ' unchanged.
                        If objFolder.Delete(True) = True Then
                            lstFolders.SelectedNode.Remove()
                        End If
                    End If
                ElseIf TypeOf (lstFolders.SelectedNode.Tag) Is Favorite = True Then
                    If lstFolders.SelectedNode.Parent Is Nothing = False Then

                        ' Favorites are removed only after a Yes answer; the model entry is taken
                        ' out of the parent folder's items before the node leaves the tree.
                        Dim msgVar = MessageBox.Show("Are you sure you'd like to delete the selected item?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If msgVar = DialogResult.Yes = True Then
                            Dim objFolder = CType(lstFolders.SelectedNode.Parent.Tag, Folder_OLDVERSION)
                            objFolder.FolderItems.Remove(lstFolders.SelectedNode.Tag)
                            lstFolders.SelectedNode.Remove()
                        End If

                    End If
                End If

            End If
        End If

    End Sub

End Class
