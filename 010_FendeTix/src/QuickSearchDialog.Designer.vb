Partial Class QuickSearchDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuickSearchDialog))
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.rightSandDock = New TD.SandDock.DockContainer
        Me.tbPolicyInheritance = New TD.SandDock.DockControl
        Me.pnlCommandText = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbGroupPolicy = New TD.SandDock.DockControl
        Me.lblSearch = New System.Windows.Forms.Label
        Me.imgWorkOrderLow = New System.Windows.Forms.PictureBox
        Me.btnLink = New System.Windows.Forms.Button
        Me.imgWorkOrderHigh = New System.Windows.Forms.PictureBox
        Me.imgAsset = New System.Windows.Forms.PictureBox
        Me.imgCompany = New System.Windows.Forms.PictureBox
        Me.btnOpen = New System.Windows.Forms.Button
        Me.imgArticle = New System.Windows.Forms.PictureBox
        Me.txtFindCriteria = New System.Windows.Forms.TextBox
        Me.imgWorkOrderMedium = New System.Windows.Forms.PictureBox
        Me.lstFindType = New System.Windows.Forms.ComboBox
        Me.imgUser = New System.Windows.Forms.PictureBox
        Me.lblType = New System.Windows.Forms.Label
        Me.pnlSearchStatus = New FendeTix.DraderelPanel
        Me.lblSearchStatus = New System.Windows.Forms.Label
        Me.DraderelProgress1 = New FendeTix.DraderelProgress
        Me.btnFind = New FendeTix.DraderelButton
        Me.lstSearchResults = New FendeTix.MagnoListBox
        Me.DraderelPanel4 = New FendeTix.DraderelPanel
        Me.btnClose = New System.Windows.Forms.Button
        Me.DraderelPanel5 = New FendeTix.DraderelPanel
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DraderelPanel6 = New FendeTix.DraderelPanel
        Me.ImageContainerDranoTro = New FendeTix.ImageContainerDranoTro(Me.components)
        Me.DraderelRenderer1 = New FendeTix.MagnoRenderer(Me.components)
        Me.DraderelPanel1.SuspendLayout()
        Me.rightSandDock.SuspendLayout()
        Me.tbPolicyInheritance.SuspendLayout()
        Me.tbGroupPolicy.SuspendLayout()
        CType(Me.imgWorkOrderLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWorkOrderHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAsset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArticle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWorkOrderMedium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSearchStatus.SuspendLayout()
        Me.DraderelPanel4.SuspendLayout()
        Me.DraderelPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(15, 82)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Search results"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(400, 16)
        Me.CtrlTextSeparator1.TabIndex = 6
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.rightSandDock)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 55)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelBottom = False
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.DraderelPanel1.PanelEnableGlass = False
        Me.DraderelPanel1.PanelEnableGlassFull = False
        Me.DraderelPanel1.PanelEnableShadow = False
        Me.DraderelPanel1.PanelRedrawLabels = False
        Me.DraderelPanel1.PanelTop = Nothing
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(539, 392)
        Me.DraderelPanel1.TabIndex = 7
        '
        'rightSandDock
        '
        Me.rightSandDock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rightSandDock.Controls.Add(Me.tbPolicyInheritance)
        Me.rightSandDock.Controls.Add(Me.tbGroupPolicy)
        Me.rightSandDock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rightSandDock.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(515, 371, New TD.SandDock.DockControl() {Me.tbGroupPolicy, Me.tbPolicyInheritance}, Me.tbGroupPolicy)})
        Me.rightSandDock.Location = New System.Drawing.Point(12, 6)
        Me.rightSandDock.Manager = Nothing
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Renderer = New FendeTix.MagnoRenderer.CustomRenderer
        Me.rightSandDock.Sizable = False
        Me.rightSandDock.Size = New System.Drawing.Size(515, 371)
        Me.rightSandDock.TabIndex = 919
        '
        'tbPolicyInheritance
        '
        Me.tbPolicyInheritance.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tbPolicyInheritance.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.tbPolicyInheritance.Closable = False
        Me.tbPolicyInheritance.Collapsible = False
        Me.tbPolicyInheritance.Controls.Add(Me.pnlCommandText)
        Me.tbPolicyInheritance.Controls.Add(Me.Label1)
        Me.tbPolicyInheritance.Guid = New System.Guid("f8b7263f-eccb-458f-bb70-45957f347a55")
        Me.tbPolicyInheritance.Location = New System.Drawing.Point(0, 25)
        Me.tbPolicyInheritance.Name = "tbPolicyInheritance"
        Me.tbPolicyInheritance.Size = New System.Drawing.Size(515, 323)
        Me.tbPolicyInheritance.TabImage = CType(resources.GetObject("tbPolicyInheritance.TabImage"), System.Drawing.Image)
        Me.tbPolicyInheritance.TabIndex = 4
        Me.tbPolicyInheritance.Text = "Field Variables"
        '
        'pnlCommandText
        '
        Me.pnlCommandText.AutoScroll = True
        Me.pnlCommandText.Location = New System.Drawing.Point(10, 54)
        Me.pnlCommandText.Name = "pnlCommandText"
        Me.pnlCommandText.Size = New System.Drawing.Size(482, 254)
        Me.pnlCommandText.TabIndex = 112
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(482, 41)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "When working with Data Access Policies, you may use a variable to represent data " & _
            "about the logged in user.  For example, to filter data by a user's company, use " & _
            "the [User_Company] command below."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbGroupPolicy
        '
        Me.tbGroupPolicy.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.tbGroupPolicy.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.tbGroupPolicy.Closable = False
        Me.tbGroupPolicy.Collapsible = False
        Me.tbGroupPolicy.Controls.Add(Me.lblSearch)
        Me.tbGroupPolicy.Controls.Add(Me.imgWorkOrderLow)
        Me.tbGroupPolicy.Controls.Add(Me.btnLink)
        Me.tbGroupPolicy.Controls.Add(Me.imgWorkOrderHigh)
        Me.tbGroupPolicy.Controls.Add(Me.CtrlTextSeparator1)
        Me.tbGroupPolicy.Controls.Add(Me.imgAsset)
        Me.tbGroupPolicy.Controls.Add(Me.imgCompany)
        Me.tbGroupPolicy.Controls.Add(Me.btnOpen)
        Me.tbGroupPolicy.Controls.Add(Me.imgArticle)
        Me.tbGroupPolicy.Controls.Add(Me.txtFindCriteria)
        Me.tbGroupPolicy.Controls.Add(Me.imgWorkOrderMedium)
        Me.tbGroupPolicy.Controls.Add(Me.lstFindType)
        Me.tbGroupPolicy.Controls.Add(Me.imgUser)
        Me.tbGroupPolicy.Controls.Add(Me.lblType)
        Me.tbGroupPolicy.Controls.Add(Me.pnlSearchStatus)
        Me.tbGroupPolicy.Controls.Add(Me.btnFind)
        Me.tbGroupPolicy.Controls.Add(Me.lstSearchResults)
        Me.tbGroupPolicy.Guid = New System.Guid("35f4260a-f834-44b0-ab06-6d52f73ffbb3")
        Me.tbGroupPolicy.Location = New System.Drawing.Point(0, 25)
        Me.tbGroupPolicy.Name = "tbGroupPolicy"
        Me.tbGroupPolicy.Size = New System.Drawing.Size(515, 323)
        Me.tbGroupPolicy.TabImage = CType(resources.GetObject("tbGroupPolicy.TabImage"), System.Drawing.Image)
        Me.tbGroupPolicy.TabIndex = 5
        Me.tbGroupPolicy.Text = "Find"
        '
        'lblSearch
        '
        Me.lblSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSearch.Location = New System.Drawing.Point(15, 15)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(67, 15)
        Me.lblSearch.TabIndex = 11
        Me.lblSearch.Text = "S&earch for:"
        '
        'imgWorkOrderLow
        '
        Me.imgWorkOrderLow.Image = CType(resources.GetObject("imgWorkOrderLow.Image"), System.Drawing.Image)
        Me.imgWorkOrderLow.Location = New System.Drawing.Point(386, 201)
        Me.imgWorkOrderLow.Name = "imgWorkOrderLow"
        Me.imgWorkOrderLow.Size = New System.Drawing.Size(16, 16)
        Me.imgWorkOrderLow.TabIndex = 23
        Me.imgWorkOrderLow.TabStop = False
        Me.imgWorkOrderLow.Visible = False
        '
        'btnLink
        '
        Me.btnLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLink.Enabled = False
        Me.btnLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLink.Location = New System.Drawing.Point(424, 114)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(75, 23)
        Me.btnLink.TabIndex = 10
        Me.btnLink.Text = "&Link"
        '
        'imgWorkOrderHigh
        '
        Me.imgWorkOrderHigh.Image = CType(resources.GetObject("imgWorkOrderHigh.Image"), System.Drawing.Image)
        Me.imgWorkOrderHigh.Location = New System.Drawing.Point(368, 200)
        Me.imgWorkOrderHigh.Name = "imgWorkOrderHigh"
        Me.imgWorkOrderHigh.Size = New System.Drawing.Size(16, 16)
        Me.imgWorkOrderHigh.TabIndex = 22
        Me.imgWorkOrderHigh.TabStop = False
        Me.imgWorkOrderHigh.Visible = False
        '
        'imgAsset
        '
        Me.imgAsset.Image = CType(resources.GetObject("imgAsset.Image"), System.Drawing.Image)
        Me.imgAsset.Location = New System.Drawing.Point(349, 264)
        Me.imgAsset.Name = "imgAsset"
        Me.imgAsset.Size = New System.Drawing.Size(16, 16)
        Me.imgAsset.TabIndex = 21
        Me.imgAsset.TabStop = False
        Me.imgAsset.Visible = False
        '
        'imgCompany
        '
        Me.imgCompany.Image = CType(resources.GetObject("imgCompany.Image"), System.Drawing.Image)
        Me.imgCompany.Location = New System.Drawing.Point(349, 241)
        Me.imgCompany.Name = "imgCompany"
        Me.imgCompany.Size = New System.Drawing.Size(16, 16)
        Me.imgCompany.TabIndex = 20
        Me.imgCompany.TabStop = False
        Me.imgCompany.Visible = False
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpen.Enabled = False
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpen.Location = New System.Drawing.Point(424, 144)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 23)
        Me.btnOpen.TabIndex = 9
        Me.btnOpen.Text = "&View"
        '
        'imgArticle
        '
        Me.imgArticle.Image = CType(resources.GetObject("imgArticle.Image"), System.Drawing.Image)
        Me.imgArticle.Location = New System.Drawing.Point(349, 223)
        Me.imgArticle.Name = "imgArticle"
        Me.imgArticle.Size = New System.Drawing.Size(16, 16)
        Me.imgArticle.TabIndex = 19
        Me.imgArticle.TabStop = False
        Me.imgArticle.Visible = False
        '
        'txtFindCriteria
        '
        Me.txtFindCriteria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFindCriteria.Location = New System.Drawing.Point(97, 12)
        Me.txtFindCriteria.Name = "txtFindCriteria"
        Me.txtFindCriteria.Size = New System.Drawing.Size(309, 21)
        Me.txtFindCriteria.TabIndex = 12
        '
        'imgWorkOrderMedium
        '
        Me.imgWorkOrderMedium.Image = CType(resources.GetObject("imgWorkOrderMedium.Image"), System.Drawing.Image)
        Me.imgWorkOrderMedium.Location = New System.Drawing.Point(349, 199)
        Me.imgWorkOrderMedium.Name = "imgWorkOrderMedium"
        Me.imgWorkOrderMedium.Size = New System.Drawing.Size(16, 16)
        Me.imgWorkOrderMedium.TabIndex = 18
        Me.imgWorkOrderMedium.TabStop = False
        Me.imgWorkOrderMedium.Visible = False
        '
        'lstFindType
        '
        Me.lstFindType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFindType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFindType.Items.AddRange(New Object() {"Work orders", "Users", "Companies", "Knowledge base articles", "Assets", "Any"})
        Me.lstFindType.Location = New System.Drawing.Point(97, 42)
        Me.lstFindType.Name = "lstFindType"
        Me.lstFindType.Size = New System.Drawing.Size(309, 21)
        Me.lstFindType.TabIndex = 14
        '
        'imgUser
        '
        Me.imgUser.Image = CType(resources.GetObject("imgUser.Image"), System.Drawing.Image)
        Me.imgUser.Location = New System.Drawing.Point(349, 177)
        Me.imgUser.Name = "imgUser"
        Me.imgUser.Size = New System.Drawing.Size(16, 16)
        Me.imgUser.TabIndex = 17
        Me.imgUser.TabStop = False
        Me.imgUser.Visible = False
        '
        'lblType
        '
        Me.lblType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblType.Location = New System.Drawing.Point(15, 45)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(67, 15)
        Me.lblType.TabIndex = 13
        Me.lblType.Text = "&Type:"
        '
        'pnlSearchStatus
        '
        Me.pnlSearchStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearchStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlSearchStatus.Controls.Add(Me.lblSearchStatus)
        Me.pnlSearchStatus.Controls.Add(Me.DraderelProgress1)
        Me.pnlSearchStatus.Location = New System.Drawing.Point(21, 115)
        Me.pnlSearchStatus.Name = "pnlSearchStatus"
        Me.pnlSearchStatus.PanelBottom = False
        Me.pnlSearchStatus.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlSearchStatus.PanelEnableGlass = False
        Me.pnlSearchStatus.PanelEnableGlassFull = False
        Me.pnlSearchStatus.PanelEnableShadow = False
        Me.pnlSearchStatus.PanelRedrawLabels = False
        Me.pnlSearchStatus.PanelTop = Nothing
        Me.pnlSearchStatus.PanelUseGradient = False
        Me.pnlSearchStatus.Size = New System.Drawing.Size(385, 183)
        Me.pnlSearchStatus.TabIndex = 16
        Me.pnlSearchStatus.Visible = False
        '
        'lblSearchStatus
        '
        Me.lblSearchStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSearchStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSearchStatus.Location = New System.Drawing.Point(89, 74)
        Me.lblSearchStatus.Name = "lblSearchStatus"
        Me.lblSearchStatus.Size = New System.Drawing.Size(206, 15)
        Me.lblSearchStatus.TabIndex = 14
        Me.lblSearchStatus.Text = "Searching..."
        '
        'DraderelProgress1
        '
        Me.DraderelProgress1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgress1.Animated = True
        Me.DraderelProgress1.Location = New System.Drawing.Point(90, 93)
        Me.DraderelProgress1.Name = "DraderelProgress1"
        Me.DraderelProgress1.Size = New System.Drawing.Size(206, 15)
        Me.DraderelProgress1.TabIndex = 13
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFind.ButtonImage = CType(resources.GetObject("btnFind.ButtonImage"), System.Drawing.Image)
        Me.btnFind.DropDown = False
        Me.btnFind.DropDownContextMenu = Nothing
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFind.Location = New System.Drawing.Point(424, 12)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(75, 51)
        Me.btnFind.TabIndex = 15
        Me.btnFind.Text = "&Find"
        '
        'lstSearchResults
        '
        Me.lstSearchResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSearchResults.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstSearchResults.Image = CType(resources.GetObject("lstSearchResults.Image"), System.Drawing.Image)
        Me.lstSearchResults.ListBoxType = FendeTix.DraderelListBoxType.GroupBy
        Me.lstSearchResults.Location = New System.Drawing.Point(18, 114)
        Me.lstSearchResults.Name = "lstSearchResults"
        Me.lstSearchResults.Size = New System.Drawing.Size(391, 186)
        Me.lstSearchResults.TabIndex = 8
        Me.lstSearchResults.UseRendering = False
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel4.Controls.Add(Me.btnClose)
        Me.DraderelPanel4.Controls.Add(Me.DraderelPanel5)
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 447)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelBottom = False
        Me.DraderelPanel4.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.DraderelPanel4.PanelEnableGlass = False
        Me.DraderelPanel4.PanelEnableGlassFull = False
        Me.DraderelPanel4.PanelEnableShadow = False
        Me.DraderelPanel4.PanelRedrawLabels = False
        Me.DraderelPanel4.PanelTop = Nothing
        Me.DraderelPanel4.PanelUseGradient = False
        Me.DraderelPanel4.Size = New System.Drawing.Size(539, 47)
        Me.DraderelPanel4.TabIndex = 9
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(445, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Close"
        '
        'DraderelPanel5
        '
        Me.DraderelPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.DraderelPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel5.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel5.Name = "DraderelPanel5"
        Me.DraderelPanel5.PanelBottom = False
        Me.DraderelPanel5.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel5.PanelEnableGlass = False
        Me.DraderelPanel5.PanelEnableGlassFull = False
        Me.DraderelPanel5.PanelEnableShadow = False
        Me.DraderelPanel5.PanelRedrawLabels = False
        Me.DraderelPanel5.PanelTop = Nothing
        Me.DraderelPanel5.PanelUseGradient = False
        Me.DraderelPanel5.Size = New System.Drawing.Size(539, 1)
        Me.DraderelPanel5.TabIndex = 1
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel2.Controls.Add(Me.lblStatus)
        Me.DraderelPanel2.Controls.Add(Me.lblTitle)
        Me.DraderelPanel2.Controls.Add(Me.PictureBox1)
        Me.DraderelPanel2.Controls.Add(Me.DraderelPanel6)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelBottom = False
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.TopPanel
        Me.DraderelPanel2.PanelEnableGlass = True
        Me.DraderelPanel2.PanelEnableGlassFull = False
        Me.DraderelPanel2.PanelEnableShadow = False
        Me.DraderelPanel2.PanelRedrawLabels = True
        Me.DraderelPanel2.PanelTop = Nothing
        Me.DraderelPanel2.PanelUseGradient = False
        Me.DraderelPanel2.Size = New System.Drawing.Size(539, 55)
        Me.DraderelPanel2.TabIndex = 10
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(53, 31)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(438, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Quickly find work orders, users, companies, articles or assets..."
        '
        'lblTitle
        '
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(53, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(389, 15)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Quick Find"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'DraderelPanel6
        '
        Me.DraderelPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.DraderelPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel6.Location = New System.Drawing.Point(0, 54)
        Me.DraderelPanel6.Name = "DraderelPanel6"
        Me.DraderelPanel6.PanelBottom = False
        Me.DraderelPanel6.PanelColorMode = FendeTix.TheDraderelPanelColor.DarkBorder2
        Me.DraderelPanel6.PanelEnableGlass = False
        Me.DraderelPanel6.PanelEnableGlassFull = False
        Me.DraderelPanel6.PanelEnableShadow = False
        Me.DraderelPanel6.PanelRedrawLabels = False
        Me.DraderelPanel6.PanelTop = Nothing
        Me.DraderelPanel6.PanelUseGradient = False
        Me.DraderelPanel6.Size = New System.Drawing.Size(539, 1)
        Me.DraderelPanel6.TabIndex = 0
        '
        'DraderelRenderer1
        '
        Me.DraderelRenderer1.CurrentDockContainer = Me.rightSandDock
        Me.DraderelRenderer1.CurrentRenderer = New FendeTix.MagnoRenderer.CustomRenderer
        '
        'QuickSearchDialog
        '
        Me.AcceptButton = Me.btnFind
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(539, 494)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Controls.Add(Me.DraderelPanel4)
        Me.Controls.Add(Me.DraderelPanel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "QuickSearchDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Quick Find"
        Me.DraderelPanel1.ResumeLayout(False)
        Me.rightSandDock.ResumeLayout(False)
        Me.tbPolicyInheritance.ResumeLayout(False)
        Me.tbGroupPolicy.ResumeLayout(False)
        Me.tbGroupPolicy.PerformLayout()
        CType(Me.imgWorkOrderLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWorkOrderHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAsset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgArticle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWorkOrderMedium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSearchStatus.ResumeLayout(False)
        Me.DraderelPanel4.ResumeLayout(False)
        Me.DraderelPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents DraderelPanel4 As DraderelPanel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents DraderelPanel5 As DraderelPanel
    Friend WithEvents DraderelPanel2 As DraderelPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DraderelPanel6 As DraderelPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnFind As DraderelButton
    Friend WithEvents lstFindType As System.Windows.Forms.ComboBox
    Friend WithEvents btnLink As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents lstSearchResults As MagnoListBox
    Friend WithEvents txtFindCriteria As System.Windows.Forms.TextBox
    Friend WithEvents pnlSearchStatus As DraderelPanel
    Friend WithEvents lblSearchStatus As System.Windows.Forms.Label
    Friend WithEvents DraderelProgress1 As DraderelProgress
    Friend WithEvents imgUser As System.Windows.Forms.PictureBox
    Friend WithEvents imgWorkOrderMedium As System.Windows.Forms.PictureBox
    Friend WithEvents imgArticle As System.Windows.Forms.PictureBox
    Friend WithEvents imgCompany As System.Windows.Forms.PictureBox
    Friend WithEvents imgAsset As System.Windows.Forms.PictureBox
    Friend WithEvents imgWorkOrderLow As System.Windows.Forms.PictureBox
    Friend WithEvents imgWorkOrderHigh As System.Windows.Forms.PictureBox
    Friend WithEvents ImageContainerDranoTro As FendeTix.ImageContainerDranoTro
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents tbPolicyInheritance As TD.SandDock.DockControl
    Friend WithEvents tbGroupPolicy As TD.SandDock.DockControl
    Friend WithEvents pnlCommandText As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DraderelRenderer1 As FendeTix.MagnoRenderer
    Friend WithEvents lblSearch As System.Windows.Forms.Label
End Class
