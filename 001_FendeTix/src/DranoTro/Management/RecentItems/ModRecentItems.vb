' Maintains the recent work-order list in ModSettings.RecentMenuItems, with the oldest entry at
' index 0 and the newest at the end, and shows that list in a toolbar menu and the taskbar.
' RecentItems_Add and RecentItems_RemoveId change the list. They then pass the newest seven items
' and the first two recent folders, built by GetRecentItems and GetRecentFolders, to
' EnableDesktopClientJumpList. RecentItems_Populate builds one menu entry per stored Favorite and
' tags each entry with it, so mnu_OpenRecentItem can open that work order on click. Both update
' methods read frmMain.Handle, so frmMain must exist before they run.
Option Explicit On

Imports FendeTix.DranoTro.Management.Favorites
Imports System.Windows.Forms
Imports FendeTix.DranoTro.Forms.modForms
Imports FendeTix.Components.Toolbar
Namespace DranoTro.Management.RecentItems
Module ModRecentItems
    Function GetRecentFolders() As ArrayList
        Try
            Dim FinalList As New ArrayList
            If DranoTro.Forms.modForms.frmMain Is Nothing = False Then
                For Each Item As String In DranoTro.Forms.modForms.frmMain.WindowList_RecentFolders
                    ' IndexOf returns the first position of a value, so this keeps the entries at
                    ' positions 0 and 1, plus any later repeat of those two strings.
                    If DranoTro.Forms.modForms.frmMain.WindowList_RecentFolders.IndexOf(Item) < 2 Then
                        FinalList.Add(Item)
                    End If
                Next
                ' Reversing puts position 1 before position 0. Nothing is returned when frmMain is
                ' absent or anything throws.
                FinalList.Reverse()
                Return FinalList
            Else
                Return Nothing

            End If
        Catch Ex As Exception
            Return Nothing
        End Try
    End Function
    Function GetRecentItems() As ArrayList
        Try
            Dim FinalList As New ArrayList
            ' Working on a clone means the reverse below does not reorder the stored list.
            Dim ActualList As ArrayList = CType(FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.Clone(), ArrayList)
            ActualList.Reverse()
            Dim mItem As FendeTix.DranoTro.Management.Favorites.Favorite
            For Each mItem In ActualList
                ' After the reverse the newest entries come first, so this keeps the newest seven.
                ' For example, ten stored items 1..10 become 10..1, items 10 down to 4 are kept,
                ' and the final reverse gives 4..10, oldest first.
                If ActualList.IndexOf(mItem) < 7 Then
                    Dim Item() As String = New String() {CType(mItem.ItemID, String), CType(mItem.ItemCaption, String)}
                    FinalList.Add(Item)
                End If
            Next
            FinalList.Reverse()
            Return FinalList
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Public Sub RecentItems_RemoveId(ByVal Identifier As Integer)
        For i As Integer = 0 To FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.Count - 1
            Dim myItem As FendeTix.DranoTro.Management.Favorites.Favorite = CType(FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems(i), FendeTix.DranoTro.Management.Favorites.Favorite)
            ' Only the first entry with a matching ID is removed, and the loop exits at once, so
            ' the index shift caused by RemoveAt never affects the scan.
            If myItem.ItemID = Identifier Then
                FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.RemoveAt(i)
                Exit For
            End If
        Next
        FendeTix.DranoTro.Components.TaskBarProgressController.EnableDesktopClientJumpList(DranoTro.Forms.modForms.frmMain.Handle, GetRecentItems(), GetRecentFolders())
    End Sub
    Public Sub RecentItems_Add(ByVal Favorite As FendeTix.DranoTro.Management.Favorites.Favorite)
        If FendeTix.DranoTro.Settings.ModSettings.EnableRecentMenuItems = True Then
            FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.Add(Favorite)
            ' The new favorite is already appended, and the loop stops at Count - 2, so only older
            ' entries are checked. An earlier copy of the same ID is dropped, which moves that
            ' item to the newest end.
            For i As Integer = 0 To FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.Count - 2
                Dim myItem As FendeTix.DranoTro.Management.Favorites.Favorite = CType(FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems(i), FendeTix.DranoTro.Management.Favorites.Favorite)
                If myItem.ItemID = Favorite.ItemID Then
                    FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.RemoveAt(i)
                    Exit For
                End If
            Next
            ' Trims the single oldest entry only when the list is exactly one over RecentEntries.
            ' For example, with RecentEntries 5 and five stored, a new ID gives six and index 0 is
            ' dropped. Re-adding a stored ID leaves five, and nothing is trimmed.
            If FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.Count = FendeTix.DranoTro.Settings.ModSettings.RecentEntries + 1 Then
                FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.RemoveAt(0)
            End If
        End If
        ' Runs even when recent items are disabled, so the taskbar list is refreshed from the
        ' current list either way.
        FendeTix.DranoTro.Components.TaskBarProgressController.EnableDesktopClientJumpList(DranoTro.Forms.modForms.frmMain.Handle, GetRecentItems(), GetRecentFolders())
    End Sub
    Public Sub RecentItems_Clear()
        ' Only empties the list; nothing is passed to the taskbar here.
        FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.Clear()
    End Sub
    Public Sub RecentItems_Populate(ByVal Menu As MagnoBarItem)
        Menu.Items.Clear()
        If FendeTix.DranoTro.Settings.ModSettings.EnableRecentMenuItems = True Then
            If FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.Count > 0 Then
                Menu.Enabled = True
                For Each myItem As FendeTix.DranoTro.Management.Favorites.Favorite In FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems

                    ' The number is IndexOf plus one, so the oldest entry is labelled 1.
                    Dim myCommandItem As New MagnoBarItem(CStr("&" & CStr(FendeTix.DranoTro.Settings.ModSettings.RecentMenuItems.IndexOf(myItem) + 1) & "  Work Order #" & CStr(myItem.ItemID) & ": " & myItem.ItemCaption))
                    myCommandItem.Image = DranoTro.Forms.modForms.frmMain.ImagingComponent.img16WorkOrder.ItemImage
                    myCommandItem.Tag = myItem
                    AddHandler myCommandItem.Click, AddressOf mnu_OpenRecentItem
                    Menu.Items.Add(myCommandItem)
                Next
            Else
                Menu.Enabled = False
            End If
        Else
            Menu.Enabled = False
        End If
    End Sub
    Public Sub mnu_OpenRecentItem(ByVal Sender As Object, ByVal e As EventArgs)
        ' DoEvents lets pending messages run before the wait cursor is set and the work order is
        ' opened.
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim myCommandItem As MagnoBarItem = CType(Sender, MagnoBarItem)
        Dim myItem As FendeTix.DranoTro.Management.Favorites.Favorite = CType(myCommandItem.Tag, FendeTix.DranoTro.Management.Favorites.Favorite)
        DranoTro.Forms.modForms.frmMain.Open_WorkOrderItem(myItem.ItemID, True)
        Cursor.Current = Cursors.Default
    End Sub
End Module

End Namespace
