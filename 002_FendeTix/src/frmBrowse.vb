' Lets the user pick a folder from a tree and returns it through ReturnDirectory. The caller may
' set ReturnDirectory first; on load the tree is filled, and a recursive search expands and
' selects the node matching that path. Paths are compared and returned as a backslash followed by
' the node's FullPath.
Imports FendeTix.DranoTro.Components.FolderManagement
Imports FendeTix.DranoTro.Components

Public Class frmBrowse

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

    Private xReturnDirectory As String
    Property ReturnDirectory() As String
        Get
            Return xReturnDirectory
        End Get
        Set(ByVal value As String)
            xReturnDirectory = value
        End Set
    End Property

    Private Sub frmFolderManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lstFolders.ImageList = DranoTro.Forms.modForms.frmMain.pnlFolders.lstFolders.ImageList
        Dim count As Integer
        Folder_PopulateTreeView(lstFolders.Nodes, Nothing, False, True)
        ' Each root node is checked first, and only a root that does not match has its descendants
        ' searched, so a matching node's children are skipped. For example, a preset of \Docs\Work
        ' matches the node whose FullPath is Docs\Work.
        For count = 0 To lstFolders.GetNodeCount(False) - 1
            If xReturnDirectory = "\" & lstFolders.Nodes(count).FullPath Then
                lstFolders.Nodes(count).Expand()
                lstFolders.SelectedNode = lstFolders.Nodes(count)
            Else
                SelectNode(xReturnDirectory, lstFolders.Nodes(count))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Visits every branch with no early exit, so if several nodes match, the last one reached
    ''' stays selected.
    ''' </summary>
    Sub SelectNode(ByVal Path As String, ByVal Node As TreeNode)
        Dim count As Integer
        For count = 0 To Node.GetNodeCount(False) - 1
            If Path = "\" & Node.Nodes(count).FullPath Then
                Node.Nodes(count).Expand()
                lstFolders.SelectedNode = Node.Nodes(count)
            Else
                SelectNode(Path, Node.Nodes(count))
            End If
        Next
    End Sub

    ''' <summary>
    ''' With no node selected the click does nothing and the dialog stays open.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If Not lstFolders.SelectedNode Is Nothing Then
            'Just select the directory.
            xReturnDirectory = "\" & lstFolders.SelectedNode.FullPath
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub lstFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFolders.AfterSelect
        btnSelect.Enabled = Not lstFolders.SelectedNode Is Nothing
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
