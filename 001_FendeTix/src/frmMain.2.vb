Imports System.IO
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Common
Imports FendeTix.DranoTro.Client
Imports FendeTix.DranoTro.Integration
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Security
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.SystemCore
Imports FendeTix.DranoTro.InterChange
Imports FendeTix.DranoTro.Resources

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' UserPaint together with AllPaintingInWmPaint makes the form paint itself in WM_PAINT and
        ' skip the separate background erase, which reduces flicker on redraw.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' The theme is determined before PaintForm runs, so the form is painted with the chosen
        ' scheme. Swapping these two calls would paint with whatever scheme was set before.
        ColorScheme.modColorScheme.DetermineTheme()
        PaintForm()

        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        ' Both image lists are filled from the imaging containers before any control is given
        ' them. The 16-pixel list feeds the list view's small icons, and the 24-pixel list feeds
        ' the folder list and the toolbar.
        Me.ImagingComponent.imgContainer24.ConvertItemsToImageList(lstImages24, True)
        Me.ImagingComponent.imgContainer16.ConvertItemsToImageList(lstImages16, True)

        CenterListViewPanel.lstMain.SmallImageList = lstImages16
        pnlFenraNor.lstFolders.ImageList = lstImages24
        tlbar.ImageList = lstImages24

        ' With Fill docking, the center panel takes whatever space the other docked panels leave.
        pnlCenter.Dock = DockStyle.Fill

        ' Only the primary screen's width is checked. Below 800 pixels, the side panel is narrowed
        ' to 200 and the toolbar and status bar are turned off through ModSettings. At 800 or
        ' more, the settings are left unchanged.
        If Screen.PrimaryScreen.Bounds.Width < 800 Then
            pnlSide.Width = 200
            ModSettings.EnableStatusBar = False
            ModSettings.EnableToolbar = False
        End If

        ' Reading Handle creates the native window if it does not exist yet. The Explorer theme is
        ' applied only to the folder list and the toolbar; other controls keep their default look.
        ThemeMaker.SetWindowTheme(pnlFenraNor.lstFolders.Handle, "Explorer", 0)
        ThemeMaker.SetWindowTheme(tlbar.Handle, "Explorer", 0)

        ' The closed flag is cleared only after all setup above has run.
        modForms.MainFormClosed = False
    End Sub

#Region " Menu Bar Declaration "

#Region " Functional "

    Public WithEvents SystemBar As FendeTix.Components.Toolbar.SystemBar

    ''' <summary>
    ''' The main bar is created in Menu style. The legacy MainMenu below is a separate object.
    ''' </summary>
    Public WithEvents mnubar As New Components.Toolbar.MagnoBar(Components.Toolbar.MagnoBarStyle.Menu)

#End Region

#Region " Display "

    Public WithEvents mnubarLegacy As New MainMenu

#End Region

#Region " Separators "

    Private mnuSep As New Components.Toolbar.MagnoBarItem(Components.Toolbar.MagnoBarItemStyle.Separator)

#End Region

#Region " Context Menus "

#Region " Menu Bar Context Menu Declarations "

#Region " Floating "

#Region " Base "

    Public WithEvents MainContextMenu As New Components.Toolbar.MagnoBarContextMenu

#End Region

#Region " Panel/Tray "

    Public WithEvents MainContextMenuTray As New Components.Toolbar.MagnoBarContextMenu

#End Region

#Region " Tab "

    Public WithEvents MainContextMenuTabs As New Components.Toolbar.MagnoBarContextMenu

#End Region

#Region " Node "

    Public WithEvents MainContextMenuTreeView As New Components.Toolbar.MagnoBarContextMenu

#End Region

#End Region

#End Region

#Region " Menu Bar Context Menu Item Declarations "

#Region " Floating "

#Region " Base "

    Private mnuCtxtMenu As New Components.Toolbar.MagnoBarItem("Context Menu")

#End Region

#Region " Panel/Tray "

    Private mnuCtxtTrayMenu As New Components.Toolbar.MagnoBarItem("Context Menu")

#End Region

#Region " Node "

    Private mnuCtxtTreeViewMenu As New Components.Toolbar.MagnoBarItem("Context Menu")

#End Region

#End Region

#End Region

#End Region

#Region " SecurityClient Security "

#Region " File "

    Private mnuFile As New Components.Toolbar.MagnoBarItem("&File")

#Region " New... "

    Private mnuNew As New Components.Toolbar.MagnoBarItem("&New...")
    ''' <summary>
    ''' Work Order and User share Ctrl+N.
    ''' </summary>
    Private mnuNewWorkOrder As New Components.Toolbar.MagnoBarItem("&Work Order...", Nothing, Nothing, Keys.Control Or Keys.N)
    Private mnuNewUser As New Components.Toolbar.MagnoBarItem("&User...", Nothing, Nothing, Keys.Control Or Keys.N)
    Private mnuNewCompany As New Components.Toolbar.MagnoBarItem("Company...")
    Private mnuNewKnowledgeBaseArticle As New Components.Toolbar.MagnoBarItem("Knowledge Base Article...")
    Private mnuNewAsset As New Components.Toolbar.MagnoBarItem("Asset...")
    Private mnuNewNote As New Components.Toolbar.MagnoBarItem("Note...")

