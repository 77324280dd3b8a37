' Folder-picker dialog. The caller sets ReturnDirectory before showing it, and loading fills the
' tree, then expands and selects the node whose path matches. Select writes the chosen node's path
' back into ReturnDirectory and closes with OK. Paths are compared and returned as a backslash
' followed by the node's FullPath.
Imports System.IO

Public Class frmBrowse

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

    ''' <summary>
    ''' Holds a path in the "\"-prefixed form, both as the starting selection and as the result.
    ''' </summary>
    Private xReturnDirectory As String
    Public Property ReturnDirectory() As String
        Get
            Return xReturnDirectory
        End Get
        Set(ByVal value As String)
            xReturnDirectory = value
        End Set
    End Property

    Private Sub frmFolderManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DranoTro.Components.FolderManagement.Folder_PopulateTreeView(lstFolders.Nodes, Nothing, False, True)

        Dim x As Int32
        For x = 0 To lstFolders.GetNodeCount(False) - 1
            ' For example, "\Docs\Work" matches a top-level node only if its FullPath is exactly
            ' "Docs\Work"; otherwise that node's descendants are searched.
            If xReturnDirectory = "\" & lstFolders.Nodes(x).FullPath Then
                lstFolders.Nodes(x).Expand()
                lstFolders.SelectedNode = lstFolders.Nodes(x)
            Else
                SelectNode(xReturnDirectory, lstFolders.Nodes(x))
            End If
        Next

    End Sub

    Public Sub SelectNode(ByVal Path As String, ByVal Node As TreeNode)
        Dim x As Integer
        ' The search never stops early, so every descendant is visited, and if several nodes
        ' match, the last one reached stays selected.
        For x = 0 To Node.GetNodeCount(False) - 1
            If Path = "\" & Node.Nodes(x).FullPath Then
                Node.Nodes(x).Expand()
                lstFolders.SelectedNode = Node.Nodes(x)
            Else
                SelectNode(Path, Node.Nodes(x))
            End If
        Next
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If lstFolders.SelectedNode IsNot Nothing Then

            ' Setting DialogResult closes a modal form; the caller reads ReturnDirectory
            ' afterwards. With no node selected, the click does nothing.
            xReturnDirectory = "\" & lstFolders.SelectedNode.FullPath
            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If

    End Sub

    Private Sub lstFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFolders.AfterSelect
        btnSelect.Enabled = Not lstFolders.SelectedNode Is Nothing
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' ReturnDirectory keeps whatever value it had when the dialog is cancelled.
        Me.Close()
    End Sub
End Class
