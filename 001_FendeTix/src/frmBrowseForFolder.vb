Imports FendeTix.DranoTro.Forms
''' <summary>
''' Lets the user pick one of the server's folders from the main window's folder tree.
''' ReturnDirectory holds the folder to select first, and the chosen one after OK.
''' </summary>
Public Class frmBrowseForFolder
    Inherits ClientDialog

    Friend WithEvents lblMain As New Label
    Friend WithEvents lstFolders As New TreeView
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button
    Public ReturnDirectory As String = ""
    Private xRetrievalMode As TheFolderRetrievalMode

    Public Sub New(ByVal RetrievalMode As TheFolderRetrievalMode)
        MyBase.New()
        xRetrievalMode = RetrievalMode
        Me.Text = "Browse for Folder"
        Me.ClientSize = New Size(320, 360)
        lblMain.Text = "Select a folder."
        lblMain.SetBounds(12, 9, 296, 20)
        lstFolders.SetBounds(12, 32, 296, 286)
        lstFolders.HideSelection = False
        btnOK.Text = "&OK"
        btnOK.SetBounds(152, 327, 75, 23)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(233, 327, 75, 23)
        Me.Controls.AddRange(New Control() {lblMain, lstFolders, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        If modForms.frmMain IsNot Nothing Then
            lstFolders.ImageList = modForms.frmMain.lstImages16
            modForms.frmMain.RenderFolders(modForms.frmMain.CurrentCollection_Folders, lstFolders.Nodes)
        End If
    End Sub

    Private Sub frmBrowseForFolder_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        lstFolders.SelectedNode = FindNode(lstFolders.Nodes, ReturnDirectory)
    End Sub

    Private Function FindNode(ByVal Nodes As TreeNodeCollection, ByVal Path As String) As TreeNode
        For Each xNode As TreeNode In Nodes
            If ("\" & xNode.FullPath).ToLower = ("" & Path).ToLower Then Return xNode
            Dim xFound As TreeNode = FindNode(xNode.Nodes, Path)
            If xFound IsNot Nothing Then Return xFound
        Next
        Return Nothing
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If lstFolders.SelectedNode Is Nothing Then Exit Sub
        ReturnDirectory = "\" & lstFolders.SelectedNode.FullPath
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