#End Region

#Region " Open... "

    Private mnuOpenSelected As New Components.Toolbar.MagnoBarItem("Open &Selected Work Order(s)")
    Private mnuOpenSelectedAs As New Components.Toolbar.MagnoBarItem("Op&en Selected Work Order(s) As...")
    Private mnuOpenSelectedUserAs As New Components.Toolbar.MagnoBarItem("Op&en Selected User(s) As...")
    Private mnuOpenItem As New Components.Toolbar.MagnoBarItem("Open Selected Item(s)...", Nothing, Nothing, Keys.None, True)

#End Region

#Region " Open Folder... "

    Private mnuOpenFolder As New Components.Toolbar.MagnoBarItem("Open", Nothing, Nothing, Keys.None, True)
    Private mnuOpenFolderTreeView As New Components.Toolbar.MagnoBarItem("Open", Nothing, Nothing, Keys.None, True)

#End Region

#Region " Change... "

    Private mnuChangeSecurityRestrictions As New Components.Toolbar.MagnoBarItem("Batch-Edit Selected User(s) Restrictions...")
    Private mnuBatchChange As New Components.Toolbar.MagnoBarItem("Batch-Edit Selected Item(s)...")

#End Region

#Region " Open... "

    ''' <summary>
    ''' Both Open Selected items use Ctrl+O.
    ''' </summary>
    Private mnuOpenSelectedUser As New Components.Toolbar.MagnoBarItem("&Open Selected User(s)", Nothing, Nothing, Keys.Control Or Keys.O)
    Private mnuOpenSelectedItem As New Components.Toolbar.MagnoBarItem("&Open Selected Item", Nothing, Nothing, Keys.Control Or Keys.O)

#End Region

#Region " Close "

    Private mnuClose As New Components.Toolbar.MagnoBarItem("&Close", Nothing, Nothing, Keys.None, False)

#End Region

#Region " Save... "

    ''' <summary>
    ''' Save Work Order and Save User both use Ctrl+S.
    ''' </summary>
    Private mnuSave As New Components.Toolbar.MagnoBarItem("Sa&ve Work Order", Nothing, Nothing, Keys.Control Or Keys.S)
    Private mnuSaveAs As New Components.Toolbar.MagnoBarItem("Save Work Order As...")
    Private mnuSaveUser As New Components.Toolbar.MagnoBarItem("Save User", Nothing, Nothing, Keys.Control Or Keys.S)
    Private mnuSaveUserAs As New Components.Toolbar.MagnoBarItem("Save User As...")

#End Region

#Region " Import/Export... "

    Private mnuImportExport As New Components.Toolbar.MagnoBarItem("&Import and Export", Nothing, Nothing, Keys.None)
    Private mnuImport As New Components.Toolbar.MagnoBarItem("&Import Item(s)...", Nothing, Nothing, Keys.None)
    Private mnuExport As New Components.Toolbar.MagnoBarItem("&Export Item(s)...", Nothing, Nothing, Keys.None)

#End Region

