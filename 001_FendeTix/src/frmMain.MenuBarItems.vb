' Builds the main window and declares everything its menus and navigation rely on. Field
' initializers run first: every menu bar item, context menu, history array and navigation default
' is created as soon as the base constructor returns. The constructor body then sets up painting,
' theme and position, and builds the shared image lists. It also applies fallbacks for small
' screens, and only at the end marks the main form as open. WithEvents on each item lets Handles
' clauses elsewhere in the class react to clicks. RenderMenu is the entry point for rebuilding
' menus from any thread: it checks that the main form still exists and is open, then hands the
' folder type to xRenderMenu on the form's UI thread.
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

    ''' <summary>
    ''' The order of steps matters. Menu item fields already exist here, because VB runs field
    ''' initializers straight after MyBase.New. Designer controls such as pnlSide, tlbar and the
    ''' image lists only exist after InitializeComponent, so any code that touches them must come
    ''' after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' With AllPaintingInWmPaint and UserPaint both set, the form does all its drawing in
        ' WM_PAINT and skips the separate background erase, which cuts flicker. Dropping UserPaint
        ' would hand drawing back to the operating system.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        ' The theme is chosen before PaintForm so the first paint already uses the chosen colours
        ' rather than repainting afterwards.
        ColorScheme.modColorScheme.DetermineTheme()
        PaintForm()

        ' Sets the window position before the form is shown, so it never appears briefly at its
        ' default spot.
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        ' Both image containers are converted into the form's image lists before any control is
        ' given them. Controls assigned an image list too early would show no icons.
        Me.ImagingComponent.imgContainer24.ConvertItemsToImageList(lstImages24, True)
        Me.ImagingComponent.imgContainer16.ConvertItemsToImageList(lstImages16, True)

        ' The list view uses the 16-pixel set. The folder tree and the toolbar share the same
        ' 24-pixel list object, so adding or replacing an image in lstImages24 changes both.
        CenterListViewPanel.lstMain.SmallImageList = lstImages16
        pnlFenraNor.lstFolders.ImageList = lstImages24
        tlbar.ImageList = lstImages24

        ' Fill docking makes the center panel take whatever area the side panel, toolbar and
        ' status bar leave, so resizing those needs no extra layout code here.
        pnlCenter.Dock = DockStyle.Fill

        ' Small-screen fallback. On a 640-pixel-wide primary screen, 640 < 800, so the side panel
        ' shrinks to 200 and both bars are switched off. On exactly 800 nothing changes. The bars
        ' are turned off in ModSettings, the shared settings, and not just hidden on this window.
        If Screen.PrimaryScreen.Bounds.Width < 800 Then
            pnlSide.Width = 200
            ModSettings.EnableStatusBar = False
            ModSettings.EnableToolbar = False
        End If

        ' Reading Handle creates the native control if it does not exist yet. SetWindowTheme then
        ' gives the tree and toolbar the Explorer visual style, so this must run after the image
        ' lists are attached.
        ThemeMaker.SetWindowTheme(pnlFenraNor.lstFolders.Handle, "Explorer", 0)
        ThemeMaker.SetWindowTheme(tlbar.Handle, "Explorer", 0)

        ' The open flag is cleared only as the last step. If any earlier step throws,
        ' MainFormClosed keeps its previous value.
        modForms.MainFormClosed = False
    End Sub

#Region " Menu Bar Declaration "

#Region " Functional "

    ''' <summary>
    ''' Declared without New, so it stays Nothing until assigned. Handles clauses for it take effect
    ''' only once a value is assigned.
    ''' </summary>
    Public WithEvents SystemBar As FendeTix.Components.Toolbar.SystemBar

    ''' <summary>
    ''' The top-level bar is built in Menu style. The File, Edit, View, Go, Favorites, Tools, Window
    ''' and Help items below are its candidate top-level entries.
    ''' </summary>
    Public WithEvents mnubar As New Components.Toolbar.MagnoBar(Global.FendeTix.Components.Toolbar.MagnoBarStyle.Menu)

#End Region

#Region " Display "

    ''' <summary>
    ''' A standard WinForms MainMenu kept beside the custom bar.
    ''' </summary>
    Public WithEvents mnubarLegacy As New MainMenu

#End Region

