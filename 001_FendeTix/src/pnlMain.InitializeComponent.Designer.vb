Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pnlMain))
        Me.pnlFenraNor = New FendeTix.DranoTroPanel
        Me.pnlMidFenraNor = New FendeTix.MagnoPanel
        Me.CtrlSeparator2 = New FendeTix.ctrlSeparator
        Me.lblPrintWorkOrders = New FendeTix.ctrlLinkLabel
        Me.lblDeleteWorkOrder = New FendeTix.ctrlLinkLabel
        Me.lblNewWorkOrder = New FendeTix.ctrlLinkLabel
        Me.lblOpenWorkOrder = New FendeTix.ctrlLinkLabel
        Me.ctrlHeaderMain = New FendeTix.ctrlPanelHeader
        Me.pnlDetails = New FendeTix.DranoTroPanel
        Me.pnlMidDetails = New FendeTix.MagnoPanel
        Me.lnkOverdueItems = New FendeTix.ctrlLinkLabel
        Me.lnkModifiedItems = New FendeTix.ctrlLinkLabel
        Me.pnlDashboard = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.picDashboardAnimation = New System.Windows.Forms.PictureBox
        Me.CtrlSeparator1 = New FendeTix.ctrlSeparator
        Me.lnkDashboardData = New FendeTix.MagnoWebLabel
        Me.picFound = New System.Windows.Forms.PictureBox
        Me.ctrlHeaderDetails = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_WorkOrders = New FendeTix.MagnoPanel
        Me.DranoTroPanel20 = New FendeTix.DranoTroPanel
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        Me.lblSearchWorkOrders = New FendeTix.ctrlLinkLabel
        Me.CtrlSeparator5 = New FendeTix.ctrlSeparator
        Me.lblGoAssetsWorkOrders = New FendeTix.ctrlLinkLabel
        Me.lblGoKnowledgeBaseWorkOrders = New FendeTix.ctrlLinkLabel
        Me.lblGoCompaniesWorkOrders = New FendeTix.ctrlLinkLabel
        Me.lblGoUsersWorkOrders = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader18 = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_Search = New FendeTix.MagnoPanel
        Me.pnlMainSearch = New FendeTix.DranoTroPanel
        Me.MagnoSearchPanel = New FendeTix.MagnoSearchPanel
        Me.ctrlSearch = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_WorkOrderInformation = New FendeTix.MagnoPanel
        Me.DranoTroPanel26 = New FendeTix.DranoTroPanel
        Me.MagnoPanel4 = New FendeTix.MagnoPanel
        Me.chkApproved = New System.Windows.Forms.CheckBox
        Me.lblConvertToArticle = New FendeTix.ctrlLinkLabel
        Me.chkWorkOrderExcludeAutomation = New System.Windows.Forms.CheckBox
        Me.CtrlPanelHeader24 = New FendeTix.ctrlPanelHeader
        Me.pnlRequesterInformationBack = New FendeTix.DranoTroPanel
        Me.pnlMidRequester = New FendeTix.MagnoPanel
        Me.txtCompany = New FendeTix.DraderelBoxCollection
        Me.btnGetCompany = New FendeTix.DraderelButton
        Me.btnGetRequester = New FendeTix.DraderelButton
        Me.lstRequester = New FendeTix.DraderelBoxCollection
        Me.lstDepartment = New System.Windows.Forms.ComboBox
        Me.lstLocation = New System.Windows.Forms.ComboBox
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator
        Me.ctrlTextLocation = New FendeTix.ctrlTextSeparator
        Me.ctrlTextDept = New FendeTix.ctrlTextSeparator
        Me.ctrlTextRequester = New FendeTix.ctrlTextSeparator
        Me.CtrlPanelHeader5 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel4 = New FendeTix.DranoTroPanel
        Me.pnlMidTechnician = New FendeTix.MagnoPanel
        Me.lstSupportRepresentative = New FendeTix.DraderelBoxCollection
        Me.CtrlTextSeparator6 = New FendeTix.ctrlTextSeparator
        Me.btnGetSupportRepresentative = New FendeTix.DraderelButton
        Me.lstTechnicians = New FendeTix.DraderelBoxCollection
        Me.ctrlTextTechnician = New FendeTix.ctrlTextSeparator
        Me.btnGetTechnicians = New FendeTix.DraderelButton
        Me.ctrlHeaderTechnician = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_Folders = New FendeTix.MagnoPanel
        Me.DranoTroPanel5 = New FendeTix.DranoTroPanel
        Me.pnlMidFolders = New FendeTix.MagnoPanel
        Me.lstFolders = New FendeTix.TreeViewThemed
        Me.ctrlFolders = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_UserInformation = New FendeTix.MagnoPanel
        Me.DranoTroPanel18 = New FendeTix.DranoTroPanel
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.lblNote = New System.Windows.Forms.TextBox
        Me.CtrlPanelHeader16 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel2 = New FendeTix.DranoTroPanel
        Me.pnlMidPermissionsRestrictions = New FendeTix.MagnoPanel
        Me.lblUserRestrictions = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader3 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel1 = New FendeTix.DranoTroPanel
        Me.pnlMidUserInformation = New FendeTix.MagnoPanel
        Me.chkUserCustomer = New System.Windows.Forms.RadioButton
        Me.chkUserTechnician = New System.Windows.Forms.RadioButton
        Me.chkUserAdministrator = New System.Windows.Forms.RadioButton
        Me.chkUserRequester = New System.Windows.Forms.RadioButton
        Me.ctrlPnlHeaderUserInformation = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_Company = New FendeTix.MagnoPanel
        Me.DranoTroPanel13 = New FendeTix.DranoTroPanel
        Me.Panel6 = New FendeTix.MagnoPanel
        Me.lblSearchCompanies = New FendeTix.ctrlLinkLabel
        Me.CtrlSeparator3 = New FendeTix.ctrlSeparator
        Me.lblGoAssetsCompanies = New FendeTix.ctrlLinkLabel
        Me.lblGoKnowledgeBaseCompanies = New FendeTix.ctrlLinkLabel
        Me.lblGoUsersCompanies = New FendeTix.ctrlLinkLabel
        Me.lblGoWorkOrdersCompanies = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader1 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel8 = New FendeTix.DranoTroPanel
        Me.Panel1 = New FendeTix.MagnoPanel
        Me.lblCompanyManageLocations = New FendeTix.ctrlLinkLabel
        Me.lblCompanyManageDepartments = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader8 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel7 = New FendeTix.DranoTroPanel
        Me.Panel2 = New FendeTix.MagnoPanel
        Me.CtrlSeparator8 = New FendeTix.ctrlSeparator
        Me.lblPrintCompanies = New FendeTix.ctrlLinkLabel
        Me.lblCompanyDelete = New FendeTix.ctrlLinkLabel
        Me.lblCompanyEdit = New FendeTix.ctrlLinkLabel
        Me.lblCompanyNew = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader7 = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_KnowledgeBase = New FendeTix.MagnoPanel
        Me.DranoTroPanel21 = New FendeTix.DranoTroPanel
        Me.pnlMidPlacesKB = New FendeTix.MagnoPanel
        Me.lblSearchKB = New FendeTix.ctrlLinkLabel
        Me.CtrlSeparator7 = New FendeTix.ctrlSeparator
        Me.lblGoAssetsKB = New FendeTix.ctrlLinkLabel
        Me.lblGoCompaniesKB = New FendeTix.ctrlLinkLabel
        Me.lblGoUsersKB = New FendeTix.ctrlLinkLabel
        Me.lblGoWorkOrdersKB = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader19 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel15 = New FendeTix.DranoTroPanel
        Me.Panel11 = New FendeTix.MagnoPanel
        Me.lblKBtechSupport = New FendeTix.MagnoWebLabel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.CtrlPanelHeader13 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel9 = New FendeTix.DranoTroPanel
        Me.Panel3 = New FendeTix.MagnoPanel
        Me.lblKbConfigCategories = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader9 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel3 = New FendeTix.DranoTroPanel
        Me.Panel4 = New FendeTix.MagnoPanel
        Me.CtrlSeparator10 = New FendeTix.ctrlSeparator
        Me.lblKBPrint = New FendeTix.ctrlLinkLabel
        Me.lblKBDelete = New FendeTix.ctrlLinkLabel
        Me.lblKBEdit = New FendeTix.ctrlLinkLabel
        Me.lblKbArticleAdd = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader4 = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_Articles = New FendeTix.MagnoPanel
        Me.DranoTroPanel6 = New FendeTix.DranoTroPanel
        Me.Panel5 = New FendeTix.MagnoPanel
        Me.txtArticlePublisher = New FendeTix.DraderelBoxCollection
        Me.txtArticleDatePublished = New System.Windows.Forms.DateTimePicker
        Me.btnGetArticlePublishers = New FendeTix.DraderelButton
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.CtrlTextSeparator5 = New FendeTix.ctrlTextSeparator
        Me.CtrlPanelHeader6 = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_Assets = New FendeTix.MagnoPanel
        Me.DranoTroPanel19 = New FendeTix.DranoTroPanel
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.lblSearchAssets = New FendeTix.ctrlLinkLabel
        Me.CtrlSeparator4 = New FendeTix.ctrlSeparator
        Me.lblGoKnowledgeBaseAssets = New FendeTix.ctrlLinkLabel
        Me.lblGoCompaniesAssets = New FendeTix.ctrlLinkLabel
        Me.lblGoUsersAssets = New FendeTix.ctrlLinkLabel
        Me.lblGoWorkOrdersAssets = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader17 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel14 = New FendeTix.DranoTroPanel
        Me.Panel10 = New FendeTix.MagnoPanel
        Me.lblAssetTechSupport = New FendeTix.MagnoWebLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.CtrlPanelHeader2 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel10 = New FendeTix.DranoTroPanel
        Me.Panel7 = New FendeTix.MagnoPanel
        Me.lblAssetConfigProducts = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader10 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel11 = New FendeTix.DranoTroPanel
        Me.Panel8 = New FendeTix.MagnoPanel
        Me.CtrlSeparator11 = New FendeTix.ctrlSeparator
        Me.lblPrintAssets = New FendeTix.ctrlLinkLabel
        Me.lblAssetDelete = New FendeTix.ctrlLinkLabel
        Me.lblAssetViewSelected = New FendeTix.ctrlLinkLabel
        Me.lblAssetCreateNew = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader11 = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_Asset = New FendeTix.MagnoPanel
        Me.DranoTroPanel12 = New FendeTix.DranoTroPanel
        Me.Panel9 = New FendeTix.MagnoPanel
        Me.txtAssetAllocatedTo = New FendeTix.DraderelBoxCollection
        Me.txtAssetDateAcquired = New System.Windows.Forms.DateTimePicker
        Me.btnGetUsers = New FendeTix.DraderelButton
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.CtrlPanelHeader12 = New FendeTix.ctrlPanelHeader
        Me.CurrentPolicyRenderer = New FendeTix.DraderelPolicyRenderer
        Me.DranoTroPanel22 = New FendeTix.DranoTroPanel
        Me.DranoTroPanel16 = New FendeTix.DranoTroPanel
        Me.pnlTasks = New FendeTix.DranoTroPanel
        Me.CtrlSeparator9 = New FendeTix.ctrlSeparator
        Me.MagnoPanel5 = New FendeTix.MagnoPanel
        Me.CtrlPanelHeader20 = New FendeTix.ctrlPanelHeader
        Me.lblUserTechSupport = New FendeTix.MagnoWebLabel
        Me.Panel12 = New FendeTix.MagnoPanel
        Me.CtrlPanelHeader14 = New FendeTix.ctrlPanelHeader
        Me.CtrlSeparator6 = New FendeTix.ctrlSeparator
        Me.pnlMidUsers = New FendeTix.MagnoPanel
        Me.cltrHeaderUserTasks = New FendeTix.ctrlPanelHeader
        Me.pnlManagement_Users = New FendeTix.MagnoPanel
        Me.DranoTroPanel25 = New FendeTix.DranoTroPanel
        Me.MagnoPanel8 = New FendeTix.MagnoPanel
        Me.lblSearchUsers = New FendeTix.ctrlLinkLabel
        Me.CtrlSeparator13 = New FendeTix.ctrlSeparator
        Me.lblGoAssetsUsers = New FendeTix.ctrlLinkLabel
        Me.lblGoKnowledgeBaseUsers = New FendeTix.ctrlLinkLabel
        Me.lblGoCompaniesUsers = New FendeTix.ctrlLinkLabel
        Me.lblGoWorkOrdersUsers = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader23 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel23 = New FendeTix.DranoTroPanel
        Me.MagnoPanel6 = New FendeTix.MagnoPanel
        Me.MagnoWebLabel1 = New FendeTix.MagnoWebLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CtrlPanelHeader21 = New FendeTix.ctrlPanelHeader
        Me.DranoTroPanel24 = New FendeTix.DranoTroPanel
        Me.MagnoPanel7 = New FendeTix.MagnoPanel
        Me.CtrlSeparator12 = New FendeTix.ctrlSeparator
        Me.lblPrintUsers = New FendeTix.ctrlLinkLabel
        Me.lblUserDelete = New FendeTix.ctrlLinkLabel
        Me.lblUserEdit = New FendeTix.ctrlLinkLabel
        Me.lblUserNew = New FendeTix.ctrlLinkLabel
        Me.CtrlPanelHeader22 = New FendeTix.ctrlPanelHeader
        Me.CtrlLinkLabel21 = New FendeTix.ctrlLinkLabel
        Me.CtrlLinkLabel22 = New FendeTix.ctrlLinkLabel
        Me.CtrlLinkLabel23 = New FendeTix.ctrlLinkLabel
        Me.CtrlLinkLabel24 = New FendeTix.ctrlLinkLabel
        Me.CtrlLinkLabel25 = New FendeTix.ctrlLinkLabel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.pnlFenraNor.SuspendLayout()
        Me.pnlMidFenraNor.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        Me.pnlMidDetails.SuspendLayout()
        Me.pnlDashboard.SuspendLayout()
        CType(Me.picDashboardAnimation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlManagement_WorkOrders.SuspendLayout()
        Me.DranoTroPanel20.SuspendLayout()
        Me.MagnoPanel3.SuspendLayout()
        Me.pnlManagement_Search.SuspendLayout()
        Me.pnlMainSearch.SuspendLayout()
        Me.pnlManagement_WorkOrderInformation.SuspendLayout()
        Me.DranoTroPanel26.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        Me.pnlRequesterInformationBack.SuspendLayout()
        Me.pnlMidRequester.SuspendLayout()
        Me.DranoTroPanel4.SuspendLayout()
        Me.pnlMidTechnician.SuspendLayout()
        Me.pnlManagement_Folders.SuspendLayout()
        Me.DranoTroPanel5.SuspendLayout()
        Me.pnlMidFolders.SuspendLayout()
        Me.pnlManagement_UserInformation.SuspendLayout()
        Me.DranoTroPanel18.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DranoTroPanel2.SuspendLayout()
        Me.pnlMidPermissionsRestrictions.SuspendLayout()
        Me.DranoTroPanel1.SuspendLayout()
        Me.pnlMidUserInformation.SuspendLayout()
        Me.pnlManagement_Company.SuspendLayout()
        Me.DranoTroPanel13.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.DranoTroPanel8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.DranoTroPanel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlManagement_KnowledgeBase.SuspendLayout()
        Me.DranoTroPanel21.SuspendLayout()
        Me.pnlMidPlacesKB.SuspendLayout()
        Me.DranoTroPanel15.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DranoTroPanel9.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.DranoTroPanel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlManagement_Articles.SuspendLayout()
        Me.DranoTroPanel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlManagement_Assets.SuspendLayout()
        Me.DranoTroPanel19.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.DranoTroPanel14.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DranoTroPanel10.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.DranoTroPanel11.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.pnlManagement_Asset.SuspendLayout()
        Me.DranoTroPanel12.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.pnlManagement_Users.SuspendLayout()
        Me.DranoTroPanel25.SuspendLayout()
        Me.MagnoPanel8.SuspendLayout()
        Me.DranoTroPanel23.SuspendLayout()
        Me.MagnoPanel6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DranoTroPanel24.SuspendLayout()
        Me.MagnoPanel7.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFenraNor
        '
        Me.pnlFenraNor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFenraNor.AutoPaintBorder = True
        Me.pnlFenraNor.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlFenraNor.Controls.Add(Me.pnlMidFenraNor)
        Me.pnlFenraNor.Controls.Add(Me.ctrlHeaderMain)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlFenraNor, "")
        Me.pnlFenraNor.Location = New System.Drawing.Point(8, 10)
        Me.pnlFenraNor.MinimizationMode = FendeTix.TheMinimizationMode.Restore
        Me.pnlFenraNor.Name = "pnlFenraNor"
        Me.pnlFenraNor.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlFenraNor.PanelUseGradient = True
        Me.pnlFenraNor.Size = New System.Drawing.Size(199, 168)
        Me.pnlFenraNor.TabIndex = 335
        '
        'pnlMidFenraNor
        '
        Me.pnlMidFenraNor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidFenraNor.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidFenraNor.Controls.Add(Me.CtrlSeparator2)
        Me.pnlMidFenraNor.Controls.Add(Me.lblPrintWorkOrders)
        Me.pnlMidFenraNor.Controls.Add(Me.lblDeleteWorkOrder)
        Me.pnlMidFenraNor.Controls.Add(Me.lblNewWorkOrder)
        Me.pnlMidFenraNor.Controls.Add(Me.lblOpenWorkOrder)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMidFenraNor, "")
        Me.pnlMidFenraNor.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidFenraNor.Name = "pnlMidFenraNor"
        Me.pnlMidFenraNor.PanelBottom = False
        Me.pnlMidFenraNor.PanelColorMode = FendeTix.TheMagnoPanelColor.GradientColor
        Me.pnlMidFenraNor.PanelEnableGlass = False
        Me.pnlMidFenraNor.PanelEnableGlassFull = False
        Me.pnlMidFenraNor.PanelEnableShadow = False
        Me.pnlMidFenraNor.PanelRedrawLabels = False
        Me.pnlMidFenraNor.PanelTop = Nothing
        Me.pnlMidFenraNor.PanelUseGradient = False
        Me.pnlMidFenraNor.Size = New System.Drawing.Size(197, 135)
        Me.pnlMidFenraNor.TabIndex = 0
        '
        'CtrlSeparator2
        '
        Me.CtrlSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator2, "")
        Me.CtrlSeparator2.Location = New System.Drawing.Point(10, 86)
        Me.CtrlSeparator2.Name = "CtrlSeparator2"
        Me.CtrlSeparator2.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator2.TabIndex = 245
        '
        'lblPrintWorkOrders
        '
        Me.lblPrintWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrintWorkOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblPrintWorkOrders, "")
        Me.lblPrintWorkOrders.LinkImage = CType(resources.GetObject("lblPrintWorkOrders.LinkImage"), System.Drawing.Image)
        Me.lblPrintWorkOrders.LinkText = "Print a Report"
        Me.lblPrintWorkOrders.Location = New System.Drawing.Point(2, 100)
        Me.lblPrintWorkOrders.Name = "lblPrintWorkOrders"
        Me.lblPrintWorkOrders.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblPrintWorkOrders.Size = New System.Drawing.Size(208, 28)
        Me.lblPrintWorkOrders.TabIndex = 244
        '
        'lblDeleteWorkOrder
        '
        Me.lblDeleteWorkOrder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDeleteWorkOrder.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblDeleteWorkOrder, "")
        Me.lblDeleteWorkOrder.LinkImage = CType(resources.GetObject("lblDeleteWorkOrder.LinkImage"), System.Drawing.Image)
        Me.lblDeleteWorkOrder.LinkText = "Delete Selected Item(s)"
        Me.lblDeleteWorkOrder.Location = New System.Drawing.Point(2, 60)
        Me.lblDeleteWorkOrder.Name = "lblDeleteWorkOrder"
        Me.lblDeleteWorkOrder.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblDeleteWorkOrder.Size = New System.Drawing.Size(208, 28)
        Me.lblDeleteWorkOrder.TabIndex = 240
        '
        'lblNewWorkOrder
        '
        Me.lblNewWorkOrder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNewWorkOrder.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblNewWorkOrder, "")
        Me.lblNewWorkOrder.LinkImage = CType(resources.GetObject("lblNewWorkOrder.LinkImage"), System.Drawing.Image)
        Me.lblNewWorkOrder.LinkText = "New Work Order"
        Me.lblNewWorkOrder.Location = New System.Drawing.Point(2, 4)
        Me.lblNewWorkOrder.Name = "lblNewWorkOrder"
        Me.lblNewWorkOrder.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblNewWorkOrder.Size = New System.Drawing.Size(208, 28)
        Me.lblNewWorkOrder.TabIndex = 238
        '
        'lblOpenWorkOrder
        '
        Me.lblOpenWorkOrder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOpenWorkOrder.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblOpenWorkOrder, "")
        Me.lblOpenWorkOrder.LinkImage = CType(resources.GetObject("lblOpenWorkOrder.LinkImage"), System.Drawing.Image)
        Me.lblOpenWorkOrder.LinkText = "Open Selected Item(s)"
        Me.lblOpenWorkOrder.Location = New System.Drawing.Point(2, 32)
        Me.lblOpenWorkOrder.Name = "lblOpenWorkOrder"
        Me.lblOpenWorkOrder.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblOpenWorkOrder.Size = New System.Drawing.Size(208, 28)
        Me.lblOpenWorkOrder.TabIndex = 239
        '
        'ctrlHeaderMain
        '
        Me.ctrlHeaderMain.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlHeaderMain, "")
        Me.ctrlHeaderMain.Inverted = False
        Me.ctrlHeaderMain.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderMain.Name = "ctrlHeaderMain"
        Me.ctrlHeaderMain.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ctrlHeaderMain.ShowCloseBox = False
        Me.ctrlHeaderMain.Size = New System.Drawing.Size(197, 30)
        Me.ctrlHeaderMain.TabIndex = 1
        Me.ctrlHeaderMain.Title = "Work Order Tasks"
        '
        'pnlDetails
        '
        Me.pnlDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDetails.AutoPaintBorder = True
        Me.pnlDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlDetails.Controls.Add(Me.pnlMidDetails)
        Me.pnlDetails.Controls.Add(Me.ctrlHeaderDetails)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlDetails, "")
        Me.pnlDetails.Location = New System.Drawing.Point(8, 188)
        Me.pnlDetails.MinimizationMode = FendeTix.TheMinimizationMode.Restore
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlDetails.PanelUseGradient = True
        Me.pnlDetails.Size = New System.Drawing.Size(199, 145)
        Me.pnlDetails.TabIndex = 343
        '
        'pnlMidDetails
        '
        Me.pnlMidDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidDetails.Controls.Add(Me.lnkOverdueItems)
        Me.pnlMidDetails.Controls.Add(Me.lnkModifiedItems)
        Me.pnlMidDetails.Controls.Add(Me.pnlDashboard)
        Me.pnlMidDetails.Controls.Add(Me.CtrlSeparator1)
        Me.pnlMidDetails.Controls.Add(Me.lnkDashboardData)
        Me.pnlMidDetails.Controls.Add(Me.picFound)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMidDetails, "")
        Me.pnlMidDetails.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidDetails.Name = "pnlMidDetails"
        Me.pnlMidDetails.PanelBottom = False
        Me.pnlMidDetails.PanelColorMode = FendeTix.TheMagnoPanelColor.GradientColor
        Me.pnlMidDetails.PanelEnableGlass = False
        Me.pnlMidDetails.PanelEnableGlassFull = False
        Me.pnlMidDetails.PanelEnableShadow = False
        Me.pnlMidDetails.PanelRedrawLabels = False
        Me.pnlMidDetails.PanelTop = Nothing
        Me.pnlMidDetails.PanelUseGradient = False
        Me.pnlMidDetails.Size = New System.Drawing.Size(197, 112)
        Me.pnlMidDetails.TabIndex = 0
        '
        'lnkOverdueItems
        '
        Me.lnkOverdueItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkOverdueItems.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lnkOverdueItems, "")
        Me.lnkOverdueItems.LinkImage = CType(resources.GetObject("lnkOverdueItems.LinkImage"), System.Drawing.Image)
        Me.lnkOverdueItems.LinkText = "View Overdue Items"
        Me.lnkOverdueItems.Location = New System.Drawing.Point(2, 76)
        Me.lnkOverdueItems.Name = "lnkOverdueItems"
        Me.lnkOverdueItems.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lnkOverdueItems.Size = New System.Drawing.Size(208, 28)
        Me.lnkOverdueItems.TabIndex = 255
        '
        'lnkModifiedItems
        '
        Me.lnkModifiedItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkModifiedItems.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lnkModifiedItems, "")
        Me.lnkModifiedItems.LinkImage = CType(resources.GetObject("lnkModifiedItems.LinkImage"), System.Drawing.Image)
        Me.lnkModifiedItems.LinkText = "View Recently Modified Items"
        Me.lnkModifiedItems.Location = New System.Drawing.Point(2, 50)
        Me.lnkModifiedItems.Name = "lnkModifiedItems"
        Me.lnkModifiedItems.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lnkModifiedItems.Size = New System.Drawing.Size(208, 28)
        Me.lnkModifiedItems.TabIndex = 254
        '
        'pnlDashboard
        '
        Me.pnlDashboard.Controls.Add(Me.Label1)
        Me.pnlDashboard.Controls.Add(Me.picDashboardAnimation)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlDashboard, "")
        Me.pnlDashboard.Location = New System.Drawing.Point(0, 0)
        Me.pnlDashboard.Name = "pnlDashboard"
        Me.pnlDashboard.Size = New System.Drawing.Size(197, 38)
        Me.pnlDashboard.TabIndex = 415
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label1, "")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(32, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 252
        Me.Label1.Text = "One moment please..."
        '
        'picDashboardAnimation
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.picDashboardAnimation, "")
        Me.picDashboardAnimation.Image = My.Resources.Resources._2_1
        Me.picDashboardAnimation.InitialImage = My.Resources.Resources._2_1
        Me.picDashboardAnimation.Location = New System.Drawing.Point(13, 12)
        Me.picDashboardAnimation.Name = "picDashboardAnimation"
        Me.picDashboardAnimation.Size = New System.Drawing.Size(16, 16)
        Me.picDashboardAnimation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picDashboardAnimation.TabIndex = 251
        Me.picDashboardAnimation.TabStop = False
        Me.picDashboardAnimation.Visible = False
        '
        'CtrlSeparator1
        '
        Me.CtrlSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator1, "")
        Me.CtrlSeparator1.Location = New System.Drawing.Point(10, 35)
        Me.CtrlSeparator1.Name = "CtrlSeparator1"
        Me.CtrlSeparator1.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator1.TabIndex = 253
        '
        'lnkDashboardData
        '
        Me.lnkDashboardData.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lnkDashboardData.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.lnkDashboardData, "")
        Me.lnkDashboardData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDashboardData.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lnkDashboardData.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDashboardData.LinkText = "Gathering dashboard data..."
        Me.lnkDashboardData.Location = New System.Drawing.Point(37, 8)
        Me.lnkDashboardData.Name = "lnkDashboardData"
        Me.lnkDashboardData.Size = New System.Drawing.Size(145, 25)
        Me.lnkDashboardData.TabIndex = 413
        '
        'picFound
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.picFound, "")
        Me.picFound.Image = My.Resources.Resources.mailbox_full2
        Me.picFound.Location = New System.Drawing.Point(13, 10)
        Me.picFound.Name = "picFound"
        Me.picFound.Size = New System.Drawing.Size(24, 24)
        Me.picFound.TabIndex = 414
        Me.picFound.TabStop = False
        '
        'ctrlHeaderDetails
        '
        Me.ctrlHeaderDetails.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlHeaderDetails, "")
        Me.ctrlHeaderDetails.Inverted = False
        Me.ctrlHeaderDetails.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderDetails.Name = "ctrlHeaderDetails"
        Me.ctrlHeaderDetails.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ctrlHeaderDetails.ShowCloseBox = False
        Me.ctrlHeaderDetails.Size = New System.Drawing.Size(197, 30)
        Me.ctrlHeaderDetails.TabIndex = 1
        Me.ctrlHeaderDetails.Title = "Dashboard"
        '
        'pnlManagement_WorkOrders
        '
        Me.pnlManagement_WorkOrders.AutoScroll = True
        Me.pnlManagement_WorkOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_WorkOrders.Controls.Add(Me.DranoTroPanel20)
        Me.pnlManagement_WorkOrders.Controls.Add(Me.pnlDetails)
        Me.pnlManagement_WorkOrders.Controls.Add(Me.pnlFenraNor)
        Me.pnlManagement_WorkOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_WorkOrders, "")
        Me.pnlManagement_WorkOrders.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_WorkOrders.Name = "pnlManagement_WorkOrders"
        Me.pnlManagement_WorkOrders.PanelBottom = False
        Me.pnlManagement_WorkOrders.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkModern
        Me.pnlManagement_WorkOrders.PanelEnableGlass = False
        Me.pnlManagement_WorkOrders.PanelEnableGlassFull = False
        Me.pnlManagement_WorkOrders.PanelEnableShadow = False
        Me.pnlManagement_WorkOrders.PanelRedrawLabels = False
        Me.pnlManagement_WorkOrders.PanelTop = Nothing
        Me.pnlManagement_WorkOrders.PanelUseGradient = True
        Me.pnlManagement_WorkOrders.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_WorkOrders.TabIndex = 344
        '
        'DranoTroPanel20
        '
        Me.DranoTroPanel20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel20.AutoPaintBorder = True
        Me.DranoTroPanel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DranoTroPanel20.Controls.Add(Me.MagnoPanel3)
        Me.DranoTroPanel20.Controls.Add(Me.CtrlPanelHeader18)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DranoTroPanel20, "")
        Me.DranoTroPanel20.Location = New System.Drawing.Point(8, 345)
        Me.DranoTroPanel20.MinimizationMode = FendeTix.TheMinimizationMode.Restore
        Me.DranoTroPanel20.Name = "DranoTroPanel20"
        Me.DranoTroPanel20.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel20.PanelUseGradient = True
        Me.DranoTroPanel20.Size = New System.Drawing.Size(199, 198)
        Me.DranoTroPanel20.TabIndex = 345
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel3.Controls.Add(Me.lblSearchWorkOrders)
        Me.MagnoPanel3.Controls.Add(Me.CtrlSeparator5)
        Me.MagnoPanel3.Controls.Add(Me.lblGoAssetsWorkOrders)
        Me.MagnoPanel3.Controls.Add(Me.lblGoKnowledgeBaseWorkOrders)
        Me.MagnoPanel3.Controls.Add(Me.lblGoCompaniesWorkOrders)
        Me.MagnoPanel3.Controls.Add(Me.lblGoUsersWorkOrders)
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel3, "")
        Me.MagnoPanel3.Location = New System.Drawing.Point(1, 32)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelBottom = False
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.GradientColor
        Me.MagnoPanel3.PanelEnableGlass = False
        Me.MagnoPanel3.PanelEnableGlassFull = False
        Me.MagnoPanel3.PanelEnableShadow = False
        Me.MagnoPanel3.PanelRedrawLabels = False
        Me.MagnoPanel3.PanelTop = Nothing
        Me.MagnoPanel3.PanelUseGradient = False
        Me.MagnoPanel3.Size = New System.Drawing.Size(197, 165)
        Me.MagnoPanel3.TabIndex = 0
        '
        'lblSearchWorkOrders
        '
        Me.lblSearchWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearchWorkOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblSearchWorkOrders, "")
        Me.lblSearchWorkOrders.LinkImage = CType(resources.GetObject("lblSearchWorkOrders.LinkImage"), System.Drawing.Image)
        Me.lblSearchWorkOrders.LinkText = "Search Work Orders..."
        Me.lblSearchWorkOrders.Location = New System.Drawing.Point(2, 129)
        Me.lblSearchWorkOrders.Name = "lblSearchWorkOrders"
        Me.lblSearchWorkOrders.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblSearchWorkOrders.Size = New System.Drawing.Size(201, 28)
        Me.lblSearchWorkOrders.TabIndex = 253
        '
        'CtrlSeparator5
        '
        Me.CtrlSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator5.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlSeparator5, "")
        Me.CtrlSeparator5.Location = New System.Drawing.Point(8, 115)
        Me.CtrlSeparator5.Name = "CtrlSeparator5"
        Me.CtrlSeparator5.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator5.TabIndex = 252
        '
        'lblGoAssetsWorkOrders
        '
        Me.lblGoAssetsWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoAssetsWorkOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoAssetsWorkOrders, "")
        Me.lblGoAssetsWorkOrders.LinkImage = CType(resources.GetObject("lblGoAssetsWorkOrders.LinkImage"), System.Drawing.Image)
        Me.lblGoAssetsWorkOrders.LinkText = "Assets..."
        Me.lblGoAssetsWorkOrders.Location = New System.Drawing.Point(2, 88)
        Me.lblGoAssetsWorkOrders.Name = "lblGoAssetsWorkOrders"
        Me.lblGoAssetsWorkOrders.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoAssetsWorkOrders.Size = New System.Drawing.Size(201, 28)
        Me.lblGoAssetsWorkOrders.TabIndex = 251
        '
        'lblGoKnowledgeBaseWorkOrders
        '
        Me.lblGoKnowledgeBaseWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoKnowledgeBaseWorkOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoKnowledgeBaseWorkOrders, "")
        Me.lblGoKnowledgeBaseWorkOrders.LinkImage = CType(resources.GetObject("lblGoKnowledgeBaseWorkOrders.LinkImage"), System.Drawing.Image)
        Me.lblGoKnowledgeBaseWorkOrders.LinkText = "Knowledge Base"
        Me.lblGoKnowledgeBaseWorkOrders.Location = New System.Drawing.Point(2, 60)
        Me.lblGoKnowledgeBaseWorkOrders.Name = "lblGoKnowledgeBaseWorkOrders"
        Me.lblGoKnowledgeBaseWorkOrders.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoKnowledgeBaseWorkOrders.Size = New System.Drawing.Size(201, 28)
        Me.lblGoKnowledgeBaseWorkOrders.TabIndex = 250
        '
        'lblGoCompaniesWorkOrders
        '
        Me.lblGoCompaniesWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoCompaniesWorkOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoCompaniesWorkOrders, "")
        Me.lblGoCompaniesWorkOrders.LinkImage = CType(resources.GetObject("lblGoCompaniesWorkOrders.LinkImage"), System.Drawing.Image)
        Me.lblGoCompaniesWorkOrders.LinkText = "Companies"
        Me.lblGoCompaniesWorkOrders.Location = New System.Drawing.Point(2, 32)
        Me.lblGoCompaniesWorkOrders.Name = "lblGoCompaniesWorkOrders"
        Me.lblGoCompaniesWorkOrders.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoCompaniesWorkOrders.Size = New System.Drawing.Size(201, 28)
        Me.lblGoCompaniesWorkOrders.TabIndex = 249
        '
        'lblGoUsersWorkOrders
        '
        Me.lblGoUsersWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoUsersWorkOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblGoUsersWorkOrders, "")
        Me.lblGoUsersWorkOrders.LinkImage = CType(resources.GetObject("lblGoUsersWorkOrders.LinkImage"), System.Drawing.Image)
        Me.lblGoUsersWorkOrders.LinkText = "Users"
        Me.lblGoUsersWorkOrders.Location = New System.Drawing.Point(2, 4)
        Me.lblGoUsersWorkOrders.Name = "lblGoUsersWorkOrders"
        Me.lblGoUsersWorkOrders.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblGoUsersWorkOrders.Size = New System.Drawing.Size(201, 28)
        Me.lblGoUsersWorkOrders.TabIndex = 248
        '
        'CtrlPanelHeader18
        '
        Me.CtrlPanelHeader18.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader18.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlPanelHeader18, "")
        Me.CtrlPanelHeader18.Inverted = False
        Me.CtrlPanelHeader18.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader18.Name = "CtrlPanelHeader18"
        Me.CtrlPanelHeader18.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader18.ShowCloseBox = False
        Me.CtrlPanelHeader18.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader18.TabIndex = 1
        Me.CtrlPanelHeader18.Title = "Other Places"
        '
        'pnlManagement_Search
        '
        Me.pnlManagement_Search.AutoScroll = True
        Me.pnlManagement_Search.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_Search.Controls.Add(Me.pnlMainSearch)
        Me.pnlManagement_Search.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_Search, "")
        Me.pnlManagement_Search.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Search.Name = "pnlManagement_Search"
        Me.pnlManagement_Search.PanelBottom = False
        Me.pnlManagement_Search.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkModern
        Me.pnlManagement_Search.PanelEnableGlass = False
        Me.pnlManagement_Search.PanelEnableGlassFull = False
        Me.pnlManagement_Search.PanelEnableShadow = False
        Me.pnlManagement_Search.PanelRedrawLabels = False
        Me.pnlManagement_Search.PanelTop = Nothing
        Me.pnlManagement_Search.PanelUseGradient = True
        Me.pnlManagement_Search.Size = New System.Drawing.Size(214, 744)
        Me.pnlManagement_Search.TabIndex = 349
        '
        'pnlMainSearch
        '
        Me.pnlMainSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMainSearch.AutoPaintBorder = True
        Me.pnlMainSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnlMainSearch.Controls.Add(Me.MagnoSearchPanel)
        Me.pnlMainSearch.Controls.Add(Me.ctrlSearch)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMainSearch, "")
        Me.pnlMainSearch.Location = New System.Drawing.Point(8, 10)
        Me.pnlMainSearch.MinimizationMode = FendeTix.TheMinimizationMode.Restore
        Me.pnlMainSearch.Name = "pnlMainSearch"
        Me.pnlMainSearch.Padding = New System.Windows.Forms.Padding(1, 32, 1, 1)
        Me.pnlMainSearch.PanelUseGradient = True
        Me.pnlMainSearch.Size = New System.Drawing.Size(199, 398)
        Me.pnlMainSearch.TabIndex = 337
        '
        'MagnoSearchPanel
        '
        Me.MagnoSearchPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoSearchPanel.CurrentSearchObjectType = FendeTix.TheObjectType.None
        Me.MagnoSearchPanel.CurrentselectedFields = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoSearchPanel, "")
        Me.MagnoSearchPanel.Location = New System.Drawing.Point(1, 32)
        Me.MagnoSearchPanel.Name = "MagnoSearchPanel"
        Me.MagnoSearchPanel.Size = New System.Drawing.Size(197, 365)
        Me.MagnoSearchPanel.TabIndex = 0
        '
        'ctrlSearch
        '
        Me.ctrlSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlSearch.BackColor = System.Drawing.Color.White
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlSearch, "")
        Me.ctrlSearch.Inverted = False
        Me.ctrlSearch.Location = New System.Drawing.Point(1, 1)
        Me.ctrlSearch.Name = "ctrlSearch"
        Me.ctrlSearch.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ctrlSearch.ShowCloseBox = True
        Me.ctrlSearch.Size = New System.Drawing.Size(197, 30)
        Me.ctrlSearch.TabIndex = 1
        Me.ctrlSearch.Title = "Search"
        '
        'pnlManagement_WorkOrderInformation
        '
        Me.pnlManagement_WorkOrderInformation.AutoScroll = True
        Me.pnlManagement_WorkOrderInformation.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.DranoTroPanel26)
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.pnlRequesterInformationBack)
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.DranoTroPanel4)
        Me.pnlManagement_WorkOrderInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlManagement_WorkOrderInformation, "")
        Me.pnlManagement_WorkOrderInformation.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_WorkOrderInformation.Name = "pnlManagement_WorkOrderInformation"
        Me.pnlManagement_WorkOrderInformation.PanelBottom = False
        Me.pnlManagement_WorkOrderInformation.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkModern
        Me.pnlManagement_WorkOrderInformation.PanelEnableGlass = False
        Me.pnlManagement_WorkOrderInformation.PanelEnableGlassFull = False
        Me.pnlManagement_WorkOrderInformation.PanelEnableShadow = False
        Me.pnlManagement_WorkOrderInformation.PanelRedrawLabels = False
        Me.pnlManagement_WorkOrderInformation.PanelTop = Nothing
        Me.pnlManagement_WorkOrderInformation.PanelUseGradient = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
