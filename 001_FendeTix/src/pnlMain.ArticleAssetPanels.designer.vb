Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pnlMain))
        Me.lblKBPrint.TabIndex = 248
        Me.lblKBDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKBDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblKBDelete, "")
        Me.lblKBDelete.LinkImage = CType(resources.GetObject("lblKBDelete.LinkImage"), System.Drawing.Image)
        Me.lblKBDelete.LinkText = "Delete Selected Article(s)"
        Me.lblKBDelete.Location = New System.Drawing.Point(2, 60)
        Me.lblKBDelete.Name = "lblKBDelete"
        Me.lblKBDelete.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblKBDelete.Size = New System.Drawing.Size(201, 28)
        Me.lblKBDelete.TabIndex = 247
        '
        'lblKBEdit
        '
        Me.lblKBEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKBEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblKBEdit, "")
        Me.lblKBEdit.LinkImage = CType(resources.GetObject("lblKBEdit.LinkImage"), System.Drawing.Image)
        Me.lblKBEdit.LinkText = "View Selected Article(s)"
        Me.lblKBEdit.Location = New System.Drawing.Point(2, 32)
        Me.lblKBEdit.Name = "lblKBEdit"
        Me.lblKBEdit.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblKBEdit.Size = New System.Drawing.Size(201, 28)
        Me.lblKBEdit.TabIndex = 246
        '
        'lblKbArticleAdd
        '
        Me.lblKbArticleAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKbArticleAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblKbArticleAdd, "")
        Me.lblKbArticleAdd.LinkImage = CType(resources.GetObject("lblKbArticleAdd.LinkImage"), System.Drawing.Image)
        Me.lblKbArticleAdd.LinkText = "Create New Article"
        Me.lblKbArticleAdd.Location = New System.Drawing.Point(2, 4)
        Me.lblKbArticleAdd.Name = "lblKbArticleAdd"
        Me.lblKbArticleAdd.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblKbArticleAdd.Size = New System.Drawing.Size(201, 28)
        Me.lblKbArticleAdd.TabIndex = 244
        '
        'CtrlPanelHeader4
        '
        Me.CtrlPanelHeader4.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader4.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader4, "")
        Me.CtrlPanelHeader4.Inverted = False
        Me.CtrlPanelHeader4.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader4.Name = "CtrlPanelHeader4"
        Me.CtrlPanelHeader4.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader4.ShowCloseBox = False
        Me.CtrlPanelHeader4.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader4.TabIndex = 1
        Me.CtrlPanelHeader4.Title = "Knowledge Base Tasks"
        '
        'pnlManagement_Articles
        '
        Me.pnlManagement_Articles.AutoScroll = True
        Me.pnlManagement_Articles.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_Articles.Controls.Add(Me.DranoTroPanel6)
        Me.pnlManagement_Articles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_Articles, "")
        Me.pnlManagement_Articles.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Articles.Name = "pnlManagement_Articles"
        Me.pnlManagement_Articles.PanelBottom = False
        Me.pnlManagement_Articles.PanelColorMode = TheMagnoPanelColor.Panel_Band
        Me.pnlManagement_Articles.PanelEnableGlass = False
        Me.pnlManagement_Articles.PanelEnableGlassFull = False
        Me.pnlManagement_Articles.PanelEnableShadow = False
        Me.pnlManagement_Articles.PanelRedrawLabels = False
        Me.pnlManagement_Articles.PanelTop = Nothing
        Me.pnlManagement_Articles.PanelUseGradient = True
        Me.pnlManagement_Articles.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_Articles.TabIndex = 355
        '
        'DranoTroPanel6
        '
        Me.DranoTroPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel6.AutoPaintBorder = True
        Me.DranoTroPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel6.Controls.Add(Me.Panel5)
        Me.DranoTroPanel6.Controls.Add(Me.CtrlPanelHeader6)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel6, "")
        Me.DranoTroPanel6.Location = New System.Drawing.Point(8, 10)
        Me.DranoTroPanel6.MinimizationMode = TheMinimizationMode.PanelResize
        Me.DranoTroPanel6.Name = "DranoTroPanel6"
        Me.DranoTroPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel6.PanelUseGradient = True
        Me.DranoTroPanel6.Size = New System.Drawing.Size(199, 152)
        Me.DranoTroPanel6.TabIndex = 65
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel5.Controls.Add(Me.txtArticlePublisher)
        Me.Panel5.Controls.Add(Me.txtArticleDatePublished)
        Me.Panel5.Controls.Add(Me.btnGetArticlePublishers)
        Me.Panel5.Controls.Add(Me.CtrlTextSeparator3)
        Me.Panel5.Controls.Add(Me.CtrlTextSeparator5)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel5, "")
        Me.Panel5.Location = New System.Drawing.Point(1, 32)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.PanelBottom = False
        Me.Panel5.PanelColorMode = TheMagnoPanelColor.FullWhite
        Me.Panel5.PanelEnableGlass = False
        Me.Panel5.PanelEnableGlassFull = False
        Me.Panel5.PanelEnableShadow = False
        Me.Panel5.PanelRedrawLabels = False
        Me.Panel5.PanelTop = Nothing
        Me.Panel5.PanelUseGradient = False
        Me.Panel5.Size = New System.Drawing.Size(197, 119)
        Me.Panel5.TabIndex = 0
        '
        'txtArticlePublisher
        '
        Me.txtArticlePublisher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtArticlePublisher, "Knowledge_Base_PublishedBy")
        Me.txtArticlePublisher.ItemAllowAdd = True
        Me.txtArticlePublisher.ItemAllowEdit = False
        Me.txtArticlePublisher.ItemDelete = True
        Me.txtArticlePublisher.ItemEnableScrolling = False
        Me.txtArticlePublisher.ItemImage = CType(resources.GetObject("txtArticlePublisher.ItemImage"), System.Drawing.Image)
        Me.txtArticlePublisher.ItemMaximum = 1
        Me.txtArticlePublisher.Location = New System.Drawing.Point(13, 30)
        Me.txtArticlePublisher.Name = "txtArticlePublisher"
        Me.txtArticlePublisher.Size = New System.Drawing.Size(147, 22)
        Me.txtArticlePublisher.TabIndex = 300
        '
        'txtArticleDatePublished
        '
        Me.txtArticleDatePublished.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtArticleDatePublished, "Knowledge_Base_PublishDate")
        Me.txtArticleDatePublished.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtArticleDatePublished.Location = New System.Drawing.Point(13, 86)
        Me.txtArticleDatePublished.Name = "txtArticleDatePublished"
        Me.txtArticleDatePublished.Size = New System.Drawing.Size(174, 20)
        Me.txtArticleDatePublished.TabIndex = 302
        '
        'btnGetArticlePublishers
        '
        Me.btnGetArticlePublishers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetArticlePublishers.ButtonImage = CType(resources.GetObject("btnGetArticlePublishers.ButtonImage"), System.Drawing.Image)
        Me.btnGetArticlePublishers.DropDown = False
        Me.btnGetArticlePublishers.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnGetArticlePublishers, "Knowledge_Base_PublishedBy")
        Me.btnGetArticlePublishers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetArticlePublishers.Location = New System.Drawing.Point(164, 31)
        Me.btnGetArticlePublishers.Name = "btnGetArticlePublishers"
        Me.btnGetArticlePublishers.Size = New System.Drawing.Size(23, 21)
        Me.btnGetArticlePublishers.TabIndex = 301
        Me.btnGetArticlePublishers.Text = "..."
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlTextSeparator3, "")
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(10, 60)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Date Published"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(183, 16)
        Me.CtrlTextSeparator3.TabIndex = 274
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlTextSeparator5, "")
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(10, 7)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.SeparatorText = "Published By"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(183, 16)
        Me.CtrlTextSeparator5.TabIndex = 273
        '
        'CtrlPanelHeader6
        '
        Me.CtrlPanelHeader6.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader6.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader6, "")
        Me.CtrlPanelHeader6.Inverted = False
        Me.CtrlPanelHeader6.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader6.Name = "CtrlPanelHeader6"
        Me.CtrlPanelHeader6.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader6.ShowCloseBox = False
        Me.CtrlPanelHeader6.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader6.TabIndex = 1
        Me.CtrlPanelHeader6.Title = "Article Publisher"
        '
        'pnlManagement_Assets
        '
        Me.pnlManagement_Assets.AutoScroll = True
        Me.pnlManagement_Assets.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_Assets.Controls.Add(Me.DranoTroPanel19)
        Me.pnlManagement_Assets.Controls.Add(Me.DranoTroPanel14)
        Me.pnlManagement_Assets.Controls.Add(Me.DranoTroPanel10)
        Me.pnlManagement_Assets.Controls.Add(Me.DranoTroPanel11)
        Me.pnlManagement_Assets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_Assets, "")
        Me.pnlManagement_Assets.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Assets.Name = "pnlManagement_Assets"
        Me.pnlManagement_Assets.PanelBottom = False
        Me.pnlManagement_Assets.PanelColorMode = TheMagnoPanelColor.Panel_Band
        Me.pnlManagement_Assets.PanelEnableGlass = False
        Me.pnlManagement_Assets.PanelEnableGlassFull = False
        Me.pnlManagement_Assets.PanelEnableShadow = False
        Me.pnlManagement_Assets.PanelRedrawLabels = False
        Me.pnlManagement_Assets.PanelTop = Nothing
        Me.pnlManagement_Assets.PanelUseGradient = True
        Me.pnlManagement_Assets.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_Assets.TabIndex = 356
        '
        'DranoTroPanel19
        '
        Me.DranoTroPanel19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel19.AutoPaintBorder = True
        Me.DranoTroPanel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel19.Controls.Add(Me.MagnoPanel2)
        Me.DranoTroPanel19.Controls.Add(Me.CtrlPanelHeader17)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel19, "")
        Me.DranoTroPanel19.Location = New System.Drawing.Point(8, 373)
        Me.DranoTroPanel19.MinimizationMode = TheMinimizationMode.PanelResize
        Me.DranoTroPanel19.Name = "DranoTroPanel19"
        Me.DranoTroPanel19.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel19.PanelUseGradient = True
        Me.DranoTroPanel19.Size = New System.Drawing.Size(199, 198)
        Me.DranoTroPanel19.TabIndex = 342
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.lblSearchAssets)
        Me.MagnoPanel2.Controls.Add(Me.CtrlSeparator4)
        Me.MagnoPanel2.Controls.Add(Me.lblGoKnowledgeBaseAssets)
        Me.MagnoPanel2.Controls.Add(Me.lblGoCompaniesAssets)
        Me.MagnoPanel2.Controls.Add(Me.lblGoUsersAssets)
        Me.MagnoPanel2.Controls.Add(Me.lblGoWorkOrdersAssets)
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel2, "")
        Me.MagnoPanel2.Location = New System.Drawing.Point(1, 32)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelBottom = False
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor.FullWhite
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelEnableGlassFull = False
        Me.MagnoPanel2.PanelEnableShadow = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelTop = Nothing
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(197, 165)
        Me.MagnoPanel2.TabIndex = 0
        '
        'lblSearchAssets
        '
        Me.lblSearchAssets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearchAssets.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblSearchAssets, "")
        Me.lblSearchAssets.LinkImage = CType(resources.GetObject("lblSearchAssets.LinkImage"), System.Drawing.Image)
        Me.lblSearchAssets.LinkText = "Search Assets..."
        Me.lblSearchAssets.Location = New System.Drawing.Point(2, 129)
        Me.lblSearchAssets.Name = "lblSearchAssets"
        Me.lblSearchAssets.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblSearchAssets.Size = New System.Drawing.Size(201, 28)
        Me.lblSearchAssets.TabIndex = 253
        '
        'CtrlSeparator4
        '
        Me.CtrlSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator4.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator4, "")
        Me.CtrlSeparator4.Location = New System.Drawing.Point(8, 115)
        Me.CtrlSeparator4.Name = "CtrlSeparator4"
        Me.CtrlSeparator4.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator4.TabIndex = 252
        '
        'lblGoKnowledgeBaseAssets
        '
        Me.lblGoKnowledgeBaseAssets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoKnowledgeBaseAssets.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoKnowledgeBaseAssets, "")
        Me.lblGoKnowledgeBaseAssets.LinkImage = CType(resources.GetObject("lblGoKnowledgeBaseAssets.LinkImage"), System.Drawing.Image)
        Me.lblGoKnowledgeBaseAssets.LinkText = "Knowledge Base..."
        Me.lblGoKnowledgeBaseAssets.Location = New System.Drawing.Point(2, 88)
        Me.lblGoKnowledgeBaseAssets.Name = "lblGoKnowledgeBaseAssets"
        Me.lblGoKnowledgeBaseAssets.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoKnowledgeBaseAssets.Size = New System.Drawing.Size(201, 28)
        Me.lblGoKnowledgeBaseAssets.TabIndex = 251
        '
        'lblGoCompaniesAssets
        '
        Me.lblGoCompaniesAssets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoCompaniesAssets.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoCompaniesAssets, "")
        Me.lblGoCompaniesAssets.LinkImage = CType(resources.GetObject("lblGoCompaniesAssets.LinkImage"), System.Drawing.Image)
        Me.lblGoCompaniesAssets.LinkText = "Companies..."
        Me.lblGoCompaniesAssets.Location = New System.Drawing.Point(2, 60)
        Me.lblGoCompaniesAssets.Name = "lblGoCompaniesAssets"
        Me.lblGoCompaniesAssets.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoCompaniesAssets.Size = New System.Drawing.Size(201, 28)
        Me.lblGoCompaniesAssets.TabIndex = 250
        '
        'lblGoUsersAssets
        '
        Me.lblGoUsersAssets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoUsersAssets.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoUsersAssets, "")
        Me.lblGoUsersAssets.LinkImage = CType(resources.GetObject("lblGoUsersAssets.LinkImage"), System.Drawing.Image)
        Me.lblGoUsersAssets.LinkText = "Users..."
        Me.lblGoUsersAssets.Location = New System.Drawing.Point(2, 32)
        Me.lblGoUsersAssets.Name = "lblGoUsersAssets"
        Me.lblGoUsersAssets.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoUsersAssets.Size = New System.Drawing.Size(201, 28)
        Me.lblGoUsersAssets.TabIndex = 249
        '
        'lblGoWorkOrdersAssets
        '
        Me.lblGoWorkOrdersAssets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoWorkOrdersAssets.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoWorkOrdersAssets, "")
        Me.lblGoWorkOrdersAssets.LinkImage = CType(resources.GetObject("lblGoWorkOrdersAssets.LinkImage"), System.Drawing.Image)
        Me.lblGoWorkOrdersAssets.LinkText = "Work Orders..."
        Me.lblGoWorkOrdersAssets.Location = New System.Drawing.Point(2, 4)
        Me.lblGoWorkOrdersAssets.Name = "lblGoWorkOrdersAssets"
        Me.lblGoWorkOrdersAssets.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoWorkOrdersAssets.Size = New System.Drawing.Size(201, 28)
        Me.lblGoWorkOrdersAssets.TabIndex = 248
        '
        'CtrlPanelHeader17
        '
        Me.CtrlPanelHeader17.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader17.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader17, "")
        Me.CtrlPanelHeader17.Inverted = False
        Me.CtrlPanelHeader17.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader17.Name = "CtrlPanelHeader17"
        Me.CtrlPanelHeader17.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader17.ShowCloseBox = False
        Me.CtrlPanelHeader17.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader17.TabIndex = 1
        Me.CtrlPanelHeader17.Title = "Other Places"
        '
        'DranoTroPanel14
        '
        Me.DranoTroPanel14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel14.AutoPaintBorder = True
        Me.DranoTroPanel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel14.Controls.Add(Me.Panel10)
        Me.DranoTroPanel14.Controls.Add(Me.CtrlPanelHeader2)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel14, "")
        Me.DranoTroPanel14.Location = New System.Drawing.Point(8, 269)
        Me.DranoTroPanel14.MinimizationMode = TheMinimizationMode.PanelResize
        Me.DranoTroPanel14.Name = "DranoTroPanel14"
        Me.DranoTroPanel14.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel14.PanelUseGradient = True
        Me.DranoTroPanel14.Size = New System.Drawing.Size(199, 94)
        Me.DranoTroPanel14.TabIndex = 341
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel10.Controls.Add(Me.lblAssetTechSupport)
        Me.Panel10.Controls.Add(Me.PictureBox2)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel10, "")
        Me.Panel10.Location = New System.Drawing.Point(1, 32)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.PanelBottom = False
        Me.Panel10.PanelColorMode = TheMagnoPanelColor.FullWhite
        Me.Panel10.PanelEnableGlass = False
        Me.Panel10.PanelEnableGlassFull = False
        Me.Panel10.PanelEnableShadow = False
        Me.Panel10.PanelRedrawLabels = False
        Me.Panel10.PanelTop = Nothing
        Me.Panel10.PanelUseGradient = False
        Me.Panel10.Size = New System.Drawing.Size(197, 61)
        Me.Panel10.TabIndex = 0
        '
        'lblAssetTechSupport
        '
        Me.lblAssetTechSupport.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblAssetTechSupport, "")
        Me.lblAssetTechSupport.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblAssetTechSupport.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssetTechSupport.LinkText = "Questions, comments, technical support, or feedback..."
        Me.lblAssetTechSupport.Location = New System.Drawing.Point(30, 2)
        Me.lblAssetTechSupport.Name = "lblAssetTechSupport"
        Me.lblAssetTechSupport.Size = New System.Drawing.Size(147, 57)
        Me.lblAssetTechSupport.TabIndex = 1
        '
        'PictureBox2
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.PictureBox2, "")
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(11, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'CtrlPanelHeader2
        '
        Me.CtrlPanelHeader2.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader2, "")
        Me.CtrlPanelHeader2.Inverted = False
        Me.CtrlPanelHeader2.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader2.Name = "CtrlPanelHeader2"
        Me.CtrlPanelHeader2.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader2.ShowCloseBox = False
        Me.CtrlPanelHeader2.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader2.TabIndex = 1
        Me.CtrlPanelHeader2.Title = "Technical Support"
        '
        'DranoTroPanel10
        '
        Me.DranoTroPanel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel10.AutoPaintBorder = True
        Me.DranoTroPanel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel10.Controls.Add(Me.Panel7)
        Me.DranoTroPanel10.Controls.Add(Me.CtrlPanelHeader10)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel10, "")
        Me.DranoTroPanel10.Location = New System.Drawing.Point(8, 188)
        Me.DranoTroPanel10.MinimizationMode = TheMinimizationMode.PanelResize
        Me.DranoTroPanel10.Name = "DranoTroPanel10"
        Me.DranoTroPanel10.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel10.PanelUseGradient = True
        Me.DranoTroPanel10.Size = New System.Drawing.Size(199, 71)
        Me.DranoTroPanel10.TabIndex = 339
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel7.Controls.Add(Me.lblAssetConfigProducts)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel7, "")
        Me.Panel7.Location = New System.Drawing.Point(1, 32)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.PanelBottom = False
        Me.Panel7.PanelColorMode = TheMagnoPanelColor.FullWhite
        Me.Panel7.PanelEnableGlass = False
        Me.Panel7.PanelEnableGlassFull = False
        Me.Panel7.PanelEnableShadow = False
        Me.Panel7.PanelRedrawLabels = False
        Me.Panel7.PanelTop = Nothing
        Me.Panel7.PanelUseGradient = False
        Me.Panel7.Size = New System.Drawing.Size(197, 38)
        Me.Panel7.TabIndex = 0
        '
        'lblAssetConfigProducts
        '
        Me.lblAssetConfigProducts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAssetConfigProducts.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblAssetConfigProducts, "")
        Me.lblAssetConfigProducts.LinkImage = CType(resources.GetObject("lblAssetConfigProducts.LinkImage"), System.Drawing.Image)
        Me.lblAssetConfigProducts.LinkText = "Configure Asset Products"
        Me.lblAssetConfigProducts.Location = New System.Drawing.Point(2, 4)
        Me.lblAssetConfigProducts.Name = "lblAssetConfigProducts"
        Me.lblAssetConfigProducts.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblAssetConfigProducts.Size = New System.Drawing.Size(201, 28)
        Me.lblAssetConfigProducts.TabIndex = 244
        '
        'CtrlPanelHeader10
        '
        Me.CtrlPanelHeader10.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader10.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader10, "")
        Me.CtrlPanelHeader10.Inverted = False
        Me.CtrlPanelHeader10.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader10.Name = "CtrlPanelHeader10"
        Me.CtrlPanelHeader10.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader10.ShowCloseBox = False
        Me.CtrlPanelHeader10.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader10.TabIndex = 1
        Me.CtrlPanelHeader10.Title = "Configuration"
        '
        'DranoTroPanel11
        '
        Me.DranoTroPanel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel11.AutoPaintBorder = True
        Me.DranoTroPanel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel11.Controls.Add(Me.Panel8)
        Me.DranoTroPanel11.Controls.Add(Me.CtrlPanelHeader11)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel11, "")
        Me.DranoTroPanel11.Location = New System.Drawing.Point(8, 10)
        Me.DranoTroPanel11.MinimizationMode = TheMinimizationMode.PanelResize
        Me.DranoTroPanel11.Name = "DranoTroPanel11"
        Me.DranoTroPanel11.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel11.PanelUseGradient = True
        Me.DranoTroPanel11.Size = New System.Drawing.Size(199, 168)
        Me.DranoTroPanel11.TabIndex = 338
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel8.Controls.Add(Me.CtrlSeparator11)
        Me.Panel8.Controls.Add(Me.lblPrintAssets)
        Me.Panel8.Controls.Add(Me.lblAssetDelete)
        Me.Panel8.Controls.Add(Me.lblAssetViewSelected)
        Me.Panel8.Controls.Add(Me.lblAssetCreateNew)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel8, "")
        Me.Panel8.Location = New System.Drawing.Point(1, 32)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.PanelBottom = False
        Me.Panel8.PanelColorMode = TheMagnoPanelColor.FullWhite
        Me.Panel8.PanelEnableGlass = False
        Me.Panel8.PanelEnableGlassFull = False
        Me.Panel8.PanelEnableShadow = False
        Me.Panel8.PanelRedrawLabels = False
        Me.Panel8.PanelTop = Nothing
        Me.Panel8.PanelUseGradient = False
        Me.Panel8.Size = New System.Drawing.Size(197, 135)
        Me.Panel8.TabIndex = 0
        '
        'CtrlSeparator11
        '
        Me.CtrlSeparator11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator11.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator11, "")
        Me.CtrlSeparator11.Location = New System.Drawing.Point(8, 86)
        Me.CtrlSeparator11.Name = "CtrlSeparator11"
        Me.CtrlSeparator11.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator11.TabIndex = 249
        '
        'lblPrintAssets
        '
        Me.lblPrintAssets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrintAssets.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblPrintAssets, "")
        Me.lblPrintAssets.LinkImage = CType(resources.GetObject("lblPrintAssets.LinkImage"), System.Drawing.Image)
        Me.lblPrintAssets.LinkText = "Print a Report"
        Me.lblPrintAssets.Location = New System.Drawing.Point(2, 100)
        Me.lblPrintAssets.Name = "lblPrintAssets"
        Me.lblPrintAssets.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblPrintAssets.Size = New System.Drawing.Size(201, 28)
        Me.lblPrintAssets.TabIndex = 248
        '
        'lblAssetDelete
        '
        Me.lblAssetDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAssetDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblAssetDelete, "")
        Me.lblAssetDelete.LinkImage = CType(resources.GetObject("lblAssetDelete.LinkImage"), System.Drawing.Image)
        Me.lblAssetDelete.LinkText = "Delete Selected Asset(s)"
        Me.lblAssetDelete.Location = New System.Drawing.Point(2, 60)
        Me.lblAssetDelete.Name = "lblAssetDelete"
        Me.lblAssetDelete.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblAssetDelete.Size = New System.Drawing.Size(201, 28)
        Me.lblAssetDelete.TabIndex = 247
        '
        'lblAssetViewSelected
        '
        Me.lblAssetViewSelected.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAssetViewSelected.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblAssetViewSelected, "")
        Me.lblAssetViewSelected.LinkImage = CType(resources.GetObject("lblAssetViewSelected.LinkImage"), System.Drawing.Image)
        Me.lblAssetViewSelected.LinkText = "View Selected Asset(s)"
        Me.lblAssetViewSelected.Location = New System.Drawing.Point(2, 32)
        Me.lblAssetViewSelected.Name = "lblAssetViewSelected"
        Me.lblAssetViewSelected.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblAssetViewSelected.Size = New System.Drawing.Size(201, 28)
        Me.lblAssetViewSelected.TabIndex = 246
        '
        'lblAssetCreateNew
        '
        Me.lblAssetCreateNew.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAssetCreateNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblAssetCreateNew, "")
        Me.lblAssetCreateNew.LinkImage = CType(resources.GetObject("lblAssetCreateNew.LinkImage"), System.Drawing.Image)
        Me.lblAssetCreateNew.LinkText = "Create New Asset"
        Me.lblAssetCreateNew.Location = New System.Drawing.Point(2, 4)
        Me.lblAssetCreateNew.Name = "lblAssetCreateNew"
        Me.lblAssetCreateNew.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblAssetCreateNew.Size = New System.Drawing.Size(201, 28)
        Me.lblAssetCreateNew.TabIndex = 244
        '
        'CtrlPanelHeader11
        '
        Me.CtrlPanelHeader11.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader11.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader11, "")
        Me.CtrlPanelHeader11.Inverted = False
        Me.CtrlPanelHeader11.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader11.Name = "CtrlPanelHeader11"
        Me.CtrlPanelHeader11.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader11.ShowCloseBox = False
        Me.CtrlPanelHeader11.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader11.TabIndex = 1
        Me.CtrlPanelHeader11.Title = "Asset Tasks"
        '
        'pnlManagement_Asset
        '
        Me.pnlManagement_Asset.AutoScroll = True
        Me.pnlManagement_Asset.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_Asset.Controls.Add(Me.DranoTroPanel12)
        Me.pnlManagement_Asset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_Asset, "")
        Me.pnlManagement_Asset.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Asset.Name = "pnlManagement_Asset"
        Me.pnlManagement_Asset.PanelBottom = False
        Me.pnlManagement_Asset.PanelColorMode = TheMagnoPanelColor.Panel_Band
        Me.pnlManagement_Asset.PanelEnableGlass = False
        Me.pnlManagement_Asset.PanelEnableGlassFull = False
        Me.pnlManagement_Asset.PanelEnableShadow = False
        Me.pnlManagement_Asset.PanelRedrawLabels = False
        Me.pnlManagement_Asset.PanelTop = Nothing
        Me.pnlManagement_Asset.PanelUseGradient = True
        Me.pnlManagement_Asset.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_Asset.TabIndex = 357
        '
        'DranoTroPanel12
        '
        Me.DranoTroPanel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel12.AutoPaintBorder = True
        Me.DranoTroPanel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel12.Controls.Add(Me.Panel9)
        Me.DranoTroPanel12.Controls.Add(Me.CtrlPanelHeader12)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel12, "")
        Me.DranoTroPanel12.Location = New System.Drawing.Point(8, 10)
        Me.DranoTroPanel12.MinimizationMode = TheMinimizationMode.PanelResize
        Me.DranoTroPanel12.Name = "DranoTroPanel12"
        Me.DranoTroPanel12.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel12.PanelUseGradient = True
        Me.DranoTroPanel12.Size = New System.Drawing.Size(199, 152)
        Me.DranoTroPanel12.TabIndex = 65
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel9.Controls.Add(Me.txtAssetAllocatedTo)
        Me.Panel9.Controls.Add(Me.txtAssetDateAcquired)
        Me.Panel9.Controls.Add(Me.btnGetUsers)
        Me.Panel9.Controls.Add(Me.CtrlTextSeparator1)
        Me.Panel9.Controls.Add(Me.CtrlTextSeparator2)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel9, "")
        Me.Panel9.Location = New System.Drawing.Point(1, 32)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.PanelBottom = False
        Me.Panel9.PanelColorMode = TheMagnoPanelColor.FullWhite
        Me.Panel9.PanelEnableGlass = False
        Me.Panel9.PanelEnableGlassFull = False
        Me.Panel9.PanelEnableShadow = False
        Me.Panel9.PanelRedrawLabels = False
        Me.Panel9.PanelTop = Nothing
        Me.Panel9.PanelUseGradient = False
        Me.Panel9.Size = New System.Drawing.Size(197, 119)
        Me.Panel9.TabIndex = 0
        '
        'txtAssetAllocatedTo
        '
        Me.txtAssetAllocatedTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtAssetAllocatedTo, "Asset_AllocatedTo")
        Me.txtAssetAllocatedTo.ItemAllowAdd = True
        Me.txtAssetAllocatedTo.ItemAllowEdit = False
        Me.txtAssetAllocatedTo.ItemDelete = True
        Me.txtAssetAllocatedTo.ItemEnableScrolling = False
        Me.txtAssetAllocatedTo.ItemImage = CType(resources.GetObject("txtAssetAllocatedTo.ItemImage"), System.Drawing.Image)
        Me.txtAssetAllocatedTo.ItemMaximum = 1
        Me.txtAssetAllocatedTo.Location = New System.Drawing.Point(13, 30)
        Me.txtAssetAllocatedTo.Name = "txtAssetAllocatedTo"
        Me.txtAssetAllocatedTo.Size = New System.Drawing.Size(147, 22)
        Me.txtAssetAllocatedTo.TabIndex = 200
        '
        'txtAssetDateAcquired
        '
        Me.txtAssetDateAcquired.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtAssetDateAcquired, "Asset_DateAcquired")
        Me.txtAssetDateAcquired.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAssetDateAcquired.Location = New System.Drawing.Point(13, 86)
        Me.txtAssetDateAcquired.Name = "txtAssetDateAcquired"
        Me.txtAssetDateAcquired.Size = New System.Drawing.Size(174, 20)
        Me.txtAssetDateAcquired.TabIndex = 202
        '
        'btnGetUsers
        '
        Me.btnGetUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetUsers.ButtonImage = CType(resources.GetObject("btnGetUsers.ButtonImage"), System.Drawing.Image)
        Me.btnGetUsers.DropDown = False
        Me.btnGetUsers.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnGetUsers, "Asset_AllocatedTo")
        Me.btnGetUsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetUsers.Location = New System.Drawing.Point(164, 31)
        Me.btnGetUsers.Name = "btnGetUsers"
        Me.btnGetUsers.Size = New System.Drawing.Size(23, 21)
        Me.btnGetUsers.TabIndex = 201
        Me.btnGetUsers.Text = "..."
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlTextSeparator1, "")
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(10, 60)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Date Acquired"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(183, 16)
        Me.CtrlTextSeparator1.TabIndex = 274
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlTextSeparator2, "")
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(10, 7)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Allocated To"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(183, 16)
        Me.CtrlTextSeparator2.TabIndex = 273
        '
        'CtrlPanelHeader12
        '
        Me.CtrlPanelHeader12.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader12.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader12, "")
    End Sub

End Class