#Region " Send To... "

    Private mnuSendTo As New Components.Toolbar.MagnoBarItem("Se&nd To", Nothing, Nothing, Keys.None)
    Private mnuSendEmailRecipient As New Components.Toolbar.MagnoBarItem("Send to Email Recipient...", Nothing, Nothing, Keys.None)
    Private mnuSendToCustomize As New Components.Toolbar.MagnoBarItem("Customize Send To Menu...", Nothing, Nothing, Keys.None)

#End Region

#Region " Print... "

    Private mnuPrint As New Components.Toolbar.MagnoBarItem("Print...", Nothing, Nothing, Keys.None)
    Private mnuPrintReport As New Components.Toolbar.MagnoBarItem("Print Report...", Nothing, Nothing, Keys.None)
    Private mnuPrintCurrentListing As New Components.Toolbar.MagnoBarItem("Print Current Listing...", Nothing, Nothing, Keys.None)
    Private mnuPrintSelectedItem As New Components.Toolbar.MagnoBarItem("Print...", Nothing, Nothing, Keys.None)
    Private mnuPrintSelectedListing As New Components.Toolbar.MagnoBarItem("Print Selected Item(s) as Listing...", Nothing, Nothing, Keys.None)

#End Region

#Region " Properties "

    Private mnuProperties As New Components.Toolbar.MagnoBarItem("&Properties", Nothing, Nothing, Keys.None)
    Private mnuFolderProperties As New Components.Toolbar.MagnoBarItem("&Properties", Nothing, Nothing, Keys.None)
    Private mnuFolderPropertiesTreeView As New Components.Toolbar.MagnoBarItem("&Properties", Nothing, Nothing, Keys.None)

    Private mnuTabProperties As New Components.Toolbar.MagnoBarItem("&Properties", Nothing, Nothing, Keys.None)

#End Region

#Region " Recent Work Orders... "

    Private mnuRecentWorkOrders As New Components.Toolbar.MagnoBarItem("Re&cent Work Orders...")

#End Region

#Region " Log Off "

    Private mnuLogOff As New Components.Toolbar.MagnoBarItem("Lo&g Off", Nothing, Nothing, Keys.Control Or Keys.L)

#End Region

#Region " Exit "

    Public mnuExit As New Components.Toolbar.MagnoBarItem("E&xit")

#End Region

#End Region

#Region " Edit "

    Private mnuEdit As New Components.Toolbar.MagnoBarItem("&Edit")

#Region " Undo "

    Private mnuUndo As New Components.Toolbar.MagnoBarItem("Undo", Nothing, Nothing, Keys.Control Or Keys.Z)
    Private mnuRedo As New Components.Toolbar.MagnoBarItem("Redo", Nothing, Nothing, Keys.Control Or Keys.Y)

#End Region

#Region " Modification Items "

    Private mnuCut As New Components.Toolbar.MagnoBarItem("Cu&t", Nothing, Nothing, Keys.Control Or Keys.X)
    Private mnuCopy As New Components.Toolbar.MagnoBarItem("&Copy", Nothing, Nothing, Keys.Control Or Keys.C)
    Private mnuPaste As New Components.Toolbar.MagnoBarItem("&Paste", Nothing, Nothing, Keys.Control Or Keys.V)
    Private mnuDelete As New Components.Toolbar.MagnoBarItem("&Delete", Nothing, Nothing, Keys.Delete)

#End Region

#Region " Rename... "

    Private mnuRename As New Components.Toolbar.MagnoBarItem("R&ename")

#End Region

#Region " Copy/Move Items to Folder... "

    Private mnuCopyToFolder As New Components.Toolbar.MagnoBarItem("Copy to Fol&der...")
    Private mnuMoveToFolder As New Components.Toolbar.MagnoBarItem("&Move to Folder...")

#End Region

#Region " Select All... "
    ''' <summary>
    ''' The trailing spaces are part of the caption, and trimming them changes the rendered menu
    ''' text.
    ''' </summary>
    Private mnuSelectAll As New Components.Toolbar.MagnoBarItem("Se&lect All               ", Nothing, Nothing, Keys.Control Or Keys.A)
#End Region

#Region " De-Select All "
    Private mnuDeSelectAll As New Components.Toolbar.MagnoBarItem("De&select All", Nothing, Nothing, Keys.Control Or Keys.D)
#End Region

#End Region

