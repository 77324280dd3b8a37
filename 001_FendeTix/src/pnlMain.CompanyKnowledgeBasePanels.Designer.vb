Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

    'Do not modify the contents with the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pnlMain))
        Me.ctrlPnlHeaderUserInformation.Size = New System.Drawing.Size(197, 30)
        Me.ctrlPnlHeaderUserInformation.TabIndex = 1
        Me.ctrlPnlHeaderUserInformation.Title = "User Information"
        Me.pnlManagement_Company.AutoScroll = True
        Me.pnlManagement_Company.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_Company.Controls.Add(Me.DranoTroPanel13)
        Me.pnlManagement_Company.Controls.Add(Me.DranoTroPanel8)
        Me.pnlManagement_Company.Controls.Add(Me.DranoTroPanel7)
        Me.pnlManagement_Company.Dock = System.Windows.Forms.DockStyle.Fill
        CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_Company, "")
        Me.pnlManagement_Company.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Company.Name = "pnlManagement_Company"
        Me.pnlManagement_Company.PanelBottom = False
        Me.pnlManagement_Company.PanelColorMode = CType(3, TheMagnoPanelColor)
        Me.pnlManagement_Company.PanelEnableGlass = False
        Me.pnlManagement_Company.PanelEnableGlassFull = False
        Me.pnlManagement_Company.PanelEnableShadow = False
        Me.pnlManagement_Company.PanelRedrawLabels = False
        Me.pnlManagement_Company.PanelTop = Nothing
        Me.pnlManagement_Company.PanelUseGradient = True
        Me.pnlManagement_Company.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_Company.TabIndex = 353
        Me.DranoTroPanel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DranoTroPanel13.AutoPaintBorder = True
        Me.DranoTroPanel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel13.Controls.Add(Me.Panel6)
        Me.DranoTroPanel13.Controls.Add(Me.CtrlPanelHeader1)
        CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel13, "")
        DranoTroPanel13.Location = New System.Drawing.Point(8, 298)
        DranoTroPanel13.MinimizationMode = CType(1, TheMinimizationMode)
        Me.DranoTroPanel13.Name = "DranoTroPanel13"
        DranoTroPanel13.Padding = New System.Windows.Forms.Padding(1)
        DranoTroPanel13.PanelUseGradient = True
        Me.DranoTroPanel13.Size = New System.Drawing.Size(199, 198)
        Me.DranoTroPanel13.TabIndex = 340
        Me.Panel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel6.Controls.Add(Me.lblSearchCompanies)
        Me.Panel6.Controls.Add(Me.CtrlSeparator3)
        Me.Panel6.Controls.Add(Me.lblGoAssetsCompanies)
        Me.Panel6.Controls.Add(Me.lblGoKnowledgeBaseCompanies)
        Me.Panel6.Controls.Add(Me.lblGoUsersCompanies)
        Me.Panel6.Controls.Add(Me.lblGoWorkOrdersCompanies)
        CurrentPolicyRenderer.SetFieldName(Me.Panel6, "")
        Me.Panel6.Location = New System.Drawing.Point(1, 32)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.PanelBottom = False
        Me.Panel6.PanelColorMode = CType(9, TheMagnoPanelColor)
        Me.Panel6.PanelEnableGlass = False
        Me.Panel6.PanelEnableGlassFull = False
        Me.Panel6.PanelEnableShadow = False
        Me.Panel6.PanelRedrawLabels = False
        Me.Panel6.PanelTop = Nothing
        Me.Panel6.PanelUseGradient = False
        Me.Panel6.Size = New System.Drawing.Size(197, 165)
        Me.Panel6.TabIndex = 0
        Me.lblSearchCompanies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearchCompanies.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblSearchCompanies, "")
        Me.lblSearchCompanies.LinkImage = CType(resources.GetObject("lblSearchCompanies.LinkImage"), System.Drawing.Image)
        Me.lblSearchCompanies.LinkText = "Search Companies..."
        Me.lblSearchCompanies.Location = New System.Drawing.Point(2, 129)
        Me.lblSearchCompanies.Name = "lblSearchCompanies"
        Me.lblSearchCompanies.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblSearchCompanies.Size = New System.Drawing.Size(201, 28)
        Me.lblSearchCompanies.TabIndex = 253
        Me.CtrlSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator3.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator3, "")
        Me.CtrlSeparator3.Location = New System.Drawing.Point(8, 115)
        Me.CtrlSeparator3.Name = "CtrlSeparator3"
        Me.CtrlSeparator3.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator3.TabIndex = 252
        Me.lblGoAssetsCompanies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoAssetsCompanies.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblGoAssetsCompanies, "")
        Me.lblGoAssetsCompanies.LinkImage = CType(resources.GetObject("lblGoAssetsCompanies.LinkImage"), System.Drawing.Image)
        Me.lblGoAssetsCompanies.LinkText = "Assets..."
        Me.lblGoAssetsCompanies.Location = New System.Drawing.Point(2, 88)
        Me.lblGoAssetsCompanies.Name = "lblGoAssetsCompanies"
        Me.lblGoAssetsCompanies.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoAssetsCompanies.Size = New System.Drawing.Size(201, 28)
        Me.lblGoAssetsCompanies.TabIndex = 251
        Me.lblGoKnowledgeBaseCompanies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoKnowledgeBaseCompanies.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblGoKnowledgeBaseCompanies, "")
        Me.lblGoKnowledgeBaseCompanies.LinkImage = CType(resources.GetObject("lblGoKnowledgeBaseCompanies.LinkImage"), System.Drawing.Image)
        Me.lblGoKnowledgeBaseCompanies.LinkText = "Knowledge Base..."
        Me.lblGoKnowledgeBaseCompanies.Location = New System.Drawing.Point(2, 60)
        Me.lblGoKnowledgeBaseCompanies.Name = "lblGoKnowledgeBaseCompanies"
        Me.lblGoKnowledgeBaseCompanies.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoKnowledgeBaseCompanies.Size = New System.Drawing.Size(201, 28)
        Me.lblGoKnowledgeBaseCompanies.TabIndex = 250
        Me.lblGoUsersCompanies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoUsersCompanies.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblGoUsersCompanies, "")
        Me.lblGoUsersCompanies.LinkImage = CType(resources.GetObject("lblGoUsersCompanies.LinkImage"), System.Drawing.Image)
        Me.lblGoUsersCompanies.LinkText = "Users..."
        Me.lblGoUsersCompanies.Location = New System.Drawing.Point(2, 32)
        Me.lblGoUsersCompanies.Name = "lblGoUsersCompanies"
        Me.lblGoUsersCompanies.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoUsersCompanies.Size = New System.Drawing.Size(201, 28)
        Me.lblGoUsersCompanies.TabIndex = 249
        Me.lblGoWorkOrdersCompanies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoWorkOrdersCompanies.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblGoWorkOrdersCompanies, "")
        Me.lblGoWorkOrdersCompanies.LinkImage = CType(resources.GetObject("lblGoWorkOrdersCompanies.LinkImage"), System.Drawing.Image)
        Me.lblGoWorkOrdersCompanies.LinkText = "Work Orders..."
        Me.lblGoWorkOrdersCompanies.Location = New System.Drawing.Point(2, 4)
        Me.lblGoWorkOrdersCompanies.Name = "lblGoWorkOrdersCompanies"
        Me.lblGoWorkOrdersCompanies.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoWorkOrdersCompanies.Size = New System.Drawing.Size(201, 28)
        Me.lblGoWorkOrdersCompanies.TabIndex = 248
        Me.CtrlPanelHeader1.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader1.Dock = System.Windows.Forms.DockStyle.Top
        CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader1, "")
        Me.CtrlPanelHeader1.Inverted = False
        Me.CtrlPanelHeader1.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader1.Name = "CtrlPanelHeader1"
        Me.CtrlPanelHeader1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader1.ShowCloseBox = False
        Me.CtrlPanelHeader1.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader1.TabIndex = 1
        Me.CtrlPanelHeader1.Title = "Other Places"
        Me.DranoTroPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DranoTroPanel8.AutoPaintBorder = True
        Me.DranoTroPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel8.Controls.Add(Me.Panel1)
        Me.DranoTroPanel8.Controls.Add(Me.CtrlPanelHeader8)
        CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel8, "")
        DranoTroPanel8.Location = New System.Drawing.Point(8, 188)
        DranoTroPanel8.MinimizationMode = CType(1, TheMinimizationMode)
        Me.DranoTroPanel8.Name = "DranoTroPanel8"
        DranoTroPanel8.Padding = New System.Windows.Forms.Padding(1)
        DranoTroPanel8.PanelUseGradient = True
        Me.DranoTroPanel8.Size = New System.Drawing.Size(199, 100)
        Me.DranoTroPanel8.TabIndex = 339
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblCompanyManageLocations)
        Me.Panel1.Controls.Add(Me.lblCompanyManageDepartments)
        CurrentPolicyRenderer.SetFieldName(Me.Panel1, "")
        Me.Panel1.Location = New System.Drawing.Point(1, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.PanelBottom = False
        Me.Panel1.PanelColorMode = CType(9, TheMagnoPanelColor)
        Me.Panel1.PanelEnableGlass = False
        Me.Panel1.PanelEnableGlassFull = False
        Me.Panel1.PanelEnableShadow = False
        Me.Panel1.PanelRedrawLabels = False
        Me.Panel1.PanelTop = Nothing
        Me.Panel1.PanelUseGradient = False
        Me.Panel1.Size = New System.Drawing.Size(197, 67)
        Me.Panel1.TabIndex = 0
        Me.lblCompanyManageLocations.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompanyManageLocations.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblCompanyManageLocations, "")
        Me.lblCompanyManageLocations.LinkImage = CType(resources.GetObject("lblCompanyManageLocations.LinkImage"), System.Drawing.Image)
        Me.lblCompanyManageLocations.LinkText = "Manage Locations"
        Me.lblCompanyManageLocations.Location = New System.Drawing.Point(2, 32)
        Me.lblCompanyManageLocations.Name = "lblCompanyManageLocations"
        Me.lblCompanyManageLocations.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblCompanyManageLocations.Size = New System.Drawing.Size(201, 28)
        Me.lblCompanyManageLocations.TabIndex = 246
        Me.lblCompanyManageDepartments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompanyManageDepartments.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblCompanyManageDepartments, "")
        Me.lblCompanyManageDepartments.LinkImage = CType(resources.GetObject("lblCompanyManageDepartments.LinkImage"), System.Drawing.Image)
        Me.lblCompanyManageDepartments.LinkText = "Manage Departments"
        Me.lblCompanyManageDepartments.Location = New System.Drawing.Point(2, 4)
        Me.lblCompanyManageDepartments.Name = "lblCompanyManageDepartments"
        Me.lblCompanyManageDepartments.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblCompanyManageDepartments.Size = New System.Drawing.Size(201, 28)
        Me.lblCompanyManageDepartments.TabIndex = 244
        Me.CtrlPanelHeader8.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader8.Dock = System.Windows.Forms.DockStyle.Top
        CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader8, "")
        Me.CtrlPanelHeader8.Inverted = False
        Me.CtrlPanelHeader8.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader8.Name = "CtrlPanelHeader8"
        Me.CtrlPanelHeader8.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader8.ShowCloseBox = False
        Me.CtrlPanelHeader8.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader8.TabIndex = 1
        Me.CtrlPanelHeader8.Title = "Configuration"
        Me.DranoTroPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DranoTroPanel7.AutoPaintBorder = True
        Me.DranoTroPanel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel7.Controls.Add(Me.Panel2)
        Me.DranoTroPanel7.Controls.Add(Me.CtrlPanelHeader7)
        CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel7, "")
        DranoTroPanel7.Location = New System.Drawing.Point(8, 10)
        DranoTroPanel7.MinimizationMode = CType(1, TheMinimizationMode)
        Me.DranoTroPanel7.Name = "DranoTroPanel7"
        DranoTroPanel7.Padding = New System.Windows.Forms.Padding(1)
        DranoTroPanel7.PanelUseGradient = True
        Me.DranoTroPanel7.Size = New System.Drawing.Size(199, 168)
        Me.DranoTroPanel7.TabIndex = 338
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel2.Controls.Add(Me.CtrlSeparator8)
        Me.Panel2.Controls.Add(Me.lblPrintCompanies)
        Me.Panel2.Controls.Add(Me.lblCompanyDelete)
        Me.Panel2.Controls.Add(Me.lblCompanyEdit)
        Me.Panel2.Controls.Add(Me.lblCompanyNew)
        CurrentPolicyRenderer.SetFieldName(Me.Panel2, "")
        Me.Panel2.Location = New System.Drawing.Point(1, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.PanelBottom = False
        Me.Panel2.PanelColorMode = CType(9, TheMagnoPanelColor)
        Me.Panel2.PanelEnableGlass = False
        Me.Panel2.PanelEnableGlassFull = False
        Me.Panel2.PanelEnableShadow = False
        Me.Panel2.PanelRedrawLabels = False
        Me.Panel2.PanelTop = Nothing
        Me.Panel2.PanelUseGradient = False
        Me.Panel2.Size = New System.Drawing.Size(197, 135)
        Me.Panel2.TabIndex = 0
        Me.CtrlSeparator8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator8.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator8, "")
        Me.CtrlSeparator8.Location = New System.Drawing.Point(8, 86)
        Me.CtrlSeparator8.Name = "CtrlSeparator8"
        Me.CtrlSeparator8.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator8.TabIndex = 249
        Me.lblPrintCompanies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrintCompanies.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblPrintCompanies, "")
        Me.lblPrintCompanies.LinkImage = CType(resources.GetObject("lblPrintCompanies.LinkImage"), System.Drawing.Image)
        Me.lblPrintCompanies.LinkText = "Print a Report"
        Me.lblPrintCompanies.Location = New System.Drawing.Point(2, 100)
        Me.lblPrintCompanies.Name = "lblPrintCompanies"
        Me.lblPrintCompanies.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblPrintCompanies.Size = New System.Drawing.Size(201, 28)
        Me.lblPrintCompanies.TabIndex = 248
        Me.lblCompanyDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompanyDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblCompanyDelete, "")
        Me.lblCompanyDelete.LinkImage = CType(resources.GetObject("lblCompanyDelete.LinkImage"), System.Drawing.Image)
        Me.lblCompanyDelete.LinkText = "Delete Selected Item(s)"
        Me.lblCompanyDelete.Location = New System.Drawing.Point(2, 60)
        Me.lblCompanyDelete.Name = "lblCompanyDelete"
        Me.lblCompanyDelete.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblCompanyDelete.Size = New System.Drawing.Size(201, 28)
        Me.lblCompanyDelete.TabIndex = 247
        Me.lblCompanyEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompanyEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblCompanyEdit, "")
        Me.lblCompanyEdit.LinkImage = CType(resources.GetObject("lblCompanyEdit.LinkImage"), System.Drawing.Image)
        Me.lblCompanyEdit.LinkText = "Edit Selected Company"
        Me.lblCompanyEdit.Location = New System.Drawing.Point(2, 32)
        Me.lblCompanyEdit.Name = "lblCompanyEdit"
        Me.lblCompanyEdit.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblCompanyEdit.Size = New System.Drawing.Size(201, 28)
        Me.lblCompanyEdit.TabIndex = 246
        Me.lblCompanyNew.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompanyNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblCompanyNew, "")
        Me.lblCompanyNew.LinkImage = CType(resources.GetObject("lblCompanyNew.LinkImage"), System.Drawing.Image)
        Me.lblCompanyNew.LinkText = "Create a New Company"
        Me.lblCompanyNew.Location = New System.Drawing.Point(2, 4)
        Me.lblCompanyNew.Name = "lblCompanyNew"
        Me.lblCompanyNew.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblCompanyNew.Size = New System.Drawing.Size(201, 28)
        Me.lblCompanyNew.TabIndex = 244
        Me.CtrlPanelHeader7.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader7.Dock = System.Windows.Forms.DockStyle.Top
        CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader7, "")
        Me.CtrlPanelHeader7.Inverted = False
        Me.CtrlPanelHeader7.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader7.Name = "CtrlPanelHeader7"
        Me.CtrlPanelHeader7.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader7.ShowCloseBox = False
        Me.CtrlPanelHeader7.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader7.TabIndex = 1
        Me.CtrlPanelHeader7.Title = "Company Tasks"
        Me.pnlManagement_KnowledgeBase.AutoScroll = True
        Me.pnlManagement_KnowledgeBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_KnowledgeBase.Controls.Add(Me.DranoTroPanel21)
        Me.pnlManagement_KnowledgeBase.Controls.Add(Me.DranoTroPanel15)
        Me.pnlManagement_KnowledgeBase.Controls.Add(Me.DranoTroPanel9)
        Me.pnlManagement_KnowledgeBase.Controls.Add(Me.DranoTroPanel3)
        Me.pnlManagement_KnowledgeBase.Dock = System.Windows.Forms.DockStyle.Fill
        CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_KnowledgeBase, "")
        Me.pnlManagement_KnowledgeBase.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_KnowledgeBase.Name = "pnlManagement_KnowledgeBase"
        Me.pnlManagement_KnowledgeBase.PanelBottom = False
        Me.pnlManagement_KnowledgeBase.PanelColorMode = CType(3, TheMagnoPanelColor)
        Me.pnlManagement_KnowledgeBase.PanelEnableGlass = False
        Me.pnlManagement_KnowledgeBase.PanelEnableGlassFull = False
        Me.pnlManagement_KnowledgeBase.PanelEnableShadow = False
        Me.pnlManagement_KnowledgeBase.PanelRedrawLabels = False
        Me.pnlManagement_KnowledgeBase.PanelTop = Nothing
        Me.pnlManagement_KnowledgeBase.PanelUseGradient = True
        Me.pnlManagement_KnowledgeBase.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_KnowledgeBase.TabIndex = 354
        Me.DranoTroPanel21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DranoTroPanel21.AutoPaintBorder = True
        Me.DranoTroPanel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel21.Controls.Add(Me.pnlMidPlacesKB)
        Me.DranoTroPanel21.Controls.Add(Me.CtrlPanelHeader19)
        CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel21, "")
        DranoTroPanel21.Location = New System.Drawing.Point(8, 373)
        DranoTroPanel21.MinimizationMode = CType(1, TheMinimizationMode)
        Me.DranoTroPanel21.Name = "DranoTroPanel21"
        DranoTroPanel21.Padding = New System.Windows.Forms.Padding(1)
        DranoTroPanel21.PanelUseGradient = True
        Me.DranoTroPanel21.Size = New System.Drawing.Size(199, 198)
        Me.DranoTroPanel21.TabIndex = 343
        Me.pnlMidPlacesKB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidPlacesKB.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidPlacesKB.Controls.Add(Me.lblSearchKB)
        Me.pnlMidPlacesKB.Controls.Add(Me.CtrlSeparator7)
        Me.pnlMidPlacesKB.Controls.Add(Me.lblGoAssetsKB)
        Me.pnlMidPlacesKB.Controls.Add(Me.lblGoCompaniesKB)
        Me.pnlMidPlacesKB.Controls.Add(Me.lblGoUsersKB)
        Me.pnlMidPlacesKB.Controls.Add(Me.lblGoWorkOrdersKB)
        CurrentPolicyRenderer.SetFieldName(Me.pnlMidPlacesKB, "")
        Me.pnlMidPlacesKB.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidPlacesKB.Name = "pnlMidPlacesKB"
        Me.pnlMidPlacesKB.PanelBottom = False
        Me.pnlMidPlacesKB.PanelColorMode = CType(9, TheMagnoPanelColor)
        Me.pnlMidPlacesKB.PanelEnableGlass = False
        Me.pnlMidPlacesKB.PanelEnableGlassFull = False
        Me.pnlMidPlacesKB.PanelEnableShadow = False
        Me.pnlMidPlacesKB.PanelRedrawLabels = False
        Me.pnlMidPlacesKB.PanelTop = Nothing
        Me.pnlMidPlacesKB.PanelUseGradient = False
        Me.pnlMidPlacesKB.Size = New System.Drawing.Size(197, 165)
        Me.pnlMidPlacesKB.TabIndex = 0
        Me.lblSearchKB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearchKB.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblSearchKB, "")
        Me.lblSearchKB.LinkImage = CType(resources.GetObject("lblSearchKB.LinkImage"), System.Drawing.Image)
        Me.lblSearchKB.LinkText = "Search Knowledge Base"
        Me.lblSearchKB.Location = New System.Drawing.Point(2, 129)
        Me.lblSearchKB.Name = "lblSearchKB"
        Me.lblSearchKB.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblSearchKB.Size = New System.Drawing.Size(201, 28)
        Me.lblSearchKB.TabIndex = 253
        Me.CtrlSeparator7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator7.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator7, "")
        Me.CtrlSeparator7.Location = New System.Drawing.Point(8, 115)
        Me.CtrlSeparator7.Name = "CtrlSeparator7"
        Me.CtrlSeparator7.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator7.TabIndex = 252
        Me.lblGoAssetsKB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoAssetsKB.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblGoAssetsKB, "")
        Me.lblGoAssetsKB.LinkImage = CType(resources.GetObject("lblGoAssetsKB.LinkImage"), System.Drawing.Image)
        Me.lblGoAssetsKB.LinkText = "Assets..."
        Me.lblGoAssetsKB.Location = New System.Drawing.Point(2, 88)
        Me.lblGoAssetsKB.Name = "lblGoAssetsKB"
        Me.lblGoAssetsKB.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoAssetsKB.Size = New System.Drawing.Size(201, 28)
        Me.lblGoAssetsKB.TabIndex = 251
        Me.lblGoCompaniesKB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoCompaniesKB.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblGoCompaniesKB, "")
        Me.lblGoCompaniesKB.LinkImage = CType(resources.GetObject("lblGoCompaniesKB.LinkImage"), System.Drawing.Image)
        Me.lblGoCompaniesKB.LinkText = "Companies"
        Me.lblGoCompaniesKB.Location = New System.Drawing.Point(2, 60)
        Me.lblGoCompaniesKB.Name = "lblGoCompaniesKB"
        Me.lblGoCompaniesKB.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoCompaniesKB.Size = New System.Drawing.Size(201, 28)
        Me.lblGoCompaniesKB.TabIndex = 250
        Me.lblGoUsersKB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoUsersKB.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblGoUsersKB, "")
        Me.lblGoUsersKB.LinkImage = CType(resources.GetObject("lblGoUsersKB.LinkImage"), System.Drawing.Image)
        Me.lblGoUsersKB.LinkText = "Users..."
        Me.lblGoUsersKB.Location = New System.Drawing.Point(2, 32)
        Me.lblGoUsersKB.Name = "lblGoUsersKB"
        Me.lblGoUsersKB.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoUsersKB.Size = New System.Drawing.Size(201, 28)
        Me.lblGoUsersKB.TabIndex = 249
        Me.lblGoWorkOrdersKB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoWorkOrdersKB.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblGoWorkOrdersKB, "")
        Me.lblGoWorkOrdersKB.LinkImage = CType(resources.GetObject("lblGoWorkOrdersKB.LinkImage"), System.Drawing.Image)
        Me.lblGoWorkOrdersKB.LinkText = "Work Orders..."
        Me.lblGoWorkOrdersKB.Location = New System.Drawing.Point(2, 4)
        Me.lblGoWorkOrdersKB.Name = "lblGoWorkOrdersKB"
        Me.lblGoWorkOrdersKB.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoWorkOrdersKB.Size = New System.Drawing.Size(201, 28)
        Me.lblGoWorkOrdersKB.TabIndex = 248
        Me.CtrlPanelHeader19.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader19.Dock = System.Windows.Forms.DockStyle.Top
        CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader19, "")
        Me.CtrlPanelHeader19.Inverted = False
        Me.CtrlPanelHeader19.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader19.Name = "CtrlPanelHeader19"
        Me.CtrlPanelHeader19.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader19.ShowCloseBox = False
        Me.CtrlPanelHeader19.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader19.TabIndex = 1
        Me.CtrlPanelHeader19.Title = "Other Places"
        Me.DranoTroPanel15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DranoTroPanel15.AutoPaintBorder = True
        Me.DranoTroPanel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel15.Controls.Add(Me.Panel11)
        Me.DranoTroPanel15.Controls.Add(Me.CtrlPanelHeader13)
        CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel15, "")
        DranoTroPanel15.Location = New System.Drawing.Point(8, 269)
        DranoTroPanel15.MinimizationMode = CType(1, TheMinimizationMode)
        Me.DranoTroPanel15.Name = "DranoTroPanel15"
        DranoTroPanel15.Padding = New System.Windows.Forms.Padding(1)
        DranoTroPanel15.PanelUseGradient = True
        Me.DranoTroPanel15.Size = New System.Drawing.Size(199, 94)
        Me.DranoTroPanel15.TabIndex = 342
        Me.Panel11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel11.Controls.Add(Me.lblKBtechSupport)
        Me.Panel11.Controls.Add(Me.PictureBox3)
        CurrentPolicyRenderer.SetFieldName(Me.Panel11, "")
        Me.Panel11.Location = New System.Drawing.Point(1, 32)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.PanelBottom = False
        Me.Panel11.PanelColorMode = CType(9, TheMagnoPanelColor)
        Me.Panel11.PanelEnableGlass = False
        Me.Panel11.PanelEnableGlassFull = False
        Me.Panel11.PanelEnableShadow = False
        Me.Panel11.PanelRedrawLabels = False
        Me.Panel11.PanelTop = Nothing
        Me.Panel11.PanelUseGradient = False
        Me.Panel11.Size = New System.Drawing.Size(197, 61)
        Me.Panel11.TabIndex = 0
        Me.lblKBtechSupport.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblKBtechSupport, "")
        Me.lblKBtechSupport.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblKBtechSupport.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKBtechSupport.LinkText = "Questions, comments, technical support, or feedback..."
        Me.lblKBtechSupport.Location = New System.Drawing.Point(30, 2)
        Me.lblKBtechSupport.Name = "lblKBtechSupport"
        Me.lblKBtechSupport.Size = New System.Drawing.Size(147, 57)
        Me.lblKBtechSupport.TabIndex = 1
        CurrentPolicyRenderer.SetFieldName(Me.PictureBox3, "")
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(11, 10)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        Me.CtrlPanelHeader13.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader13.Dock = System.Windows.Forms.DockStyle.Top
        CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader13, "")
        Me.CtrlPanelHeader13.Inverted = False
        Me.CtrlPanelHeader13.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader13.Name = "CtrlPanelHeader13"
        Me.CtrlPanelHeader13.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader13.ShowCloseBox = False
        Me.CtrlPanelHeader13.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader13.TabIndex = 1
        Me.CtrlPanelHeader13.Title = "Technical Support"
        Me.DranoTroPanel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DranoTroPanel9.AutoPaintBorder = True
        Me.DranoTroPanel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel9.Controls.Add(Me.Panel3)
        Me.DranoTroPanel9.Controls.Add(Me.CtrlPanelHeader9)
        CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel9, "")
        DranoTroPanel9.Location = New System.Drawing.Point(8, 188)
        DranoTroPanel9.MinimizationMode = CType(1, TheMinimizationMode)
        Me.DranoTroPanel9.Name = "DranoTroPanel9"
        DranoTroPanel9.Padding = New System.Windows.Forms.Padding(1)
        DranoTroPanel9.PanelUseGradient = True
        Me.DranoTroPanel9.Size = New System.Drawing.Size(199, 71)
        Me.DranoTroPanel9.TabIndex = 339
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lblKbConfigCategories)
        CurrentPolicyRenderer.SetFieldName(Me.Panel3, "")
        Me.Panel3.Location = New System.Drawing.Point(1, 32)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.PanelBottom = False
        Me.Panel3.PanelColorMode = CType(9, TheMagnoPanelColor)
        Me.Panel3.PanelEnableGlass = False
        Me.Panel3.PanelEnableGlassFull = False
        Me.Panel3.PanelEnableShadow = False
        Me.Panel3.PanelRedrawLabels = False
        Me.Panel3.PanelTop = Nothing
        Me.Panel3.PanelUseGradient = False
        Me.Panel3.Size = New System.Drawing.Size(197, 38)
        Me.Panel3.TabIndex = 0
        Me.lblKbConfigCategories.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKbConfigCategories.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblKbConfigCategories, "")
        Me.lblKbConfigCategories.LinkImage = CType(resources.GetObject("lblKbConfigCategories.LinkImage"), System.Drawing.Image)
        Me.lblKbConfigCategories.LinkText = "Configure KB Categories"
        Me.lblKbConfigCategories.Location = New System.Drawing.Point(2, 4)
        Me.lblKbConfigCategories.Name = "lblKbConfigCategories"
        Me.lblKbConfigCategories.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblKbConfigCategories.Size = New System.Drawing.Size(201, 28)
        Me.lblKbConfigCategories.TabIndex = 244
        Me.CtrlPanelHeader9.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader9.Dock = System.Windows.Forms.DockStyle.Top
        CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader9, "")
        Me.CtrlPanelHeader9.Inverted = False
        Me.CtrlPanelHeader9.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader9.Name = "CtrlPanelHeader9"
        Me.CtrlPanelHeader9.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader9.ShowCloseBox = False
        Me.CtrlPanelHeader9.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader9.TabIndex = 1
        Me.CtrlPanelHeader9.Title = "Configuration"
        Me.DranoTroPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DranoTroPanel3.AutoPaintBorder = True
        Me.DranoTroPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel3.Controls.Add(Me.Panel4)
        Me.DranoTroPanel3.Controls.Add(Me.CtrlPanelHeader4)
        CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel3, "")
        DranoTroPanel3.Location = New System.Drawing.Point(8, 10)
        DranoTroPanel3.MinimizationMode = CType(1, TheMinimizationMode)
        Me.DranoTroPanel3.Name = "DranoTroPanel3"
        DranoTroPanel3.Padding = New System.Windows.Forms.Padding(1)
        DranoTroPanel3.PanelUseGradient = True
        Me.DranoTroPanel3.Size = New System.Drawing.Size(199, 168)
        Me.DranoTroPanel3.TabIndex = 338
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel4.Controls.Add(Me.CtrlSeparator10)
        Me.Panel4.Controls.Add(Me.lblKBPrint)
        Me.Panel4.Controls.Add(Me.lblKBDelete)
        Me.Panel4.Controls.Add(Me.lblKBEdit)
        Me.Panel4.Controls.Add(Me.lblKbArticleAdd)
        CurrentPolicyRenderer.SetFieldName(Me.Panel4, "")
        Me.Panel4.Location = New System.Drawing.Point(1, 32)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.PanelBottom = False
        Me.Panel4.PanelColorMode = CType(9, TheMagnoPanelColor)
        Me.Panel4.PanelEnableGlass = False
        Me.Panel4.PanelEnableGlassFull = False
        Me.Panel4.PanelEnableShadow = False
        Me.Panel4.PanelRedrawLabels = False
        Me.Panel4.PanelTop = Nothing
        Me.Panel4.PanelUseGradient = False
        Me.Panel4.Size = New System.Drawing.Size(197, 135)
        Me.Panel4.TabIndex = 0
        Me.CtrlSeparator10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator10.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator10, "")
        Me.CtrlSeparator10.Location = New System.Drawing.Point(8, 86)
        Me.CtrlSeparator10.Name = "CtrlSeparator10"
        Me.CtrlSeparator10.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator10.TabIndex = 249
        Me.lblKBPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKBPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        CurrentPolicyRenderer.SetFieldName(Me.lblKBPrint, "")
        Me.lblKBPrint.LinkImage = CType(resources.GetObject("lblKBPrint.LinkImage"), System.Drawing.Image)
        Me.lblKBPrint.LinkText = "Print a Report"
        Me.lblKBPrint.Location = New System.Drawing.Point(2, 100)
        Me.lblKBPrint.Name = "lblKBPrint"
        Me.lblKBPrint.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblKBPrint.Size = New System.Drawing.Size(201, 28)
    End Sub
End Class