#Region " Separators "

    ''' <summary>
    ''' A single separator-style item held by the form.
    ''' </summary>
    Private mnuSep As New Components.Toolbar.MagnoBarItem(Global.FendeTix.Components.Toolbar.MagnoBarItemStyle.Separator)

#End Region

#Region " Context Menus "

#Region " Menu Bar Context Menu Declarations "

#Region " Floating "

#Region " Base "

    ''' <summary>
    ''' Four context menus, one per surface: base list, panel/tray, tabs and tree nodes. Each is
    ''' created eagerly so it can be shown without a null check.
    ''' </summary>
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

    ''' <summary>
    ''' The three "Context Menu" items have the same caption but are separate instances. A handler
    ''' can tell the surface by which field raised the event, not by the text.
    ''' </summary>
    Public WithEvents mnuCtxtMenu As New Components.Toolbar.MagnoBarItem("Context Menu")

#End Region

#Region " Panel/Tray "

    Public WithEvents mnuCtxtTrayMenu As New Components.Toolbar.MagnoBarItem("Context Menu")

#End Region

#Region " Node "

    Public WithEvents mnuCtxtTreeViewMenu As New Components.Toolbar.MagnoBarItem("Context Menu")

#End Region

#End Region

#End Region

#End Region

#Region " SecurityClient Security "

#Region " File "

    Public WithEvents mnuFile As New Components.Toolbar.MagnoBarItem("&File")

#Region " New... "

    Public WithEvents mnuNew As New Components.Toolbar.MagnoBarItem("&New...")
    ''' <summary>
    ''' Work Order and User both use Ctrl+N. Changing one shortcut means checking the other, since
    ''' both are declared with the same key combination.
    ''' </summary>
    Public WithEvents mnuNewWorkOrder As New Components.Toolbar.MagnoBarItem("&Work Order...", Nothing, Nothing, Keys.Control Or Keys.N)
    Public WithEvents mnuNewUser As New Components.Toolbar.MagnoBarItem("&User...", Nothing, Nothing, Keys.Control Or Keys.N)
    Public WithEvents mnuNewCompany As New Components.Toolbar.MagnoBarItem("Company...")
    Public WithEvents mnuNewKnowledgeBaseArticle As New Components.Toolbar.MagnoBarItem("Knowledge Base Article...")
    Public WithEvents mnuNewAsset As New Components.Toolbar.MagnoBarItem("Asset...")
    Public WithEvents mnuNewNote As New Components.Toolbar.MagnoBarItem("Note...")

#End Region

#Region " Open... "

    Public WithEvents mnuOpenSelected As New Components.Toolbar.MagnoBarItem("Open &Selected Work Order(s)")
    Public WithEvents mnuOpenSelectedAs As New Components.Toolbar.MagnoBarItem("Op&en Selected Work Order(s) As...")
    Public WithEvents mnuOpenSelectedUserAs As New Components.Toolbar.MagnoBarItem("Op&en Selected User(s) As...")
    ''' <summary>
    ''' Unlike its neighbours, this item passes a fifth argument of True. The other Open items leave
    ''' it at its default.
    ''' </summary>
    Public WithEvents mnuOpenItem As New Components.Toolbar.MagnoBarItem("Open Selected Item(s)...", Nothing, Nothing, Keys.None, True)

#End Region

#Region " Open Folder... "

    ''' <summary>
    ''' Separate Open items for the list and the folder tree, so each surface's handler knows where
    ''' the request came from.
    ''' </summary>
    Public WithEvents mnuOpenFolder As New Components.Toolbar.MagnoBarItem("Open", Nothing, Nothing, Keys.None, True)
    Public WithEvents mnuOpenFolderTreeView As New Components.Toolbar.MagnoBarItem("Open", Nothing, Nothing, Keys.None, True)

#End Region

#Region " Change... "

    ''' <summary>
    ''' Both batch-edit items act on the current selection in the list, by their captions.
    ''' </summary>
    Public WithEvents mnuChangeSecurityRestrictions As New Components.Toolbar.MagnoBarItem("Batch-Edit Selected User(s) Restrictions...")
    Public WithEvents mnuBatchChange As New Components.Toolbar.MagnoBarItem("Batch-Edit Selected Item(s)...")

#End Region

