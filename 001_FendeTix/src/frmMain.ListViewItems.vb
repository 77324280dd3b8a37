' Builds, replaces and removes the rows of the main list view for work orders, folders, users,
' companies, articles and assets, and sets up its detail columns. Each record arrives as an object
' array: its first element becomes the row's Tag, later elements become the text and subitems, and
' the Edit and Delete methods find rows by that Tag plus an identifier column. Edits insert a
' rebuilt row where the old one sits and then remove the old one, so position is kept. The file
' also selects tree nodes by path and shows a selection count in the status panel. The code is
' compiled only when LITE is not defined.
#If Not LITE Then 'BOC LITE
Imports System.Xml.Serialization
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Comm
Imports FendeTix.DranoTro.Forms
Imports System.DirectoryServices
Imports System.ComponentModel
Imports FendeTix.Components
Imports FendeTix.DranoTro.XmlRpc
Imports System.Web.Services

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "


#End Region

#Region " Adding to the ListView "

    ''' <summary>
    ''' Item layout: 0 is the Tag, 1 is the image number, 2 is the style keyword, 3 is the row text,
    ''' and 4 onward fill the subitems in column order. A nonnegative InsertIndex inserts and
    ''' selects the row instead of appending it.
    ''' </summary>
    Public Sub AddWorkOrderToListView(ByVal Item() As Object, Optional ByVal InsertIndex As Integer = -1)
        ' With Resume Next, a failing step is skipped and the row is still added. For example, if
        ' Item(1) cannot be converted, ImageIndex stays at the 0 set just below.
        On Error Resume Next
        Dim tmpItem As New ListViewItem
        tmpItem.ImageIndex = 0
        tmpItem.Tag = Item(0).ToString
        tmpItem.Text = CType(Item(3), String)

        ' The image number is shifted by one, so Item(1) = 2 gives image 3.
        tmpItem.ImageIndex = CType((Item(1) + 1), Integer)

        ' The keyword match ignores case. Every style is applied only when
        ' UseBoldForSubmittedItems is on, and an unknown keyword leaves the default look. "true"
        ' and "bold" give the same bold font.
        If Item(2) IsNot Nothing Then
            Select Case Item(2).ToString.ToLower
                Case "true"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.Font = New Font(CenterListViewPanel.lstMain.Font, FontStyle.Bold)
                    End If

                Case "bold"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.Font = New Font(CenterListViewPanel.lstMain.Font, FontStyle.Bold)
                    End If

                Case "italic"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.Font = New Font(CenterListViewPanel.lstMain.Font, FontStyle.Italic)
                    End If

                Case "red"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.ForeColor = Color.Red
                    End If

                Case "green"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.ForeColor = Color.Green
                    End If

                Case "blue"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.ForeColor = Color.Blue
                    End If

                Case "orange"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.ForeColor = Color.OrangeRed
                    End If

                Case "pink"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.ForeColor = Color.DarkViolet
                    End If

                Case "yellow"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.ForeColor = Color.Gold
                    End If

                Case "brown"
                    If ModSettings.UseBoldForSubmittedItems = True Then
                        tmpItem.ForeColor = Color.Brown
                    End If

            End Select
        End If

        ' Missing values become empty subitems so later cells stay under their columns. This
        ' offset means SubItems(k) holds Item(k + 3), which the work order Edit and Delete lookups
        ' rely on.
        For i As Integer = 4 To Item.Length - 1
            Dim tmpObj As Object = Item(i)
            If tmpObj IsNot Nothing Then
                tmpItem.SubItems.Add(CType(tmpObj, String))
            Else
                tmpItem.SubItems.Add("")
            End If
        Next

        If InsertIndex = -1 Then
            CenterListViewPanel.lstMain.Items.Add(tmpItem)
        Else
            CenterListViewPanel.lstMain.Items.Insert(InsertIndex, tmpItem)
            tmpItem.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other adders, the Tag is the whole array rather than its first element, and only
    ''' Wo(1) is shown.
    ''' </summary>
    Public Sub AddFolderToListView(ByVal Wo() As Object)
        Try
            Dim tmpItem As New ListViewItem
            tmpItem.ImageIndex = 0
            tmpItem.Text = (CType(Wo(1), String))

            ' One blank subitem is added for each column after the first, so the row has a cell in
            ' every column.
            For i As Integer = 1 To CenterListViewPanel.lstMain.Columns.Count - 1
                tmpItem.SubItems.Add("")
            Next

            tmpItem.Tag = Wo

            CenterListViewPanel.lstMain.Items.Add(tmpItem)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selected is applied only when appending. An inserted row is always selected, and the list is
    ''' refreshed.
    ''' </summary>
    Public Sub AddUserToListView(ByVal Item() As Object, Optional ByVal Selected As Boolean = False, Optional ByVal InsertIndex As Integer = -1)
        Try
            Dim tmpItem As New ListViewItem
            tmpItem.ImageIndex = 27
            tmpItem.Tag = Item(0).ToString
            ' Item(1) is assigned without an explicit conversion, so it relies on late-bound
            ' conversion to String.
            tmpItem.Text = Item(1)

            ' Elements from index 2 onward fill the subitems, so SubItems(k) holds Item(k + 1).
            ' The Edit lookups use this same offset for users, companies, articles and assets.
            For i As Integer = 2 To Item.Length - 1
                Dim tmpObj As Object = Item(i)
                If tmpObj IsNot Nothing Then
                    tmpItem.SubItems.Add(tmpObj)
                Else
                    tmpItem.SubItems.Add("")
                End If
            Next

            If InsertIndex = -1 Then
                CenterListViewPanel.lstMain.Items.Add(tmpItem)
                tmpItem.Selected = Selected
            Else
                CenterListViewPanel.lstMain.Items.Insert(InsertIndex, tmpItem)
                tmpItem.Selected = True
                dtFunctions.RefreshListView(CenterListViewPanel.lstMain)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same layout as the user adder (Tag, text, then subitems from index 2), with image 35. An
    ''' insert selects the row and refreshes the list.
    ''' </summary>
    Public Sub AddCompanyToListView(ByVal Item() As Object, Optional ByVal InsertIndex As Integer = -1)
        Try
            Dim tmpItem As New ListViewItem
            tmpItem.ImageIndex = 35
            tmpItem.Tag = Item(0).ToString
            tmpItem.Text = CType(Item(1), String)
            For i As Integer = 2 To Item.Length - 1
                Dim tmpObj As Object = Item(i)
                If tmpObj IsNot Nothing Then
                    tmpItem.SubItems.Add(tmpObj)
                Else
                    tmpItem.SubItems.Add("")
                End If
            Next

            If InsertIndex = -1 Then
                CenterListViewPanel.lstMain.Items.Add(tmpItem)
            Else
                CenterListViewPanel.lstMain.Items.Insert(InsertIndex, tmpItem)
                tmpItem.Selected = True
                dtFunctions.RefreshListView(CenterListViewPanel.lstMain)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Article rows use image 38 and the same array layout and insert handling as companies.
    ''' </summary>
    Public Sub AddKbArticleToListView(ByVal Item() As Object, Optional ByVal InsertIndex As Integer = -1)
        Try
            Dim tmpItem As New ListViewItem
            tmpItem.ImageIndex = 38
            tmpItem.Tag = Item(0).ToString
            tmpItem.Text = CType(Item(1), String)
            For i As Integer = 2 To Item.Length - 1
                Dim tmpObj As Object = Item(i)
                If tmpObj IsNot Nothing Then
                    tmpItem.SubItems.Add(tmpObj)
                Else
                    tmpItem.SubItems.Add("")
                End If
            Next

            If InsertIndex = -1 Then
                CenterListViewPanel.lstMain.Items.Add(tmpItem)
            Else
                CenterListViewPanel.lstMain.Items.Insert(InsertIndex, tmpItem)
                tmpItem.Selected = True
                dtFunctions.RefreshListView(CenterListViewPanel.lstMain)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asset rows use image 39 and the same array layout and insert handling as companies.
    ''' </summary>
    Public Sub AddAssetToListView(ByVal Item() As Object, Optional ByVal InsertIndex As Integer = -1)
        Try
            Dim tmpItem As New ListViewItem
            tmpItem.ImageIndex = 39
            tmpItem.Tag = Item(0).ToString
            tmpItem.Text = CType(Item(1), String)
            For i As Integer = 2 To Item.Length - 1
                Dim tmpObj As Object = Item(i)
                If tmpObj IsNot Nothing Then
                    tmpItem.SubItems.Add(tmpObj)
                Else
                    tmpItem.SubItems.Add("")
                End If
            Next

            If InsertIndex = -1 Then
                CenterListViewPanel.lstMain.Items.Add(tmpItem)
            Else
                CenterListViewPanel.lstMain.Items.Insert(InsertIndex, tmpItem)
                tmpItem.Selected = True
                dtFunctions.RefreshListView(CenterListViewPanel.lstMain)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Tree/ListView Selecting "

    ''' <summary>
    ''' Searches the subtree depth first for a node whose FullPath, prefixed with a backslash,
    ''' equals Path. A matching node is expanded and selected, and its children are not searched. If
    ''' several nodes match, the last one visited stays selected.
    ''' </summary>
    Public Sub SelectNode(ByVal Path As String, ByVal Node As TreeNode)
        For iNode As Integer = 0 To Node.GetNodeCount(False) - 1
            ' FullPath is joined with the tree's PathSeparator, so Path must use that separator
            ' and start with a backslash, for example "\Root\Child".
            If Path = ("\" + (Node.Nodes(iNode).FullPath)) Then
                Node.Nodes(iNode).Expand()
                Node.TreeView.SelectedNode = Node.Nodes(iNode)
            Else
                SelectNode(Path, Node.Nodes(iNode))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Entry point: walks the root nodes and hands each non-matching root to the node overload.
    ''' </summary>
    Public Sub SelectNode(ByVal Path As String, ByVal TreeView As TreeView)
        For iNode As Integer = 0 To TreeView.GetNodeCount(False) - 1
            If Path = ("\" + (TreeView.Nodes(iNode).FullPath)) Then
                TreeView.Nodes(iNode).Expand()
                TreeView.SelectedNode = TreeView.Nodes(iNode)
            Else
                SelectNode(Path, TreeView.Nodes(iNode))
            End If
        Next
    End Sub

#End Region

#Region " Misc "

    ''' <summary>
    ''' Marshals the count update onto the form's thread. Invoke waits until the update has run. The
    ''' update is skipped when the module's form reference is missing or disposed, since Invoke on a
    ''' disposed form would throw.
    ''' </summary>
    Public Sub DetermineObjectCount()
        If modForms.frmMain IsNot Nothing Then
            If modForms.frmMain.IsDisposed = False Then
                Me.Invoke(New del_DetermineObjectCount(AddressOf DeterminObjectCountInvoke))
            End If
        End If
    End Sub

    Public Sub DeterminObjectCountInvoke()
        ' No text is written while IsOperating is set. For example, 3 selected gives "3 Object(s)
        ' Selected", and none selected out of 12 rows gives "12 Object(s)".
        If Me.IsOperating = False Then
            Dim objs As Integer = CenterListViewPanel.lstMain.SelectedItems.Count
            If objs = 1 Then
                pnlSelection.Text = "1 Object Selected"
            ElseIf objs > 1 Then
                pnlSelection.Text = CenterListViewPanel.lstMain.SelectedItems.Count & " Object(s) Selected"
            ElseIf objs = 0 Then
                pnlSelection.Text = CenterListViewPanel.lstMain.Items.Count & " Object(s)"
            End If
        End If
    End Sub

#End Region

#Region " Updating Listview "

    ''' <summary>
    ''' Finds the first user row whose username cell equals OldUserName and replaces it with a row
    ''' built from User, selected. Returns False when nothing matches or the search fails.
    ''' </summary>
    Public Function EditUserToListView(ByVal OldUserName As String, ByVal User() As Object) As Boolean
        Try
            For Each itm As ListViewItem In CenterListViewPanel.lstMain.Items
                Try
                    If TypeOf itm.Tag Is String AndAlso itm.Tag = "User" Then
                        Dim UserNameIndex As Integer = GenerateListViewFieldIndex("Username")
                        ' A row that lacks the username column throws here. The inner Catch skips
                        ' that row and the search goes on.
                        If itm.SubItems(UserNameIndex).Text = OldUserName Then
                            ' The new row is inserted at the old row's index, which pushes the old
                            ' row down by one; removing it puts the new row in its place. For
                            ' example, the old row at 3 moves to 4 and is removed, leaving the new
                            ' row at 3.
                            AddUserToListView(User, True, itm.Index)
                            itm.Remove()
                            DoGroup()
                            ' The loop returns right after the collection changes, so enumeration
                            ' never continues over a modified list.
                            Return True
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next

            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same replace-in-place scheme as the user edit, matching on the work order's identifier
    ''' column. A row that throws is skipped.
    ''' </summary>
    Public Function EditWorkOrderToListView(ByVal Item() As Object) As Boolean
        Try
            For Each itm As ListViewItem In CenterListViewPanel.lstMain.Items
                Try
                    If TypeOf itm.Tag Is String AndAlso itm.Tag = "Work Order" Then
                        Dim idIndex As Integer = GenerateListViewFieldIndex("Identifier")
                        Dim sumIndex As Integer = GenerateListViewFieldIndex("Summary")
                        ' The array is offset by 3 from the subitems. With an identifier column of
                        ' 2, the cell is compared with Item(5).
                        If itm.SubItems(idIndex).Text = Item(idIndex + 3) Then
                            AddWorkOrderToListView(Item, itm.Index)
                            itm.Remove()
                            DoGroup()
                            Return True
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next

            ' The list is refreshed only when no row was replaced.
            dtFunctions.RefreshListView(CenterListViewPanel.lstMain)

            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' There is no per-row Catch, so one failing row ends the whole search with False. When the
    ''' loop finds no match, the Function returns the Boolean default, False.
    ''' </summary>
    Public Function EditCompanyToListView(ByVal Item() As Object) As Boolean
        Try
            For Each itm As ListViewItem In CenterListViewPanel.lstMain.Items
                If TypeOf itm.Tag Is String AndAlso itm.Tag = "Company" Then
                    Dim idIndex As Integer = GenerateListViewFieldIndex("Identifier")
                    ' Company arrays are offset by 1 from the subitems. With an identifier column
                    ' of 2, the cell is compared with Item(3).
                    If itm.SubItems(idIndex).Text = Item(idIndex + 1) Then
                        AddCompanyToListView(Item, itm.Index)
                        itm.Remove()
                        DoGroup()
                        Return True
                    End If
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same matching and replacement as the company edit, for rows tagged "Article".
    ''' </summary>
    Public Function EditKbArticleToListView(ByVal Item() As Object) As Boolean
        Try
            For Each itm As ListViewItem In CenterListViewPanel.lstMain.Items
                If TypeOf itm.Tag Is String AndAlso itm.Tag = "Article" Then
                    Dim idIndex As Integer = GenerateListViewFieldIndex("Identifier")
                    If itm.SubItems(idIndex).Text = Item(idIndex + 1) Then
                        AddKbArticleToListView(Item, itm.Index)
                        itm.Remove()
                        DoGroup()
                        Return True
                    End If
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same matching and replacement as the company edit, for rows tagged "Asset".
    ''' </summary>
    Public Function EditAssetToListView(ByVal Item() As Object) As Boolean
        Try
            For Each itm As ListViewItem In CenterListViewPanel.lstMain.Items
                If TypeOf itm.Tag Is String AndAlso itm.Tag = "Asset" Then
                    Dim idIndex As Integer = GenerateListViewFieldIndex("Identifier")
                    If itm.SubItems(idIndex).Text = Item(idIndex + 1) Then
                        AddAssetToListView(Item, itm.Index)
                        itm.Remove()
                        DoGroup()
                        Return True
                    End If
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes the first work order row whose identifier cell matches Wo(idIndex + 3). DoGroup is
    ''' not called and the list is not refreshed.
    ''' </summary>
    Public Function DeleteWorkOrderToListView(ByVal Wo() As Object) As Boolean
        Try
            For Each itm As ListViewItem In CenterListViewPanel.lstMain.Items
                Try
                    If TypeOf itm.Tag Is String AndAlso itm.Tag = "Work Order" Then
                        Dim idIndex As Integer = GenerateListViewFieldIndex("Identifier")
                        If itm.SubItems(idIndex).Text = Wo(idIndex + 3) Then
                            itm.Remove()
                            Return True
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next

            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region " Formatting ListView Columns "

    ''' <summary>
    ''' Adds columns from the work order settings, each entry written as "Name|Width". For example,
    ''' "Summary|120" gives a column named Summary that is 120 pixels wide. Existing columns are not
    ''' removed here.
    ''' </summary>
    Public Sub FormatStandardColumns()
        CenterListViewPanel.lstMain.View = View.Details

        For Each column As String In ModSettings.ColumnWidths_WorkOrders
            Try
                ' Blank entries are skipped. An entry without a bar, or with a width that is not a
                ' number, throws inside the Try and is skipped.
                If column <> Nothing Then
                    Dim colSplit As String() = column.Split("|"c)
                    If colSplit IsNot Nothing Then
                        CenterListViewPanel.lstMain.Columns.Add(colSplit(0).ToString, CInt(colSplit(1)), HorizontalAlignment.Left)
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Sets the given list to details view with eleven fixed work order columns, each 10 pixels
    ''' wide. It does not read the settings.
    ''' </summary>
    Public Sub FormatStandardColumns(ByVal ListView As ListView)
        ListView.View = View.Details
        ListView.Columns.Add("Summary", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("WO #", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Date Assigned", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Date Completed", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Requester", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Technician(s)", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Category", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Status", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Path", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Hours", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Charge", 10, HorizontalAlignment.Left)
    End Sub

    ''' <summary>
    ''' Same "Name|Width" parsing as the work order columns, but blank entries are not tested first.
    ''' They fail at colSplit(1) and are skipped by the Catch.
    ''' </summary>
    Public Sub FormatUsersColumns()
        CenterListViewPanel.lstMain.View = View.Details

        For Each column As String In ModSettings.ColumnWidths_UsersColumns
            Try
                Dim colSplit As String() = column.Split("|"c)
                CenterListViewPanel.lstMain.Columns.Add(colSplit(0).ToString, CInt(colSplit(1)), HorizontalAlignment.Left)
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Builds the company columns from their own settings list, using the same parsing and skipping
    ''' of bad entries.
    ''' </summary>
    Public Sub FormatCompaniesColumns()
        CenterListViewPanel.lstMain.View = View.Details

        For Each column As String In ModSettings.ColumnWidths_CompaniesColumns
            Try
                Dim colSplit As String() = column.Split("|"c)
                CenterListViewPanel.lstMain.Columns.Add(colSplit(0).ToString, CInt(colSplit(1)), HorizontalAlignment.Left)
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Builds the article columns from their own settings list, using the same parsing and skipping
    ''' of bad entries.
    ''' </summary>
    Public Sub FormatArticlesColumns()
        CenterListViewPanel.lstMain.View = View.Details

        For Each column As String In ModSettings.ColumnWidths_ArticleColumns
            Try
                Dim colSplit As String() = column.Split("|"c)
                CenterListViewPanel.lstMain.Columns.Add(colSplit(0).ToString, CInt(colSplit(1)), HorizontalAlignment.Left)
            Catch ex As Exception

            End Try
        Next
    End Sub

#End Region

End Class
#End If 'EOC LITE
