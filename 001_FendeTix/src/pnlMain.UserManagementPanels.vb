Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(pnlMain))
        Me.CtrlPanelHeader12.Inverted = False
        Me.CtrlPanelHeader12.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader12.Name = "CtrlPanelHeader12"
        Me.CtrlPanelHeader12.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader12.ShowCloseBox = False
        Me.CtrlPanelHeader12.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader12.TabIndex = 1
        Me.CtrlPanelHeader12.Title = "Asset Information"
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = CType(resources.GetObject("CurrentPolicyRenderer.CurrentSecurityPolicy"), FendeTix.DranoTro.Components.UserSecurityPolicy)
        Me.DranoTroPanel22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel22.AutoPaintBorder = True
        Me.DranoTroPanel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel22, "")
        Me.DranoTroPanel22.Location = New System.Drawing.Point(8, 188)
        Me.DranoTroPanel22.MinimizationMode = FendeTix.TheMinimizationMode.psNormal
        Me.DranoTroPanel22.Name = "DranoTroPanel22"
        Me.DranoTroPanel22.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel22.PanelUseGradient = True
        Me.DranoTroPanel22.Size = New System.Drawing.Size(199, 198)
        Me.DranoTroPanel22.TabIndex = 344
        Me.DranoTroPanel16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel16.AutoPaintBorder = True
        Me.DranoTroPanel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel16, "")
        Me.DranoTroPanel16.Location = New System.Drawing.Point(8, 188)
        Me.DranoTroPanel16.MinimizationMode = FendeTix.TheMinimizationMode.psNormal
        Me.DranoTroPanel16.Name = "DranoTroPanel16"
        Me.DranoTroPanel16.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel16.PanelUseGradient = True
        Me.DranoTroPanel16.Size = New System.Drawing.Size(199, 94)
        Me.DranoTroPanel16.TabIndex = 343
        Me.pnlTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTasks.AutoPaintBorder = True
        Me.pnlTasks.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlTasks, "")
        Me.pnlTasks.Location = New System.Drawing.Point(8, 10)
        Me.pnlTasks.MinimizationMode = FendeTix.TheMinimizationMode.psNormal
        Me.pnlTasks.Name = "pnlTasks"
        Me.pnlTasks.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlTasks.PanelUseGradient = True
        Me.pnlTasks.Size = New System.Drawing.Size(199, 168)
        Me.pnlTasks.TabIndex = 338
        Me.CtrlSeparator9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator9.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator9, "")
        Me.CtrlSeparator9.Location = New System.Drawing.Point(8, 115)
        Me.CtrlSeparator9.Name = "CtrlSeparator9"
        Me.CtrlSeparator9.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator9.TabIndex = 252
        Me.MagnoPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel5, "")
        Me.MagnoPanel5.Location = New System.Drawing.Point(1, 32)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelBottom = False
        Me.MagnoPanel5.PanelColorMode = FendeTix.TheMagnoPanelColor.mpElement
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelEnableGlassFull = False
        Me.MagnoPanel5.PanelEnableShadow = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelTop = Nothing
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(197, 165)
        Me.MagnoPanel5.TabIndex = 0
        Me.CtrlPanelHeader20.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader20.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader20, "")
        Me.CtrlPanelHeader20.Inverted = False
        Me.CtrlPanelHeader20.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader20.Name = "CtrlPanelHeader20"
        Me.CtrlPanelHeader20.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader20.ShowCloseBox = False
        Me.CtrlPanelHeader20.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader20.TabIndex = 1
        Me.CtrlPanelHeader20.Title = ""
        Me.lblUserTechSupport.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblUserTechSupport, "")
        Me.lblUserTechSupport.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblUserTechSupport.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserTechSupport.LinkText = ""
        Me.lblUserTechSupport.Location = New System.Drawing.Point(30, 2)
        Me.lblUserTechSupport.Name = "lblUserTechSupport"
        Me.lblUserTechSupport.Size = New System.Drawing.Size(147, 57)
        Me.lblUserTechSupport.TabIndex = 1
        Me.Panel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel12, "")
        Me.Panel12.Location = New System.Drawing.Point(1, 32)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.PanelBottom = False
        Me.Panel12.PanelColorMode = FendeTix.TheMagnoPanelColor.mpElement
        Me.Panel12.PanelEnableGlass = False
        Me.Panel12.PanelEnableGlassFull = False
        Me.Panel12.PanelEnableShadow = False
        Me.Panel12.PanelRedrawLabels = False
        Me.Panel12.PanelTop = Nothing
        Me.Panel12.PanelUseGradient = False
        Me.Panel12.Size = New System.Drawing.Size(197, 61)
        Me.Panel12.TabIndex = 0
        Me.CtrlPanelHeader14.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader14.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader14, "")
        Me.CtrlPanelHeader14.Inverted = False
        Me.CtrlPanelHeader14.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader14.Name = "CtrlPanelHeader14"
        Me.CtrlPanelHeader14.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader14.ShowCloseBox = False
        Me.CtrlPanelHeader14.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader14.TabIndex = 1
        Me.CtrlPanelHeader14.Title = ""
        Me.CtrlSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator6, "")
        Me.CtrlSeparator6.Location = New System.Drawing.Point(8, 86)
        Me.CtrlSeparator6.Name = "CtrlSeparator6"
        Me.CtrlSeparator6.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator6.TabIndex = 249
        Me.pnlMidUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMidUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMidUsers, "")
        Me.pnlMidUsers.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidUsers.Name = "pnlMidUsers"
        Me.pnlMidUsers.PanelBottom = False
        Me.pnlMidUsers.PanelColorMode = FendeTix.TheMagnoPanelColor.mpElement
        Me.pnlMidUsers.PanelEnableGlass = False
        Me.pnlMidUsers.PanelEnableGlassFull = False
        Me.pnlMidUsers.PanelEnableShadow = False
        Me.pnlMidUsers.PanelRedrawLabels = False
        Me.pnlMidUsers.PanelTop = Nothing
        Me.pnlMidUsers.PanelUseGradient = False
        Me.pnlMidUsers.Size = New System.Drawing.Size(197, 135)
        Me.pnlMidUsers.TabIndex = 0
        Me.cltrHeaderUserTasks.BackColor = System.Drawing.Color.White
        Me.cltrHeaderUserTasks.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.cltrHeaderUserTasks, "")
        Me.cltrHeaderUserTasks.Inverted = False
        Me.cltrHeaderUserTasks.Location = New System.Drawing.Point(1, 1)
        Me.cltrHeaderUserTasks.Name = "cltrHeaderUserTasks"
        Me.cltrHeaderUserTasks.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.cltrHeaderUserTasks.ShowCloseBox = False
        Me.cltrHeaderUserTasks.Size = New System.Drawing.Size(197, 30)
        Me.cltrHeaderUserTasks.TabIndex = 1
        Me.cltrHeaderUserTasks.Title = ""
        Me.pnlManagement_Users.AutoScroll = True
        Me.pnlManagement_Users.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_Users.Controls.Add(Me.DranoTroPanel25)
        Me.pnlManagement_Users.Controls.Add(Me.DranoTroPanel23)
        Me.pnlManagement_Users.Controls.Add(Me.DranoTroPanel24)
        Me.pnlManagement_Users.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_Users, "")
        Me.pnlManagement_Users.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Users.Name = "pnlManagement_Users"
        Me.pnlManagement_Users.PanelBottom = False
        Me.pnlManagement_Users.PanelColorMode = FendeTix.TheMagnoPanelColor.mpForm
        Me.pnlManagement_Users.PanelEnableGlass = False
        Me.pnlManagement_Users.PanelEnableGlassFull = False
        Me.pnlManagement_Users.PanelEnableShadow = False
        Me.pnlManagement_Users.PanelRedrawLabels = False
        Me.pnlManagement_Users.PanelTop = Nothing
        Me.pnlManagement_Users.PanelUseGradient = True
        Me.pnlManagement_Users.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_Users.TabIndex = 358
        Me.DranoTroPanel25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel25.AutoPaintBorder = True
        Me.DranoTroPanel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel25.Controls.Add(Me.MagnoPanel8)
        Me.DranoTroPanel25.Controls.Add(Me.CtrlPanelHeader23)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel25, "")
        Me.DranoTroPanel25.Location = New System.Drawing.Point(8, 188)
        Me.DranoTroPanel25.MinimizationMode = FendeTix.TheMinimizationMode.psNormal
        Me.DranoTroPanel25.Name = "DranoTroPanel25"
        Me.DranoTroPanel25.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel25.PanelUseGradient = True
        Me.DranoTroPanel25.Size = New System.Drawing.Size(199, 198)
        Me.DranoTroPanel25.TabIndex = 346
        Me.MagnoPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel8.Controls.Add(Me.lblSearchUsers)
        Me.MagnoPanel8.Controls.Add(Me.CtrlSeparator13)
        Me.MagnoPanel8.Controls.Add(Me.lblGoAssetsUsers)
        Me.MagnoPanel8.Controls.Add(Me.lblGoKnowledgeBaseUsers)
        Me.MagnoPanel8.Controls.Add(Me.lblGoCompaniesUsers)
        Me.MagnoPanel8.Controls.Add(Me.lblGoWorkOrdersUsers)
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel8, "")
        Me.MagnoPanel8.Location = New System.Drawing.Point(1, 32)
        Me.MagnoPanel8.Name = "MagnoPanel8"
        Me.MagnoPanel8.PanelBottom = False
        Me.MagnoPanel8.PanelColorMode = FendeTix.TheMagnoPanelColor.mpElement
        Me.MagnoPanel8.PanelEnableGlass = False
        Me.MagnoPanel8.PanelEnableGlassFull = False
        Me.MagnoPanel8.PanelEnableShadow = False
        Me.MagnoPanel8.PanelRedrawLabels = False
        Me.MagnoPanel8.PanelTop = Nothing
        Me.MagnoPanel8.PanelUseGradient = False
        Me.MagnoPanel8.Size = New System.Drawing.Size(197, 165)
        Me.MagnoPanel8.TabIndex = 0
        Me.lblSearchUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearchUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblSearchUsers, "")
        Me.lblSearchUsers.LinkImage = CType(resources.GetObject("lblSearchUsers.LinkImage"), System.Drawing.Image)
        Me.lblSearchUsers.LinkText = "Search Users..."
        Me.lblSearchUsers.Location = New System.Drawing.Point(2, 129)
        Me.lblSearchUsers.Name = "lblSearchUsers"
        Me.lblSearchUsers.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblSearchUsers.Size = New System.Drawing.Size(201, 28)
        Me.lblSearchUsers.TabIndex = 253
        Me.CtrlSeparator13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator13.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator13, "")
        Me.CtrlSeparator13.Location = New System.Drawing.Point(8, 115)
        Me.CtrlSeparator13.Name = "CtrlSeparator13"
        Me.CtrlSeparator13.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator13.TabIndex = 252
        Me.lblGoAssetsUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoAssetsUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoAssetsUsers, "")
        Me.lblGoAssetsUsers.LinkImage = CType(resources.GetObject("lblGoAssetsUsers.LinkImage"), System.Drawing.Image)
        Me.lblGoAssetsUsers.LinkText = "Assets..."
        Me.lblGoAssetsUsers.Location = New System.Drawing.Point(2, 88)
        Me.lblGoAssetsUsers.Name = "lblGoAssetsUsers"
        Me.lblGoAssetsUsers.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoAssetsUsers.Size = New System.Drawing.Size(201, 28)
        Me.lblGoAssetsUsers.TabIndex = 251
        Me.lblGoKnowledgeBaseUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoKnowledgeBaseUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoKnowledgeBaseUsers, "")
        Me.lblGoKnowledgeBaseUsers.LinkImage = CType(resources.GetObject("lblGoKnowledgeBaseUsers.LinkImage"), System.Drawing.Image)
        Me.lblGoKnowledgeBaseUsers.LinkText = "Knowledge Base"
        Me.lblGoKnowledgeBaseUsers.Location = New System.Drawing.Point(2, 60)
        Me.lblGoKnowledgeBaseUsers.Name = "lblGoKnowledgeBaseUsers"
        Me.lblGoKnowledgeBaseUsers.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoKnowledgeBaseUsers.Size = New System.Drawing.Size(201, 28)
        Me.lblGoKnowledgeBaseUsers.TabIndex = 250
        Me.lblGoCompaniesUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoCompaniesUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoCompaniesUsers, "")
        Me.lblGoCompaniesUsers.LinkImage = CType(resources.GetObject("lblGoCompaniesUsers.LinkImage"), System.Drawing.Image)
        Me.lblGoCompaniesUsers.LinkText = "Companies..."
        Me.lblGoCompaniesUsers.Location = New System.Drawing.Point(2, 32)
        Me.lblGoCompaniesUsers.Name = "lblGoCompaniesUsers"
        Me.lblGoCompaniesUsers.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoCompaniesUsers.Size = New System.Drawing.Size(201, 28)
        Me.lblGoCompaniesUsers.TabIndex = 249
        Me.lblGoWorkOrdersUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoWorkOrdersUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoWorkOrdersUsers, "")
        Me.lblGoWorkOrdersUsers.LinkImage = CType(resources.GetObject("lblGoWorkOrdersUsers.LinkImage"), System.Drawing.Image)
        Me.lblGoWorkOrdersUsers.LinkText = "Work Orders..."
        Me.lblGoWorkOrdersUsers.Location = New System.Drawing.Point(2, 4)
        Me.lblGoWorkOrdersUsers.Name = "lblGoWorkOrdersUsers"
        Me.lblGoWorkOrdersUsers.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoWorkOrdersUsers.Size = New System.Drawing.Size(201, 28)
        Me.lblGoWorkOrdersUsers.TabIndex = 248
        Me.CtrlPanelHeader23.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader23.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader23, "")
        Me.CtrlPanelHeader23.Inverted = False
        Me.CtrlPanelHeader23.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader23.Name = "CtrlPanelHeader23"
        Me.CtrlPanelHeader23.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader23.ShowCloseBox = False
        Me.CtrlPanelHeader23.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader23.TabIndex = 1
        Me.CtrlPanelHeader23.Title = "Other Places"
        Me.DranoTroPanel23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel23.AutoPaintBorder = True
        Me.DranoTroPanel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel23.Controls.Add(Me.MagnoPanel6)
        Me.DranoTroPanel23.Controls.Add(Me.CtrlPanelHeader21)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel23, "")
        Me.DranoTroPanel23.Location = New System.Drawing.Point(8, 188)
        Me.DranoTroPanel23.MinimizationMode = FendeTix.TheMinimizationMode.psNormal
        Me.DranoTroPanel23.Name = "DranoTroPanel23"
        Me.DranoTroPanel23.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel23.PanelUseGradient = True
        Me.DranoTroPanel23.Size = New System.Drawing.Size(199, 94)
        Me.DranoTroPanel23.TabIndex = 343
        Me.MagnoPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel6.Controls.Add(Me.MagnoWebLabel1)
        Me.MagnoPanel6.Controls.Add(Me.PictureBox1)
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel6, "")
        Me.MagnoPanel6.Location = New System.Drawing.Point(1, 32)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelBottom = False
        Me.MagnoPanel6.PanelColorMode = FendeTix.TheMagnoPanelColor.mpElement
        Me.MagnoPanel6.PanelEnableGlass = False
        Me.MagnoPanel6.PanelEnableGlassFull = False
        Me.MagnoPanel6.PanelEnableShadow = False
        Me.MagnoPanel6.PanelRedrawLabels = False
        Me.MagnoPanel6.PanelTop = Nothing
        Me.MagnoPanel6.PanelUseGradient = False
        Me.MagnoPanel6.Size = New System.Drawing.Size(197, 61)
        Me.MagnoPanel6.TabIndex = 0
        Me.MagnoWebLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoWebLabel1, "")
        Me.MagnoWebLabel1.LinkColor = System.Drawing.SystemColors.WindowText
        Me.MagnoWebLabel1.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagnoWebLabel1.LinkText = "Questions, comments, technical support, or feedback..."
        Me.MagnoWebLabel1.Location = New System.Drawing.Point(30, 2)
        Me.MagnoWebLabel1.Name = "MagnoWebLabel1"
        Me.MagnoWebLabel1.Size = New System.Drawing.Size(147, 57)
        Me.MagnoWebLabel1.TabIndex = 1
        Me.CurrentPolicyRenderer.SetFieldName(Me.PictureBox1, "")
        Me.PictureBox1.Location = New System.Drawing.Point(11, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.CtrlPanelHeader21.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader21.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader21, "")
        Me.CtrlPanelHeader21.Inverted = False
        Me.CtrlPanelHeader21.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader21.Name = "CtrlPanelHeader21"
        Me.CtrlPanelHeader21.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader21.ShowCloseBox = False
        Me.CtrlPanelHeader21.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader21.TabIndex = 1
        Me.CtrlPanelHeader21.Title = "Technical Support"
        Me.DranoTroPanel24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel24.AutoPaintBorder = True
        Me.DranoTroPanel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel24.Controls.Add(Me.MagnoPanel7)
        Me.DranoTroPanel24.Controls.Add(Me.CtrlPanelHeader22)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel24, "")
        Me.DranoTroPanel24.Location = New System.Drawing.Point(8, 10)
        Me.DranoTroPanel24.MinimizationMode = FendeTix.TheMinimizationMode.psNormal
        Me.DranoTroPanel24.Name = "DranoTroPanel24"
        Me.DranoTroPanel24.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel24.PanelUseGradient = True
        Me.DranoTroPanel24.Size = New System.Drawing.Size(199, 168)
        Me.DranoTroPanel24.TabIndex = 338
        Me.MagnoPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel7.Controls.Add(Me.CtrlSeparator12)
        Me.MagnoPanel7.Controls.Add(Me.lblPrintUsers)
        Me.MagnoPanel7.Controls.Add(Me.lblUserDelete)
        Me.MagnoPanel7.Controls.Add(Me.lblUserEdit)
        Me.MagnoPanel7.Controls.Add(Me.lblUserNew)
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel7, "")
        Me.MagnoPanel7.Location = New System.Drawing.Point(1, 32)
        Me.MagnoPanel7.Name = "MagnoPanel7"
        Me.MagnoPanel7.PanelBottom = False
        Me.MagnoPanel7.PanelColorMode = FendeTix.TheMagnoPanelColor.mpElement
        Me.MagnoPanel7.PanelEnableGlass = False
        Me.MagnoPanel7.PanelEnableGlassFull = False
        Me.MagnoPanel7.PanelEnableShadow = False
        Me.MagnoPanel7.PanelRedrawLabels = False
        Me.MagnoPanel7.PanelTop = Nothing
        Me.MagnoPanel7.PanelUseGradient = False
        Me.MagnoPanel7.Size = New System.Drawing.Size(197, 135)
        Me.MagnoPanel7.TabIndex = 0
        Me.CtrlSeparator12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator12.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator12, "")
        Me.CtrlSeparator12.Location = New System.Drawing.Point(8, 86)
        Me.CtrlSeparator12.Name = "CtrlSeparator12"
        Me.CtrlSeparator12.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator12.TabIndex = 249
        Me.lblPrintUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrintUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblPrintUsers, "")
        Me.lblPrintUsers.LinkImage = CType(resources.GetObject("lblPrintUsers.LinkImage"), System.Drawing.Image)
        Me.lblPrintUsers.LinkText = "Print a Report"
        Me.lblPrintUsers.Location = New System.Drawing.Point(2, 100)
        Me.lblPrintUsers.Name = "lblPrintUsers"
        Me.lblPrintUsers.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblPrintUsers.Size = New System.Drawing.Size(201, 28)
        Me.lblPrintUsers.TabIndex = 248
        Me.lblUserDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblUserDelete, "")
        Me.lblUserDelete.LinkImage = CType(resources.GetObject("lblUserDelete.LinkImage"), System.Drawing.Image)
        Me.lblUserDelete.LinkText = "Delete Selected User(s)"
        Me.lblUserDelete.Location = New System.Drawing.Point(2, 60)
        Me.lblUserDelete.Name = "lblUserDelete"
        Me.lblUserDelete.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblUserDelete.Size = New System.Drawing.Size(201, 28)
        Me.lblUserDelete.TabIndex = 247
        Me.lblUserEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblUserEdit, "")
        Me.lblUserEdit.LinkImage = CType(resources.GetObject("lblUserEdit.LinkImage"), System.Drawing.Image)
        Me.lblUserEdit.LinkText = "View Selected User(s)"
        Me.lblUserEdit.Location = New System.Drawing.Point(2, 32)
        Me.lblUserEdit.Name = "lblUserEdit"
        Me.lblUserEdit.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblUserEdit.Size = New System.Drawing.Size(201, 28)
        Me.lblUserEdit.TabIndex = 246
        Me.lblUserNew.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblUserNew, "")
        Me.lblUserNew.LinkImage = CType(resources.GetObject("lblUserNew.LinkImage"), System.Drawing.Image)
        Me.lblUserNew.LinkText = "Create a New User"
        Me.lblUserNew.Location = New System.Drawing.Point(2, 4)
        Me.lblUserNew.Name = "lblUserNew"
        Me.lblUserNew.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblUserNew.Size = New System.Drawing.Size(201, 28)
        Me.lblUserNew.TabIndex = 244
        Me.CtrlPanelHeader22.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader22.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader22, "")
        Me.CtrlPanelHeader22.Inverted = False
        Me.CtrlPanelHeader22.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader22.Name = "CtrlPanelHeader22"
        Me.CtrlPanelHeader22.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader22.ShowCloseBox = False
        Me.CtrlPanelHeader22.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader22.TabIndex = 1
        Me.CtrlPanelHeader22.Title = "User Tasks"
        Me.CtrlLinkLabel21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlLinkLabel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlLinkLabel21, "")
        Me.CtrlLinkLabel21.LinkImage = CType(resources.GetObject("CtrlLinkLabel21.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel21.LinkText = ""
        Me.CtrlLinkLabel21.Location = New System.Drawing.Point(2, 129)
        Me.CtrlLinkLabel21.Name = "CtrlLinkLabel21"
        Me.CtrlLinkLabel21.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.CtrlLinkLabel21.Size = New System.Drawing.Size(201, 28)
        Me.CtrlLinkLabel21.TabIndex = 253
        Me.CtrlLinkLabel22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlLinkLabel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlLinkLabel22, "")
        Me.CtrlLinkLabel22.LinkImage = CType(resources.GetObject("CtrlLinkLabel22.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel22.LinkText = ""
        Me.CtrlLinkLabel22.Location = New System.Drawing.Point(2, 88)
        Me.CtrlLinkLabel22.Name = "CtrlLinkLabel22"
        Me.CtrlLinkLabel22.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.CtrlLinkLabel22.Size = New System.Drawing.Size(201, 28)
        Me.CtrlLinkLabel22.TabIndex = 251
        Me.CtrlLinkLabel23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlLinkLabel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlLinkLabel23, "")
        Me.CtrlLinkLabel23.LinkImage = CType(resources.GetObject("CtrlLinkLabel23.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel23.LinkText = ""
        Me.CtrlLinkLabel23.Location = New System.Drawing.Point(2, 60)
        Me.CtrlLinkLabel23.Name = "CtrlLinkLabel23"
        Me.CtrlLinkLabel23.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.CtrlLinkLabel23.Size = New System.Drawing.Size(201, 28)
        Me.CtrlLinkLabel23.TabIndex = 250
        Me.CtrlLinkLabel24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlLinkLabel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlLinkLabel24, "")
        Me.CtrlLinkLabel24.LinkImage = CType(resources.GetObject("CtrlLinkLabel24.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel24.LinkText = ""
        Me.CtrlLinkLabel24.Location = New System.Drawing.Point(2, 32)
        Me.CtrlLinkLabel24.Name = "CtrlLinkLabel24"
        Me.CtrlLinkLabel24.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.CtrlLinkLabel24.Size = New System.Drawing.Size(201, 28)
        Me.CtrlLinkLabel24.TabIndex = 249
        Me.CtrlLinkLabel25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlLinkLabel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlLinkLabel25, "")
        Me.CtrlLinkLabel25.LinkImage = CType(resources.GetObject("CtrlLinkLabel25.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel25.LinkText = ""
        Me.CtrlLinkLabel25.Location = New System.Drawing.Point(2, 4)
        Me.CtrlLinkLabel25.Name = "CtrlLinkLabel25"
        Me.CtrlLinkLabel25.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.CtrlLinkLabel25.Size = New System.Drawing.Size(201, 28)
        Me.CtrlLinkLabel25.TabIndex = 248
        Me.CurrentPolicyRenderer.SetFieldName(Me.PictureBox4, "")
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(11, 10)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.TabIndex = 0
        Me.PictureBox4.TabStop = False
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pnlManagement_WorkOrderInformation)
        Me.Controls.Add(Me.pnlManagement_Search)
        Me.Controls.Add(Me.pnlManagement_UserInformation)
        Me.Controls.Add(Me.pnlManagement_Company)
        Me.Controls.Add(Me.pnlManagement_Assets)
        Me.Controls.Add(Me.pnlManagement_KnowledgeBase)
        Me.Controls.Add(Me.pnlManagement_Users)
        Me.Controls.Add(Me.pnlManagement_WorkOrders)
        Me.Controls.Add(Me.pnlManagement_Folders)
        Me.Controls.Add(Me.pnlManagement_Asset)
        Me.Controls.Add(Me.pnlManagement_Articles)
        Me.CurrentPolicyRenderer.SetFieldName(Me, "")
        Me.Name = "pnlMain"
        Me.Size = New System.Drawing.Size(214, 744)
        Me.pnlFenraNor.ResumeLayout(False)
        Me.pnlMidFenraNor.ResumeLayout(False)
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlMidDetails.ResumeLayout(False)
        Me.pnlDashboard.ResumeLayout(False)
        Me.pnlDashboard.PerformLayout()
        CType(Me.picDashboardAnimation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlManagement_WorkOrders.ResumeLayout(False)
        Me.DranoTroPanel20.ResumeLayout(False)
        Me.MagnoPanel3.ResumeLayout(False)
        Me.pnlManagement_Search.ResumeLayout(False)
        Me.pnlMainSearch.ResumeLayout(False)
        Me.pnlManagement_WorkOrderInformation.ResumeLayout(False)
        Me.DranoTroPanel26.ResumeLayout(False)
        Me.MagnoPanel4.ResumeLayout(False)
        Me.MagnoPanel4.PerformLayout()
        Me.pnlRequesterInformationBack.ResumeLayout(False)
        Me.pnlMidRequester.ResumeLayout(False)
        Me.DranoTroPanel4.ResumeLayout(False)
        Me.pnlMidTechnician.ResumeLayout(False)
        Me.pnlManagement_Folders.ResumeLayout(False)
        Me.DranoTroPanel5.ResumeLayout(False)
        Me.pnlMidFolders.ResumeLayout(False)
        Me.pnlManagement_UserInformation.ResumeLayout(False)
        Me.DranoTroPanel18.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel1.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DranoTroPanel2.ResumeLayout(False)
        Me.pnlMidPermissionsRestrictions.ResumeLayout(False)
        Me.DranoTroPanel1.ResumeLayout(False)
        Me.pnlMidUserInformation.ResumeLayout(False)
        Me.pnlManagement_Company.ResumeLayout(False)
        Me.DranoTroPanel13.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.DranoTroPanel8.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.DranoTroPanel7.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlManagement_KnowledgeBase.ResumeLayout(False)
        Me.DranoTroPanel21.ResumeLayout(False)
        Me.pnlMidPlacesKB.ResumeLayout(False)
        Me.DranoTroPanel15.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DranoTroPanel9.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.DranoTroPanel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.pnlManagement_Articles.ResumeLayout(False)
        Me.DranoTroPanel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlManagement_Assets.ResumeLayout(False)
        Me.DranoTroPanel19.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.DranoTroPanel14.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DranoTroPanel10.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.DranoTroPanel11.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.pnlManagement_Asset.ResumeLayout(False)
        Me.DranoTroPanel12.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.pnlManagement_Users.ResumeLayout(False)
        Me.DranoTroPanel25.ResumeLayout(False)
        Me.MagnoPanel8.ResumeLayout(False)
        Me.DranoTroPanel23.ResumeLayout(False)
        Me.MagnoPanel6.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DranoTroPanel24.ResumeLayout(False)
        Me.MagnoPanel7.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
