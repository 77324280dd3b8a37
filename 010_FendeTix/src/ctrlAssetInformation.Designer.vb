<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlAssetInformation
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Processors", 1, 1)
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Memory", 2, 2)
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Video", 3, 3)
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Drives", 4, 4)
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mouse & Keyboard", 5, 5)
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Monitor", 6, 6)
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sound & Audio", 7, 7)
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Adapters", 8, 8)
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Computer", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8})
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Printers", 9, 9)
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Installed Software", 11, 11)
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Operating System", 10, 10, New System.Windows.Forms.TreeNode() {TreeNode11})
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Options", 12, 12)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlAssetInformation))
        Me.DraderelPanel1 = New DraderelPanel()
        Me.DraderelPanel2 = New DraderelPanel()
        Me.lstSettings = New TreeViewThemed()
        Me.imgList24 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.CtrlAssetPluginRequired = New FendeTix.ctrlAssetPluginRequired()
        Me.CtrlAssetAuditOptions = New FendeTix.ctrlAssetAuditOptions()
        Me.CtrlAssetOperatingSystem = New FendeTix.ctrlAssetOperatingSystem()
        Me.CtrlAssetPrinters = New FendeTix.ctrlAssetPrinters()
        Me.CtrlAssetAdapters = New FendeTix.ctrlAssetAdapters()
        Me.CtrlAssetSoundAudio = New FendeTix.ctrlAssetSoundAudio()
        Me.CtrlAssetMonitor = New FendeTix.ctrlAssetMonitor()
        Me.CtrlAssetMouseKeyboard = New FendeTix.ctrlAssetMouseKeyboard()
        Me.CtrlAssetDrives = New FendeTix.ctrlAssetDrives()
        Me.CtrlAssetVideo = New FendeTix.ctrlAssetVideo()
        Me.CtrlAssetProcessors = New FendeTix.ctrlAssetProcessors()
        Me.ctrlAssetMemory = New FendeTix.ctrlAssetMemory()
        Me.ctrlAssetHardware = New FendeTix.ctrlAssetHardware()
        Me.CtrlAssetSoftware = New FendeTix.ctrlAssetSoftware()
        Me.imgContainer = New FendeTix.Components.ImageContainer()
        Me.ImageItem1 = New FendeTix.Components.ImageItem()
        Me.ImageItem2 = New FendeTix.Components.ImageItem()
        Me.ImageItem3 = New FendeTix.Components.ImageItem()
        Me.ImageItem4 = New FendeTix.Components.ImageItem()
        Me.ImageItem5 = New FendeTix.Components.ImageItem()
        Me.ImageItem6 = New FendeTix.Components.ImageItem()
        Me.ImageItem7 = New FendeTix.Components.ImageItem()
        Me.ImageItem8 = New FendeTix.Components.ImageItem()
        Me.ImageItem9 = New FendeTix.Components.ImageItem()
        Me.ImageItem10 = New FendeTix.Components.ImageItem()
        Me.ImageItem11 = New FendeTix.Components.ImageItem()
        Me.ImageItem12 = New FendeTix.Components.ImageItem()
        Me.ImageItem13 = New FendeTix.Components.ImageItem()
        Me.DraderelPanel1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel2)
        Me.DraderelPanel1.Controls.Add(Me.lstSettings)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = TheDraderelPanelColor.BackColor
        Me.DraderelPanel1.Size = New System.Drawing.Size(200, 359)
        Me.DraderelPanel1.TabIndex = 0
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel2.Location = New System.Drawing.Point(199, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = TheDraderelPanelColor.MainColor
        Me.DraderelPanel2.Size = New System.Drawing.Size(1, 359)
        Me.DraderelPanel2.TabIndex = 5
        '
        'lstSettings
        '
        Me.lstSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSettings.FullRowSelect = True
        Me.lstSettings.HideSelection = False
        Me.lstSettings.ImageIndex = 0
        Me.lstSettings.ImageList = Me.imgList24
        Me.lstSettings.ItemHeight = 30
        Me.lstSettings.Location = New System.Drawing.Point(9, 8)
        Me.lstSettings.Name = "lstSettings"
        TreeNode1.ImageIndex = 1
        TreeNode1.Name = ""
        TreeNode1.SelectedImageIndex = 1
        TreeNode1.Text = "Processors"
        TreeNode2.ImageIndex = 2
        TreeNode2.Name = ""
        TreeNode2.SelectedImageIndex = 2
        TreeNode2.Text = "Memory"
        TreeNode3.ImageIndex = 3
        TreeNode3.Name = ""
        TreeNode3.SelectedImageIndex = 3
        TreeNode3.Text = "Video"
        TreeNode4.ImageIndex = 4
        TreeNode4.Name = ""
        TreeNode4.SelectedImageIndex = 4
        TreeNode4.Text = "Drives"
        TreeNode5.ImageIndex = 5
        TreeNode5.Name = ""
        TreeNode5.SelectedImageIndex = 5
        TreeNode5.Text = "Mouse & Keyboard"
        TreeNode6.ImageIndex = 6
        TreeNode6.Name = ""
        TreeNode6.SelectedImageIndex = 6
        TreeNode6.Text = "Monitor"
        TreeNode7.ImageIndex = 7
        TreeNode7.Name = ""
        TreeNode7.SelectedImageIndex = 7
        TreeNode7.Text = "Sound & Audio"
        TreeNode8.ImageIndex = 8
        TreeNode8.Name = ""
        TreeNode8.SelectedImageIndex = 8
        TreeNode8.Text = "Adapters"
        TreeNode9.Name = ""
        TreeNode9.Text = "Computer"
        TreeNode10.ImageIndex = 9
        TreeNode10.Name = ""
        TreeNode10.SelectedImageIndex = 9
        TreeNode10.Text = "Printers"
        TreeNode11.ImageIndex = 11
        TreeNode11.Name = ""
        TreeNode11.SelectedImageIndex = 11
        TreeNode11.Text = "Installed Software"
        TreeNode12.ImageIndex = 10
        TreeNode12.Name = ""
        TreeNode12.SelectedImageIndex = 10
        TreeNode12.Text = "Operating System"
        TreeNode13.ImageIndex = 12
        TreeNode13.Name = ""
        TreeNode13.SelectedImageIndex = 12
        TreeNode13.Text = "Options"
        Me.lstSettings.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode9, TreeNode10, TreeNode12, TreeNode13})
        Me.lstSettings.SelectedImageIndex = 0
        Me.lstSettings.ShowLines = False
        Me.lstSettings.ShowPlusMinus = False
        Me.lstSettings.ShowRootLines = False
        Me.lstSettings.Size = New System.Drawing.Size(182, 343)
        Me.lstSettings.TabIndex = 4
        '
        'imgList24
        '
        Me.imgList24.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList24.ImageSize = New System.Drawing.Size(24, 24)
        Me.imgList24.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.Controls.Add(Me.CtrlAssetPluginRequired)
        Me.pnlMain.Controls.Add(Me.CtrlAssetAuditOptions)
        Me.pnlMain.Controls.Add(Me.CtrlAssetOperatingSystem)
        Me.pnlMain.Controls.Add(Me.CtrlAssetPrinters)
        Me.pnlMain.Controls.Add(Me.CtrlAssetAdapters)
        Me.pnlMain.Controls.Add(Me.CtrlAssetSoundAudio)
        Me.pnlMain.Controls.Add(Me.CtrlAssetMonitor)
        Me.pnlMain.Controls.Add(Me.CtrlAssetMouseKeyboard)
        Me.pnlMain.Controls.Add(Me.CtrlAssetDrives)
        Me.pnlMain.Controls.Add(Me.CtrlAssetVideo)
        Me.pnlMain.Controls.Add(Me.CtrlAssetProcessors)
        Me.pnlMain.Controls.Add(Me.ctrlAssetMemory)
        Me.pnlMain.Controls.Add(Me.ctrlAssetHardware)
        Me.pnlMain.Controls.Add(Me.CtrlAssetSoftware)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(200, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Padding = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.pnlMain.Size = New System.Drawing.Size(575, 359)
        Me.pnlMain.TabIndex = 1
        '
        'CtrlAssetPluginRequired
        '
        Me.CtrlAssetPluginRequired.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetPluginRequired.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetPluginRequired.Name = "CtrlAssetPluginRequired"
        Me.CtrlAssetPluginRequired.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetPluginRequired.TabIndex = 15
        '
        'CtrlAssetAuditOptions
        '
        Me.CtrlAssetAuditOptions.AutoScroll = True
        Me.CtrlAssetAuditOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetAuditOptions.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetAuditOptions.Name = "CtrlAssetAuditOptions"
        Me.CtrlAssetAuditOptions.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetAuditOptions.TabIndex = 14
        '
        'CtrlAssetOperatingSystem
        '
        Me.CtrlAssetOperatingSystem.AutoScroll = True
        Me.CtrlAssetOperatingSystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetOperatingSystem.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetOperatingSystem.Name = "CtrlAssetOperatingSystem"
        Me.CtrlAssetOperatingSystem.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetOperatingSystem.TabIndex = 12
        '
        'CtrlAssetPrinters
        '
        Me.CtrlAssetPrinters.AutoScroll = True
        Me.CtrlAssetPrinters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetPrinters.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetPrinters.Name = "CtrlAssetPrinters"
        Me.CtrlAssetPrinters.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetPrinters.TabIndex = 11
        '
        'CtrlAssetAdapters
        '
        Me.CtrlAssetAdapters.AutoScroll = True
        Me.CtrlAssetAdapters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetAdapters.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetAdapters.Name = "CtrlAssetAdapters"
        Me.CtrlAssetAdapters.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetAdapters.TabIndex = 10
        '
        'CtrlAssetSoundAudio
        '
        Me.CtrlAssetSoundAudio.AutoScroll = True
        Me.CtrlAssetSoundAudio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetSoundAudio.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetSoundAudio.Name = "CtrlAssetSoundAudio"
        Me.CtrlAssetSoundAudio.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetSoundAudio.TabIndex = 9
        '
        'CtrlAssetMonitor
        '
        Me.CtrlAssetMonitor.AutoScroll = True
        Me.CtrlAssetMonitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetMonitor.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetMonitor.Name = "CtrlAssetMonitor"
        Me.CtrlAssetMonitor.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetMonitor.TabIndex = 8
        '
        'CtrlAssetMouseKeyboard
        '
        Me.CtrlAssetMouseKeyboard.AutoScroll = True
        Me.CtrlAssetMouseKeyboard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetMouseKeyboard.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetMouseKeyboard.Name = "CtrlAssetMouseKeyboard"
        Me.CtrlAssetMouseKeyboard.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetMouseKeyboard.TabIndex = 7
        '
        'CtrlAssetDrives
        '
        Me.CtrlAssetDrives.AutoScroll = True
        Me.CtrlAssetDrives.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetDrives.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetDrives.Name = "CtrlAssetDrives"
        Me.CtrlAssetDrives.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetDrives.TabIndex = 6
        '
        'CtrlAssetVideo
        '
        Me.CtrlAssetVideo.AutoScroll = True
        Me.CtrlAssetVideo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetVideo.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetVideo.Name = "CtrlAssetVideo"
        Me.CtrlAssetVideo.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetVideo.TabIndex = 5
        '
        'CtrlAssetProcessors
        '
        Me.CtrlAssetProcessors.AutoScroll = True
        Me.CtrlAssetProcessors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetProcessors.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetProcessors.Name = "CtrlAssetProcessors"
        Me.CtrlAssetProcessors.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetProcessors.TabIndex = 3
        '
        'ctrlAssetMemory
        '
        Me.ctrlAssetMemory.AutoScroll = True
        Me.ctrlAssetMemory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlAssetMemory.Location = New System.Drawing.Point(10, 5)
        Me.ctrlAssetMemory.Name = "ctrlAssetMemory"
        Me.ctrlAssetMemory.Size = New System.Drawing.Size(562, 351)
        Me.ctrlAssetMemory.TabIndex = 1
        '
        'ctrlAssetHardware
        '
        Me.ctrlAssetHardware.AutoScroll = True
        Me.ctrlAssetHardware.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlAssetHardware.Location = New System.Drawing.Point(10, 5)
        Me.ctrlAssetHardware.Name = "ctrlAssetHardware"
        Me.ctrlAssetHardware.Size = New System.Drawing.Size(562, 351)
        Me.ctrlAssetHardware.TabIndex = 0
        '
        'CtrlAssetSoftware
        '
        Me.CtrlAssetSoftware.AutoScroll = True
        Me.CtrlAssetSoftware.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlAssetSoftware.Location = New System.Drawing.Point(10, 5)
        Me.CtrlAssetSoftware.Name = "CtrlAssetSoftware"
        Me.CtrlAssetSoftware.Size = New System.Drawing.Size(562, 351)
        Me.CtrlAssetSoftware.TabIndex = 13
        '
        'imgContainer
        '
        Me.imgContainer.ImageItems.Add(Me.ImageItem1)
        Me.imgContainer.ImageItems.Add(Me.ImageItem2)
        Me.imgContainer.ImageItems.Add(Me.ImageItem3)
        Me.imgContainer.ImageItems.Add(Me.ImageItem4)
        Me.imgContainer.ImageItems.Add(Me.ImageItem5)
        Me.imgContainer.ImageItems.Add(Me.ImageItem6)
        Me.imgContainer.ImageItems.Add(Me.ImageItem7)
        Me.imgContainer.ImageItems.Add(Me.ImageItem8)
        Me.imgContainer.ImageItems.Add(Me.ImageItem9)
        Me.imgContainer.ImageItems.Add(Me.ImageItem10)
        Me.imgContainer.ImageItems.Add(Me.ImageItem11)
        Me.imgContainer.ImageItems.Add(Me.ImageItem12)
        Me.imgContainer.ImageItems.Add(Me.ImageItem13)
        '
        'ImageItem1
        '
        Me.ImageItem1.ItemAlternativeImage = Nothing
        Me.ImageItem1.ItemImage = CType(resources.GetObject("ImageItem1.ItemImage"), System.Drawing.Image)
        Me.ImageItem1.ItemUseAlternative = False
        '
        'ImageItem2
        '
        Me.ImageItem2.ItemAlternativeImage = Nothing
        Me.ImageItem2.ItemImage = CType(resources.GetObject("ImageItem2.ItemImage"), System.Drawing.Image)
        Me.ImageItem2.ItemUseAlternative = False
        '
        'ImageItem3
        '
        Me.ImageItem3.ItemAlternativeImage = Nothing
        Me.ImageItem3.ItemImage = CType(resources.GetObject("ImageItem3.ItemImage"), System.Drawing.Image)
        Me.ImageItem3.ItemUseAlternative = False
        '
        'ImageItem4
        '
        Me.ImageItem4.ItemAlternativeImage = Nothing
        Me.ImageItem4.ItemImage = CType(resources.GetObject("ImageItem4.ItemImage"), System.Drawing.Image)
        Me.ImageItem4.ItemUseAlternative = False
        '
        'ImageItem5
        '
        Me.ImageItem5.ItemAlternativeImage = Nothing
        Me.ImageItem5.ItemImage = CType(resources.GetObject("ImageItem5.ItemImage"), System.Drawing.Image)
        Me.ImageItem5.ItemUseAlternative = False
        '
        'ImageItem6
        '
        Me.ImageItem6.ItemAlternativeImage = Nothing
        Me.ImageItem6.ItemImage = CType(resources.GetObject("ImageItem6.ItemImage"), System.Drawing.Image)
        Me.ImageItem6.ItemUseAlternative = False
        '
        'ImageItem7
        '
        Me.ImageItem7.ItemAlternativeImage = Nothing
        Me.ImageItem7.ItemImage = CType(resources.GetObject("ImageItem7.ItemImage"), System.Drawing.Image)
        Me.ImageItem7.ItemUseAlternative = False
        '
        'ImageItem8
        '
        Me.ImageItem8.ItemAlternativeImage = Nothing
        Me.ImageItem8.ItemImage = CType(resources.GetObject("ImageItem8.ItemImage"), System.Drawing.Image)
        Me.ImageItem8.ItemUseAlternative = False
        '
        'ImageItem9
        '
        Me.ImageItem9.ItemAlternativeImage = Nothing
        Me.ImageItem9.ItemImage = CType(resources.GetObject("ImageItem9.ItemImage"), System.Drawing.Image)
        Me.ImageItem9.ItemUseAlternative = False
        '
        'ImageItem10
        '
        Me.ImageItem10.ItemAlternativeImage = Nothing
        Me.ImageItem10.ItemImage = CType(resources.GetObject("ImageItem10.ItemImage"), System.Drawing.Image)
        Me.ImageItem10.ItemUseAlternative = False
        '
        'ImageItem11
        '
        Me.ImageItem11.ItemAlternativeImage = Nothing
        Me.ImageItem11.ItemImage = CType(resources.GetObject("ImageItem11.ItemImage"), System.Drawing.Image)
        Me.ImageItem11.ItemUseAlternative = False
        '
        'ImageItem12
        '
        Me.ImageItem12.ItemAlternativeImage = Nothing
        Me.ImageItem12.ItemImage = CType(resources.GetObject("ImageItem12.ItemImage"), System.Drawing.Image)
        Me.ImageItem12.ItemUseAlternative = False
        '
        'ImageItem13
        '
        Me.ImageItem13.ItemAlternativeImage = Nothing
        Me.ImageItem13.ItemImage = CType(resources.GetObject("ImageItem13.ItemImage"), System.Drawing.Image)
        Me.ImageItem13.ItemUseAlternative = False
        '
        'ctrlAssetInformation
        '
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Name = "ctrlAssetInformation"
        Me.Size = New System.Drawing.Size(775, 359)
        Me.DraderelPanel1.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DraderelPanel1 As DraderelPanel
    Public WithEvents lstSettings As TreeViewThemed
    Friend WithEvents imgList24 As System.Windows.Forms.ImageList
    Friend WithEvents ImageItem1 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem2 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem3 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem4 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem5 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem6 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem7 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem8 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem9 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem10 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem11 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem12 As FendeTix.Components.ImageItem
    Friend WithEvents imgContainer As FendeTix.Components.ImageContainer
    Friend WithEvents ctrlAssetHardware As FendeTix.ctrlAssetHardware
    Friend WithEvents ctrlAssetMemory As FendeTix.ctrlAssetMemory
    Friend WithEvents CtrlAssetProcessors As FendeTix.ctrlAssetProcessors
    Friend WithEvents CtrlAssetVideo As FendeTix.ctrlAssetVideo
    Friend WithEvents CtrlAssetDrives As FendeTix.ctrlAssetDrives
    Friend WithEvents CtrlAssetMouseKeyboard As FendeTix.ctrlAssetMouseKeyboard
    Friend WithEvents CtrlAssetMonitor As FendeTix.ctrlAssetMonitor
    Friend WithEvents CtrlAssetSoundAudio As FendeTix.ctrlAssetSoundAudio
    Friend WithEvents CtrlAssetAdapters As FendeTix.ctrlAssetAdapters
    Friend WithEvents CtrlAssetPrinters As FendeTix.ctrlAssetPrinters
    Friend WithEvents CtrlAssetOperatingSystem As FendeTix.ctrlAssetOperatingSystem
    Friend WithEvents CtrlAssetSoftware As FendeTix.ctrlAssetSoftware
    Friend WithEvents DraderelPanel2 As DraderelPanel
    Friend WithEvents ImageItem13 As FendeTix.Components.ImageItem
    Friend WithEvents CtrlAssetAuditOptions As FendeTix.ctrlAssetAuditOptions
    Friend WithEvents CtrlAssetPluginRequired As FendeTix.ctrlAssetPluginRequired
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
End Class