#Region " Open... "

    ''' <summary>
    ''' Ctrl+O is declared twice, for users and for items, just as Ctrl+S is declared twice further
    ''' down for saving a work order and saving a user.
    ''' </summary>
    Public WithEvents mnuOpenSelectedUser As New Components.Toolbar.MagnoBarItem("&Open Selected User(s)", Nothing, Nothing, Keys.Control Or Keys.O)
    Public WithEvents mnuOpenSelectedItem As New Components.Toolbar.MagnoBarItem("&Open Selected Item", Nothing, Nothing, Keys.Control Or Keys.O)

#End Region

#Region " Close "

    ''' <summary>
    ''' The trailing False is passed explicitly. The same argument is True on the Open and Open
    ''' Selected Item(s) items above.
    ''' </summary>
    Public WithEvents mnuClose As New Components.Toolbar.MagnoBarItem("&Close", Nothing, Nothing, Keys.None, False)

#End Region

#Region " Save... "

    Public WithEvents mnuSave As New Components.Toolbar.MagnoBarItem("Sa&ve Work Order", Nothing, Nothing, Keys.Control Or Keys.S)
    Public WithEvents mnuSaveAs As New Components.Toolbar.MagnoBarItem("Save Work Order As...")
    Public WithEvents mnuSaveUser As New Components.Toolbar.MagnoBarItem("Save User", Nothing, Nothing, Keys.Control Or Keys.S)
    Public WithEvents mnuSaveUserAs As New Components.Toolbar.MagnoBarItem("Save User As...")

#End Region

