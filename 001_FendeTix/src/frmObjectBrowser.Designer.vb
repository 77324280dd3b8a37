Partial Class frmObjectBrowser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lstItems As FendeTix.ListViewDoubleBuffered
    Friend WithEvents pnlMain As FendeTix.DraderelPanel
    Friend WithEvents imgContainer As FendeTix.Components.ImageContainer
    Friend WithEvents imgRefresh As FendeTix.Components.ImageItem
    Friend WithEvents imgAdd As FendeTix.Components.ImageItem
    Friend WithEvents imgEdit As FendeTix.Components.ImageItem
    Friend WithEvents imgDelete As FendeTix.Components.ImageItem
    Friend WithEvents imgFilter As FendeTix.Components.ImageItem
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents imgCompanies As FendeTix.Components.ImageItem
    Friend WithEvents imgUsers As FendeTix.Components.ImageItem
    Friend WithEvents imgDepartments As FendeTix.Components.ImageItem
    Friend WithEvents imgLocations As FendeTix.Components.ImageItem
    Friend WithEvents imgFolder As FendeTix.Components.ImageItem
    Friend WithEvents ctxt1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnu1Companies As System.Windows.Forms.MenuItem
    Friend WithEvents mnu1Users As System.Windows.Forms.MenuItem
    Friend WithEvents mnu1Departments As System.Windows.Forms.MenuItem
    Friend WithEvents mnu1Locations As System.Windows.Forms.MenuItem
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents mnu1Products As System.Windows.Forms.MenuItem
    Friend WithEvents mnu1Assets As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlStatus As FendeTix.DraderelPanel
    Friend WithEvents pnlError As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents lstImages16 As System.Windows.Forms.ImageList
    Friend WithEvents toolbar As System.Windows.Forms.ToolBar
    Friend WithEvents btnAdd As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnEdit As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnBrowseFor As System.Windows.Forms.ToolBarButton
    Friend WithEvents DraderelProgressCool1 As FendeTix.DraderelProgressCool
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents lstFilter As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObjectBrowser))
        Me.pnlMain = New FendeTix.DraderelPanel
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.pnlStatus = New FendeTix.DraderelPanel
        Me.pnlError = New System.Windows.Forms.Panel
        Me.lblError = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DraderelProgressCool1 = New FendeTix.DraderelProgressCool
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lstItems = New FendeTix.ListViewDoubleBuffered
        Me.lstFilter = New System.Windows.Forms.ComboBox
        Me.lstImages16 = New System.Windows.Forms.ImageList(Me.components)
        Me.ctxt1 = New System.Windows.Forms.ContextMenu
        Me.mnu1Companies = New System.Windows.Forms.MenuItem
        Me.mnu1Users = New System.Windows.Forms.MenuItem
        Me.mnu1Departments = New System.Windows.Forms.MenuItem
        Me.mnu1Locations = New System.Windows.Forms.MenuItem
        Me.mnu1Products = New System.Windows.Forms.MenuItem
        Me.mnu1Assets = New System.Windows.Forms.MenuItem
        Me.imgContainer = New FendeTix.Components.ImageContainer
        Me.imgRefresh = New FendeTix.Components.ImageItem
        Me.imgAdd = New FendeTix.Components.ImageItem
        Me.imgEdit = New FendeTix.Components.ImageItem
        Me.imgDelete = New FendeTix.Components.ImageItem
        Me.imgFilter = New FendeTix.Components.ImageItem
        Me.imgCompanies = New FendeTix.Components.ImageItem
        Me.imgUsers = New FendeTix.Components.ImageItem
        Me.imgDepartments = New FendeTix.Components.ImageItem
        Me.imgLocations = New FendeTix.Components.ImageItem
        Me.imgFolder = New FendeTix.Components.ImageItem
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.toolbar = New System.Windows.Forms.ToolBar
        Me.btnAdd = New System.Windows.Forms.ToolBarButton
        Me.btnEdit = New System.Windows.Forms.ToolBarButton
        Me.btnDelete = New System.Windows.Forms.ToolBarButton
        Me.btnSep1 = New System.Windows.Forms.ToolBarButton
        Me.btnRefresh = New System.Windows.Forms.ToolBarButton
        Me.btnSep2 = New System.Windows.Forms.ToolBarButton
        Me.btnBrowseFor = New System.Windows.Forms.ToolBarButton
        Me.pnlMain.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.pnlError.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMain.Controls.Add(Me.txtFilter)
        Me.pnlMain.Controls.Add(Me.pnlStatus)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.btnClose)
        Me.pnlMain.Controls.Add(Me.btnOK)
        Me.pnlMain.Controls.Add(Me.lstItems)
        Me.pnlMain.Controls.Add(Me.lstFilter)
        Me.pnlMain.Location = New System.Drawing.Point(0, 36)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PanelColorMode = FendeTix.TheDraderelPanelColor.Form
        Me.pnlMain.PanelEnableGlass = False
        Me.pnlMain.PanelRedrawLabels = False
        Me.pnlMain.PanelUseGradient = False
        Me.pnlMain.Size = New System.Drawing.Size(771, 499)
        Me.pnlMain.TabIndex = 1
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.Location = New System.Drawing.Point(52, 10)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(706, 20)
        Me.txtFilter.TabIndex = 8
        '
        'pnlStatus
        '
        Me.pnlStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlStatus.Controls.Add(Me.pnlError)
        Me.pnlStatus.Controls.Add(Me.DraderelProgressCool1)
        Me.pnlStatus.Controls.Add(Me.Label1)
        Me.pnlStatus.Location = New System.Drawing.Point(5, 43)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.PanelColorMode = FendeTix.TheDraderelPanelColor.Form
        Me.pnlStatus.PanelEnableGlass = False
        Me.pnlStatus.PanelRedrawLabels = False
        Me.pnlStatus.PanelUseGradient = False
        Me.pnlStatus.Size = New System.Drawing.Size(756, 417)
        Me.pnlStatus.TabIndex = 6
        '
        'pnlError
        '
        Me.pnlError.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlError.Controls.Add(Me.lblError)
        Me.pnlError.Controls.Add(Me.PictureBox1)
        Me.pnlError.Location = New System.Drawing.Point(152, 153)
        Me.pnlError.Name = "pnlError"
        Me.pnlError.Size = New System.Drawing.Size(449, 98)
        Me.pnlError.TabIndex = 3
        Me.pnlError.Visible = False
        '
        'lblError
        '
        Me.lblError.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblError.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.Location = New System.Drawing.Point(69, 38)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(344, 33)
        Me.lblError.TabIndex = 5
        Me.lblError.Text = "Unable to retrieve this folder's contents."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 33)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'DraderelProgressCool1
        '
        Me.DraderelProgressCool1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgressCool1.CurrentlyEnabled = True
        Me.DraderelProgressCool1.CurrentStep = 9
        Me.DraderelProgressCool1.Location = New System.Drawing.Point(304, 200)
        Me.DraderelProgressCool1.Name = "DraderelProgressCool1"
        Me.DraderelProgressCool1.Size = New System.Drawing.Size(149, 45)
        Me.DraderelProgressCool1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(317, 179)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Retrieving items..."
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(9, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Filter:"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(683, 466)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(603, 466)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&Select"
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.FullRowSelect = True
        Me.lstItems.GridLines = True
        Me.lstItems.HideSelection = False
        Me.lstItems.Location = New System.Drawing.Point(9, 47)
        Me.lstItems.MultiSelect = False
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(749, 410)
        Me.lstItems.TabIndex = 0
        Me.lstItems.UseCompatibleStateImageBehavior = False
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'lstFilter
        '
        Me.lstFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFilter.Location = New System.Drawing.Point(637, 10)
        Me.lstFilter.Name = "lstFilter"
        Me.lstFilter.Size = New System.Drawing.Size(121, 21)
        Me.lstFilter.TabIndex = 9
        '
        'lstImages16
        '
        Me.lstImages16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages16.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages16.TransparentColor = System.Drawing.Color.Transparent
        '
        'ctxt1
        '
        Me.ctxt1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnu1Companies, Me.mnu1Users, Me.mnu1Departments, Me.mnu1Locations, Me.mnu1Products, Me.mnu1Assets})
        '
        'mnu1Companies
        '
        Me.mnu1Companies.Index = 0
        Me.mnu1Companies.Text = "Companies..."
        '
        'mnu1Users
        '
        Me.mnu1Users.Index = 1
        Me.mnu1Users.Text = "Users..."
        '
        'mnu1Departments
        '
        Me.mnu1Departments.Index = 2
        Me.mnu1Departments.Text = "Departments..."
        '
        'mnu1Locations
        '
        Me.mnu1Locations.Index = 3
        Me.mnu1Locations.Text = "Locations..."
        '
        'mnu1Products
        '
        Me.mnu1Products.Index = 4
        Me.mnu1Products.Text = "Products"
        '
        'mnu1Assets
        '
        Me.mnu1Assets.Index = 5
        Me.mnu1Assets.Text = "Assets"
        '
        'imgContainer
        '
        Me.imgContainer.ImageItems.Add(Me.imgRefresh)
        Me.imgContainer.ImageItems.Add(Me.imgAdd)
        Me.imgContainer.ImageItems.Add(Me.imgEdit)
        Me.imgContainer.ImageItems.Add(Me.imgDelete)
        Me.imgContainer.ImageItems.Add(Me.imgFilter)
        Me.imgContainer.ImageItems.Add(Me.imgCompanies)
        Me.imgContainer.ImageItems.Add(Me.imgUsers)
        Me.imgContainer.ImageItems.Add(Me.imgDepartments)
        Me.imgContainer.ImageItems.Add(Me.imgLocations)
        Me.imgContainer.ImageItems.Add(Me.imgFolder)
        '
        'imgRefresh
        '
        Me.imgRefresh.ItemAlternativeImage = Nothing
        Me.imgRefresh.ItemImage = CType(resources.GetObject("imgRefresh.ItemImage"), System.Drawing.Image)
        Me.imgRefresh.ItemUseAlternative = False
        '
        'imgAdd
        '
        Me.imgAdd.ItemAlternativeImage = Nothing
        Me.imgAdd.ItemImage = CType(resources.GetObject("imgAdd.ItemImage"), System.Drawing.Image)
        Me.imgAdd.ItemUseAlternative = False
        '
        'imgEdit
        '
        Me.imgEdit.ItemAlternativeImage = Nothing
        Me.imgEdit.ItemImage = CType(resources.GetObject("imgEdit.ItemImage"), System.Drawing.Image)
        Me.imgEdit.ItemUseAlternative = False
        '
        'imgDelete
        '
        Me.imgDelete.ItemAlternativeImage = Nothing
        Me.imgDelete.ItemImage = CType(resources.GetObject("imgDelete.ItemImage"), System.Drawing.Image)
        Me.imgDelete.ItemUseAlternative = False
        '
        'imgFilter
        '
        Me.imgFilter.ItemAlternativeImage = Nothing
        Me.imgFilter.ItemImage = CType(resources.GetObject("imgFilter.ItemImage"), System.Drawing.Image)
        Me.imgFilter.ItemUseAlternative = False
        '
        'imgCompanies
        '
        Me.imgCompanies.ItemAlternativeImage = Nothing
        Me.imgCompanies.ItemImage = CType(resources.GetObject("imgCompanies.ItemImage"), System.Drawing.Image)
        Me.imgCompanies.ItemUseAlternative = False
        '
        'imgUsers
        '
        Me.imgUsers.ItemAlternativeImage = Nothing
        Me.imgUsers.ItemImage = CType(resources.GetObject("imgUsers.ItemImage"), System.Drawing.Image)
        Me.imgUsers.ItemUseAlternative = False
        '
        'imgDepartments
        '
        Me.imgDepartments.ItemAlternativeImage = Nothing
        Me.imgDepartments.ItemImage = CType(resources.GetObject("imgDepartments.ItemImage"), System.Drawing.Image)
        Me.imgDepartments.ItemUseAlternative = False
        '
        'imgLocations
        '
        Me.imgLocations.ItemAlternativeImage = Nothing
        Me.imgLocations.ItemImage = CType(resources.GetObject("imgLocations.ItemImage"), System.Drawing.Image)
        Me.imgLocations.ItemUseAlternative = False
        '
        'imgFolder
        '
        Me.imgFolder.ItemAlternativeImage = CType(resources.GetObject("imgFolder.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgFolder.ItemImage = CType(resources.GetObject("imgFolder.ItemImage"), System.Drawing.Image)
        Me.imgFolder.ItemUseAlternative = True
        '
        'Timer
        '
        Me.Timer.Enabled = True
        '
        'toolbar
        '
        Me.toolbar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.toolbar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnAdd, Me.btnEdit, Me.btnDelete, Me.btnSep1, Me.btnRefresh, Me.btnSep2, Me.btnBrowseFor})
        Me.toolbar.Divider = False
        Me.toolbar.Dock = System.Windows.Forms.DockStyle.None
        Me.toolbar.DropDownArrows = True
        Me.toolbar.ImageList = Me.lstImages16
        Me.toolbar.Location = New System.Drawing.Point(0, 0)
        Me.toolbar.Name = "toolbar"
        Me.toolbar.ShowToolTips = True
        Me.toolbar.Size = New System.Drawing.Size(773, 34)
        Me.toolbar.TabIndex = 13
        Me.toolbar.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'btnAdd
        '
        Me.btnAdd.ImageIndex = 1
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Text = "Add"
        Me.btnAdd.ToolTipText = "Add"
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.ImageIndex = 2
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.ToolTipText = "Edit"
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.ImageIndex = 3
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.ToolTipText = "Delete"
        '
        'btnSep1
        '
        Me.btnSep1.Name = "btnSep1"
        Me.btnSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnRefresh
        '
        Me.btnRefresh.ImageIndex = 0
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.ToolTipText = "Refresh"
        '
        'btnSep2
        '
        Me.btnSep2.Name = "btnSep2"
        Me.btnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnBrowseFor
        '
        Me.btnBrowseFor.DropDownMenu = Me.ctxt1
        Me.btnBrowseFor.ImageIndex = 9
        Me.btnBrowseFor.Name = "btnBrowseFor"
        Me.btnBrowseFor.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.btnBrowseFor.Text = "Browse for..."
        '
        'frmObjectBrowser
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(771, 535)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.toolbar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmObjectBrowser"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Object Browser"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlError.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
