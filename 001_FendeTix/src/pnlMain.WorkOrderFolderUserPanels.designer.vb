Partial Class pnlMain
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pnlMain))
        Me.pnlManagement_WorkOrderInformation.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_WorkOrderInformation.TabIndex = 350
        '
        'DranoTroPanel26
        '
        Me.DranoTroPanel26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel26.AutoPaintBorder = True
        Me.DranoTroPanel26.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel26.Controls.Add(Me.MagnoPanel4)
        Me.DranoTroPanel26.Controls.Add(Me.CtrlPanelHeader24)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel26, "")
        Me.DranoTroPanel26.Location = New System.Drawing.Point(8, 434)
        Me.DranoTroPanel26.MinimizationMode = FendeTix.TheMinimizationMode.Default
        Me.DranoTroPanel26.Name = "DranoTroPanel26"
        Me.DranoTroPanel26.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel26.PanelUseGradient = True
        Me.DranoTroPanel26.Size = New System.Drawing.Size(199, 130)
        Me.DranoTroPanel26.TabIndex = 340
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel4.Controls.Add(Me.chkApproved)
        Me.MagnoPanel4.Controls.Add(Me.lblConvertToArticle)
        Me.MagnoPanel4.Controls.Add(Me.chkWorkOrderExcludeAutomation)
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel4, "")
        Me.MagnoPanel4.Location = New System.Drawing.Point(1, 32)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelBottom = False
        Me.MagnoPanel4.PanelColorMode = FendeTix.TheMagnoPanelColor.Normal
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelEnableGlassFull = False
        Me.MagnoPanel4.PanelEnableShadow = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelTop = Nothing
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(197, 97)
        Me.MagnoPanel4.TabIndex = 0
        '
        'chkApproved
        '
        Me.chkApproved.AutoSize = True
        Me.CurrentPolicyRenderer.SetFieldName(Me.chkApproved, "Work_Order_Approved")
        Me.chkApproved.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkApproved.Location = New System.Drawing.Point(11, 66)
        Me.chkApproved.Name = "chkApproved"
        Me.chkApproved.Size = New System.Drawing.Size(78, 18)
        Me.chkApproved.TabIndex = 247
        Me.chkApproved.Text = "Approved"
        Me.chkApproved.UseVisualStyleBackColor = True
        '
        'lblConvertToArticle
        '
        Me.lblConvertToArticle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConvertToArticle.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblConvertToArticle, "")
        Me.lblConvertToArticle.LinkImage = CType(resources.GetObject("lblConvertToArticle.LinkImage"), System.Drawing.Image)
        Me.lblConvertToArticle.LinkText = "Convert to Knowledge Article"
        Me.lblConvertToArticle.Location = New System.Drawing.Point(-1, 6)
        Me.lblConvertToArticle.Name = "lblConvertToArticle"
        Me.lblConvertToArticle.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblConvertToArticle.Size = New System.Drawing.Size(201, 28)
        Me.lblConvertToArticle.TabIndex = 246
        '
        'chkWorkOrderExcludeAutomation
        '
        Me.chkWorkOrderExcludeAutomation.AutoSize = True
        Me.CurrentPolicyRenderer.SetFieldName(Me.chkWorkOrderExcludeAutomation, "")
        Me.chkWorkOrderExcludeAutomation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWorkOrderExcludeAutomation.Location = New System.Drawing.Point(11, 39)
        Me.chkWorkOrderExcludeAutomation.Name = "chkWorkOrderExcludeAutomation"
        Me.chkWorkOrderExcludeAutomation.Size = New System.Drawing.Size(149, 18)
        Me.chkWorkOrderExcludeAutomation.TabIndex = 245
        Me.chkWorkOrderExcludeAutomation.Text = "Exclude from Automation"
        Me.chkWorkOrderExcludeAutomation.UseVisualStyleBackColor = True
        '
        'CtrlPanelHeader24
        '
        Me.CtrlPanelHeader24.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader24.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader24, "")
        Me.CtrlPanelHeader24.Inverted = False
        Me.CtrlPanelHeader24.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader24.Name = "CtrlPanelHeader24"
        Me.CtrlPanelHeader24.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader24.ShowCloseBox = False
        Me.CtrlPanelHeader24.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader24.TabIndex = 1
        Me.CtrlPanelHeader24.Title = "Configuration"
        '
        'pnlRequesterInformationBack
        '
        Me.pnlRequesterInformationBack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRequesterInformationBack.AutoPaintBorder = True
        Me.pnlRequesterInformationBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlRequesterInformationBack.Controls.Add(Me.pnlMidRequester)
        Me.pnlRequesterInformationBack.Controls.Add(Me.CtrlPanelHeader5)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlRequesterInformationBack, "")
        Me.pnlRequesterInformationBack.Location = New System.Drawing.Point(8, 176)
        Me.pnlRequesterInformationBack.MinimizationMode = FendeTix.TheMinimizationMode.Default
        Me.pnlRequesterInformationBack.Name = "pnlRequesterInformationBack"
        Me.pnlRequesterInformationBack.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlRequesterInformationBack.PanelUseGradient = True
        Me.pnlRequesterInformationBack.Size = New System.Drawing.Size(199, 247)
        Me.pnlRequesterInformationBack.TabIndex = 65
        '
        'pnlMidRequester
        '
        Me.pnlMidRequester.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidRequester.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidRequester.Controls.Add(Me.txtCompany)
        Me.pnlMidRequester.Controls.Add(Me.btnGetCompany)
        Me.pnlMidRequester.Controls.Add(Me.btnGetRequester)
        Me.pnlMidRequester.Controls.Add(Me.lstRequester)
        Me.pnlMidRequester.Controls.Add(Me.lstDepartment)
        Me.pnlMidRequester.Controls.Add(Me.lstLocation)
        Me.pnlMidRequester.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlMidRequester.Controls.Add(Me.ctrlTextLocation)
        Me.pnlMidRequester.Controls.Add(Me.ctrlTextDept)
        Me.pnlMidRequester.Controls.Add(Me.ctrlTextRequester)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMidRequester, "")
        Me.pnlMidRequester.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidRequester.Name = "pnlMidRequester"
        Me.pnlMidRequester.PanelBottom = False
        Me.pnlMidRequester.PanelColorMode = FendeTix.TheMagnoPanelColor.Normal
        Me.pnlMidRequester.PanelEnableGlass = False
        Me.pnlMidRequester.PanelEnableGlassFull = False
        Me.pnlMidRequester.PanelEnableShadow = False
        Me.pnlMidRequester.PanelRedrawLabels = False
        Me.pnlMidRequester.PanelTop = Nothing
        Me.pnlMidRequester.PanelUseGradient = False
        Me.pnlMidRequester.Size = New System.Drawing.Size(197, 214)
        Me.pnlMidRequester.TabIndex = 0
        '
        'txtCompany
        '
        Me.txtCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtCompany, "Work_Order_Company")
        Me.txtCompany.ItemAllowAdd = True
        Me.txtCompany.ItemAllowEdit = True
        Me.txtCompany.ItemDelete = True
        Me.txtCompany.ItemEnableScrolling = False
        Me.txtCompany.ItemImage = CType(resources.GetObject("txtCompany.ItemImage"), System.Drawing.Image)
        Me.txtCompany.ItemMaximum = 1
        Me.txtCompany.Location = New System.Drawing.Point(13, 180)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(148, 21)
        Me.txtCompany.TabIndex = 925
        '
        'btnGetCompany
        '
        Me.btnGetCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetCompany.ButtonImage = CType(resources.GetObject("btnGetCompany.ButtonImage"), System.Drawing.Image)
        Me.btnGetCompany.DropDown = False
        Me.btnGetCompany.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnGetCompany, "Work_Order_Company")
        Me.btnGetCompany.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetCompany.Location = New System.Drawing.Point(164, 180)
        Me.btnGetCompany.Name = "btnGetCompany"
        Me.btnGetCompany.Size = New System.Drawing.Size(23, 21)
        Me.btnGetCompany.TabIndex = 924
        Me.btnGetCompany.Text = "..."
        '
        'btnGetRequester
        '
        Me.btnGetRequester.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetRequester.ButtonImage = CType(resources.GetObject("btnGetRequester.ButtonImage"), System.Drawing.Image)
        Me.btnGetRequester.DropDown = False
        Me.btnGetRequester.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnGetRequester, "Work_Order_Requester")
        Me.btnGetRequester.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetRequester.Location = New System.Drawing.Point(164, 29)
        Me.btnGetRequester.Name = "btnGetRequester"
        Me.btnGetRequester.Size = New System.Drawing.Size(23, 21)
        Me.btnGetRequester.TabIndex = 403
        Me.btnGetRequester.Text = "..."
        '
        'lstRequester
        '
        Me.lstRequester.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstRequester, "Work_Order_Requester")
        Me.lstRequester.ItemAllowAdd = True
        Me.lstRequester.ItemAllowEdit = True
        Me.lstRequester.ItemDelete = True
        Me.lstRequester.ItemEnableScrolling = False
        Me.lstRequester.ItemImage = CType(resources.GetObject("lstRequester.ItemImage"), System.Drawing.Image)
        Me.lstRequester.ItemMaximum = 1
        Me.lstRequester.Location = New System.Drawing.Point(13, 29)
        Me.lstRequester.Name = "lstRequester"
        Me.lstRequester.Size = New System.Drawing.Size(148, 22)
        Me.lstRequester.TabIndex = 402
        '
        'lstDepartment
        '
        Me.lstDepartment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstDepartment, "Work_Order_Department")
        Me.lstDepartment.Location = New System.Drawing.Point(13, 82)
        Me.lstDepartment.Name = "lstDepartment"
        Me.lstDepartment.Size = New System.Drawing.Size(174, 21)
        Me.lstDepartment.Sorted = True
        Me.lstDepartment.TabIndex = 404
        '
        'lstLocation
        '
        Me.lstLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstLocation, "Work_Order_Location")
        Me.lstLocation.Location = New System.Drawing.Point(13, 131)
        Me.lstLocation.Name = "lstLocation"
        Me.lstLocation.Size = New System.Drawing.Size(174, 21)
        Me.lstLocation.Sorted = True
        Me.lstLocation.TabIndex = 405
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlTextSeparator4, "")
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(10, 158)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Company"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(183, 16)
        Me.CtrlTextSeparator4.TabIndex = 504
        '
        'ctrlTextLocation
        '
        Me.ctrlTextLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlTextLocation, "")
        Me.ctrlTextLocation.Location = New System.Drawing.Point(10, 109)
        Me.ctrlTextLocation.Name = "ctrlTextLocation"
        Me.ctrlTextLocation.SeparatorText = "Location"
        Me.ctrlTextLocation.Size = New System.Drawing.Size(183, 16)
        Me.ctrlTextLocation.TabIndex = 275
        '
        'ctrlTextDept
        '
        Me.ctrlTextDept.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlTextDept, "")
        Me.ctrlTextDept.Location = New System.Drawing.Point(10, 60)
        Me.ctrlTextDept.Name = "ctrlTextDept"
        Me.ctrlTextDept.SeparatorText = "Department"
        Me.ctrlTextDept.Size = New System.Drawing.Size(183, 16)
        Me.ctrlTextDept.TabIndex = 274
        '
        'ctrlTextRequester
        '
        Me.ctrlTextRequester.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlTextRequester, "")
        Me.ctrlTextRequester.Location = New System.Drawing.Point(10, 7)
        Me.ctrlTextRequester.Name = "ctrlTextRequester"
        Me.ctrlTextRequester.SeparatorText = "Requester"
        Me.ctrlTextRequester.Size = New System.Drawing.Size(183, 16)
        Me.ctrlTextRequester.TabIndex = 273
        '
        'CtrlPanelHeader5
        '
        Me.CtrlPanelHeader5.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader5.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader5, "")
        Me.CtrlPanelHeader5.Inverted = False
        Me.CtrlPanelHeader5.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader5.Name = "CtrlPanelHeader5"
        Me.CtrlPanelHeader5.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader5.ShowCloseBox = False
        Me.CtrlPanelHeader5.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader5.TabIndex = 1
        Me.CtrlPanelHeader5.Title = "Requester Information"
        '
        'DranoTroPanel4
        '
        Me.DranoTroPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel4.AutoPaintBorder = True
        Me.DranoTroPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel4.Controls.Add(Me.pnlMidTechnician)
        Me.DranoTroPanel4.Controls.Add(Me.ctrlHeaderTechnician)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel4, "")
        Me.DranoTroPanel4.Location = New System.Drawing.Point(8, 10)
        Me.DranoTroPanel4.MinimizationMode = FendeTix.TheMinimizationMode.Default
        Me.DranoTroPanel4.Name = "DranoTroPanel4"
        Me.DranoTroPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel4.PanelUseGradient = True
        Me.DranoTroPanel4.Size = New System.Drawing.Size(199, 155)
        Me.DranoTroPanel4.TabIndex = 335
        '
        'pnlMidTechnician
        '
        Me.pnlMidTechnician.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidTechnician.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidTechnician.Controls.Add(Me.lstSupportRepresentative)
        Me.pnlMidTechnician.Controls.Add(Me.CtrlTextSeparator6)
        Me.pnlMidTechnician.Controls.Add(Me.btnGetSupportRepresentative)
        Me.pnlMidTechnician.Controls.Add(Me.lstTechnicians)
        Me.pnlMidTechnician.Controls.Add(Me.ctrlTextTechnician)
        Me.pnlMidTechnician.Controls.Add(Me.btnGetTechnicians)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMidTechnician, "")
        Me.pnlMidTechnician.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidTechnician.Name = "pnlMidTechnician"
        Me.pnlMidTechnician.PanelBottom = False
        Me.pnlMidTechnician.PanelColorMode = FendeTix.TheMagnoPanelColor.Normal
        Me.pnlMidTechnician.PanelEnableGlass = False
        Me.pnlMidTechnician.PanelEnableGlassFull = False
        Me.pnlMidTechnician.PanelEnableShadow = False
        Me.pnlMidTechnician.PanelRedrawLabels = False
        Me.pnlMidTechnician.PanelTop = Nothing
        Me.pnlMidTechnician.PanelUseGradient = False
        Me.pnlMidTechnician.Size = New System.Drawing.Size(197, 122)
        Me.pnlMidTechnician.TabIndex = 0
        '
        'lstSupportRepresentative
        '
        Me.lstSupportRepresentative.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstSupportRepresentative, "Work_Order_Support_Representative")
        Me.lstSupportRepresentative.ItemAllowAdd = True
        Me.lstSupportRepresentative.ItemAllowEdit = True
        Me.lstSupportRepresentative.ItemDelete = True
        Me.lstSupportRepresentative.ItemEnableScrolling = False
        Me.lstSupportRepresentative.ItemImage = CType(resources.GetObject("lstSupportRepresentative.ItemImage"), System.Drawing.Image)
        Me.lstSupportRepresentative.ItemMaximum = 1
        Me.lstSupportRepresentative.Location = New System.Drawing.Point(13, 84)
        Me.lstSupportRepresentative.Name = "lstSupportRepresentative"
        Me.lstSupportRepresentative.Size = New System.Drawing.Size(148, 22)
        Me.lstSupportRepresentative.TabIndex = 403
        '
        'CtrlTextSeparator6
        '
        Me.CtrlTextSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlTextSeparator6, "")
        Me.CtrlTextSeparator6.Location = New System.Drawing.Point(10, 61)
        Me.CtrlTextSeparator6.Name = "CtrlTextSeparator6"
        Me.CtrlTextSeparator6.SeparatorText = "Support Representative"
        Me.CtrlTextSeparator6.Size = New System.Drawing.Size(183, 16)
        Me.CtrlTextSeparator6.TabIndex = 402
        '
        'btnGetSupportRepresentative
        '
        Me.btnGetSupportRepresentative.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetSupportRepresentative.ButtonImage = CType(resources.GetObject("btnGetSupportRepresentative.ButtonImage"), System.Drawing.Image)
        Me.btnGetSupportRepresentative.DropDown = False
        Me.btnGetSupportRepresentative.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnGetSupportRepresentative, "Work_Order_Support_Representative")
        Me.btnGetSupportRepresentative.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetSupportRepresentative.Location = New System.Drawing.Point(164, 84)
        Me.btnGetSupportRepresentative.Name = "btnGetSupportRepresentative"
        Me.btnGetSupportRepresentative.Size = New System.Drawing.Size(23, 21)
        Me.btnGetSupportRepresentative.TabIndex = 404
        Me.btnGetSupportRepresentative.Text = "..."
        '
        'lstTechnicians
        '
        Me.lstTechnicians.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstTechnicians, "work_orders_technicians")
        Me.lstTechnicians.ItemAllowAdd = True
        Me.lstTechnicians.ItemAllowEdit = True
        Me.lstTechnicians.ItemDelete = True
        Me.lstTechnicians.ItemEnableScrolling = True
        Me.lstTechnicians.ItemImage = CType(resources.GetObject("lstTechnicians.ItemImage"), System.Drawing.Image)
        Me.lstTechnicians.ItemMaximum = 1024
        Me.lstTechnicians.Location = New System.Drawing.Point(13, 30)
        Me.lstTechnicians.Name = "lstTechnicians"
        Me.lstTechnicians.Size = New System.Drawing.Size(148, 22)
        Me.lstTechnicians.TabIndex = 400
        '
        'ctrlTextTechnician
        '
        Me.ctrlTextTechnician.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlTextTechnician, "")
        Me.ctrlTextTechnician.Location = New System.Drawing.Point(10, 7)
        Me.ctrlTextTechnician.Name = "ctrlTextTechnician"
        Me.ctrlTextTechnician.SeparatorText = "Technician(s)"
        Me.ctrlTextTechnician.Size = New System.Drawing.Size(183, 16)
        Me.ctrlTextTechnician.TabIndex = 272
        '
        'btnGetTechnicians
        '
        Me.btnGetTechnicians.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetTechnicians.ButtonImage = CType(resources.GetObject("btnGetTechnicians.ButtonImage"), System.Drawing.Image)
        Me.btnGetTechnicians.DropDown = False
        Me.btnGetTechnicians.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnGetTechnicians, "work_orders_technicians")
        Me.btnGetTechnicians.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetTechnicians.Location = New System.Drawing.Point(164, 30)
        Me.btnGetTechnicians.Name = "btnGetTechnicians"
        Me.btnGetTechnicians.Size = New System.Drawing.Size(23, 21)
        Me.btnGetTechnicians.TabIndex = 401
        Me.btnGetTechnicians.Text = "..."
        '
        'ctrlHeaderTechnician
        '
        Me.ctrlHeaderTechnician.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderTechnician.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlHeaderTechnician, "")
        Me.ctrlHeaderTechnician.Inverted = False
        Me.ctrlHeaderTechnician.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderTechnician.Name = "ctrlHeaderTechnician"
        Me.ctrlHeaderTechnician.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ctrlHeaderTechnician.ShowCloseBox = False
        Me.ctrlHeaderTechnician.Size = New System.Drawing.Size(197, 30)
        Me.ctrlHeaderTechnician.TabIndex = 1
        Me.ctrlHeaderTechnician.Title = "Personnel"
        '
        'pnlManagement_Folders
        '
        Me.pnlManagement_Folders.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_Folders.Controls.Add(Me.DranoTroPanel5)
        Me.pnlManagement_Folders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_Folders, "")
        Me.pnlManagement_Folders.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Folders.Name = "pnlManagement_Folders"
        Me.pnlManagement_Folders.PanelBottom = False
        Me.pnlManagement_Folders.PanelColorMode = FendeTix.TheMagnoPanelColor.HighContrast
        Me.pnlManagement_Folders.PanelEnableGlass = False
        Me.pnlManagement_Folders.PanelEnableGlassFull = False
        Me.pnlManagement_Folders.PanelEnableShadow = False
        Me.pnlManagement_Folders.PanelRedrawLabels = False
        Me.pnlManagement_Folders.PanelTop = Nothing
        Me.pnlManagement_Folders.PanelUseGradient = True
        Me.pnlManagement_Folders.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_Folders.TabIndex = 351
        '
        'DranoTroPanel5
        '
        Me.DranoTroPanel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel5.AutoPaintBorder = True
        Me.DranoTroPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel5.Controls.Add(Me.pnlMidFolders)
        Me.DranoTroPanel5.Controls.Add(Me.ctrlFolders)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel5, "")
        Me.DranoTroPanel5.Location = New System.Drawing.Point(8, 10)
        Me.DranoTroPanel5.MinimizationMode = FendeTix.TheMinimizationMode.Default
        Me.DranoTroPanel5.Name = "DranoTroPanel5"
        Me.DranoTroPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel5.PanelUseGradient = True
        Me.DranoTroPanel5.Size = New System.Drawing.Size(199, 726)
        Me.DranoTroPanel5.TabIndex = 336
        '
        'pnlMidFolders
        '
        Me.pnlMidFolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidFolders.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidFolders.Controls.Add(Me.lstFolders)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMidFolders, "")
        Me.pnlMidFolders.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidFolders.Name = "pnlMidFolders"
        Me.pnlMidFolders.PanelBottom = False
        Me.pnlMidFolders.PanelColorMode = FendeTix.TheMagnoPanelColor.Normal
        Me.pnlMidFolders.PanelEnableGlass = False
        Me.pnlMidFolders.PanelEnableGlassFull = False
        Me.pnlMidFolders.PanelEnableShadow = False
        Me.pnlMidFolders.PanelRedrawLabels = False
        Me.pnlMidFolders.PanelTop = Nothing
        Me.pnlMidFolders.PanelUseGradient = False
        Me.pnlMidFolders.Size = New System.Drawing.Size(197, 693)
        Me.pnlMidFolders.TabIndex = 0
        '
        'lstFolders
        '
        Me.lstFolders.AllowDrop = True
        Me.lstFolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstFolders, "")
        Me.lstFolders.FullRowSelect = True
        Me.lstFolders.HideSelection = False
        Me.lstFolders.HotTracking = True
        Me.lstFolders.ItemHeight = 20
        Me.lstFolders.Location = New System.Drawing.Point(10, 11)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.ShowLines = False
        Me.lstFolders.ShowRootLines = False
        Me.lstFolders.Size = New System.Drawing.Size(178, 671)
        Me.lstFolders.TabIndex = 3
        '
        'ctrlFolders
        '
        Me.ctrlFolders.BackColor = System.Drawing.Color.White
        Me.ctrlFolders.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlFolders, "")
        Me.ctrlFolders.Inverted = False
        Me.ctrlFolders.Location = New System.Drawing.Point(1, 1)
        Me.ctrlFolders.Name = "ctrlFolders"
        Me.ctrlFolders.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ctrlFolders.ShowCloseBox = True
        Me.ctrlFolders.Size = New System.Drawing.Size(197, 30)
        Me.ctrlFolders.TabIndex = 1
        Me.ctrlFolders.Title = "Folders"
        '
        'pnlManagement_UserInformation
        '
        Me.pnlManagement_UserInformation.AutoScroll = True
        Me.pnlManagement_UserInformation.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_UserInformation.Controls.Add(Me.DranoTroPanel18)
        Me.pnlManagement_UserInformation.Controls.Add(Me.DranoTroPanel2)
        Me.pnlManagement_UserInformation.Controls.Add(Me.DranoTroPanel1)
        Me.pnlManagement_UserInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_UserInformation, "")
        Me.pnlManagement_UserInformation.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_UserInformation.Name = "pnlManagement_UserInformation"
        Me.pnlManagement_UserInformation.PanelBottom = False
        Me.pnlManagement_UserInformation.PanelColorMode = FendeTix.TheMagnoPanelColor.HighContrast
        Me.pnlManagement_UserInformation.PanelEnableGlass = False
        Me.pnlManagement_UserInformation.PanelEnableGlassFull = False
        Me.pnlManagement_UserInformation.PanelEnableShadow = False
        Me.pnlManagement_UserInformation.PanelRedrawLabels = False
        Me.pnlManagement_UserInformation.PanelTop = Nothing
        Me.pnlManagement_UserInformation.PanelUseGradient = True
        Me.pnlManagement_UserInformation.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_UserInformation.TabIndex = 352
        '
        'DranoTroPanel18
        '
        Me.DranoTroPanel18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel18.AutoPaintBorder = True
        Me.DranoTroPanel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel18.Controls.Add(Me.MagnoPanel1)
        Me.DranoTroPanel18.Controls.Add(Me.CtrlPanelHeader16)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel18, "")
        Me.DranoTroPanel18.Location = New System.Drawing.Point(8, 248)
        Me.DranoTroPanel18.MinimizationMode = FendeTix.TheMinimizationMode.Default
        Me.DranoTroPanel18.Name = "DranoTroPanel18"
        Me.DranoTroPanel18.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel18.PanelUseGradient = True
        Me.DranoTroPanel18.Size = New System.Drawing.Size(199, 182)
        Me.DranoTroPanel18.TabIndex = 340
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.PictureBox6)
        Me.MagnoPanel1.Controls.Add(Me.lblNote)
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel1, "")
        Me.MagnoPanel1.Location = New System.Drawing.Point(1, 32)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelBottom = False
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.Normal
        Me.MagnoPanel1.PanelEnableGlass = False
        Me.MagnoPanel1.PanelEnableGlassFull = False
        Me.MagnoPanel1.PanelEnableShadow = False
        Me.MagnoPanel1.PanelRedrawLabels = False
        Me.MagnoPanel1.PanelTop = Nothing
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(197, 149)
        Me.MagnoPanel1.TabIndex = 0
        '
        'PictureBox6
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.PictureBox6, "")
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(13, 12)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.TabIndex = 1
        Me.PictureBox6.TabStop = False
        '
        'lblNote
        '
        Me.lblNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNote.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblNote.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblNote, "")
        Me.lblNote.Location = New System.Drawing.Point(36, 10)
        Me.lblNote.Multiline = True
        Me.lblNote.Name = "lblNote"
        Me.lblNote.ReadOnly = True
        Me.lblNote.Size = New System.Drawing.Size(151, 137)
        Me.lblNote.TabIndex = 0
        Me.lblNote.Text = resources.GetString("lblNote.Text")
        '
        'CtrlPanelHeader16
        '
        Me.CtrlPanelHeader16.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader16.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader16, "")
        Me.CtrlPanelHeader16.Inverted = False
        Me.CtrlPanelHeader16.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader16.Name = "CtrlPanelHeader16"
        Me.CtrlPanelHeader16.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader16.ShowCloseBox = False
        Me.CtrlPanelHeader16.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader16.TabIndex = 1
        Me.CtrlPanelHeader16.Title = "Note"
        '
        'DranoTroPanel2
        '
        Me.DranoTroPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel2.AutoPaintBorder = True
        Me.DranoTroPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel2.Controls.Add(Me.pnlMidPermissionsRestrictions)
        Me.DranoTroPanel2.Controls.Add(Me.CtrlPanelHeader3)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel2, "")
        Me.DranoTroPanel2.Location = New System.Drawing.Point(8, 158)
        Me.DranoTroPanel2.MinimizationMode = FendeTix.TheMinimizationMode.Default
        Me.DranoTroPanel2.Name = "DranoTroPanel2"
        Me.DranoTroPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel2.PanelUseGradient = True
        Me.DranoTroPanel2.Size = New System.Drawing.Size(199, 80)
        Me.DranoTroPanel2.TabIndex = 339
        '
        'pnlMidPermissionsRestrictions
        '
        Me.pnlMidPermissionsRestrictions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidPermissionsRestrictions.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidPermissionsRestrictions.Controls.Add(Me.lblUserRestrictions)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMidPermissionsRestrictions, "")
        Me.pnlMidPermissionsRestrictions.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidPermissionsRestrictions.Name = "pnlMidPermissionsRestrictions"
        Me.pnlMidPermissionsRestrictions.PanelBottom = False
        Me.pnlMidPermissionsRestrictions.PanelColorMode = FendeTix.TheMagnoPanelColor.Normal
        Me.pnlMidPermissionsRestrictions.PanelEnableGlass = False
        Me.pnlMidPermissionsRestrictions.PanelEnableGlassFull = False
        Me.pnlMidPermissionsRestrictions.PanelEnableShadow = False
        Me.pnlMidPermissionsRestrictions.PanelRedrawLabels = False
        Me.pnlMidPermissionsRestrictions.PanelTop = Nothing
        Me.pnlMidPermissionsRestrictions.PanelUseGradient = False
        Me.pnlMidPermissionsRestrictions.Size = New System.Drawing.Size(197, 47)
        Me.pnlMidPermissionsRestrictions.TabIndex = 0
        '
        'lblUserRestrictions
        '
        Me.lblUserRestrictions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserRestrictions.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblUserRestrictions, "")
        Me.lblUserRestrictions.LinkImage = CType(resources.GetObject("lblUserRestrictions.LinkImage"), System.Drawing.Image)
        Me.lblUserRestrictions.LinkText = "Change Security Policy"
        Me.lblUserRestrictions.Location = New System.Drawing.Point(4, 8)
        Me.lblUserRestrictions.Name = "lblUserRestrictions"
        Me.lblUserRestrictions.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblUserRestrictions.Size = New System.Drawing.Size(199, 28)
        Me.lblUserRestrictions.TabIndex = 104
        '
        'CtrlPanelHeader3
        '
        Me.CtrlPanelHeader3.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader3.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader3, "")
        Me.CtrlPanelHeader3.Inverted = False
        Me.CtrlPanelHeader3.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader3.Name = "CtrlPanelHeader3"
        Me.CtrlPanelHeader3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader3.ShowCloseBox = False
        Me.CtrlPanelHeader3.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader3.TabIndex = 1
        Me.CtrlPanelHeader3.Title = "User Tasks"
        '
        'DranoTroPanel1
        '
        Me.DranoTroPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel1.AutoPaintBorder = True
        Me.DranoTroPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel1.Controls.Add(Me.pnlMidUserInformation)
        Me.DranoTroPanel1.Controls.Add(Me.ctrlPnlHeaderUserInformation)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel1, "")
        Me.DranoTroPanel1.Location = New System.Drawing.Point(8, 10)
        Me.DranoTroPanel1.MinimizationMode = FendeTix.TheMinimizationMode.Default
        Me.DranoTroPanel1.Name = "DranoTroPanel1"
        Me.DranoTroPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel1.PanelUseGradient = True
        Me.DranoTroPanel1.Size = New System.Drawing.Size(199, 138)
        Me.DranoTroPanel1.TabIndex = 338
        '
        'pnlMidUserInformation
        '
        Me.pnlMidUserInformation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidUserInformation.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidUserInformation.Controls.Add(Me.chkUserCustomer)
        Me.pnlMidUserInformation.Controls.Add(Me.chkUserTechnician)
        Me.pnlMidUserInformation.Controls.Add(Me.chkUserAdministrator)
        Me.pnlMidUserInformation.Controls.Add(Me.chkUserRequester)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMidUserInformation, "")
        Me.pnlMidUserInformation.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidUserInformation.Name = "pnlMidUserInformation"
        Me.pnlMidUserInformation.PanelBottom = False
        Me.pnlMidUserInformation.PanelColorMode = FendeTix.TheMagnoPanelColor.Normal
        Me.pnlMidUserInformation.PanelEnableGlass = False
        Me.pnlMidUserInformation.PanelEnableGlassFull = False
        Me.pnlMidUserInformation.PanelEnableShadow = False
        Me.pnlMidUserInformation.PanelRedrawLabels = False
        Me.pnlMidUserInformation.PanelTop = Nothing
        Me.pnlMidUserInformation.PanelUseGradient = False
        Me.pnlMidUserInformation.Size = New System.Drawing.Size(197, 105)
        Me.pnlMidUserInformation.TabIndex = 0
        '
        'chkUserCustomer
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.chkUserCustomer, "User_Type")
        Me.chkUserCustomer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserCustomer.Location = New System.Drawing.Point(13, 77)
        Me.chkUserCustomer.Name = "chkUserCustomer"
        Me.chkUserCustomer.Size = New System.Drawing.Size(177, 24)
        Me.chkUserCustomer.TabIndex = 103
        Me.chkUserCustomer.TabStop = True
        Me.chkUserCustomer.Text = "Customer"
        '
        'chkUserTechnician
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.chkUserTechnician, "User_Type")
        Me.chkUserTechnician.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserTechnician.Location = New System.Drawing.Point(13, 53)
        Me.chkUserTechnician.Name = "chkUserTechnician"
        Me.chkUserTechnician.Size = New System.Drawing.Size(177, 24)
        Me.chkUserTechnician.TabIndex = 102
        Me.chkUserTechnician.TabStop = True
        Me.chkUserTechnician.Text = "Technician"
        '
        'chkUserAdministrator
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.chkUserAdministrator, "User_Type")
        Me.chkUserAdministrator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserAdministrator.Location = New System.Drawing.Point(13, 29)
        Me.chkUserAdministrator.Name = "chkUserAdministrator"
        Me.chkUserAdministrator.Size = New System.Drawing.Size(177, 24)
        Me.chkUserAdministrator.TabIndex = 101
        Me.chkUserAdministrator.TabStop = True
        Me.chkUserAdministrator.Text = "Administrator"
        '
        'chkUserRequester
        '
        Me.chkUserRequester.Checked = True
        Me.CurrentPolicyRenderer.SetFieldName(Me.chkUserRequester, "User_Type")
        Me.chkUserRequester.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserRequester.Location = New System.Drawing.Point(13, 5)
        Me.chkUserRequester.Name = "chkUserRequester"
        Me.chkUserRequester.Size = New System.Drawing.Size(177, 24)
        Me.chkUserRequester.TabIndex = 100
        Me.chkUserRequester.TabStop = True
        Me.chkUserRequester.Text = "Staff Member"
        '
        'ctrlPnlHeaderUserInformation
        '
        Me.ctrlPnlHeaderUserInformation.BackColor = System.Drawing.Color.White
        Me.ctrlPnlHeaderUserInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlPnlHeaderUserInformation, "")
        Me.ctrlPnlHeaderUserInformation.Inverted = False
        Me.ctrlPnlHeaderUserInformation.Location = New System.Drawing.Point(1, 1)
        Me.ctrlPnlHeaderUserInformation.Name = "ctrlPnlHeaderUserInformation"
        Me.ctrlPnlHeaderUserInformation.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ctrlPnlHeaderUserInformation.ShowCloseBox = False
    End Sub

End Class