#Region " Import/Export... "

    ''' <summary>
    ''' Import and Export is a parent entry for the two items that follow. It has no shortcut, and
    ''' neither do they.
    ''' </summary>
    Public WithEvents mnuImportExport As New Components.Toolbar.MagnoBarItem("&Import and Export", Nothing, Nothing, Keys.None)
    Public WithEvents mnuImport As New Components.Toolbar.MagnoBarItem("&Import Item(s)...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuExport As New Components.Toolbar.MagnoBarItem("&Export Item(s)...", Nothing, Nothing, Keys.None)

#End Region

#Region " Send To... "

    ''' <summary>
    ''' Send To groups email sending with the dialog that customizes this same menu.
    ''' </summary>
    Public WithEvents mnuSendTo As New Components.Toolbar.MagnoBarItem("Se&nd To", Nothing, Nothing, Keys.None)
    Public WithEvents mnuSendEmailRecipient As New Components.Toolbar.MagnoBarItem("Send to Email Recipient...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuSendToCustomize As New Components.Toolbar.MagnoBarItem("Customize Send To Menu...", Nothing, Nothing, Keys.None)

#End Region

#Region " Print... "

    ''' <summary>
    ''' Print and Print Selected Item both carry the caption "Print...". Only the field tells them
    ''' apart.
    ''' </summary>
    Public WithEvents mnuPrint As New Components.Toolbar.MagnoBarItem("Print...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuPrintReport As New Components.Toolbar.MagnoBarItem("Print Report...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuPrintCurrentListing As New Components.Toolbar.MagnoBarItem("Print Current Listing...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuPrintSelectedItem As New Components.Toolbar.MagnoBarItem("Print...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuPrintSelectedListing As New Components.Toolbar.MagnoBarItem("Print Selected Item(s) as Listing...", Nothing, Nothing, Keys.None)

#End Region

#Region " Properties "

    Public WithEvents mnuProperties As New Components.Toolbar.MagnoBarItem("&Properties", Nothing, Nothing, Keys.None)
    ''' <summary>
    ''' Four "&amp;Properties" items (list, folder, tree-view folder and tab) share one caption.
    ''' Each is a separate instance so each surface gets its own handler.
    ''' </summary>
    Public WithEvents mnuFolderProperties As New Components.Toolbar.MagnoBarItem("&Properties", Nothing, Nothing, Keys.None)
    Public WithEvents mnuFolderPropertiesTreeView As New Components.Toolbar.MagnoBarItem("&Properties", Nothing, Nothing, Keys.None)

    Public WithEvents mnuTabProperties As New Components.Toolbar.MagnoBarItem("&Properties", Nothing, Nothing, Keys.None)

#End Region

#Region " Recent Work Orders... "

    Public WithEvents mnuRecentWorkOrders As New Components.Toolbar.MagnoBarItem("Re&cent Work Orders...")

#End Region

#Region " Log Off "

    ''' <summary>
    ''' Log Off gets Ctrl+L, while Exit has no shortcut.
    ''' </summary>
    Public WithEvents mnuLogOff As New Components.Toolbar.MagnoBarItem("Lo&g Off", Nothing, Nothing, Keys.Control Or Keys.L)

#End Region

#Region " Exit "

    Public WithEvents mnuExit As New Components.Toolbar.MagnoBarItem("E&xit")

#End Region

#End Region

#Region " Edit "

    Public WithEvents mnuEdit As New Components.Toolbar.MagnoBarItem("&Edit")

#Region " Undo "

    ''' <summary>
    ''' Undo and Redo use the usual Ctrl+Z and Ctrl+Y.
    ''' </summary>
    Public WithEvents mnuUndo As New Components.Toolbar.MagnoBarItem("Undo", Nothing, Nothing, Keys.Control Or Keys.Z)
    Public WithEvents mnuRedo As New Components.Toolbar.MagnoBarItem("Redo", Nothing, Nothing, Keys.Control Or Keys.Y)

#End Region

#Region " Modification Items "

    Public WithEvents mnuCut As New Components.Toolbar.MagnoBarItem("Cu&t", Nothing, Nothing, Keys.Control Or Keys.X)
    Public WithEvents mnuCopy As New Components.Toolbar.MagnoBarItem("&Copy", Nothing, Nothing, Keys.Control Or Keys.C)
    Public WithEvents mnuPaste As New Components.Toolbar.MagnoBarItem("&Paste", Nothing, Nothing, Keys.Control Or Keys.V)
    ''' <summary>
    ''' Delete is bound to the bare Delete key with no modifier.
    ''' </summary>
    Public WithEvents mnuDelete As New Components.Toolbar.MagnoBarItem("&Delete", Nothing, Nothing, Keys.Delete)

#End Region

#Region " Rename... "

    Public WithEvents mnuRename As New Components.Toolbar.MagnoBarItem("R&ename")

#End Region

#Region " Copy/Move Items to Folder... "

    Public WithEvents mnuCopyToFolder As New Components.Toolbar.MagnoBarItem("Copy to Fol&der...")
    Public WithEvents mnuMoveToFolder As New Components.Toolbar.MagnoBarItem("&Move to Folder...")

#End Region

#Region " Select All... "
    ''' <summary>
    ''' The run of spaces is part of the caption string and is drawn as blank width. Code that
    ''' matches items by caption text must include it.
    ''' </summary>
    Public WithEvents mnuSelectAll As New Components.Toolbar.MagnoBarItem("Se&lect All               ", Nothing, Nothing, Keys.Control Or Keys.A)
#End Region

#Region " De-Select All "
    Public WithEvents mnuDeSelectAll As New Components.Toolbar.MagnoBarItem("De&select All", Nothing, Nothing, Keys.Control Or Keys.D)
#End Region

#End Region

#Region " View "

    Public WithEvents mnuView As New Components.Toolbar.MagnoBarItem("&View")

#Region " Browse History "

    ''' <summary>
    ''' History navigation uses Alt+1, Alt+2 and Alt+3, while the Go folders use Ctrl+1 to Ctrl+5.
    ''' The different modifiers keep the two sets from overlapping.
    ''' </summary>
    Public WithEvents mnuUp As New Components.Toolbar.MagnoBarItem("&Up", Nothing, Nothing, Keys.Alt Or Keys.D1)
    Public WithEvents mnuBack As New Components.Toolbar.MagnoBarItem("&Back", Nothing, Nothing, Keys.Alt Or Keys.D2)
    Public WithEvents mnuForward As New Components.Toolbar.MagnoBarItem("&Forward", Nothing, Nothing, Keys.Alt Or Keys.D3)

#End Region

#Region " Explorer Mode "

    ''' <summary>
    ''' Search takes Ctrl+F. Both captions carry padding spaces inside the string.
    ''' </summary>
    Public WithEvents mnuSearch As New Components.Toolbar.MagnoBarItem("&Search                 ", Nothing, Nothing, Keys.Control Or Keys.F)
    Public WithEvents mnuFolders As New Components.Toolbar.MagnoBarItem("&Folders              ", Nothing, Nothing, Keys.None)

#End Region

#Region " Toolbar "

    ''' <summary>
    ''' Toggles for the two bars that the small-screen branch in the constructor switches off in
    ''' ModSettings.
    ''' </summary>
    Public WithEvents mnuEnableToolbar As New Components.Toolbar.MagnoBarItem("Enable &Toolbar")
    Public WithEvents mnuEnableStatusbar As New Components.Toolbar.MagnoBarItem("Enable &Statusbar")

#End Region

#Region " Arrange By... "

    Public WithEvents mnuArrangeBy As New Components.Toolbar.MagnoBarItem("&Group By...")

#End Region

#Region " Panels... "

    Public WithEvents mnuPanels As New Components.Toolbar.MagnoBarItem("Pa&nels...")

#End Region

#Region " Choose Details... "

    Public WithEvents mnuDetails As New Components.Toolbar.MagnoBarItem("Choose C&olumns...", Nothing, Nothing, Keys.None)

#End Region

#Region " Reset Columns... "

    Public WithEvents mnuResetColumns As New Components.Toolbar.MagnoBarItem("Reset Colum&ns...", Nothing, Nothing, Keys.None)

#End Region

#Region " Refresh "

    ''' <summary>
    ''' F5 refreshes, and F10, F11 and F12 further down open reports, statistics and quick find.
    ''' </summary>
    Public WithEvents mnuRefresh As New Components.Toolbar.MagnoBarItem("Refres&h", Nothing, Nothing, Keys.F5)

#End Region

#End Region

#Region " Go "

    Public WithEvents mnuGo As New Components.Toolbar.MagnoBarItem("&Go")

#Region " Directory "

    ''' <summary>
    ''' Ctrl+1 to Ctrl+5 jump straight to the five top-level folders in caption order: Work Orders,
    ''' Users, Companies, Knowledge Base, Assets.
    ''' </summary>
    Public WithEvents mnuWorkOrders As New Components.Toolbar.MagnoBarItem("&Work Orders                         ", Nothing, Nothing, Keys.Control Or Keys.D1)
    Public WithEvents mnuUsers As New Components.Toolbar.MagnoBarItem("&Users", Nothing, Nothing, Keys.Control Or Keys.D2)
    Public WithEvents mnuCompanies As New Components.Toolbar.MagnoBarItem("&Companies", Nothing, Nothing, Keys.Control Or Keys.D3)
    Public WithEvents mnuKnowledgeBase As New Components.Toolbar.MagnoBarItem("&Knowledge Base", Nothing, Nothing, Keys.Control Or Keys.D4)
    Public WithEvents mnuAsset As New Components.Toolbar.MagnoBarItem("&Assets", Nothing, Nothing, Keys.Control Or Keys.D5)

#End Region

#Region " Recent Folders "

    Public WithEvents mnuRecentDirectories As New Components.Toolbar.MagnoBarItem("Re&cent Folders...")

#End Region

#Region " Misc. Directory "

    ''' <summary>
    ''' Escape is taken by Abort Transaction, so this item receives that key whenever the bar
    ''' handles shortcuts.
    ''' </summary>
    Public WithEvents mnuAbort As New Components.Toolbar.MagnoBarItem("A&bort Transaction", Nothing, Nothing, Keys.Escape)
    Public WithEvents mnuGoToFolder As New Components.Toolbar.MagnoBarItem("Go to &Folder...")
    Public WithEvents mnuClearRecentDirectories As New Components.Toolbar.MagnoBarItem("&Clear this List...")

#End Region

#End Region

#Region " Favorites "

    Public WithEvents mnuFavorites As New Components.Toolbar.MagnoBarItem("Favo&rites")

#Region " Add to Favorites "

    Public WithEvents mnuAddFavorite As New Components.Toolbar.MagnoBarItem("&Add to Favorites")

#End Region

#Region " Organize Favorites "

    Public WithEvents mnuOrganizeFavorites As New Components.Toolbar.MagnoBarItem("&Organize Favorites")

#End Region

#End Region

#Region " Tools "

    Public WithEvents mnuTools As New Components.Toolbar.MagnoBarItem("T&ools")

#Region " Reports "

    Public WithEvents mnuReports As New Components.Toolbar.MagnoBarItem("Reports...", Nothing, Nothing, Keys.F10)

#End Region

#Region " Statistics "

    Public WithEvents mnuStatistics As New Components.Toolbar.MagnoBarItem("Statistics...", Nothing, Nothing, Keys.F11)

#End Region

#Region " Quick Find "

    Public WithEvents mnuQuickFind As New Components.Toolbar.MagnoBarItem("Quick Find...", Nothing, Nothing, Keys.F12)

#End Region

#Region " View Host/Client Connections "

    Public WithEvents mnuCurrentConnections As New Components.Toolbar.MagnoBarItem("View Current Server/Client &Connections...", Nothing, Nothing, Keys.None)

#End Region

#Region " View Session Information "

    ''' <summary>
    ''' These Tools captions end in padding spaces that are part of the text.
    ''' </summary>
    Public WithEvents mnuSessionInformation As New Components.Toolbar.MagnoBarItem("View Session &Information...        ", Nothing, Nothing, Keys.None)

#End Region

#Region " View SecurityClient Restrictions "

    Public WithEvents mnuSecurityRestrictions As New Components.Toolbar.MagnoBarItem("View S&ession Restrictions...           ", Nothing, Nothing, Keys.None)

#End Region

#Region " View Identification "

    Public WithEvents mnuIdentification As New Components.Toolbar.MagnoBarItem("DranoTro Iden&tification...           ", Nothing, Nothing, Keys.None)

#End Region

#Region " View DranoTro Web Client "

    Public WithEvents mnuWebClient As New Components.Toolbar.MagnoBarItem("&Launch DranoTro Web Client...           ", Nothing, Nothing, Keys.None)

#End Region

#Region " Managers "

    ''' <summary>
    ''' Six configuration items with no shortcuts, all opening configuration screens by their
    ''' captions.
    ''' </summary>
    Public WithEvents mnuManageDepartments As New Components.Toolbar.MagnoBarItem("Configure Departments...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuManageLocations As New Components.Toolbar.MagnoBarItem("Configure Locations...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuManageCategories As New Components.Toolbar.MagnoBarItem("Configure Categories...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuManageBulletins As New Components.Toolbar.MagnoBarItem("Configure Bulletins...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuManageFollowUps As New Components.Toolbar.MagnoBarItem("Configure Follow-ups...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuManageProducts As New Components.Toolbar.MagnoBarItem("Configure Products...", Nothing, Nothing, Keys.None)

#End Region

#Region " Desktop Client Settings "

    Public WithEvents mnuSettings As New Components.Toolbar.MagnoBarItem("D&esktop Client Settings", Nothing, Nothing, Keys.None)

#End Region

#End Region

#Region " Window "

    Public WithEvents mnuWindow As New Components.Toolbar.MagnoBarItem("&Window")
    Public WithEvents mnuCloseAll As New Components.Toolbar.MagnoBarItem("Close &All Tabs...")

#End Region

#Region " Help "

    Public WithEvents mnuHelp As New Components.Toolbar.MagnoBarItem("&Help")

#Region " Manual "

    Public WithEvents mnuHelpCenter As New Components.Toolbar.MagnoBarItem("Help Center", Nothing, Nothing, Keys.None, False)

#End Region

#Region " Tip of the Day "

    Public WithEvents mnuTipOfTheDay As New Components.Toolbar.MagnoBarItem("Show Tip of the Day", Nothing, Nothing, Keys.None)

#End Region

#Region " Fendetix Online "

    Public WithEvents mnuFenraNorOnline As New Components.Toolbar.MagnoBarItem("Visit &Fendetix Online...", Nothing, Nothing, Keys.None)

#End Region

#Region " Registration "

    Public WithEvents mnuRegister As New Components.Toolbar.MagnoBarItem("Re&gister Product...", Nothing, Nothing, Keys.None)

#End Region

#Region " Contact Information "

    Public WithEvents mnuLicenseAgreement As New Components.Toolbar.MagnoBarItem("View &License Agreement...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuPrivacyPolicy As New Components.Toolbar.MagnoBarItem("View &Privacy Policy...", Nothing, Nothing, Keys.None)
    Public WithEvents mnuViewContactInformation As New Components.Toolbar.MagnoBarItem("&View Contact Information...", Nothing, Nothing, Keys.None)

#End Region

#Region " Submit Feedback "

    Public WithEvents mnuSubmitFeedback As New Components.Toolbar.MagnoBarItem("&Submit Product Feedback", Nothing, Nothing, Keys.None)

#End Region

#Region " Check for Updates "

    Public WithEvents mnuCheckForUpdates As New Components.Toolbar.MagnoBarItem("Check for &Updates...")

#End Region

#Region " About "

    ''' <summary>
    ''' The caption is built from Application.ProductName when the form is constructed, so it
    ''' reflects the product name at that moment. The fourth argument here is a Boolean, not a Keys
    ''' value.
    ''' </summary>
    Public WithEvents mnuAbout As New Components.Toolbar.MagnoBarItem("&About " & Application.ProductName & "      ", Nothing, Nothing, False)

#End Region

#End Region

#End Region

#End Region

#Region " Directory Navigation "

    ''' <summary>
    ''' History stacks for Back and Forward, one array each, held as WithEvents fields.
    ''' </summary>
    Public WithEvents Directories_Back As New MagnoArray
    Public WithEvents Directories_Forward As New MagnoArray

    ''' <summary>
    ''' Navigation starts in "\Work Orders", written with a leading backslash. Any path compared
    ''' against this value must use the same form.
    ''' </summary>
    Public xCurrentDirectory As String = "\Work Orders"
    ''' <summary>
    ''' No parent and no creation source until the first navigation sets them.
    ''' </summary>
    Public xCurrentDirectoryParent As TheParentIDType = Nothing
    Public xCurrentDirectoryCreatedFrom As TheCreatedFrom = TheCreatedFrom.None
    Public xCurrentWindowClosed As Boolean = False

    ''' <summary>
    ''' An untyped ArrayList, so any element type can be added and readers must cast.
    ''' </summary>
    Public xCurrentClosedWorkOrders As New System.Collections.ArrayList

    Public xCurrentManagementMode As TheCurrentManagementMode = TheCurrentManagementMode.None

    ''' <summary>
    ''' Private flag, visible only within this class.
    ''' </summary>
    Private xCurrentBackOrForward As Boolean = False

#End Region

#Region " Current Folder Declarations "

    ''' <summary>
    ''' The folder header is created eagerly, so it is never Nothing when first read.
    ''' </summary>
    Public xCurrentFolderHeader As DranoTro.Components.FolderHeader = New FolderHeader

#End Region

#Region " Current Item Declarations "

#End Region

#Region " Current Process Declarations "

    ''' <summary>
    ''' Private busy flag for the form, starting False.
    ''' </summary>
    Private xCurrentIsProcessing As Boolean = False

#End Region

#Region " Current Edit Declarations "

    ''' <summary>
    ''' One undo/redo store for the whole form, created with it.
    ''' </summary>
    Public xCurrentUndoRedoItems As New FendeTix.DranoTro.Components.UndoRedo

#End Region

    ''' <summary>
    ''' Empty by default. A non-empty value is a command string given to the form before use.
    ''' </summary>
    Public StartupCommand As String = ""

    ''' <summary>
    ''' A second private flag, separate from xCurrentIsProcessing.
    ''' </summary>
    Private xIsOperating As Boolean = False

#Region " Window Declarations "

    ''' <summary>
    ''' Four untyped lists that track open windows by kind: properties, work-order details, menus
    ''' and recent folders.
    ''' </summary>
    Public WindowList_Properties As New System.Collections.ArrayList
    Public WindowList_WorkOrderDetails As New System.Collections.ArrayList
    Public WindowList_Menu As New System.Collections.ArrayList
    Public WindowList_RecentFolders As New System.Collections.ArrayList

#End Region

#Region " Directory Listing Delegation "


    ''' <summary>
    ''' Safe to call from any thread. AndAlso short-circuits, so IsDisposed is never read on a
    ''' Nothing reference, and CurrentWindowClosed is checked only after the other two pass. If any
    ''' check fails the call returns silently and no menu is rendered.
    ''' </summary>
    Public Sub RenderMenu(ByVal FolderType As TheFolderType)
        If Not modForms.frmMain Is Nothing AndAlso Not CType(modForms.frmMain, Form).IsDisposed AndAlso Not CurrentWindowClosed Then
            ' Invoke runs xRenderMenu on the thread that owns modForms.frmMain and blocks the
            ' caller until it returns. FolderType travels inside the object array as its single
            ' argument.
            modForms.frmMain.Invoke(New RenderMenu_Delegate(AddressOf xRenderMenu), New Object() {FolderType})
        End If
    End Sub

#End Region

End Class
