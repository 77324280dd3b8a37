' Builds the main window's menus. InitializeMenus fills the top-level bar mnubar with the File,
' Edit, View, Go, Favorites, Tools, Window and Help submenus and attaches the context menus. It
' then places the bar in one of two ways: as a band of a new SystemBar, or, when the OS major
' version is below 5, as a classic Form.Menu produced by GenerateLegacyMenu. xRenderMenu rebuilds
' the New, Import/Export, Print and File submenus for a given folder type, and regenerates Arrange
' By from the main list view's current columns. In legacy mode each top-level item pulls its
' children from the matching submenu every time it pops up, so later submenu changes appear
' without rebuilding the legacy menu.
Imports fendetix.dranotro.system.common.sections.toolbar
Imports fendetix.dranotro.system.common.sections
Imports fendetix.dranotro.system.common.sections.shell
Imports fendetix.dranotro.system.frameworkth
Imports fendetix.search
Imports fendetix.dranotro.system.common.sections.workorders
Imports fendetix.dranotro.system.common.sections.items
Imports fendetix.dranotro.system.common.sections.structures
Imports fendetix.dranotro.system.common.sections.info
Imports fendetix.dranotro.system.common.sections.browse
Imports fendetix.dranotro.system.common.sections.items.sectionstructures
Imports fendetix.dranotro.system.common.sections.browse.structures
Imports fendetix.dwrs
Imports fendetix.dwrs.tools.server
Imports fendetix.dranotro.forms
Imports fendetix.dranotro.settings
Imports fendetix.dranotro.system.common
Imports fendetix.dranotro.system.common.sections.tools.sectionstructures

Partial Public Class frmMain : Inherits Form