#Region " View "

    Private mnuView As New Components.Toolbar.MagnoBarItem("&View")

#Region " Browse History "

    ''' <summary>
    ''' Up, Back and Forward use Alt with the digits 1 to 3. The Go directory items use Ctrl with
    ''' the digits 1 to 5, so the two sets do not share a key.
    ''' </summary>
    Private mnuUp As New Components.Toolbar.MagnoBarItem("&Up", Nothing, Nothing, Keys.Alt Or Keys.D1)
    Private mnuBack As New Components.Toolbar.MagnoBarItem("&Back", Nothing, Nothing, Keys.Alt Or Keys.D2)
    Private mnuForward As New Components.Toolbar.MagnoBarItem("&Forward", Nothing, Nothing, Keys.Alt Or Keys.D3)

#End Region

#Region " Explorer Mode "

    Private mnuSearch As New Components.Toolbar.MagnoBarItem("&Search                 ", Nothing, Nothing, Keys.Control Or Keys.F)
    Private mnuFolders As New Components.Toolbar.MagnoBarItem("&Folders              ", Nothing, Nothing, Keys.None)

#End Region

#Region " Toolbar "

    Private mnuEnableToolbar As New Components.Toolbar.MagnoBarItem("Enable &Toolbar")
    Private mnuEnableStatusbar As New Components.Toolbar.MagnoBarItem("Enable &Statusbar")

#End Region

#Region " Arrange By... "

    Private mnuArrangeBy As New Components.Toolbar.MagnoBarItem("&Group By...")

#End Region

#Region " Panels... "

    Private mnuPanels As New Components.Toolbar.MagnoBarItem("Pa&nels...")

#End Region

#Region " Choose Details... "

    Private mnuDetails As New Components.Toolbar.MagnoBarItem("Choose C&olumns...", Nothing, Nothing, Keys.None)

#End Region

#Region " Reset Columns... "

    Private mnuResetColumns As New Components.Toolbar.MagnoBarItem("Reset Colum&ns...", Nothing, Nothing, Keys.None)

#End Region

#Region " Refresh "

    Private mnuRefresh As New Components.Toolbar.MagnoBarItem("Refres&h", Nothing, Nothing, Keys.F5)

#End Region

#End Region

#Region " Go "

    Private mnuGo As New Components.Toolbar.MagnoBarItem("&Go")

#Region " Directory "

    ''' <summary>
    ''' The Go directory shortcuts run Ctrl+1 Work Orders, Ctrl+2 Users, Ctrl+3 Companies, Ctrl+4
    ''' Knowledge Base and Ctrl+5 Assets.
    ''' </summary>
    Private mnuWorkOrders As New Components.Toolbar.MagnoBarItem("&Work Orders                         ", Nothing, Nothing, Keys.Control Or Keys.D1)
    Private mnuUsers As New Components.Toolbar.MagnoBarItem("&Users", Nothing, Nothing, Keys.Control Or Keys.D2)
    Private mnuCompanies As New Components.Toolbar.MagnoBarItem("&Companies", Nothing, Nothing, Keys.Control Or Keys.D3)
    Private mnuKnowledgeBase As New Components.Toolbar.MagnoBarItem("&Knowledge Base", Nothing, Nothing, Keys.Control Or Keys.D4)
    Private mnuAsset As New Components.Toolbar.MagnoBarItem("&Assets", Nothing, Nothing, Keys.Control Or Keys.D5)

#End Region

#Region " Recent Folders "

    Private mnuRecentDirectories As New Components.Toolbar.MagnoBarItem("Re&cent Folders...")

#End Region

#Region " Misc. Directory "

    ''' <summary>
    ''' Escape is bound to aborting a transaction, so any other item given Escape would share that
    ''' key.
    ''' </summary>
    Private mnuAbort As New Components.Toolbar.MagnoBarItem("A&bort Transaction", Nothing, Nothing, Keys.Escape)
    Private mnuGoToFolder As New Components.Toolbar.MagnoBarItem("Go to &Folder...")
    Private mnuClearRecentDirectories As New Components.Toolbar.MagnoBarItem("&Clear this List...")

#End Region

#End Region

#Region " Favorites "

    Private mnuFavorites As New Components.Toolbar.MagnoBarItem("Favo&rites")

