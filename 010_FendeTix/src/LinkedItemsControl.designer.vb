<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LinkedItemsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LinkedItemsControl))
        Me.lstImages = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageItem4 = New FendeTix.Components.ImageItem
        Me.ImageItem5 = New FendeTix.Components.ImageItem
        Me.ImageContainer = New FendeTix.Components.ImageContainer
        Me.ImageItem1 = New FendeTix.Components.ImageItem
        Me.ImageItem2 = New FendeTix.Components.ImageItem
        Me.ImageItem3 = New FendeTix.Components.ImageItem
        Me.ImageItem7 = New FendeTix.Components.ImageItem
        Me.ImageItem8 = New FendeTix.Components.ImageItem
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.pnlToolbar = New FendeTix.DraderelPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lstItems = New FendeTix.ListViewDoubleBuffered
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.colIdentifier = New System.Windows.Forms.ColumnHeader
        Me.colType = New System.Windows.Forms.ColumnHeader
        Me.lstImagesDranoTro = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageContainerDranoTro = New FendeTix.ImageContainerDranoTro(Me.components)
        Me.lblDelete = New FendeTix.ctrlLinkLabel
        Me.lblOpen = New FendeTix.ctrlLinkLabel
        Me.lblLink = New FendeTix.ctrlLinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlToolbar.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstImages
        '
        Me.lstImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages.TransparentColor = System.Drawing.Color.Transparent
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
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 40)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(641, 1)
        Me.DraderelPanel1.TabIndex = 19
        '
        'pnlToolbar
        '
        Me.pnlToolbar.BackColor = System.Drawing.Color.White
        Me.pnlToolbar.Controls.Add(Me.lblDelete)
        Me.pnlToolbar.Controls.Add(Me.lblOpen)
        Me.pnlToolbar.Controls.Add(Me.lblLink)
        Me.pnlToolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolbar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolbar.Name = "pnlToolbar"
        Me.pnlToolbar.PanelColorMode = FendeTix.TheDraderelPanelColor.TabBackColor
        Me.pnlToolbar.PanelUseGradient = False
        Me.pnlToolbar.Size = New System.Drawing.Size(641, 40)
        Me.pnlToolbar.TabIndex = 20
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lstItems)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(641, 344)
        Me.Panel1.TabIndex = 21
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDescription, Me.colIdentifier, Me.colType})
        Me.lstItems.FullRowSelect = True
        Me.lstItems.Location = New System.Drawing.Point(8, 32)
        Me.lstItems.MultiSelect = False
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(623, 302)
        Me.lstItems.TabIndex = 2
        Me.lstItems.UseCompatibleStateImageBehavior = False
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'colDescription
        '
        Me.colDescription.Text = "Summary or Description"
        Me.colDescription.Width = 275
        '
        'colIdentifier
        '
        Me.colIdentifier.Text = "Identifier"
        Me.colIdentifier.Width = 90
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 125
        '
        'lstImagesDranoTro
        '
        Me.lstImagesDranoTro.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImagesDranoTro.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImagesDranoTro.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageContainerDranoTro
        '
        '
        'lblDelete
        '
        Me.lblDelete.BackColor = System.Drawing.Color.White
        Me.lblDelete.Enabled = False
        Me.lblDelete.LinkImage = CType(resources.GetObject("lblDelete.LinkImage"), System.Drawing.Image)
        Me.lblDelete.LinkText = "Delete"
        Me.lblDelete.Location = New System.Drawing.Point(202, 5)
        Me.lblDelete.Name = "lblDelete"
        Me.lblDelete.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblDelete.Size = New System.Drawing.Size(91, 29)
        Me.lblDelete.TabIndex = 9
        '
        'lblOpen
        '
        Me.lblOpen.BackColor = System.Drawing.Color.White
        Me.lblOpen.Enabled = False
        Me.lblOpen.LinkImage = CType(resources.GetObject("lblOpen.LinkImage"), System.Drawing.Image)
        Me.lblOpen.LinkText = "Open Link"
        Me.lblOpen.Location = New System.Drawing.Point(105, 5)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblOpen.Size = New System.Drawing.Size(91, 29)
        Me.lblOpen.TabIndex = 8
        '
        'lblLink
        '
        Me.lblLink.BackColor = System.Drawing.Color.White
        Me.lblLink.LinkImage = CType(resources.GetObject("lblLink.LinkImage"), System.Drawing.Image)
        Me.lblLink.LinkText = "New Link"
        Me.lblLink.Location = New System.Drawing.Point(8, 5)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblLink.Size = New System.Drawing.Size(91, 29)
        Me.lblLink.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoEllipsis = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(623, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "You can link this item to different objects in the system, such as other work ord" & _
            "ers, users, companies, articles or assets."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkedItemsControl
        '
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlToolbar)
        Me.Name = "LinkedItemsControl"
        Me.Size = New System.Drawing.Size(641, 384)
        Me.pnlToolbar.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstImages As System.Windows.Forms.ImageList

    Friend WithEvents ImageItem4 As FendeTix.Components.ImageItem

    Friend WithEvents ImageItem5 As FendeTix.Components.ImageItem

    Friend WithEvents ImageContainer As FendeTix.Components.ImageContainer

    Friend WithEvents ImageItem1 As FendeTix.Components.ImageItem

    Friend WithEvents ImageItem2 As FendeTix.Components.ImageItem

    Friend WithEvents ImageItem3 As FendeTix.Components.ImageItem

    Friend WithEvents ImageItem7 As FendeTix.Components.ImageItem

    Friend WithEvents ImageItem8 As FendeTix.Components.ImageItem

    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel

    Friend WithEvents pnlToolbar As FendeTix.DraderelPanel

    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Friend WithEvents lstItems As FendeTix.ListViewDoubleBuffered

    Friend WithEvents lstImagesDranoTro As System.Windows.Forms.ImageList

    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader

    Friend WithEvents colIdentifier As System.Windows.Forms.ColumnHeader

    Friend WithEvents colType As System.Windows.Forms.ColumnHeader

    Friend WithEvents lblDelete As FendeTix.ctrlLinkLabel

    Friend WithEvents lblOpen As FendeTix.ctrlLinkLabel

    Friend WithEvents lblLink As FendeTix.ctrlLinkLabel

    Friend WithEvents Label1 As System.Windows.Forms.Label

    Friend WithEvents ImageContainerDranoTro As FendeTix.ImageContainerDranoTro

End Class