#Region " Menus "

    ''' <summary>
    ''' Clears and refills shared submenu objects, so it can run again whenever the folder type
    ''' changes. The items added are the form's existing fields, so their Enabled and Image values
    ''' are set again on every call.
    ''' </summary>
    Public Sub xRenderMenu(ByVal FolderType As TheFolderType)
        'Handles the initial population of the menus
        With mnuNew
            ' Cleared first because this method runs repeatedly; without the Clear each call would
            ' append another full set of New entries.
            .Items.Clear()
            .Items.Add(Me.mnuNewWorkOrder)
            ' Or merges the two modifier flags with the key code into one Keys value, so this item
            ' answers to Ctrl+Shift+W.
            Me.mnuNewWorkOrder.Shortcut = Keys.Control Or Keys.Shift Or Keys.W
            .Items.Add(Me.mnuNewUser)
            Me.mnuNewUser.Shortcut = Keys.Control Or Keys.Shift Or Keys.U
            .Items.Add(Me.mnuNewCompany)
            Me.mnuNewCompany.Shortcut = Keys.Control Or Keys.Shift Or Keys.C
            .Items.Add(Me.mnuNewKnowledgeBaseArticle)
            Me.mnuNewKnowledgeBaseArticle.Shortcut = Keys.Control Or Keys.Shift Or Keys.K
            .Items.Add(Me.mnuNewAsset)
            Me.mnuNewAsset.Shortcut = Keys.Control Or Keys.Shift Or Keys.A
            ' mnuSep is one separator object that is added at every separator position in these
            ' menus.
            .Items.Add(mnuSep)
            .Items.Add(Me.mnuNewNote)
            Me.mnuNewNote.Shortcut = Keys.Control Or Keys.Shift Or Keys.N
        End With
        ' Import/Export and Print are filled before the File branches below, which nest them as
        ' submenus.
        With mnuImportExport
            .Items.Clear()
            .Items.Add(Me.mnuExport)
            Me.mnuExport.Image = modForms.frmMain.ImagingComponent.img16Export.ItemImage
            .Items.Add(Me.mnuImport)
            Me.mnuImport.Image = modForms.frmMain.ImagingComponent.img16Import.ItemImage
        End With
        With mnuPrint
            .Items.Clear()
            .Items.Add(Me.mnuPrintReport)
            Me.mnuPrintReport.Image = modForms.frmMain.ImagingComponent.img16Report.ItemImage
            .Items.Add(Me.mnuPrintCurrentListing)
            .Items.Add(Me.mnuPrintSelectedListing)
        End With
        'Render the File manu
        If FolderType = TheFolderType.WorkOrders Or FolderType = TheFolderType.Folder Then
            ' WorkOrders and Folder share the fullest File menu. Save, Save As and Properties are
            ' disabled each time this branch renders.
            With mnuFile
                .Items.Clear()
                .Items.Add(Me.mnuNew)
                .Items.Add(mnuSep)
                .Items.Add(mnuOpenSelected)
                .Items.Add(Me.mnuOpenSelectedAs)
                .Items.Add(mnuSep)
                .Items.Add(mnuSave)
                mnuSave.Image = modForms.frmMain.ImagingComponent.img16Save.ItemImage
                mnuSave.Enabled = False
                .Items.Add(Me.mnuSaveAs)
                Me.mnuSaveAs.Enabled = False
                .Items.Add(mnuSep)
                .Items.Add(mnuImportExport)
                .Items.Add(Me.mnuPrint)
                .Items.Add(mnuSep)
                .Items.Add(Me.mnuSendTo)
                .Items.Add(Me.mnuProperties)
                Me.mnuProperties.Enabled = False
                .Items.Add(mnuSep)
                .Items.Add(Me.mnuRecentWorkOrders)
                .Items.Add(mnuSep)
                .Items.Add(Me.mnuLogOff)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuExit)
            End With
        ElseIf FolderType = TheFolderType.Users Then
            ' Users swaps in user-specific open and save items in place of the work-order ones and
            ' drops Send To, Properties and Recent Work Orders.
            With mnuFile
                .Items.Clear()
                .Items.Add(Me.mnuNew)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuOpenSelectedUser)
                .Items.Add(Me.mnuOpenSelectedUserAs)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuSaveUser)
                Me.mnuSaveUser.Enabled = False
                mnuSaveUser.Image = modForms.frmMain.ImagingComponent.img16Save.ItemImage
                .Items.Add(Me.mnuSaveUserAs)
                Me.mnuSaveUserAs.Enabled = False
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuImportExport)
                .Items.Add(Me.mnuPrint)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuLogOff)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuExit)
            End With
        ElseIf FolderType = TheFolderType.Company Then
            ' Company, KnowledgeBase and Asset all get the same reduced menu, with one generic
            ' open item and no save entries.
            With mnuFile
                .Items.Clear()
                .Items.Add(Me.mnuNew)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuOpenSelectedItem)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuImportExport)
                .Items.Add(Me.mnuPrint)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuLogOff)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuExit)
            End With
        ElseIf FolderType = TheFolderType.KnowledgeBase Then
            With mnuFile
                .Items.Clear()
                .Items.Add(Me.mnuNew)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuOpenSelectedItem)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuImportExport)
                .Items.Add(Me.mnuPrint)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuLogOff)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuExit)
            End With
        ElseIf FolderType = TheFolderType.Asset Then
            With mnuFile
                .Items.Clear()
                .Items.Add(Me.mnuNew)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuOpenSelectedItem)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuImportExport)
                .Items.Add(Me.mnuPrint)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuLogOff)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuExit)
            End With
        ElseIf FolderType = TheFolderType.Schedule Then

        End If

        'Render the Order by
        'Render the Order By
        mnuArrangeBy.Items.Clear()

        ' Arrange By is rebuilt for every folder type, including Schedule. The Schedule branch
        ' above leaves mnuFile holding the items from the previous call.
        Dim m As Components.Toolbar.MagnoBarItem = New Components.Toolbar.MagnoBarItem()
        m.Caption = "None"
        m.Tag = ""
        ' All Arrange By entries share OnMnuArrangeByItemClick. The None entry carries a String
        ' Tag while column entries carry their ColumnHeader, so the Tag is the only thing that
        ' differs between them.
        AddHandler m.Click, AddressOf OnMnuArrangeByItemClick
        mnuArrangeBy.Items.Add(m)
        mnuArrangeBy.Items.Add(New Components.Toolbar.MagnoBarItem(Global.FendeTix.Components.Toolbar.MagnoBarItemStyle.SeparatorX))

        Dim ch As ColumnHeader
        ' One entry per column, in the list view's current column order, so this must run after
        ' lstMain's columns are in place. For example, three columns give five items: None, a
        ' separator and three column entries.
        For Each ch In CenterListViewPanel.lstMain.Columns
            Dim c As Components.Toolbar.MagnoBarItem = New Components.Toolbar.MagnoBarItem()
            c.Caption = ch.Text
            c.Tag = ch
            AddHandler c.Click, AddressOf OnMnuArrangeByItemClick
            mnuArrangeBy.Items.Add(c)
        Next
    End Sub
    ''' <summary>
    ''' Builds the whole menu system. It appends to mnubar and each submenu without clearing them,
    ''' so a second call would add every entry again and would also replace SystemBar with a new
    ''' instance.
    ''' </summary>
    Public Sub InitializeMenus()
        ' The SystemBar is created before any band is added, but it joins the form's Controls only
        ' at the end, after bands and visibility are settled.
        SystemBar = New Components.Toolbar.SystemBar()

        With mnubar
            .Items.Add(mnuFile)
            With mnuFile
                RenderMenu(0)
            End With
            RenderSendToMenu()

            .Items.Add(mnuEdit)
            With mnuEdit
                .Items.Add(mnuUndo)
                mnuUndo.Image = modForms.frmMain.ImagingComponent.img16Undo.ItemImage
                mnuUndo.Enabled = False
                .Items.Add(mnuRedo)
                mnuRedo.Image = modForms.frmMain.ImagingComponent.img16Redo.ItemImage
                mnuRedo.Enabled = False
                .Items.Add(mnuSep)

                .Items.Add(mnuCut)
                mnuCut.Image = modForms.frmMain.ImagingComponent.img16Cut.ItemImage
                .Items.Add(mnuCopy)
                mnuCopy.Image = modForms.frmMain.ImagingComponent.img16Copy.ItemImage
                .Items.Add(mnuPaste)
                mnuPaste.Image = modForms.frmMain.ImagingComponent.img16Paste.ItemImage
                .Items.Add(mnuSep)

                .Items.Add(mnuDelete)
                mnuDelete.Image = modForms.frmMain.ImagingComponent.img16Delete.ItemImage
                .Items.Add(mnuSep)

                .Items.Add(mnuBatchChange)
                .Items.Add(mnuChangeSecurityRestrictions)

                .Items.Add(mnuSep)

                .Items.Add(mnuCopyToFolder)
                .Items.Add(mnuMoveToFolder)

                .Items.Add(mnuSep)
                .Items.Add(mnuSelectAll)
                .Items.Add(mnuDeSelectAll)
            End With
            .Items.Add(mnuView)
            With mnuView
                .Items.Add(mnuEnableToolbar)
                .Items.Add(mnuEnableStatusbar)
                .Items.Add(mnuSep)

                .Items.Add(mnuSearch)
                mnuSearch.Image = modForms.frmMain.ImagingComponent.img16Search.ItemImage
                .Items.Add(mnuFolders)
                mnuFolders.Image = modForms.frmMain.ImagingComponent.img16Folders.ItemImage
                .Items.Add(mnuSep)

                .Items.Add(Me.mnuArrangeBy)
                .Items.Add(mnuSep)

                .Items.Add(Me.mnuDetails)
                .Items.Add(mnuResetColumns)
                .Items.Add(mnuSep)
                .Items.Add(mnuRefresh)
                mnuRefresh.Image = modForms.frmMain.ImagingComponent.img16Refresh.ItemImage
            End With
            .Items.Add(mnuGo)
            With mnuGo
                .Items.Add(mnuUp)
                mnuUp.Image = modForms.frmMain.ImagingComponent.img16Up.ItemImage
                mnuUp.Enabled = False
                .Items.Add(mnuSep)

                .Items.Add(Me.mnuBack)
                mnuBack.Image = modForms.frmMain.ImagingComponent.img16Back.ItemImage
                mnuBack.Enabled = False
                .Items.Add(Me.mnuForward)
                mnuForward.Image = modForms.frmMain.ImagingComponent.img16Forward.ItemImage
                Me.mnuForward.Enabled = False
                .Items.Add(mnuSep)

                .Items.Add(Me.mnuWorkOrders)
                mnuWorkOrders.Image = modForms.frmMain.ImagingComponent.img16WorkOrders.ItemImage
                .Items.Add(Me.mnuUsers)
                mnuUsers.Image = modForms.frmMain.ImagingComponent.img16Users.ItemImage
                .Items.Add(mnuCompanies)
                mnuCompanies.Image = modForms.frmMain.ImagingComponent.img16Companies.ItemImage
                .Items.Add(mnuKnowledgeBase)
                mnuKnowledgeBase.Image = modForms.frmMain.ImagingComponent.img16KnowledgeBase.ItemImage
                .Items.Add(mnuAsset)
                mnuAsset.Image = modForms.frmMain.ImagingComponent.img16Assets.ItemImage
                .Items.Add(mnuSep)
                .Items.Add(mnuAbort)
                .Items.Add(mnuSep)
                .Items.Add(Me.mnuRecentDirectories)
                .Items.Add(mnuSep)

                .Items.Add(Me.mnuGoToFolder)
            End With

            .Items.Add(Me.mnuFavorites)
            ' Favorites is always added to the bar; the setting only controls whether it is
            ' visible.
            mnuFavorites.Visible = ModSettings.EnableFavorites
            With mnuFavorites
                .Items.Add(Me.mnuAddFavorite)
                ' Add Favorite starts disabled, and the submenu ends with a separator.
                mnuAddFavorite.Enabled = False
                .Items.Add(Me.mnuOrganizeFavorites)
                .Items.Add(mnuSep)
            End With

            .Items.Add(Me.mnuTools)
            With mnuTools
                .Items.Add(Me.mnuReports)
                mnuReports.Image = Me.ImagingComponent.img16Report.ItemImage
                .Items.Add(Me.mnuStatistics)
                mnuStatistics.Image = Me.ImagingComponent.img16Stat.ItemImage
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuQuickFind)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuCurrentConnections)
                .Items.Add(Me.mnuSessionInformation)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuIdentification)
                .Items.Add(Me.mnuSep)

                .Items.Add(Me.mnuWebClient)

                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuManageDepartments)
                .Items.Add(Me.mnuManageLocations)
                .Items.Add(Me.mnuManageCategories)
                .Items.Add(Me.mnuManageBulletins)
                .Items.Add(Me.mnuManageFollowUps)
                .Items.Add(Me.mnuManageProducts)

                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuSettings)
                mnuSettings.Image = modForms.frmMain.ImagingComponent.img16Settings.ItemImage
            End With
            .Items.Add(Me.mnuWindow)
            With mnuWindow
                .Items.Add(mnuCloseAll)
            End With
            .Items.Add(Me.mnuHelp)
            With mnuHelp
                .Items.Add(Me.mnuHelpCenter)
                mnuHelpCenter.Image = Me.ImagingComponent.img16HelpCenter.ItemImage
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuTipOfTheDay)
                .Items.Add(mnuSep)
                .Items.Add(mnuRegister)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuLicenseAgreement)
                .Items.Add(Me.mnuPrivacyPolicy)
                .Items.Add(Me.mnuSep)
                .Items.Add(Me.mnuFenraNorOnline)
                .Items.Add(Me.mnuSubmitFeedback)
                .Items.Add(Me.mnuCheckForUpdates)
                .Items.Add(mnuSep)
                .Items.Add(Me.mnuAbout)
            End With
        End With

        ' Context menus are bound here rather than in xRenderMenu, so they stay in place across
        ' folder changes.
        CenterListViewPanel.lstMain.ContextMenu = MainContextMenu
        notificationIcon.ContextMenu = cntxtMain
        CenterDocumentContainer.ContextMenu = MainContextMenuTabs

        ' At major version 5 or higher, mnubar is hosted as a SystemBar band. Below that, tlbar
        ' gets a divider and a fixed 32-pixel height, and the bar is mirrored into a classic
        ' Form.Menu.
        If Environment.OSVersion.Version.Major >= 5 Then
            SystemBar.Bands.Add(mnubar)
        Else
            tlbar.Divider = True
            tlbar.Height = 32

            'Do Legacy Menu stuff
            GenerateLegacyMenu()
        End If

        ' tlbar starts hidden; the toolbar setting below decides whether it becomes a band and is
        ' shown.
        tlbar.Visible = False

        Select Case ModSettings.EnableToolbar
            Case False
                mnuEnableToolbar.Checked = False
                ' IndexOf returns -1 when tlbar is not a band, so these checks keep it from being
                ' removed when absent or added a second time.
                If SystemBar.Bands.IndexOf(tlbar) <> -1 Then
                    tlbar.Visible = False
                    SystemBar.Bands.Remove(tlbar)
                End If
            Case True
                mnuEnableToolbar.Checked = True
                If SystemBar.Bands.IndexOf(tlbar) = -1 Then
                    tlbar.Visible = True
                    SystemBar.Bands.Add(tlbar)
                End If

        End Select

        ' The status panel's visibility and the menu check mark are both driven by the same
        ' setting, so they start in step.
        Select Case ModSettings.EnableStatusBar
            Case False
                pnlStat.Visible = False
                mnuEnableStatusbar.Checked = False
            Case True
                pnlStat.Visible = True
                mnuEnableStatusbar.Checked = True
        End Select

        Me.Controls.Add(Me.SystemBar)
    End Sub

    ''' <summary>
    ''' Mirrors each top-level MagnoBarItem of mnubar as a MyMenuItem in mnubarLegacy and installs
    ''' that as the form's Menu. It must run after mnubar has been filled.
    ''' </summary>
    Public Sub GenerateLegacyMenu()
        For Each x As Components.Toolbar.MagnoBarItem In mnubar.Items
            Dim item As New Components.Toolbar.MyMenuItem
            item.Text = x.Caption
            ' Every legacy item starts with the File items; OnDropDownLegacyMenu replaces them
            ' with the matching submenu's items each time the item pops up.
            item.Items = mnuFile.Items

            ' The caption's first ampersand is removed before matching, so "&Edit" compares as
            ' "Edit".
            Select Case item.Text.Remove(item.Text.IndexOf("&"), 1)
                Case "Favorites" : AddHandler item.Popup, AddressOf mnuFavorites_DropDown

                Case "Edit" : AddHandler item.Popup, AddressOf mnuEdit_DropDown

                Case "Window" : AddHandler item.Popup, AddressOf mnuWindow_DropDown
            End Select
            ' Event handlers run in the order they were added, so for Favorites, Edit and Window
            ' the submenu's own DropDown handler runs before the items are swapped in.
            AddHandler item.Popup, AddressOf OnDropDownLegacyMenu
            mnubarLegacy.MenuItems.Add(item)
        Next
        Me.Menu = mnubarLegacy
    End Sub

    ''' <summary>
    ''' Assigning the items at popup time means the legacy menu reflects current submenu contents,
    ''' such as a File menu rebuilt by xRenderMenu for a new folder type. A caption that matches no
    ''' case keeps its previous items.
    ''' </summary>
    Public Sub OnDropDownLegacyMenu(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim curmenu As Components.Toolbar.MyMenuItem = CType(sender, Components.Toolbar.MyMenuItem)

        Select Case curmenu.Text.Remove(curmenu.Text.IndexOf("&"), 1)
            Case "File" : curmenu.Items = mnuFile.Items
            Case "Edit" : curmenu.Items = mnuEdit.Items
            Case "View" : curmenu.Items = mnuView.Items
            Case "Go" : curmenu.Items = mnuGo.Items
            Case "Favorites" : curmenu.Items = mnuFavorites.Items
            Case "Tools" : curmenu.Items = mnuTools.Items
            Case "Window" : curmenu.Items = mnuWindow.Items
            Case "Help" : curmenu.Items = mnuHelp.Items
        End Select
    End Sub




#End Region

End Class