#Region " Add to Favorites "

    Private mnuAddFavorite As New Components.Toolbar.MagnoBarItem("&Add to Favorites")

#End Region

#Region " Organize Favorites "

    Private mnuOrganizeFavorites As New Components.Toolbar.MagnoBarItem("&Organize Favorites")

#End Region

#End Region

#Region " Tools "

    Private mnuTools As New Components.Toolbar.MagnoBarItem("T&ools")

#Region " Reports "

    Private mnuReports As New Components.Toolbar.MagnoBarItem("Reports...", Nothing, Nothing, Keys.F10)

#End Region

#Region " Statistics "

    Private mnuStatistics As New Components.Toolbar.MagnoBarItem("Statistics...", Nothing, Nothing, Keys.F11)

#End Region

#Region " Quick Find "

    Private mnuQuickFind As New Components.Toolbar.MagnoBarItem("Quick Find...", Nothing, Nothing, Keys.F12)

#End Region

#Region " View Host/Client Connections "

    Private mnuCurrentConnections As New Components.Toolbar.MagnoBarItem("View Current Server/Client &Connections...", Nothing, Nothing, Keys.None)

#End Region

#Region " View Session Information "

    Private mnuSessionInformation As New Components.Toolbar.MagnoBarItem("View Session &Information...        ", Nothing, Nothing, Keys.None)

#End Region

#Region " View SecurityClient Restrictions "

    Private mnuSecurityRestrictions As New Components.Toolbar.MagnoBarItem("View S&ession Restrictions...           ", Nothing, Nothing, Keys.None)

#End Region

#Region " View Identification "

    Private mnuIdentification As New Components.Toolbar.MagnoBarItem("DranoTro Iden&tification...           ", Nothing, Nothing, Keys.None)

#End Region

#Region " View DranoTro Web Client "

    Private mnuWebClient As New Components.Toolbar.MagnoBarItem("&Launch DranoTro Web Client...           ", Nothing, Nothing, Keys.None)

#End Region

#Region " Managers "

    Private mnuManageDepartments As New Components.Toolbar.MagnoBarItem("Configure Departments...", Nothing, Nothing, Keys.None)
    Private mnuManageLocations As New Components.Toolbar.MagnoBarItem("Configure Locations...", Nothing, Nothing, Keys.None)
    Private mnuManageCategories As New Components.Toolbar.MagnoBarItem("Configure Categories...", Nothing, Nothing, Keys.None)
    Private mnuManageBulletins As New Components.Toolbar.MagnoBarItem("Configure Bulletins...", Nothing, Nothing, Keys.None)
    Private mnuManageFollowUps As New Components.Toolbar.MagnoBarItem("Configure Follow-ups...", Nothing, Nothing, Keys.None)
    Private mnuManageProducts As New Components.Toolbar.MagnoBarItem("Configure Products...", Nothing, Nothing, Keys.None)

#End Region

#Region " Desktop Client Settings "

    Private mnuSettings As New Components.Toolbar.MagnoBarItem("D&esktop Client Settings", Nothing, Nothing, Keys.None)

#End Region

#End Region

#Region " Window "

    Private mnuWindow As New Components.Toolbar.MagnoBarItem("&Window")
    Private mnuCloseAll As New Components.Toolbar.MagnoBarItem("Close &All Tabs...")

#End Region

#Region " Help "

    Private mnuHelp As New Components.Toolbar.MagnoBarItem("&Help")

#Region " Manual "

    Private mnuHelpCenter As New Components.Toolbar.MagnoBarItem("Help Center", Nothing, Nothing, Keys.None, False)

#End Region

#Region " Tip of the Day "

    Private mnuTipOfTheDay As New Components.Toolbar.MagnoBarItem("Show Tip of the Day", Nothing, Nothing, Keys.None)

#End Region

#Region " Fendetix Online "

    Private mnuFenraNorOnline As New Components.Toolbar.MagnoBarItem("Visit &Fendetix Online...", Nothing, Nothing, Keys.None)

#End Region

#Region " Registration "

    Private mnuRegister As New Components.Toolbar.MagnoBarItem("Re&gister Product...", Nothing, Nothing, Keys.None)

#End Region

