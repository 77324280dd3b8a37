' Builds two icon sets, one of 24x24 and one of 16x16, each an ImageContainer of ImageItems, and
' exposes both through ImagingItems. InitializeComponent creates every item and then fills it from
' the resources under keys of the form "<field>.ItemImage" and "<field>.ItemAlternativeImage".
' Some items get an alternative image, and ItemUseAlternative records whether it is used. The
' parameterless constructor must run InitializeComponent before it adds the containers, because
' until then the container fields are Nothing.
Imports System.ComponentModel
Imports FendeTix.Components

''' <summary>
''' Holds the shared icon sets as image containers. Every image is read from the resource set keyed
''' to this type's name, so renaming the class or a resource key breaks the lookup.
''' </summary>
Public Class ImagingComponent
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New() runs this class's parameterless constructor first, so the component is
        ' fully built before it joins the container. A Nothing container throws here.
        MyClass.New()
        ' Once added, the container disposes this component when the container itself is disposed.
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Every construction path, including the container overload, runs this body, so ImagingItems
    ''' holds exactly the two containers unless a caller later replaces the collection.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Component Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        'Add the image container to the imaging collection
        ImagingItems.Add(imgContainer16)
        ' Only the small and large containers go into ImagingItems, small first. imgContainerIcons
        ' is built but never added.
        ImagingItems.Add(imgContainer24)
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed members are released only on an explicit Dispose. During finalization they may
        ' already be collected.
        If disposing Then
            ' InitializeComponent never assigns components, so it stays Nothing and only this
            ' check keeps the call below from throwing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is set, so the Component base still does its
        ' own cleanup when the object is finalized.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Friend WithEvents imgContainer24 As FendeTix.Components.ImageContainer
    ''' <summary>
    ''' Which items belong to which container is set only by the ImageItems.Add calls in
    ''' InitializeComponent, not by where a field is declared here.
    ''' </summary>
    Friend WithEvents imgBack As FendeTix.Components.ImageItem
    Friend WithEvents imgForward As FendeTix.Components.ImageItem
    Friend WithEvents imgUp As FendeTix.Components.ImageItem
    Friend WithEvents imgSearch As FendeTix.Components.ImageItem
    Friend WithEvents imgFolders As FendeTix.Components.ImageItem
    Friend WithEvents imgCut As FendeTix.Components.ImageItem
    Friend WithEvents imgCopy As FendeTix.Components.ImageItem
    Friend WithEvents imgPaste As FendeTix.Components.ImageItem
    Friend WithEvents imgDelete As FendeTix.Components.ImageItem
    ''' <summary>
    ''' InitializeComponent adds 49 items to this container, with img16HelpCenter last. The 24x24
    ''' container gets 22 items.
    ''' </summary>
    Friend WithEvents imgContainer16 As FendeTix.Components.ImageContainer
    Friend WithEvents img16Folder As FendeTix.Components.ImageItem
    Friend WithEvents img16High As FendeTix.Components.ImageItem
    Friend WithEvents img16Medium As FendeTix.Components.ImageItem
    Friend WithEvents img16Low As FendeTix.Components.ImageItem
    Friend WithEvents img16Cut As FendeTix.Components.ImageItem
    Friend WithEvents img16Copy As FendeTix.Components.ImageItem
    Friend WithEvents img16Paste As FendeTix.Components.ImageItem
    Friend WithEvents img16Delete As FendeTix.Components.ImageItem
    Friend WithEvents imgBugManager As FendeTix.Components.ImageItem
    Friend WithEvents img16Open As FendeTix.Components.ImageItem
    Friend WithEvents img16NewWorkOrder As FendeTix.Components.ImageItem
    Friend WithEvents img16Save As FendeTix.Components.ImageItem
    Friend WithEvents img16NewArchive As FendeTix.Components.ImageItem
    Friend WithEvents img16RecycleBinClear As FendeTix.Components.ImageItem
    Friend WithEvents img16RecycleBinRestore As FendeTix.Components.ImageItem
    Friend WithEvents img16NewUser As FendeTix.Components.ImageItem
    Friend WithEvents img16Undo As FendeTix.Components.ImageItem
    Friend WithEvents img16Redo As FendeTix.Components.ImageItem
    Friend WithEvents img16Refresh As FendeTix.Components.ImageItem
    Friend WithEvents img16Search As FendeTix.Components.ImageItem
    Friend WithEvents img16Folders As FendeTix.Components.ImageItem
    Friend WithEvents img16Up As FendeTix.Components.ImageItem
    Friend WithEvents img16Back As FendeTix.Components.ImageItem
    Friend WithEvents img16Forward As FendeTix.Components.ImageItem
    Friend WithEvents img16BugManager As FendeTix.Components.ImageItem
    Friend WithEvents img16Settings As FendeTix.Components.ImageItem
    ''' <summary>
    ''' This container stays empty: no ImageItem is ever added to it.
    ''' </summary>
    Friend WithEvents imgContainerIcons As FendeTix.Components.ImageContainer
    Friend WithEvents img16WorkOrder As FendeTix.Components.ImageItem
    Friend WithEvents img16People As FendeTix.Components.ImageItem
    ''' <summary>
    ''' Despite the missing 16 prefix, this item belongs to the 16x16 container.
    ''' </summary>
    Friend WithEvents imgWorkOrderCut As FendeTix.Components.ImageItem
    Friend WithEvents img16Archive As FendeTix.Components.ImageItem
    Friend WithEvents img16WorkOrders As FendeTix.Components.ImageItem
    ''' <summary>
    ''' An alternative image is loaded for this item, but ItemUseAlternative is set to False, so the
    ''' loaded image is not marked for use.
    ''' </summary>
    Friend WithEvents img16Users As FendeTix.Components.ImageItem
    ''' <summary>
    ''' Like img16Users, this item loads an alternative image but sets ItemUseAlternative to False.
    ''' </summary>
    Friend WithEvents img16Archives As FendeTix.Components.ImageItem
    Friend WithEvents img16RecycleBin As FendeTix.Components.ImageItem
    ''' <summary>
    ''' The two PictureBoxes are not ImageItems, and no container includes them.
    ''' </summary>
    Friend WithEvents iconCopyTo As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Both picture boxes take their image from the same resource set, under "&lt;name&gt;.Image"
    ''' rather than the ItemImage keys. Only their position differs, at Y 54 and Y 91.
    ''' </summary>
    Friend WithEvents iconMoveTo As System.Windows.Forms.PictureBox
    Friend WithEvents img16SearchResults As FendeTix.Components.ImageItem
    Friend WithEvents img16NewFolder As FendeTix.Components.ImageItem
    Friend WithEvents imgSettings As FendeTix.Components.ImageItem
    Friend WithEvents imgRefresh As FendeTix.Components.ImageItem
    Friend WithEvents img16Company As FendeTix.Components.ImageItem
    Friend WithEvents imgFolder As FendeTix.Components.ImageItem
    Friend WithEvents imgUsers As FendeTix.Components.ImageItem
    Friend WithEvents imgCompanies As FendeTix.Components.ImageItem
    Friend WithEvents imgWorkOrders As FendeTix.Components.ImageItem
    Friend WithEvents imgArchives As FendeTix.Components.ImageItem
    Friend WithEvents imgRecycle As FendeTix.Components.ImageItem
    Friend WithEvents img16Companies As FendeTix.Components.ImageItem
    Friend WithEvents imgKnowledgebase As FendeTix.Components.ImageItem
    Friend WithEvents img16KnowledgeBase As FendeTix.Components.ImageItem
    ''' <summary>
    ''' Despite the missing 16 prefix, this item also belongs to the 16x16 container.
    ''' </summary>
    Friend WithEvents imgKbArticle As FendeTix.Components.ImageItem
    Friend WithEvents img16Asset As FendeTix.Components.ImageItem
    Friend WithEvents img16Assets As FendeTix.Components.ImageItem
    Friend WithEvents imgReport As FendeTix.Components.ImageItem
    Friend WithEvents img16UpItem As FendeTix.Components.ImageItem
    Friend WithEvents img16DownItem As FendeTix.Components.ImageItem
    Friend WithEvents img16PrintFavorite As FendeTix.Components.ImageItem
    Friend WithEvents img16Export As FendeTix.Components.ImageItem
    Friend WithEvents img16Import As FendeTix.Components.ImageItem
    ''' <summary>
    ''' This is the 24x24 item with no alternative image. Its 16x16 counterpart, img16Stat, uses an
    ''' alternative image.
    ''' </summary>
    Friend WithEvents imgStatistics As FendeTix.Components.ImageItem
    Friend WithEvents img16Stat As FendeTix.Components.ImageItem
    Friend WithEvents img16Report As FendeTix.Components.ImageItem
    ''' <summary>
    ''' Created apart from the other icons, but added last to the 24x24 container.
    ''' </summary>
    Friend WithEvents imgHelpCenter As FendeTix.Components.ImageItem
    ''' <summary>
    ''' Because it is the last Add to imgContainer16, this item follows img16Report in the small
    ''' container.
    ''' </summary>
    Friend WithEvents img16HelpCenter As FendeTix.Components.ImageItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'General Resource Manager...
        Dim resources As New Resources.ResourceManager(GetType(ImagingComponent))

        '*****************************************************************************
        'Create the graphics for the list view icons
        Me.imgContainer24 = New FendeTix.Components.ImageContainer()
        Me.imgBack = New FendeTix.Components.ImageItem()
        Me.imgForward = New FendeTix.Components.ImageItem()
        Me.imgUp = New FendeTix.Components.ImageItem()
        Me.imgSearch = New FendeTix.Components.ImageItem()
        Me.imgFolders = New FendeTix.Components.ImageItem()
        Me.imgCut = New FendeTix.Components.ImageItem()
        Me.imgCopy = New FendeTix.Components.ImageItem()
        Me.imgPaste = New FendeTix.Components.ImageItem()
        Me.imgDelete = New FendeTix.Components.ImageItem()
        Me.imgBugManager = New FendeTix.Components.ImageItem()
        Me.imgSettings = New FendeTix.Components.ImageItem()
        Me.imgRefresh = New FendeTix.Components.ImageItem()
        Me.imgFolder = New FendeTix.Components.ImageItem()
        Me.imgWorkOrders = New FendeTix.Components.ImageItem()
        Me.imgUsers = New FendeTix.Components.ImageItem()
        Me.imgCompanies = New FendeTix.Components.ImageItem()
        Me.imgArchives = New FendeTix.Components.ImageItem()
        Me.imgRecycle = New FendeTix.Components.ImageItem()
        Me.imgKnowledgebase = New FendeTix.Components.ImageItem()
        Me.imgReport = New FendeTix.Components.ImageItem()
        Me.imgStatistics = New FendeTix.Components.ImageItem()

        '*****************************************************************************
        'Create the graphics for the small icons
        Me.imgContainer16 = New FendeTix.Components.ImageContainer()
        Me.img16Folder = New FendeTix.Components.ImageItem()
        Me.img16High = New FendeTix.Components.ImageItem()
        Me.img16Medium = New FendeTix.Components.ImageItem()
        Me.img16Low = New FendeTix.Components.ImageItem()
        Me.imgWorkOrderCut = New FendeTix.Components.ImageItem()
        Me.img16Cut = New FendeTix.Components.ImageItem()
        Me.img16Copy = New FendeTix.Components.ImageItem()
        Me.img16Paste = New FendeTix.Components.ImageItem()
        Me.img16Delete = New FendeTix.Components.ImageItem()
        Me.img16Open = New FendeTix.Components.ImageItem()
        Me.img16NewWorkOrder = New FendeTix.Components.ImageItem()
        Me.img16Save = New FendeTix.Components.ImageItem()
        Me.img16NewArchive = New FendeTix.Components.ImageItem()
        Me.img16RecycleBinClear = New FendeTix.Components.ImageItem()
        Me.img16RecycleBinRestore = New FendeTix.Components.ImageItem()
        Me.img16NewUser = New FendeTix.Components.ImageItem()
        Me.img16Undo = New FendeTix.Components.ImageItem()
        Me.img16Redo = New FendeTix.Components.ImageItem()
        Me.img16Refresh = New FendeTix.Components.ImageItem()
        Me.img16Search = New FendeTix.Components.ImageItem()
        Me.img16Folders = New FendeTix.Components.ImageItem()
        Me.img16Up = New FendeTix.Components.ImageItem()
        Me.img16Back = New FendeTix.Components.ImageItem()
        Me.img16Forward = New FendeTix.Components.ImageItem()
        Me.img16BugManager = New FendeTix.Components.ImageItem()
        Me.img16Settings = New FendeTix.Components.ImageItem()
        Me.img16WorkOrder = New FendeTix.Components.ImageItem()
        Me.img16People = New FendeTix.Components.ImageItem()
        Me.img16Archive = New FendeTix.Components.ImageItem()
        Me.img16WorkOrders = New FendeTix.Components.ImageItem()
        Me.img16Archives = New FendeTix.Components.ImageItem()
        Me.img16Users = New FendeTix.Components.ImageItem()
        Me.img16RecycleBin = New FendeTix.Components.ImageItem()
        Me.img16SearchResults = New FendeTix.Components.ImageItem()
        Me.img16NewFolder = New FendeTix.Components.ImageItem()
        Me.img16Company = New FendeTix.Components.ImageItem()
        Me.img16Companies = New FendeTix.Components.ImageItem()
        Me.img16KnowledgeBase = New FendeTix.Components.ImageItem()
        Me.imgKbArticle = New FendeTix.Components.ImageItem()
        Me.img16Asset = New FendeTix.Components.ImageItem()
        Me.img16Assets = New FendeTix.Components.ImageItem()
        Me.img16UpItem = New FendeTix.Components.ImageItem()
        Me.img16DownItem = New FendeTix.Components.ImageItem()
        Me.img16PrintFavorite = New FendeTix.Components.ImageItem()
        Me.img16Export = New FendeTix.Components.ImageItem()
        Me.img16Import = New FendeTix.Components.ImageItem()
        Me.img16Stat = New FendeTix.Components.ImageItem()
        Me.img16Report = New FendeTix.Components.ImageItem()

        '*****************************************************************************
        'Create the graphics for the custom field icons
        Me.imgContainerIcons = New FendeTix.Components.ImageContainer()
        Me.iconCopyTo = New System.Windows.Forms.PictureBox()
        Me.iconMoveTo = New System.Windows.Forms.PictureBox()

        '*****************************************************************************
        'help
        Me.imgHelpCenter = New FendeTix.Components.ImageItem()
        Me.img16HelpCenter = New FendeTix.Components.ImageItem()

        '*****************************************************************************
        'Add the image objects to the container
        Me.imgContainer24.ImageItems.Add(imgBack)
        Me.imgContainer24.ImageItems.Add(imgForward)
        Me.imgContainer24.ImageItems.Add(imgUp)
        Me.imgContainer24.ImageItems.Add(imgSearch)
        Me.imgContainer24.ImageItems.Add(imgFolders)
        Me.imgContainer24.ImageItems.Add(imgCut)
        Me.imgContainer24.ImageItems.Add(imgCopy)
        Me.imgContainer24.ImageItems.Add(imgPaste)
        Me.imgContainer24.ImageItems.Add(imgDelete)
        Me.imgContainer24.ImageItems.Add(imgBugManager)
        Me.imgContainer24.ImageItems.Add(imgSettings)
        Me.imgContainer24.ImageItems.Add(imgRefresh)
        Me.imgContainer24.ImageItems.Add(imgFolder)
        Me.imgContainer24.ImageItems.Add(imgWorkOrders)
        Me.imgContainer24.ImageItems.Add(imgUsers)
        Me.imgContainer24.ImageItems.Add(imgCompanies)
        Me.imgContainer24.ImageItems.Add(imgArchives)
        Me.imgContainer24.ImageItems.Add(imgRecycle)
        Me.imgContainer24.ImageItems.Add(imgKnowledgebase)
        Me.imgContainer24.ImageItems.Add(imgReport)
        Me.imgContainer24.ImageItems.Add(imgStatistics)
        Me.imgContainer24.ImageItems.Add(imgHelpCenter)

        '*****************************************************************************
        '24x24 icons
        'back
        Me.imgBack.ItemAlternativeImage = CType((resources.GetObject("imgBack.ItemAlternativeImage")), System.Drawing.Image)
        Me.imgBack.ItemImage = CType((resources.GetObject("imgBack.ItemImage")), System.Drawing.Image)
        Me.imgBack.ItemUseAlternative = True
        'forward
        Me.imgForward.ItemAlternativeImage = CType((resources.GetObject("imgForward.ItemAlternativeImage")), System.Drawing.Image)
        Me.imgForward.ItemImage = CType((resources.GetObject("imgForward.ItemImage")), System.Drawing.Image)
        Me.imgForward.ItemUseAlternative = True
        'up
        Me.imgUp.ItemAlternativeImage = CType((resources.GetObject("imgUp.ItemAlternativeImage")), System.Drawing.Image)
        Me.imgUp.ItemImage = CType((resources.GetObject("imgUp.ItemImage")), System.Drawing.Image)
        Me.imgUp.ItemUseAlternative = True
        'search
        Me.imgSearch.ItemAlternativeImage = CType((resources.GetObject("imgSearch.ItemAlternativeImage")), System.Drawing.Image)
        Me.imgSearch.ItemImage = CType((resources.GetObject("imgSearch.ItemImage")), System.Drawing.Image)
        Me.imgSearch.ItemUseAlternative = True
        'folders
        Me.imgFolders.ItemAlternativeImage = CType((resources.GetObject("imgFolders.ItemAlternativeImage")), System.Drawing.Image)
        Me.imgFolders.ItemImage = CType((resources.GetObject("imgFolders.ItemImage")), System.Drawing.Image)
        Me.imgFolders.ItemUseAlternative = True
        'Cut
        Me.imgCut.ItemAlternativeImage = Nothing
        Me.imgCut.ItemImage = CType((resources.GetObject("imgCut.ItemImage")), System.Drawing.Image)
        Me.imgCut.ItemUseAlternative = False
        'Copy
        Me.imgCopy.ItemAlternativeImage = Nothing
        Me.imgCopy.ItemImage = CType((resources.GetObject("imgCopy.ItemImage")), System.Drawing.Image)
        Me.imgCopy.ItemUseAlternative = False
        'Paste
        Me.imgPaste.ItemAlternativeImage = Nothing
        Me.imgPaste.ItemImage = CType((resources.GetObject("imgPaste.ItemImage")), System.Drawing.Image)
        Me.imgPaste.ItemUseAlternative = False
        'Delete
        Me.imgDelete.ItemAlternativeImage = CType((resources.GetObject("imgDelete.ItemAlternativeImage")), System.Drawing.Image)
        Me.imgDelete.ItemImage = CType((resources.GetObject("imgDelete.ItemImage")), System.Drawing.Image)
        Me.imgDelete.ItemUseAlternative = True
        'BugManager
        Me.imgBugManager.ItemAlternativeImage = Nothing
        Me.imgBugManager.ItemImage = CType((resources.GetObject("imgBugManager.ItemImage")), System.Drawing.Image)
        Me.imgBugManager.ItemUseAlternative = False
        'Settings
        Me.imgSettings.ItemAlternativeImage = Nothing
        Me.imgSettings.ItemImage = CType((resources.GetObject("imgSettings.ItemImage")), System.Drawing.Image)
        Me.imgSettings.ItemUseAlternative = False
        'Refresh
        Me.imgRefresh.ItemAlternativeImage = CType((resources.GetObject("imgRefresh.ItemAlternativeImage")), System.Drawing.Image)
        Me.imgRefresh.ItemImage = CType((resources.GetObject("imgRefresh.ItemImage")), System.Drawing.Image)
        Me.imgRefresh.ItemUseAlternative = True
        'Folder
        Me.imgFolder.ItemAlternativeImage = Nothing
        Me.imgFolder.ItemImage = CType((resources.GetObject("imgFolder.ItemImage")), System.Drawing.Image)
        Me.imgFolder.ItemUseAlternative = False
        'workorders
        Me.imgWorkOrders.ItemAlternativeImage = Nothing
        Me.imgWorkOrders.ItemImage = CType((resources.GetObject("imgWorkOrders.ItemImage")), System.Drawing.Image)
        Me.imgWorkOrders.ItemUseAlternative = False
        'users
        Me.imgUsers.ItemAlternativeImage = Nothing
        Me.imgUsers.ItemImage = CType((resources.GetObject("imgUsers.ItemImage")), System.Drawing.Image)
        Me.imgUsers.ItemUseAlternative = False
        'companies
        Me.imgCompanies.ItemAlternativeImage = Nothing
        Me.imgCompanies.ItemImage = CType((resources.GetObject("imgCompanies.ItemImage")), System.Drawing.Image)
        Me.imgCompanies.ItemUseAlternative = False
        'archives
        Me.imgArchives.ItemAlternativeImage = Nothing
        Me.imgArchives.ItemImage = CType((resources.GetObject("imgArchives.ItemImage")), System.Drawing.Image)
        Me.imgArchives.ItemUseAlternative = False
        'recycle
        Me.imgRecycle.ItemAlternativeImage = Nothing
        Me.imgRecycle.ItemImage = CType((resources.GetObject("imgRecycle.ItemImage")), System.Drawing.Image)
        Me.imgRecycle.ItemUseAlternative = False
        'knowledgebase
        Me.imgKnowledgebase.ItemAlternativeImage = Nothing
        Me.imgKnowledgebase.ItemImage = CType((resources.GetObject("imgKnowledgebase.ItemImage")), System.Drawing.Image)
        Me.imgKnowledgebase.ItemUseAlternative = False
        'report
        Me.imgReport.ItemAlternativeImage = CType(resources.GetObject("imgReport.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgReport.ItemImage = CType(resources.GetObject("imgReport.ItemImage"), System.Drawing.Image)
        Me.imgReport.ItemUseAlternative = True
        'statistics
        Me.imgStatistics.ItemAlternativeImage = Nothing
        Me.imgStatistics.ItemImage = CType(resources.GetObject("imgStatistics.ItemImage"), System.Drawing.Image)
        Me.imgStatistics.ItemUseAlternative = False

        '*****************************************************************************
        'Add the image objects to the container
        Me.imgContainer16.ImageItems.Add(img16Folder)
        Me.imgContainer16.ImageItems.Add(img16High)
        Me.imgContainer16.ImageItems.Add(img16Medium)
        Me.imgContainer16.ImageItems.Add(img16Low)
        Me.imgContainer16.ImageItems.Add(imgWorkOrderCut)
        Me.imgContainer16.ImageItems.Add(img16Cut)
        Me.imgContainer16.ImageItems.Add(img16Copy)
        Me.imgContainer16.ImageItems.Add(img16Paste)
        Me.imgContainer16.ImageItems.Add(img16Delete)
        Me.imgContainer16.ImageItems.Add(img16Open)
        Me.imgContainer16.ImageItems.Add(img16NewWorkOrder)
        Me.imgContainer16.ImageItems.Add(img16Save)
        Me.imgContainer16.ImageItems.Add(img16NewArchive)
        Me.imgContainer16.ImageItems.Add(img16RecycleBinClear)
        Me.imgContainer16.ImageItems.Add(img16RecycleBinRestore)
        Me.imgContainer16.ImageItems.Add(img16NewUser)
        Me.imgContainer16.ImageItems.Add(img16Undo)
        Me.imgContainer16.ImageItems.Add(img16Redo)
        Me.imgContainer16.ImageItems.Add(img16Refresh)
        Me.imgContainer16.ImageItems.Add(img16Search)
        Me.imgContainer16.ImageItems.Add(img16Folders)
        Me.imgContainer16.ImageItems.Add(img16Up)
        Me.imgContainer16.ImageItems.Add(img16Back)
        Me.imgContainer16.ImageItems.Add(img16Forward)
        Me.imgContainer16.ImageItems.Add(img16BugManager)
        Me.imgContainer16.ImageItems.Add(img16Settings)
        Me.imgContainer16.ImageItems.Add(img16WorkOrder)
        Me.imgContainer16.ImageItems.Add(img16People)
        Me.imgContainer16.ImageItems.Add(img16Archive)
        Me.imgContainer16.ImageItems.Add(img16WorkOrders)
        Me.imgContainer16.ImageItems.Add(img16Archives)
        Me.imgContainer16.ImageItems.Add(img16Users)
        Me.imgContainer16.ImageItems.Add(img16RecycleBin)
        Me.imgContainer16.ImageItems.Add(img16SearchResults)
        Me.imgContainer16.ImageItems.Add(img16NewFolder)
        Me.imgContainer16.ImageItems.Add(img16Company)
        Me.imgContainer16.ImageItems.Add(img16Companies)
        Me.imgContainer16.ImageItems.Add(img16KnowledgeBase)
        Me.imgContainer16.ImageItems.Add(imgKbArticle)
        Me.imgContainer16.ImageItems.Add(img16Asset)
        Me.imgContainer16.ImageItems.Add(img16Assets)
        Me.imgContainer16.ImageItems.Add(img16UpItem)
        Me.imgContainer16.ImageItems.Add(img16DownItem)
        Me.imgContainer16.ImageItems.Add(img16PrintFavorite)
        Me.imgContainer16.ImageItems.Add(img16Export)
        Me.imgContainer16.ImageItems.Add(img16Import)
        Me.imgContainer16.ImageItems.Add(img16Stat)
        Me.imgContainer16.ImageItems.Add(img16Report)
        Me.imgContainer16.ImageItems.Add(img16HelpCenter)

        '*****************************************************************************
        '16x16 Icons
        '
        'folder
        Me.img16Folder.ItemAlternativeImage = CType((resources.GetObject("img16Folder.ItemAlternativeImage")), System.Drawing.Image)
        Me.img16Folder.ItemImage = CType((resources.GetObject("img16Folder.ItemImage")), System.Drawing.Image)
        Me.img16Folder.ItemUseAlternative = True
        '
        'high
        Me.img16High.ItemAlternativeImage = CType((resources.GetObject("img16High.ItemAlternativeImage")), System.Drawing.Image)
        Me.img16High.ItemImage = CType((resources.GetObject("img16High.ItemImage")), System.Drawing.Image)
        Me.img16High.ItemUseAlternative = True
        '
        'medium
        Me.img16Medium.ItemAlternativeImage = CType((resources.GetObject("img16Medium.ItemAlternativeImage")), System.Drawing.Image)
        Me.img16Medium.ItemImage = CType((resources.GetObject("img16Medium.ItemImage")), System.Drawing.Image)
        Me.img16Medium.ItemUseAlternative = True
        '
        'low
        Me.img16Low.ItemAlternativeImage = CType((resources.GetObject("img16Low.ItemAlternativeImage")), System.Drawing.Image)
        Me.img16Low.ItemImage = CType((resources.GetObject("img16Low.ItemImage")), System.Drawing.Image)
        Me.img16Low.ItemUseAlternative = True
        'work order cut
        Me.imgWorkOrderCut.ItemAlternativeImage = CType(resources.GetObject("imgWorkOrderCut.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgWorkOrderCut.ItemImage = CType(resources.GetObject("imgWorkOrderCut.ItemImage"), System.Drawing.Image)
        Me.imgWorkOrderCut.ItemUseAlternative = True
        'cut
        Me.img16Cut.ItemAlternativeImage = Nothing
        Me.img16Cut.ItemImage = CType((resources.GetObject("img16Cut.ItemImage")), System.Drawing.Image)
        Me.img16Cut.ItemUseAlternative = False
        '
        'copy
        Me.img16Copy.ItemAlternativeImage = Nothing
        Me.img16Copy.ItemImage = CType((resources.GetObject("img16Copy.ItemImage")), System.Drawing.Image)
        Me.img16Copy.ItemUseAlternative = False
        '
        'paste
        Me.img16Paste.ItemAlternativeImage = Nothing
        Me.img16Paste.ItemImage = CType((resources.GetObject("img16Paste.ItemImage")), System.Drawing.Image)
        Me.img16Paste.ItemUseAlternative = False
        '
        'delete
        Me.img16Delete.ItemAlternativeImage = Nothing
        Me.img16Delete.ItemImage = CType((resources.GetObject("img16Delete.ItemImage")), System.Drawing.Image)
        Me.img16Delete.ItemUseAlternative = False
        '
        'open
        Me.img16Open.ItemAlternativeImage = Nothing
        Me.img16Open.ItemImage = CType((resources.GetObject("img16Open.ItemImage")), System.Drawing.Image)
        Me.img16Open.ItemUseAlternative = False
        'new work order
        Me.img16NewWorkOrder.ItemAlternativeImage = Nothing
        Me.img16NewWorkOrder.ItemImage = CType((resources.GetObject("img16NewWorkOrder.ItemImage")), System.Drawing.Image)
        Me.img16NewWorkOrder.ItemUseAlternative = False
        'save
        Me.img16Save.ItemAlternativeImage = Nothing
        Me.img16Save.ItemImage = CType((resources.GetObject("img16Save.ItemImage")), System.Drawing.Image)
        Me.img16Save.ItemUseAlternative = False
        'new archive
        Me.img16NewArchive.ItemAlternativeImage = Nothing
        Me.img16NewArchive.ItemImage = CType((resources.GetObject("img16NewArchive.ItemImage")), System.Drawing.Image)
        Me.img16NewArchive.ItemUseAlternative = False
        'recyclebin
        Me.img16RecycleBinClear.ItemAlternativeImage = Nothing
        Me.img16RecycleBinClear.ItemImage = CType((resources.GetObject("img16RecycleBinClear.ItemImage")), System.Drawing.Image)
        Me.img16RecycleBinClear.ItemUseAlternative = False
        'recyclebin restore
        Me.img16RecycleBinRestore.ItemAlternativeImage = Nothing
        Me.img16RecycleBinRestore.ItemImage = CType((resources.GetObject("img16RecycleBinRestore.ItemImage")), System.Drawing.Image)
        Me.img16RecycleBinRestore.ItemUseAlternative = False
        'new user
        Me.img16NewUser.ItemAlternativeImage = Nothing
        Me.img16NewUser.ItemImage = CType((resources.GetObject("img16NewUser.ItemImage")), System.Drawing.Image)
        Me.img16NewUser.ItemUseAlternative = False
        'undo
        Me.img16Undo.ItemAlternativeImage = Nothing
        Me.img16Undo.ItemImage = CType((resources.GetObject("img16Undo.ItemImage")), System.Drawing.Image)
        Me.img16Undo.ItemUseAlternative = False
        'redo
        Me.img16Redo.ItemAlternativeImage = Nothing
        Me.img16Redo.ItemImage = CType((resources.GetObject("img16Redo.ItemImage")), System.Drawing.Image)
        Me.img16Redo.ItemUseAlternative = False
        'refresh
        Me.img16Refresh.ItemAlternativeImage = Nothing
        Me.img16Refresh.ItemImage = CType((resources.GetObject("img16Refresh.ItemImage")), System.Drawing.Image)
        Me.img16Refresh.ItemUseAlternative = False
        'search
        Me.img16Search.ItemAlternativeImage = Nothing
        Me.img16Search.ItemImage = CType((resources.GetObject("img16Search.ItemImage")), System.Drawing.Image)
        Me.img16Search.ItemUseAlternative = False
        'folders
        Me.img16Folders.ItemAlternativeImage = Nothing
        Me.img16Folders.ItemImage = CType((resources.GetObject("img16Folders.ItemImage")), System.Drawing.Image)
        Me.img16Folders.ItemUseAlternative = False
        'up
        Me.img16Up.ItemAlternativeImage = Nothing
        Me.img16Up.ItemImage = CType((resources.GetObject("img16Up.ItemImage")), System.Drawing.Image)
        Me.img16Up.ItemUseAlternative = False
        'back
        Me.img16Back.ItemAlternativeImage = Nothing
        Me.img16Back.ItemImage = CType((resources.GetObject("img16Back.ItemImage")), System.Drawing.Image)
        Me.img16Back.ItemUseAlternative = False
        'forward
        Me.img16Forward.ItemAlternativeImage = Nothing
        Me.img16Forward.ItemImage = CType((resources.GetObject("img16Forward.ItemImage")), System.Drawing.Image)
        Me.img16Forward.ItemUseAlternative = False
        'bug manager
        Me.img16BugManager.ItemAlternativeImage = Nothing
        Me.img16BugManager.ItemImage = CType((resources.GetObject("img16BugManager.ItemImage")), System.Drawing.Image)
        Me.img16BugManager.ItemUseAlternative = False
        'settings
        Me.img16Settings.ItemAlternativeImage = Nothing
        Me.img16Settings.ItemImage = CType((resources.GetObject("img16Settings.ItemImage")), System.Drawing.Image)
        Me.img16Settings.ItemUseAlternative = False
        'work order
        Me.img16WorkOrder.ItemAlternativeImage = Nothing
        Me.img16WorkOrder.ItemImage = CType((resources.GetObject("img16WorkOrder.ItemImage")), System.Drawing.Image)
        Me.img16WorkOrder.ItemUseAlternative = False
        'people
        Me.img16People.ItemAlternativeImage = CType(resources.GetObject("img16People.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16People.ItemImage = CType(resources.GetObject("img16People.ItemImage"), System.Drawing.Image)
        Me.img16People.ItemUseAlternative = True
        'archive
        Me.img16Archive.ItemAlternativeImage = Nothing
        Me.img16Archive.ItemImage = CType((resources.GetObject("img16Archive.ItemImage")), System.Drawing.Image)
        Me.img16Archive.ItemUseAlternative = False
        'work orders
        Me.img16WorkOrders.ItemAlternativeImage = CType(resources.GetObject("img16WorkOrders.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16WorkOrders.ItemImage = CType(resources.GetObject("img16WorkOrders.ItemImage"), System.Drawing.Image)
        Me.img16WorkOrders.ItemUseAlternative = True
        'archives
        Me.img16Archives.ItemAlternativeImage = CType(resources.GetObject("img16Archives.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16Archives.ItemImage = CType(resources.GetObject("img16Archives.ItemImage"), System.Drawing.Image)
        Me.img16Archives.ItemUseAlternative = False
        'users
        Me.img16Users.ItemAlternativeImage = CType(resources.GetObject("img16Users.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16Users.ItemImage = CType(resources.GetObject("img16Users.ItemImage"), System.Drawing.Image)
        Me.img16Users.ItemUseAlternative = False
        'recycleBin
        Me.img16RecycleBin.ItemAlternativeImage = Nothing
        Me.img16RecycleBin.ItemImage = CType((resources.GetObject("img16RecycleBin.ItemImage")), System.Drawing.Image)
        Me.img16RecycleBin.ItemUseAlternative = False
        'searchResults
        Me.img16SearchResults.ItemAlternativeImage = Nothing
        Me.img16SearchResults.ItemImage = CType((resources.GetObject("img16SearchResults.ItemImage")), System.Drawing.Image)
        Me.img16SearchResults.ItemUseAlternative = False
        'newfolder
        Me.img16NewFolder.ItemAlternativeImage = Nothing
        Me.img16NewFolder.ItemImage = CType((resources.GetObject("img16NewFolder.ItemImage")), System.Drawing.Image)
        Me.img16NewFolder.ItemUseAlternative = False
        'company
        Me.img16Company.ItemAlternativeImage = Nothing
        Me.img16Company.ItemImage = CType((resources.GetObject("img16Company.ItemImage")), System.Drawing.Image)
        Me.img16Company.ItemUseAlternative = False
        'companies
        Me.img16Companies.ItemAlternativeImage = Nothing
        Me.img16Companies.ItemImage = CType((resources.GetObject("img16Companies.ItemImage")), System.Drawing.Image)
        Me.img16Companies.ItemUseAlternative = False
        'knowledge base
        Me.img16KnowledgeBase.ItemAlternativeImage = Nothing
        Me.img16KnowledgeBase.ItemImage = CType((resources.GetObject("img16KnowledgeBase.ItemImage")), System.Drawing.Image)
        Me.img16KnowledgeBase.ItemUseAlternative = False
        'knowledge base article
        Me.imgKbArticle.ItemAlternativeImage = CType(resources.GetObject("imgKbArticle.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgKbArticle.ItemImage = CType(resources.GetObject("imgKbArticle.ItemImage"), System.Drawing.Image)
        Me.imgKbArticle.ItemUseAlternative = True
        'asset
        Me.img16Asset.ItemAlternativeImage = CType(resources.GetObject("img16Asset.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16Asset.ItemImage = CType(resources.GetObject("img16Asset.ItemImage"), System.Drawing.Image)
        Me.img16Asset.ItemUseAlternative = True
        'assets
        Me.img16Assets.ItemAlternativeImage = Nothing
        Me.img16Assets.ItemImage = CType((resources.GetObject("img16Assets.ItemImage")), System.Drawing.Image)
        Me.img16Assets.ItemUseAlternative = False
        'up item
        Me.img16UpItem.ItemAlternativeImage = Nothing
        Me.img16UpItem.ItemImage = CType((resources.GetObject("img16UpItem.ItemImage")), System.Drawing.Image)
        Me.img16UpItem.ItemUseAlternative = False
        'down item
        Me.img16DownItem.ItemAlternativeImage = Nothing
        Me.img16DownItem.ItemImage = CType((resources.GetObject("img16DownItem.ItemImage")), System.Drawing.Image)
        Me.img16DownItem.ItemUseAlternative = False
        'print favorite
        Me.img16PrintFavorite.ItemAlternativeImage = CType(resources.GetObject("img16PrintFavorite.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16PrintFavorite.ItemImage = CType(resources.GetObject("img16PrintFavorite.ItemImage"), System.Drawing.Image)
        Me.img16PrintFavorite.ItemUseAlternative = True
        'export
        Me.img16Export.ItemAlternativeImage = Nothing
        Me.img16Export.ItemImage = CType((resources.GetObject("img16Export.ItemImage")), System.Drawing.Image)
        Me.img16Export.ItemUseAlternative = False
        'import
        Me.img16Import.ItemAlternativeImage = Nothing
        Me.img16Import.ItemImage = CType((resources.GetObject("img16Import.ItemImage")), System.Drawing.Image)
        Me.img16Import.ItemUseAlternative = False
        'statistics on the toolbar
        Me.img16Stat.ItemAlternativeImage = CType((resources.GetObject("img16Stat.ItemAlternativeImage")), System.Drawing.Image)
        Me.img16Stat.ItemImage = CType((resources.GetObject("img16Stat.ItemImage")), System.Drawing.Image)
        Me.img16Stat.ItemUseAlternative = True
        'report
        Me.img16Report.ItemAlternativeImage = Nothing
        Me.img16Report.ItemImage = CType((resources.GetObject("img16Report.ItemImage")), System.Drawing.Image)
        Me.img16Report.ItemUseAlternative = False
        '
        'icon copy to
        Me.iconCopyTo.Image = CType(resources.GetObject("iconCopyTo.Image"), System.Drawing.Image)
        Me.iconCopyTo.Location = New System.Drawing.Point(17, 54)
        Me.iconCopyTo.Name = "iconCopyTo"
        Me.iconCopyTo.TabIndex = 0
        Me.iconCopyTo.TabStop = False
        '
        'icon move to
        Me.iconMoveTo.Image = CType(resources.GetObject("iconMoveTo.Image"), System.Drawing.Image)
        Me.iconMoveTo.Location = New System.Drawing.Point(17, 91)
        Me.iconMoveTo.Name = "iconMoveTo"
        Me.iconMoveTo.TabIndex = 0
        Me.iconMoveTo.TabStop = False

        '*****************************************************************************
        '24x24 help icons
        Me.imgHelpCenter.ItemAlternativeImage = Nothing
        Me.imgHelpCenter.ItemImage = CType((resources.GetObject("imgHelpCenter.ItemImage")), System.Drawing.Image)
        Me.imgHelpCenter.ItemUseAlternative = False

        '*****************************************************************************
        '16x16 Icons
        '
        '16x16 help icon
        Me.img16HelpCenter.ItemAlternativeImage = Nothing
        Me.img16HelpCenter.ItemImage = CType((resources.GetObject("img16HelpCenter.ItemImage")), System.Drawing.Image)
        Me.img16HelpCenter.ItemUseAlternative = False

    End Sub

#End Region


    ''' <summary>
    ''' Content visibility makes the designer save the items inside the collection rather than
    ''' assign a new collection object.
    ''' </summary>
    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
     Public Property ImagingItems() As ImagingCollection
        Get
            ' The getter returns the field as it is, so it gives back Nothing only if the setter
            ' was given Nothing.
            Return xImagingItems
        End Get
        Set(ByVal Value As ImagingCollection)
            ' Replacing the collection drops the two containers added in New(). Callers must add
            ' them again if they still need them.
            xImagingItems = Value
        End Set
    End Property
    ''' <summary>
    ''' The field initializer runs before the constructor body, so the collection already exists
    ''' when New() adds the two containers to it.
    ''' </summary>
    Private xImagingItems As New ImagingCollection(Me)

    ''' <summary>
    ''' imgContainer16 is a WithEvents field, so this handler is attached as soon as
    ''' InitializeComponent assigns the container, before any items are added. The body is empty, so
    ''' any OnImageAdded raised during those adds has no effect here.
    ''' </summary>
    Private Sub imgContainer16_OnImageAdded() Handles imgContainer16.OnImageAdded
    End Sub
End Class
