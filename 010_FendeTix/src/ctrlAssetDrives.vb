''' <summary>
''' Shows an asset's logical drives in an editable list and writes the edits back to that asset.
''' SettingsLoad keeps a reference to the asset and adds one row per drive to lstDrives.
''' SettingsSave uses that stored reference, so it must run after SettingsLoad. Deleting rows with
''' the Delete key or changing a cell through lstDrives raises OnDataModified, which tells the host
''' there are unsaved changes.
''' </summary>
Public Class ctrlAssetDrives
    Public Event OnDataModified()
    Dim varCurrentAsset As FendeTix.DranoTro.Components.Asset

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub SettingsSave()
        ' The list is taken as the whole truth: the collection is emptied and refilled from the
        ' rows, so a drive whose row was deleted is dropped from the asset.
        varCurrentAsset.Asset_LogicalDrives.Clear()
        For i = 0 To lstDrives.Items.Count - 1
            Dim Item As New FendeTix.DranoTro.Components.AssetLogicalDrive
            With Item
                ' Subitem indexes follow the column order Name, Type, File System, Free Space,
                ' Size. Free space and size keep the raw values held in the subitem tags on load
                ' while the cells still show the text FormatMemoryByByte made of them; an edited
                ' cell is taken as entered.
                .Name = lstDrives.Items(i).SubItems(0).Text
                .DriveType = lstDrives.Items(i).SubItems(1).Text
                .FileSystem = lstDrives.Items(i).SubItems(2).Text
                .FreeSpace = lstDrives.Items(i).SubItems(3).Text
                .Size = lstDrives.Items(i).SubItems(4).Text
                If .FreeSpace = dtFunctions.FormatMemoryByByte(lstDrives.Items(i).SubItems(3).Tag) Then .FreeSpace = lstDrives.Items(i).SubItems(3).Tag
                If .Size = dtFunctions.FormatMemoryByByte(lstDrives.Items(i).SubItems(4).Tag) Then .Size = lstDrives.Items(i).SubItems(4).Tag
            End With
            varCurrentAsset.Asset_LogicalDrives.Add(Item)
        Next

    End Sub

    Public Sub SettingsLoad(ByVal Asset As FendeTix.DranoTro.Components.Asset)
        varCurrentAsset = Asset
        ' Without a drive collection no rows are added. Rows are appended to whatever lstDrives
        ' already holds, since the list is not cleared first.
        If Asset.Asset_LogicalDrives Is Nothing = False Then
            For i = 0 To Asset.Asset_LogicalDrives.Count - 1
                Dim Item As New ListViewItem
                Item.Text = Asset.Asset_LogicalDrives(i).Name
                Item.SubItems.Add(Asset.Asset_LogicalDrives(i).DriveType)
                Item.SubItems.Add(Asset.Asset_LogicalDrives(i).FileSystem)
                ' SubItems.Add returns the new subitem, so the raw free space is stored in its Tag
                ' for SettingsSave to restore.
                Item.SubItems.Add(dtFunctions.FormatMemoryByByte(Asset.Asset_LogicalDrives(i).FreeSpace)).Tag = Asset.Asset_LogicalDrives(i).FreeSpace
                Item.SubItems.Add(dtFunctions.FormatMemoryByByte(Asset.Asset_LogicalDrives(i).Size)).Tag = Asset.Asset_LogicalDrives(i).Size
                lstDrives.Items.Add(Item)
            Next
        End If
    End Sub

    Private Sub lstDrives_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDrives.SelectedIndexChanged

    End Sub
    Private Sub lstDrives_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstDrives.KeyUp
        If e.KeyCode = Keys.Delete Then
            If lstDrives.SelectedItems.Count > 0 Then
                Dim varAction As DialogResult = MessageBox.Show("Are you sure you'd like to delete the seleced item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If varAction = Windows.Forms.DialogResult.Yes Then
                    ' Items are gathered first and removed afterwards, because removing them while
                    ' looping over SelectedItems would change that collection during the loop.
                    Dim varToBeRemoved As New ArrayList
                    For Each Item As ListViewItem In lstDrives.SelectedItems
                        ' A row showing this placeholder text is kept even when selected.
                        If Item.Text = "Click here to add vendor..." Then
                        Else
                            varToBeRemoved.Add(Item)
                        End If
                    Next
                    For Each Item As ListViewItem In varToBeRemoved
                        Item.Remove()
                    Next
                    ' This is raised after any confirmed delete, even when every selected row was
                    ' a kept placeholder.
                    RaiseEvent OnDataModified()
                End If
            End If
        End If
    End Sub

    Private Sub lstDrives_OnItemSelectedChanged(ByVal SubItem As System.Windows.Forms.ListViewItem, ByVal SelectedText As String, ByVal PreviousSelection As String) Handles lstDrives.OnItemSelectedChanged
        ' Each cell change reported by lstDrives counts as a modification.
        RaiseEvent OnDataModified()
    End Sub
End Class