#Region " Contact Information "

    Private mnuLicenseAgreement As New Components.Toolbar.MagnoBarItem("View &License Agreement...", Nothing, Nothing, Keys.None)
    Private mnuPrivacyPolicy As New Components.Toolbar.MagnoBarItem("View &Privacy Policy...", Nothing, Nothing, Keys.None)
    Private mnuViewContactInformation As New Components.Toolbar.MagnoBarItem("&View Contact Information...", Nothing, Nothing, Keys.None)

#End Region

#Region " Submit Feedback "

    Private mnuSubmitFeedback As New Components.Toolbar.MagnoBarItem("&Submit Product Feedback", Nothing, Nothing, Keys.None)

#End Region

#Region " Check for Updates "

    Private mnuCheckForUpdates As New Components.Toolbar.MagnoBarItem("Check for &Updates...")

#End Region

#Region " About "

    ''' <summary>
    ''' The caption is built once, when the field is initialized, from Application.ProductName.
    ''' Later changes to the product name do not update it.
    ''' </summary>
    Private mnuAbout As New Components.Toolbar.MagnoBarItem("&About " & Application.ProductName & "      ", Nothing, Nothing, False)

#End Region

#End Region

#End Region

#End Region

#Region " Directory Navigation "

    ''' <summary>
    ''' The back and forward history are kept in two separate MagnoArray instances.
    ''' </summary>
    Public Directories_Back As New MagnoArray
    Public Directories_Forward As New MagnoArray

    ''' <summary>
    ''' Navigation starts in the work-orders folder. Folder paths are written with a leading
    ''' backslash.
    ''' </summary>
    Public xCurrentDirectory As String = "\Work Orders"
    Public xCurrentDirectoryParent As TheParentIDType = Nothing
    Public xCurrentDirectoryCreatedFrom As TheCreatedFrom = TheCreatedFrom.None
    Public xCurrentWindowClosed As Boolean = False

    ''' <summary>
    ''' The list is untyped, so anything read back from it must be cast by the caller.
    ''' </summary>
    Public xCurrentClosedWorkOrders As New System.Collections.ArrayList

    Public xCurrentManagementMode As TheCurrentManagementMode = TheCurrentManagementMode.None

    Private xCurrentBackOrForward As Boolean = False

#End Region

#Region " Current Folder Declarations "

    Public xCurrentFolderHeader As DranoTro.Components.FolderHeader = New FolderHeader

#End Region

#Region " Current Item Declarations "

#End Region

#Region " Current Process Declarations "

    Private xCurrentIsProcessing As Boolean = False

#End Region

#Region " Current Edit Declarations "

    Public xCurrentUndoRedoItems As New FendeTix.DranoTro.Components.UndoRedo

#End Region

    Public StartupCommand As String = ""

    Private xIsOperating As Boolean = False

#Region " Window Declarations "

    Public WindowList_Properties As New System.Collections.ArrayList
    Public WindowList_WorkOrderDetails As New System.Collections.ArrayList
    Public WindowList_Menu As New System.Collections.ArrayList
    Public WindowList_RecentFolders As New System.Collections.ArrayList

#End Region

#Region " Directory Listing Delegation "

    ''' <summary>
    ''' The signature must stay in step with xRenderMenu, because the delegate is built from
    ''' AddressOf xRenderMenu.
    ''' </summary>
    Public Delegate Sub RenderMenu_Delegate(ByVal FolderType As TheFolderType)

    Public Sub RenderMenu(ByVal FolderType As TheFolderType)
        ' The redraw happens only while the main form exists, is not disposed and
        ' CurrentWindowClosed is False. Otherwise the call does nothing and raises no error, so
        ' callers cannot tell whether the menu was redrawn.
        If Not modForms.frmMain Is Nothing AndAlso Not CType(modForms.frmMain, Form).IsDisposed AndAlso Not CurrentWindowClosed Then
            ' Invoke runs xRenderMenu on the thread that owns the window handle and blocks the
            ' caller until it returns, so worker threads can ask for a menu redraw. The argument
            ' array must match RenderMenu_Delegate: one TheFolderType value.
            frmMain.Invoke(New RenderMenu_Delegate(AddressOf xRenderMenu), New Object() {FolderType})
        End If
    End Sub

#End Region

End Class
