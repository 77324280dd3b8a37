Imports FendeTix.Components

Partial Class AttachmentsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lstFileAttachments As ListViewDoubleBuffered
    Friend WithEvents colAttachmentFile As ColumnHeader
    Friend WithEvents MenuItem3 As MenuItem
    Friend WithEvents ImageItem1 As ImageItem
    Friend WithEvents ImageItem2 As ImageItem
    Friend WithEvents ImageItem3 As ImageItem
    Friend WithEvents ImageContainer As ImageContainer
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents pnlToolbar As DraderelPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mnuAddAttachment As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuInsertFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsertLink As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInsertItem As System.Windows.Forms.MenuItem
    Friend WithEvents ImageItem4 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem5 As FendeTix.Components.ImageItem
    Friend WithEvents ImageContainerFolders As FendeTix.Components.ImageContainer
    Friend WithEvents ImageItem7 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem8 As FendeTix.Components.ImageItem
    Friend WithEvents lstImages As System.Windows.Forms.ImageList
    Friend WithEvents lstImagesAttachmentsLarge As System.Windows.Forms.ImageList
    Friend WithEvents lstImagesAttachmentsSmall As System.Windows.Forms.ImageList
    Friend WithEvents lblAttach As ctrlLinkLabel
    Friend WithEvents lblOpen As ctrlLinkLabel
    Friend WithEvents lblDelete As ctrlLinkLabel
    Friend WithEvents lblLinkFile As ctrlLinkLabel
    Friend WithEvents colDetails As ColumnHeader
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AttachmentsControl))
        Me.lstFileAttachments = New FendeTix.ListViewDoubleBuffered()
        Me.colAttachmentFile = New System.Windows.Forms.ColumnHeader()
        Me.colDetails = New System.Windows.Forms.ColumnHeader()
        Me.lstImagesAttachmentsLarge = New System.Windows.Forms.ImageList(Me.components)
        Me.lstImagesAttachmentsSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lstImages = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuAddAttachment = New System.Windows.Forms.ContextMenu()
        Me.mnuInsertFile = New System.Windows.Forms.MenuItem()
        Me.mnuInsertLink = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuInsertItem = New System.Windows.Forms.MenuItem()
        Me.ImageContainer = New FendeTix.Components.ImageContainer()
        Me.ImageItem1 = New FendeTix.Components.ImageItem()
        Me.ImageItem2 = New FendeTix.Components.ImageItem()
        Me.ImageItem3 = New FendeTix.Components.ImageItem()
        Me.ImageItem7 = New FendeTix.Components.ImageItem()
        Me.ImageItem8 = New FendeTix.Components.ImageItem()
        Me.DraderelPanel1 = New FendeTix.DraderelPanel()
        Me.pnlToolbar = New FendeTix.DraderelPanel()
        Me.lblOpen = New FendeTix.ctrlLinkLabel()
        Me.lblDelete = New FendeTix.ctrlLinkLabel()
        Me.lblLinkFile = New FendeTix.ctrlLinkLabel()
        Me.lblAttach = New FendeTix.ctrlLinkLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ImageContainerFolders = New FendeTix.Components.ImageContainer()
        Me.ImageItem4 = New FendeTix.Components.ImageItem()
        Me.ImageItem5 = New FendeTix.Components.ImageItem()
        Me.pnlToolbar.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstFileAttachments
        '
        Me.lstFileAttachments.AllowDrop = True
        Me.lstFileAttachments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFileAttachments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colAttachmentFile, Me.colDetails})
        Me.lstFileAttachments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFileAttachments.FullRowSelect = True
        Me.lstFileAttachments.HideSelection = False
        Me.lstFileAttachments.LargeImageList = Me.lstImagesAttachmentsLarge
        Me.lstFileAttachments.Location = New System.Drawing.Point(8, 8)
        Me.lstFileAttachments.Name = "lstFileAttachments"
        Me.lstFileAttachments.Size = New System.Drawing.Size(618, 328)
        Me.lstFileAttachments.SmallImageList = Me.lstImagesAttachmentsSmall
        Me.lstFileAttachments.TabIndex = 9
        Me.lstFileAttachments.UseCompatibleStateImageBehavior = False
        Me.lstFileAttachments.View = System.Windows.Forms.View.Details
        '
        'colAttachmentFile
        '
        Me.colAttachmentFile.Text = "File Name"
        Me.colAttachmentFile.Width = 200
        '
        'colDetails
        '
        Me.colDetails.Text = "Details"
        Me.colDetails.Width = 300
        '
        'lstImagesAttachmentsLarge
        '
        Me.lstImagesAttachmentsLarge.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImagesAttachmentsLarge.ImageSize = New System.Drawing.Size(32, 32)
        Me.lstImagesAttachmentsLarge.TransparentColor = System.Drawing.Color.Transparent
        '
        'lstImagesAttachmentsSmall
        '
        Me.lstImagesAttachmentsSmall.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImagesAttachmentsSmall.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImagesAttachmentsSmall.TransparentColor = System.Drawing.Color.Transparent
        '
        'lstImages
        '
        Me.lstImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'mnuAddAttachment
        '
        Me.mnuAddAttachment.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInsertFile, Me.mnuInsertLink, Me.MenuItem3, Me.mnuInsertItem})
        '
        'mnuInsertFile
        '
        Me.mnuInsertFile.DefaultItem = True
        Me.mnuInsertFile.Index = 0
        Me.mnuInsertFile.Text = "Insert file..."
        '
        'mnuInsertLink
        '
        Me.mnuInsertLink.Index = 1
        Me.mnuInsertLink.Text = "Insert link..."
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'mnuInsertItem
        '
        Me.mnuInsertItem.Enabled = False
        Me.mnuInsertItem.Index = 3
        Me.mnuInsertItem.Text = "Insert link to item..."
        '
        'ImageContainer
        '
        Me.ImageContainer.ImageItems.Add(Me.ImageItem1)
        Me.ImageContainer.ImageItems.Add(Me.ImageItem2)
        Me.ImageContainer.ImageItems.Add(Me.ImageItem3)
        Me.ImageContainer.ImageItems.Add(Me.ImageItem7)
        Me.ImageContainer.ImageItems.Add(Me.ImageItem8)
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
        'ImageItem7
        '
        Me.ImageItem7.ItemAlternativeImage = CType(resources.GetObject("ImageItem7.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem7.ItemImage = CType(resources.GetObject("ImageItem7.ItemImage"), System.Drawing.Image)
        Me.ImageItem7.ItemUseAlternative = True
        '
        'ImageItem8
        '
        Me.ImageItem8.ItemAlternativeImage = CType(resources.GetObject("ImageItem8.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem8.ItemImage = CType(resources.GetObject("ImageItem8.ItemImage"), System.Drawing.Image)
        Me.ImageItem8.ItemUseAlternative = True
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 37)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(636, 1)
        Me.DraderelPanel1.TabIndex = 16
        '
        'pnlToolbar
        '
        Me.pnlToolbar.BackColor = System.Drawing.Color.White
        Me.pnlToolbar.Controls.Add(Me.lblOpen)
        Me.pnlToolbar.Controls.Add(Me.lblDelete)
        Me.pnlToolbar.Controls.Add(Me.lblLinkFile)
        Me.pnlToolbar.Controls.Add(Me.lblAttach)
        Me.pnlToolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolbar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolbar.Name = "pnlToolbar"
        Me.pnlToolbar.PanelColorMode = FendeTix.TheDraderelPanelColor.TabBackColor
        Me.pnlToolbar.PanelUseGradient = False
        Me.pnlToolbar.Size = New System.Drawing.Size(636, 37)
        Me.pnlToolbar.TabIndex = 17
        '
        'lblOpen
        '
        Me.lblOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOpen.BackColor = System.Drawing.Color.White
        Me.lblOpen.LinkImage = CType(resources.GetObject("lblOpen.LinkImage"), System.Drawing.Image)
        Me.lblOpen.LinkText = "Open"
        Me.lblOpen.Location = New System.Drawing.Point(549, 4)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblOpen.Size = New System.Drawing.Size(77, 29)
        Me.lblOpen.TabIndex = 7
        '
        'lblDelete
        '
        Me.lblDelete.BackColor = System.Drawing.Color.White
        Me.lblDelete.LinkImage = CType(resources.GetObject("lblDelete.LinkImage"), System.Drawing.Image)
        Me.lblDelete.LinkText = "Delete"
        Me.lblDelete.Location = New System.Drawing.Point(202, 4)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblDelete.Size = New System.Drawing.Size(91, 29)
        Me.lblDelete.TabIndex = 6
        '
        'lblLinkFile
        '
        Me.lblLinkFile.BackColor = System.Drawing.Color.White
        Me.lblLinkFile.LinkImage = CType(resources.GetObject("lblLinkFile.LinkImage"), System.Drawing.Image)
        Me.lblLinkFile.LinkText = "Link to file"
        Me.lblLinkFile.Location = New System.Drawing.Point(105, 4)
        Me.lblLinkFile.Name = "lblLinkFile"
        Me.lblLinkFile.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblLinkFile.Size = New System.Drawing.Size(91, 29)
        Me.lblLinkFile.TabIndex = 5
        '
        'lblAttach
        '
        Me.lblAttach.BackColor = System.Drawing.Color.White
        Me.lblAttach.LinkImage = CType(resources.GetObject("lblAttach.LinkImage"), System.Drawing.Image)
        Me.lblAttach.LinkText = "Attach file"
        Me.lblAttach.Location = New System.Drawing.Point(8, 4)
        Me.lblAttach.Name = "lblAttach"
        Me.lblAttach.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblAttach.Size = New System.Drawing.Size(91, 29)
        Me.lblAttach.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lstFileAttachments)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(636, 346)
        Me.Panel1.TabIndex = 18
        '
        'ImageContainerFolders
        '
        Me.ImageContainerFolders.ImageItems.Add(Me.ImageItem4)
        Me.ImageContainerFolders.ImageItems.Add(Me.ImageItem5)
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
        'AttachmentsControl
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Controls.Add(Me.pnlToolbar)
        Me.Name = "AttachmentsControl"
        Me.Size = New System.Drawing.Size(636, 384)
        Me.pnlToolbar.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
