Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents imgComponent As FendeTix.Components.ImageContainer
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents DraderelPanel3 As DraderelPanel
    Friend WithEvents DraderelPanel2 As DraderelPanel
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents ImageItem1 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem2 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem3 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem4 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem5 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem6 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem7 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem8 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem9 As FendeTix.Components.ImageItem
    Friend WithEvents lstSettings As TreeViewThemed
    Friend WithEvents ImageItem10 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem11 As FendeTix.Components.ImageItem
    Friend WithEvents pnlSettings As FendeTix.ctrlSettings
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DraderelPanel4 As DraderelPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents DraderelPanel6 As DraderelPanel
    Friend WithEvents ImageItem12 As FendeTix.Components.ImageItem
    Friend WithEvents imgDBViewer As FendeTix.Components.ImageItem
    Friend WithEvents DraderelPanel7 As DraderelPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("General", 0, 0)
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("TCP/IP Settings", 1, 1)
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Backup & Restore", 7, 7)
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Database Viewer", 12, 12)
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Database", 10, 10, New System.Windows.Forms.TreeNode() {TreeNode12, TreeNode26})
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Web Client", 6, 6)
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Email Notifications", 3, 3)
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Rules-based Automation", 4, 4)
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User-defined Fields", 5, 5)
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Plugins", 9, 9)
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Windows Service", 11, 11)
        Me.imgComponent = New FendeTix.Components.ImageContainer
        Me.ImageItem1 = New FendeTix.Components.ImageItem
        Me.ImageItem2 = New FendeTix.Components.ImageItem
        Me.ImageItem3 = New FendeTix.Components.ImageItem
        Me.ImageItem4 = New FendeTix.Components.ImageItem
        Me.ImageItem5 = New FendeTix.Components.ImageItem
        Me.ImageItem6 = New FendeTix.Components.ImageItem
        Me.ImageItem7 = New FendeTix.Components.ImageItem
        Me.ImageItem8 = New FendeTix.Components.ImageItem
        Me.ImageItem9 = New FendeTix.Components.ImageItem
        Me.ImageItem10 = New FendeTix.Components.ImageItem
        Me.ImageItem11 = New FendeTix.Components.ImageItem
        Me.ImageItem12 = New FendeTix.Components.ImageItem
        Me.imgDBViewer = New FendeTix.Components.ImageItem
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.DraderelPanel3 = New FendeTix.DraderelPanel
        Me.DraderelPanel6 = New FendeTix.DraderelPanel
        Me.DraderelPanel7 = New FendeTix.DraderelPanel
        Me.DraderelPanel4 = New FendeTix.DraderelPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.pnlSettings = New FendeTix.ctrlSettings
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.lstSettings = New FendeTix.TreeViewThemed
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DraderelPanel3.SuspendLayout()
        Me.DraderelPanel6.SuspendLayout()
        Me.DraderelPanel4.SuspendLayout()
        Me.DraderelPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgComponent
        '
        Me.imgComponent.ImageItems.Add(Me.ImageItem1)
        Me.imgComponent.ImageItems.Add(Me.ImageItem2)
        Me.imgComponent.ImageItems.Add(Me.ImageItem3)
        Me.imgComponent.ImageItems.Add(Me.ImageItem4)
        Me.imgComponent.ImageItems.Add(Me.ImageItem5)
        Me.imgComponent.ImageItems.Add(Me.ImageItem6)
        Me.imgComponent.ImageItems.Add(Me.ImageItem7)
        Me.imgComponent.ImageItems.Add(Me.ImageItem8)
        Me.imgComponent.ImageItems.Add(Me.ImageItem9)
        Me.imgComponent.ImageItems.Add(Me.ImageItem10)
        Me.imgComponent.ImageItems.Add(Me.ImageItem11)
        Me.imgComponent.ImageItems.Add(Me.ImageItem12)
        Me.imgComponent.ImageItems.Add(Me.imgDBViewer)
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
        Me.ImageItem10.ItemAlternativeImage = CType(resources.GetObject("ImageItem10.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem10.ItemImage = CType(resources.GetObject("ImageItem10.ItemImage"), System.Drawing.Image)
        Me.ImageItem10.ItemUseAlternative = True
        '
        'ImageItem11
        '
        Me.ImageItem11.ItemAlternativeImage = CType(resources.GetObject("ImageItem11.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem11.ItemImage = CType(resources.GetObject("ImageItem11.ItemImage"), System.Drawing.Image)
        Me.ImageItem11.ItemUseAlternative = True
        '
        'ImageItem12
        '
        Me.ImageItem12.ItemAlternativeImage = My.Resources.Resources.box1
        Me.ImageItem12.ItemImage = CType(resources.GetObject("ImageItem12.ItemImage"), System.Drawing.Image)
        Me.ImageItem12.ItemUseAlternative = False
        '
        'imgDBViewer
        '
        Me.imgDBViewer.ItemAlternativeImage = CType(resources.GetObject("imgDBViewer.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgDBViewer.ItemImage = CType(resources.GetObject("imgDBViewer.ItemImage"), System.Drawing.Image)
        Me.imgDBViewer.ItemUseAlternative = False
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList.ImageSize = New System.Drawing.Size(24, 24)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel3.Controls.Add(Me.DraderelPanel6)
        Me.DraderelPanel3.Controls.Add(Me.DraderelPanel4)
        Me.DraderelPanel3.Controls.Add(Me.pnlSettings)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelBottom = False
        Me.DraderelPanel3.PanelColorMode = FendeTix.TheDraderelPanelColor.MDIChildBackground
        Me.DraderelPanel3.PanelEnableGlass = False
        Me.DraderelPanel3.PanelEnableGlassFull = False
        Me.DraderelPanel3.PanelEnableShadow = False
        Me.DraderelPanel3.PanelRedrawLabels = False
        Me.DraderelPanel3.PanelTop = Nothing
        Me.DraderelPanel3.PanelUseGradient = False
        Me.DraderelPanel3.Size = New System.Drawing.Size(673, 668)
        Me.DraderelPanel3.TabIndex = 4
        '
        'DraderelPanel6
        '
        Me.DraderelPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel6.Controls.Add(Me.DraderelPanel7)
        Me.DraderelPanel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel6.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel6.Name = "DraderelPanel6"
        Me.DraderelPanel6.PanelBottom = False
        Me.DraderelPanel6.PanelColorMode = FendeTix.TheDraderelPanelColor.MDIChildBackground
        Me.DraderelPanel6.PanelEnableGlass = False
        Me.DraderelPanel6.PanelEnableGlassFull = False
        Me.DraderelPanel6.PanelEnableShadow = False
        Me.DraderelPanel6.PanelRedrawLabels = False
        Me.DraderelPanel6.PanelTop = Nothing
        Me.DraderelPanel6.PanelUseGradient = False
        Me.DraderelPanel6.Size = New System.Drawing.Size(673, 13)
        Me.DraderelPanel6.TabIndex = 11
        '
        'DraderelPanel7
        '
        Me.DraderelPanel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.DraderelPanel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel7.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel7.Name = "DraderelPanel7"
        Me.DraderelPanel7.PanelBottom = False
        Me.DraderelPanel7.PanelColorMode = FendeTix.TheDraderelPanelColor.Accent
        Me.DraderelPanel7.PanelEnableGlass = False
        Me.DraderelPanel7.PanelEnableGlassFull = False
        Me.DraderelPanel7.PanelEnableShadow = False
        Me.DraderelPanel7.PanelRedrawLabels = False
        Me.DraderelPanel7.PanelTop = Nothing
        Me.DraderelPanel7.PanelUseGradient = False
        Me.DraderelPanel7.Size = New System.Drawing.Size(673, 1)
        Me.DraderelPanel7.TabIndex = 1
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel4.Controls.Add(Me.btnCancel)
        Me.DraderelPanel4.Controls.Add(Me.btnOK)
        Me.DraderelPanel4.Controls.Add(Me.btnApply)
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 620)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelBottom = False
        Me.DraderelPanel4.PanelColorMode = FendeTix.TheDraderelPanelColor.MDIChildBackground
        Me.DraderelPanel4.PanelEnableGlass = False
        Me.DraderelPanel4.PanelEnableGlassFull = False
        Me.DraderelPanel4.PanelEnableShadow = False
        Me.DraderelPanel4.PanelRedrawLabels = False
        Me.DraderelPanel4.PanelTop = Nothing
        Me.DraderelPanel4.PanelUseGradient = False
        Me.DraderelPanel4.Size = New System.Drawing.Size(673, 48)
        Me.DraderelPanel4.TabIndex = 10
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(503, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(420, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "&OK"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(586, 12)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "&Apply"
        '
        'pnlSettings
        '
        Me.pnlSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSettings.Location = New System.Drawing.Point(6, 8)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlSettings.Size = New System.Drawing.Size(660, 609)
        Me.pnlSettings.TabIndex = 8
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DraderelPanel2.Controls.Add(Me.lstSettings)
        Me.DraderelPanel2.Controls.Add(Me.DraderelPanel1)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelBottom = False
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.TreeViewBackground
        Me.DraderelPanel2.PanelEnableGlass = False
        Me.DraderelPanel2.PanelEnableGlassFull = False
        Me.DraderelPanel2.PanelEnableShadow = False
        Me.DraderelPanel2.PanelRedrawLabels = False
        Me.DraderelPanel2.PanelTop = Nothing
        Me.DraderelPanel2.PanelUseGradient = False
        Me.DraderelPanel2.Size = New System.Drawing.Size(221, 668)
        Me.DraderelPanel2.TabIndex = 5
        '
        'lstSettings
        '
        Me.lstSettings.Anchor = CType(((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.lstSettings.FullRowSelect = True
        Me.lstSettings.HideSelection = False
        Me.lstSettings.ImageIndex = 0
        Me.lstSettings.ImageList = Me.imgList
        Me.lstSettings.ItemHeight = 30
        Me.lstSettings.Location = New System.Drawing.Point(10, 12)
        Me.lstSettings.Name = "lstSettings"
        TreeNode1.ImageIndex = 0
        TreeNode1.Name = ""
        TreeNode1.SelectedImageIndex = 0
        TreeNode1.Text = "General"
        TreeNode2.ImageIndex = 1
        TreeNode2.Name = ""
        TreeNode2.SelectedImageIndex = 1
        TreeNode2.Text = "TCP/IP Settings"
        TreeNode12.ImageIndex = 7
        TreeNode12.Name = ""
        TreeNode12.SelectedImageIndex = 7
        TreeNode12.Text = "Backup & Restore"
        TreeNode26.ImageIndex = 12
        TreeNode26.Name = ""
        TreeNode26.SelectedImageIndex = 12
        TreeNode26.Text = "Database Viewer"
        TreeNode11.ImageIndex = 10
        TreeNode11.Name = ""
        TreeNode11.SelectedImageIndex = 10
        TreeNode11.Text = "Database"
        TreeNode3.ImageIndex = 6
        TreeNode3.Name = ""
        TreeNode3.SelectedImageIndex = 6
        TreeNode3.Text = "Web Client"
        TreeNode5.ImageIndex = 3
        TreeNode5.Name = ""
        TreeNode5.SelectedImageIndex = 3
        TreeNode5.Text = "Email Notifications"
        TreeNode6.ImageIndex = 4
        TreeNode6.Name = ""
        TreeNode6.SelectedImageIndex = 4
        TreeNode6.Text = "Rules-based Automation"
        TreeNode4.ImageIndex = 5
        TreeNode4.Name = ""
        TreeNode4.SelectedImageIndex = 5
        TreeNode4.Text = "User-defined Fields"
        TreeNode13.ImageIndex = 9
        TreeNode13.Name = ""
        TreeNode13.SelectedImageIndex = 9
        TreeNode13.Text = "Plugins"
        TreeNode14.ImageIndex = 11
        TreeNode14.Name = ""
        TreeNode14.SelectedImageIndex = 11
        TreeNode14.Text = "Windows Service"
        Me.lstSettings.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode11, TreeNode3, TreeNode5, TreeNode6, TreeNode4, TreeNode13, TreeNode14})
        Me.lstSettings.Scrollable = False
        Me.lstSettings.SelectedImageIndex = 0
        Me.lstSettings.ShowLines = False
        Me.lstSettings.ShowPlusMinus = False
        Me.lstSettings.ShowRootLines = False
        Me.lstSettings.Size = New System.Drawing.Size(202, 645)
        Me.lstSettings.TabIndex = 3
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel1.Location = New System.Drawing.Point(220, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelBottom = False
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.Accent
        Me.DraderelPanel1.PanelEnableGlass = False
        Me.DraderelPanel1.PanelEnableGlassFull = False
        Me.DraderelPanel1.PanelEnableShadow = False
        Me.DraderelPanel1.PanelRedrawLabels = False
        Me.DraderelPanel1.PanelTop = Nothing
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(1, 668)
        Me.DraderelPanel1.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DraderelPanel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(221, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(673, 668)
        Me.Panel1.TabIndex = 6
        '
        'frmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(894, 668)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DraderelPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Settings"
        Me.DraderelPanel3.ResumeLayout(False)
        Me.DraderelPanel6.ResumeLayout(False)
        Me.DraderelPanel4.ResumeLayout(False)
        Me.DraderelPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
