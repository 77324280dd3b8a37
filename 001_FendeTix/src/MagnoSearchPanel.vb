Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Management.Favorites
''' <summary>
''' The task pane's search: words to find (txtCriteria) in a folder (txtDirectory), with or
''' without its subfolders, through the server's folder search. The results fill the main list.
''' The recent and overdue searches put "rec-submitted:", "rec-modified:" or "overdue:" and a
''' date before the words.
''' </summary>
Public Class MagnoSearchPanel
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtCriteria As New TextBox
    Friend WithEvents txtDirectory As New TextBox
    Friend WithEvents btnBrowse As New Button
    Friend WithEvents chkSubFolders As New CheckBox
    Friend WithEvents btnSearch As New Button
    Public CurrentSearchObjectType As TheObjectType = TheObjectType.None
    Public CurrentselectedFields As String()
    Public CurrentSearch As Search

    Public Sub New()
        MyBase.New()
        ' The pane's own light body, as the task pane's other panels have: the panel that holds it
        ' is black, the colour of its border, and the labels here take the body's colour.
        Me.BackColor = Color.FromArgb(252, 252, 252)
        Dim xLabelCriteria As New Label
        xLabelCriteria.Text = "Search for:"
        xLabelCriteria.SetBounds(4, 4, 180, 16)
        txtCriteria.SetBounds(4, 22, 180, 20)
        Dim xLabelDirectory As New Label
        xLabelDirectory.Text = "Look in:"
        xLabelDirectory.SetBounds(4, 48, 180, 16)
        txtDirectory.SetBounds(4, 66, 150, 20)
        txtDirectory.Text = "\Work Orders"
        btnBrowse.Text = "..."
        btnBrowse.SetBounds(158, 65, 26, 22)
        chkSubFolders.Text = "Include subfolders"
        chkSubFolders.Checked = True
        chkSubFolders.SetBounds(4, 92, 180, 20)
        btnSearch.Text = "&Search"
        btnSearch.SetBounds(109, 118, 75, 23)
        Me.Controls.AddRange(New Control() {xLabelCriteria, txtCriteria, xLabelDirectory, txtDirectory, btnBrowse, chkSubFolders, btnSearch})
    End Sub

    ''' <summary>The first day that counts as recent, after ModSettings.RecentDefinition.</summary>
    Public Function GenerateRecentDate() As Date
        Select Case ModSettings.RecentDefinition
            Case "Within the past two days" : Return Today.AddDays(-1)
            Case "Within the past three days" : Return Today.AddDays(-2)
            Case "Within the past week" : Return Today.AddDays(-7)
            Case "Within the past two weeks" : Return Today.AddDays(-14)
            Case Else : Return Today
        End Select
    End Function

    Public Sub mnuRecentlySubmitted_Click(ByVal sender As Object, ByVal e As EventArgs)
        RunSearch("rec-submitted:" & FormatDateTime(GenerateRecentDate, DateFormat.ShortDate))
    End Sub

    Public Sub mnuRecentlyModified_Click(ByVal sender As Object, ByVal e As EventArgs)
        RunSearch("rec-modified:" & FormatDateTime(GenerateRecentDate, DateFormat.ShortDate))
    End Sub

    Public Sub mnuOverdue_Click(ByVal sender As Object, ByVal e As EventArgs)
        RunSearch("overdue:" & FormatDateTime(Now, DateFormat.ShortDate))
    End Sub

    ''' <summary>Runs the search a favorite holds in its ItemData.</summary>
    Public Sub SetFavorite(ByVal Favorite As Favorite)
        Dim xSearch As Search = CType(Favorite.ItemData, Search)
        txtCriteria.Text = xSearch.Search_Criteria
        txtDirectory.Text = xSearch.Search_Folder
        chkSubFolders.Checked = xSearch.Search_SubFolders
        RunSearch(xSearch)
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        RunSearch(txtCriteria.Text)
    End Sub

    Private Sub txtCriteria_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCriteria.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : RunSearch(txtCriteria.Text)
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse.Click
        Dim xBrowse As New frmBrowseForFolder(TheFolderRetrievalMode.SelectDirectories)
        xBrowse.ReturnDirectory = txtDirectory.Text
        If xBrowse.ShowDialog = DialogResult.OK Then txtDirectory.Text = xBrowse.ReturnDirectory
    End Sub

    Private Sub RunSearch(ByVal Criteria As String)
        Dim xSearch As New Search
        xSearch.Search_Criteria = Criteria
        xSearch.Search_Folder = txtDirectory.Text
        xSearch.Search_SubFolders = chkSubFolders.Checked
        RunSearch(xSearch)
    End Sub

    ''' <summary>
    ''' The results show in the main list as the folder "\Search Results": the list takes the columns
    ''' of the searched type, and a folder header goes before the result rows, as for a folder.
    ''' </summary>
    Private Sub RunSearch(ByVal Search As Search)
        Cursor.Current = Cursors.WaitCursor
        CurrentSearch = Search
        CurrentSearchObjectType = Search.GetObjectTypeFromSearchFolder
        CurrentselectedFields = modForms.frmMain.GenerateListViewFieldNames(CurrentSearchObjectType)
        Dim xResults As Object() = FolderManagement.Folder_Search(Search, Nothing, CurrentselectedFields)
        Dim xHeader As New FolderHeader
        xHeader.Folder_Path = "\Search Results"
        Select Case CurrentSearchObjectType
            Case TheObjectType.User : xHeader.Folder_Type = TheFolderType.Users
            Case TheObjectType.Company : xHeader.Folder_Type = TheFolderType.Company
            Case TheObjectType.KnowledgeBase : xHeader.Folder_Type = TheFolderType.KnowledgeBase
            Case TheObjectType.Asset : xHeader.Folder_Type = TheFolderType.Asset
            Case Else : xHeader.Folder_Type = TheFolderType.Search
        End Select
        Dim xRows As New ArrayList
        xRows.Add(dtFunctions.GetSerializedClass(xHeader, GetType(FolderHeader)))
        If xResults IsNot Nothing Then xRows.AddRange(xResults)
        With modForms.frmMain
            .CenterListViewPanel.lstMain.Items.Clear()
            .RenderColumns(If(xHeader.Folder_Type = TheFolderType.Search, TheFolderType.WorkOrders, xHeader.Folder_Type))
            .RenderItems(xRows.ToArray, False)
        End With
        Cursor.Current = Cursors.Default
    End Sub

End Class
