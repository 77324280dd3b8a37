Partial Class ctrlWorkOrder
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlWorkOrder))
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtProblemDescription = New RichTextBoxControl()
        Me.lstStatus = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSummary = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlJobInformation = New System.Windows.Forms.Panel()
        Me.lstAssets = New FendeTix.DraderelBoxCollection()
        Me.txtDirectory = New System.Windows.Forms.TextBox()
        Me.lstCategories = New System.Windows.Forms.ComboBox()
        Me.btnDateCreated = New FendeTix.DraderelButton()
        Me.ctxtDate = New System.Windows.Forms.ContextMenu()
        Me.mnuSelectDate = New System.Windows.Forms.MenuItem()
        Me.mnuSelectCurrentDate = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.mnuClearDate = New System.Windows.Forms.MenuItem()
        Me.txtDateCreated = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnBrowseEquipment = New FendeTix.DraderelButton()
        Me.btnDateDue = New FendeTix.DraderelButton()
        Me.txtDateDue = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnDirectory = New FendeTix.DraderelButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstPriority = New System.Windows.Forms.ComboBox()
        Me.btnDateAssigned = New FendeTix.DraderelButton()
        Me.txtDateAssigned = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rightSandDock2 = New TD.SandDock.DockContainer()
        Me.tbGeneral = New TD.SandDock.DockControl()
        Me.pnlComments = New System.Windows.Forms.Panel()
        Me.MagnoUpDown = New FendeTix.MagnoUp()
        Me.txtHours = New System.Windows.Forms.TextBox()
        Me.btnHourlyRate = New FendeTix.DraderelButton()
        Me.txtCharge = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnDateCompleted = New FendeTix.DraderelButton()
        Me.txtDateCompleted = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtResolutionDescription = New RichTextBoxControl()
        Me.tbNotes = New TD.SandDock.DockControl()
        Me.lstItems = New FendeTix.MagnoListBox()
        Me.btnItemEdit = New FendeTix.DraderelButton()
        Me.btnItemAdd = New FendeTix.DraderelButton()
        Me.btnItemRemove = New FendeTix.DraderelButton()
        Me.tbUserDefinedFields = New TD.SandDock.DockControl()
        Me.FieldControlCollection = New FendeTix.FieldControlCollection()
        Me.tbAttachments = New TD.SandDock.DockControl()
        Me.AttachmentsControl = New FendeTix.AttachmentsControl()
        Me.tbLinks = New TD.SandDock.DockControl()
        Me.LinkedItemsControl = New FendeTix.LinkedItemsControl()
        Me.tbCorrespondence = New TD.SandDock.DockControl()
        Me.WorkOrderCorrespondence = New FendeTix.WorkOrderCorrespondence()
        Me.tbActivityLog = New TD.SandDock.DockControl()
        Me.txtActivityLog = New System.Windows.Forms.TextBox()
        Me.tbCallLog = New TD.SandDock.DockControl()
        Me.WorkOrderCallLog = New FendeTix.WorkOrderCallLog()
        Me.SandDockManager1 = New TD.SandDock.SandDockManager()
        Me.mnuContext = New System.Windows.Forms.ContextMenu()
        Me.mnuAttachmentAdd = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuAttachmentRemove = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuAttachmentView = New System.Windows.Forms.MenuItem()
        Me.lstImages = New System.Windows.Forms.ImageList(Me.components)
        Me.btnPrint = New FendeTix.DraderelButton()
        Me.btnOK = New FendeTix.DraderelButton()
        Me.btnClose = New FendeTix.DraderelButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.ctrlHeaderJobInformation = New FendeTix.ctrlPanelHeader()
        Me.pnlMain = New FendeTix.MagnoPanel()
        Me.pnlSide = New FendeTix.MagnoPanel()
        Me.MagnoPanel1 = New FendeTix.MagnoPanel()
        Me.pnlStat = New FendeTix.MagnoPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.imgWarning = New System.Windows.Forms.PictureBox()
        Me.lblStat = New System.Windows.Forms.Label()
        Me.CurrentPolicyRenderer = New FendeTix.DraderelPolicyRenderer()
        Me.MagnoRenderer1 = New FendeTix.MagnoRenderer(Me.components)
        Me.ImageContainerDranoTro = New FendeTix.ImageContainerDranoTro(Me.components)
        Me.pnlJobInformation.SuspendLayout()
        Me.rightSandDock2.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.pnlComments.SuspendLayout()
        Me.tbNotes.SuspendLayout()
        Me.tbUserDefinedFields.SuspendLayout()
        Me.tbAttachments.SuspendLayout()
        Me.tbLinks.SuspendLayout()
        Me.tbCorrespondence.SuspendLayout()
        Me.tbActivityLog.SuspendLayout()
        Me.tbCallLog.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlSide.SuspendLayout()
        Me.pnlStat.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label14, "")
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(502, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 15)
        Me.Label14.TabIndex = 99
        Me.Label14.Text = "Date Assigned:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label19, "")
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Location = New System.Drawing.Point(8, 164)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(68, 15)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Description:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProblemDescription
        '
        Me.txtProblemDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProblemDescription.BackColor = System.Drawing.Color.Transparent
        Me.txtProblemDescription.DefaultFontInfo = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtProblemDescription, "Work_Order_Description")
        Me.txtProblemDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProblemDescription.Location = New System.Drawing.Point(96, 164)
        Me.txtProblemDescription.Margin = New System.Windows.Forms.Padding(10)
        Me.txtProblemDescription.Name = "txtProblemDescription"
        Me.txtProblemDescription.Padding = New System.Windows.Forms.Padding(4, 26, 2, 2)
        Me.txtProblemDescription.Readonly = False
        Me.txtProblemDescription.Size = New System.Drawing.Size(613, 199)
        Me.txtProblemDescription.SpellCheck = True
        Me.txtProblemDescription.TabIndex = 112
        Me.txtProblemDescription.TextIncreaseOutput = False
        Me.txtProblemDescription.TextOnly = ""
        Me.txtProblemDescription.TextRTF = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Tahoma;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lstStatus
        '
        Me.lstStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstStatus, "Work_Order_Status")
        Me.lstStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.Items.AddRange(New Object() {"Completed", "Started", "Pending"})
        Me.lstStatus.Location = New System.Drawing.Point(96, 70)
        Me.lstStatus.MaxDropDownItems = 20
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(377, 21)
        Me.lstStatus.TabIndex = 103
        Me.ToolTip.SetToolTip(Me.lstStatus, "The status field represents the current status of the work order.")
        '
        'Label5
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label5, "")
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(8, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 15)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Status:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSummary
        '
        Me.txtSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtSummary, "Work_Order_Summary")
        Me.txtSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummary.Location = New System.Drawing.Point(96, 8)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(617, 20)
        Me.txtSummary.TabIndex = 100
        Me.ToolTip.SetToolTip(Me.txtSummary, "The summary field gives a brief description of the work order.  It's the only requ" & _
                "ired field.")
        '
        'Label6
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label6, "")
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(8, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 15)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "Summary:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlJobInformation
        '
        Me.pnlJobInformation.AutoScroll = True
        Me.pnlJobInformation.Controls.Add(Me.lstAssets)
        Me.pnlJobInformation.Controls.Add(Me.txtDirectory)
        Me.pnlJobInformation.Controls.Add(Me.lstCategories)
        Me.pnlJobInformation.Controls.Add(Me.txtProblemDescription)
        Me.pnlJobInformation.Controls.Add(Me.btnDateCreated)
        Me.pnlJobInformation.Controls.Add(Me.txtDateCreated)
        Me.pnlJobInformation.Controls.Add(Me.Label7)
        Me.pnlJobInformation.Controls.Add(Me.btnBrowseEquipment)
        Me.pnlJobInformation.Controls.Add(Me.btnDateDue)
        Me.pnlJobInformation.Controls.Add(Me.txtDateDue)
        Me.pnlJobInformation.Controls.Add(Me.Label3)
        Me.pnlJobInformation.Controls.Add(Me.btnDirectory)
        Me.pnlJobInformation.Controls.Add(Me.Label2)
        Me.pnlJobInformation.Controls.Add(Me.lstPriority)
        Me.pnlJobInformation.Controls.Add(Me.btnDateAssigned)
        Me.pnlJobInformation.Controls.Add(Me.txtDateAssigned)
        Me.pnlJobInformation.Controls.Add(Me.Label6)
        Me.pnlJobInformation.Controls.Add(Me.lstStatus)
        Me.pnlJobInformation.Controls.Add(Me.Label5)
        Me.pnlJobInformation.Controls.Add(Me.txtSummary)
        Me.pnlJobInformation.Controls.Add(Me.Label8)
        Me.pnlJobInformation.Controls.Add(Me.Label4)
        Me.pnlJobInformation.Controls.Add(Me.Label1)
        Me.pnlJobInformation.Controls.Add(Me.Label14)
        Me.pnlJobInformation.Controls.Add(Me.rightSandDock2)
        Me.pnlJobInformation.Controls.Add(Me.Label19)
        Me.pnlJobInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlJobInformation.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlJobInformation, "")
        Me.pnlJobInformation.Location = New System.Drawing.Point(0, 26)
        Me.pnlJobInformation.Name = "pnlJobInformation"
        Me.pnlJobInformation.Size = New System.Drawing.Size(721, 599)
        Me.pnlJobInformation.TabIndex = 109
        '
        'lstAssets
        '
        Me.lstAssets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstAssets, "work_orders_assets")
        Me.lstAssets.ItemAllowAdd = True
        Me.lstAssets.ItemAllowEdit = True
        Me.lstAssets.ItemDelete = True
        Me.lstAssets.ItemEnableScrolling = True
        Me.lstAssets.ItemImage = CType(resources.GetObject("lstAssets.ItemImage"), System.Drawing.Image)
        Me.lstAssets.ItemMaximum = 1024
        Me.lstAssets.Location = New System.Drawing.Point(96, 133)
        Me.lstAssets.Name = "lstAssets"
        Me.lstAssets.Size = New System.Drawing.Size(348, 21)
        Me.lstAssets.TabIndex = 921
        '
        'txtDirectory
        '
        Me.txtDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtDirectory, "WorkOrders_Fields_Path")
        Me.txtDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirectory.Location = New System.Drawing.Point(96, 39)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.ReadOnly = True
        Me.txtDirectory.Size = New System.Drawing.Size(348, 20)
        Me.txtDirectory.TabIndex = 919
        Me.ToolTip.SetToolTip(Me.txtDirectory, "This field specified the folder for this work order.")
        '
        'lstCategories
        '
        Me.lstCategories.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstCategories, "Work_Order_Category")
        Me.lstCategories.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCategories.Location = New System.Drawing.Point(96, 102)
        Me.lstCategories.MaxDropDownItems = 20
        Me.lstCategories.Name = "lstCategories"
        Me.lstCategories.Size = New System.Drawing.Size(377, 21)
        Me.lstCategories.Sorted = True
        Me.lstCategories.TabIndex = 106
        Me.ToolTip.SetToolTip(Me.lstCategories, "The status field represents the current status of the work order.")
        '
        'btnDateCreated
        '
        Me.btnDateCreated.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDateCreated.DropDown = True
        Me.btnDateCreated.DropDownContextMenu = Me.ctxtDate
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnDateCreated, "WorkOrders_Fields_Object_DateCreated")
        Me.btnDateCreated.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDateCreated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDateCreated.Location = New System.Drawing.Point(690, 133)
        Me.btnDateCreated.Name = "btnDateCreated"
        Me.btnDateCreated.Size = New System.Drawing.Size(23, 20)
        Me.btnDateCreated.TabIndex = 110
        Me.ToolTip.SetToolTip(Me.btnDateCreated, "Click here to change this work order's date created.")
        '
        'ctxtDate
        '
        Me.ctxtDate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSelectDate, Me.mnuSelectCurrentDate, Me.MenuItem6, Me.mnuClearDate})
        '
        'mnuSelectDate
        '
        Me.mnuSelectDate.DefaultItem = True
        Me.mnuSelectDate.Index = 0
        Me.mnuSelectDate.Text = "Select Date..."
        '
        'mnuSelectCurrentDate
        '
        Me.mnuSelectCurrentDate.Index = 1
        Me.mnuSelectCurrentDate.Text = "Select Current Date/Time..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.Text = "-"
        '
        'mnuClearDate
        '
        Me.mnuClearDate.Index = 3
        Me.mnuClearDate.Text = "Clear Selection"
        '
        'txtDateCreated
        '
        Me.txtDateCreated.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtDateCreated, "WorkOrders_Fields_Object_DateCreated")
        Me.txtDateCreated.Location = New System.Drawing.Point(588, 133)
        Me.txtDateCreated.Name = "txtDateCreated"
        Me.txtDateCreated.Size = New System.Drawing.Size(95, 21)
        Me.txtDateCreated.TabIndex = 110
        '
        'Label7
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label7, "")
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(8, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 15)
        Me.Label7.TabIndex = 909
        Me.Label7.Text = "Asset:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowseEquipment
        '
        Me.btnBrowseEquipment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseEquipment.ButtonImage = CType(resources.GetObject("btnBrowseEquipment.ButtonImage"), System.Drawing.Image)
        Me.btnBrowseEquipment.DropDown = False
        Me.btnBrowseEquipment.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnBrowseEquipment, "work_orders_assets")
        Me.btnBrowseEquipment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseEquipment.Location = New System.Drawing.Point(450, 133)
        Me.btnBrowseEquipment.Name = "btnBrowseEquipment"
        Me.btnBrowseEquipment.Size = New System.Drawing.Size(23, 21)
        Me.btnBrowseEquipment.TabIndex = 109
        Me.btnBrowseEquipment.Text = "..."
        Me.ToolTip.SetToolTip(Me.btnBrowseEquipment, "Click here to add/modify the equipment field.")
        '
        'btnDateDue
        '
        Me.btnDateDue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDateDue.DropDown = True
        Me.btnDateDue.DropDownContextMenu = Me.ctxtDate
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnDateDue, "Work_Order_DateDue")
        Me.btnDateDue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDateDue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDateDue.Location = New System.Drawing.Point(690, 102)
        Me.btnDateDue.Name = "btnDateDue"
        Me.btnDateDue.Size = New System.Drawing.Size(23, 20)
        Me.btnDateDue.TabIndex = 108
        Me.ToolTip.SetToolTip(Me.btnDateDue, "Click here to change this work order's due date.")
        '
        'txtDateDue
        '
        Me.txtDateDue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtDateDue, "Work_Order_DateDue")
        Me.txtDateDue.Location = New System.Drawing.Point(588, 102)
        Me.txtDateDue.Name = "txtDateDue"
        Me.txtDateDue.Size = New System.Drawing.Size(95, 21)
        Me.txtDateDue.TabIndex = 107
        '
        'Label3
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label3, "")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(8, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 15)
        Me.Label3.TabIndex = 902
        Me.Label3.Text = "Category:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDirectory
        '
        Me.btnDirectory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDirectory.ButtonImage = CType(resources.GetObject("btnDirectory.ButtonImage"), System.Drawing.Image)
        Me.btnDirectory.DropDown = False
        Me.btnDirectory.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnDirectory, "WorkOrders_Fields_Path")
        Me.btnDirectory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDirectory.Location = New System.Drawing.Point(450, 39)
        Me.btnDirectory.Name = "btnDirectory"
        Me.btnDirectory.Size = New System.Drawing.Size(23, 21)
        Me.btnDirectory.TabIndex = 101
        Me.btnDirectory.Text = "..."
        Me.ToolTip.SetToolTip(Me.btnDirectory, "Click here to change the folder this work order is in.  When you create/save the " & _
                "work order, it will go into the folder you select.")
        '
        'Label2
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label2, "")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(8, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 15)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Folder:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstPriority
        '
        Me.lstPriority.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstPriority, "Work_Order_Priority")
        Me.lstPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPriority.Items.AddRange(New Object() {"High", "Medium", "Low"})
        Me.lstPriority.Location = New System.Drawing.Point(588, 39)
        Me.lstPriority.Name = "lstPriority"
        Me.lstPriority.Size = New System.Drawing.Size(125, 21)
        Me.lstPriority.TabIndex = 102
        '
        'btnDateAssigned
        '
        Me.btnDateAssigned.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDateAssigned.DropDown = True
        Me.btnDateAssigned.DropDownContextMenu = Me.ctxtDate
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnDateAssigned, "Work_Order_DateAssigned")
        Me.btnDateAssigned.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDateAssigned.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDateAssigned.Location = New System.Drawing.Point(690, 70)
        Me.btnDateAssigned.Name = "btnDateAssigned"
        Me.btnDateAssigned.Size = New System.Drawing.Size(23, 20)
        Me.btnDateAssigned.TabIndex = 105
        Me.ToolTip.SetToolTip(Me.btnDateAssigned, "Click here to change the date when this work order was assigned.")
        '
        'txtDateAssigned
        '
        Me.txtDateAssigned.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtDateAssigned, "Work_Order_DateAssigned")
        Me.txtDateAssigned.Location = New System.Drawing.Point(588, 70)
        Me.txtDateAssigned.Name = "txtDateAssigned"
        Me.txtDateAssigned.Size = New System.Drawing.Size(95, 21)
        Me.txtDateAssigned.TabIndex = 104
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label8, "")
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(502, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 15)
        Me.Label8.TabIndex = 910
        Me.Label8.Text = "Date Created:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label4, "")
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(502, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 15)
        Me.Label4.TabIndex = 904
        Me.Label4.Text = "Date Due:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label1, "")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(502, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 15)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Priority:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rightSandDock2
        '
        Me.rightSandDock2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rightSandDock2.Controls.Add(Me.tbGeneral)
        Me.rightSandDock2.Controls.Add(Me.tbNotes)
        Me.rightSandDock2.Controls.Add(Me.tbUserDefinedFields)
        Me.rightSandDock2.Controls.Add(Me.tbAttachments)
        Me.rightSandDock2.Controls.Add(Me.tbLinks)
        Me.rightSandDock2.Controls.Add(Me.tbCorrespondence)
        Me.rightSandDock2.Controls.Add(Me.tbActivityLog)
        Me.rightSandDock2.Controls.Add(Me.tbCallLog)
        Me.CurrentPolicyRenderer.SetFieldName(Me.rightSandDock2, "")
        Me.rightSandDock2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rightSandDock2.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.rightSandDock2.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(698, 221, New TD.SandDock.DockControl() {Me.tbGeneral, Me.tbNotes, Me.tbUserDefinedFields, Me.tbAttachments, Me.tbCorrespondence, Me.tbLinks, Me.tbActivityLog, Me.tbCallLog}, Me.tbCallLog)})
        Me.rightSandDock2.Location = New System.Drawing.Point(11, 369)
        Me.rightSandDock2.Manager = Me.SandDockManager1
        Me.rightSandDock2.Name = "rightSandDock2"
        Me.rightSandDock2.Renderer = New FendeTix.MagnoRenderer.CustomRenderer()
        Me.rightSandDock2.Sizable = False
        Me.rightSandDock2.Size = New System.Drawing.Size(698, 221)
        Me.rightSandDock2.TabIndex = 920
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.tbGeneral.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbGeneral.Closable = False
        Me.tbGeneral.Collapsible = False
        Me.tbGeneral.Controls.Add(Me.pnlComments)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbGeneral, "")
        Me.tbGeneral.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.tbGeneral.Location = New System.Drawing.Point(0, 25)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(698, 173)
        Me.tbGeneral.TabImage = CType(resources.GetObject("tbGeneral.TabImage"), System.Drawing.Image)
        Me.tbGeneral.TabIndex = 1
        Me.tbGeneral.Text = "Resolution"
        Me.tbGeneral.Visible = False
        '
        'pnlComments
        '
        Me.pnlComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlComments.Controls.Add(Me.MagnoUpDown)
        Me.pnlComments.Controls.Add(Me.txtHours)
        Me.pnlComments.Controls.Add(Me.btnHourlyRate)
        Me.pnlComments.Controls.Add(Me.txtCharge)
        Me.pnlComments.Controls.Add(Me.Label9)
        Me.pnlComments.Controls.Add(Me.btnDateCompleted)
        Me.pnlComments.Controls.Add(Me.txtDateCompleted)
        Me.pnlComments.Controls.Add(Me.Label15)
        Me.pnlComments.Controls.Add(Me.Label13)
        Me.pnlComments.Controls.Add(Me.Label20)
        Me.pnlComments.Controls.Add(Me.txtResolutionDescription)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlComments, "")
        Me.pnlComments.Location = New System.Drawing.Point(1, 1)
        Me.pnlComments.Name = "pnlComments"
        Me.pnlComments.Size = New System.Drawing.Size(693, 171)
        Me.pnlComments.TabIndex = 2
        '
        'MagnoUpDown
        '
        Me.MagnoUpDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoUpDown, "Work_Order_Hours")
        Me.MagnoUpDown.Location = New System.Drawing.Point(634, 11)
        Me.MagnoUpDown.Name = "MagnoUpDown"
        Me.MagnoUpDown.Size = New System.Drawing.Size(17, 16)
        Me.MagnoUpDown.TabIndex = 319
        '
        'txtHours
        '
        Me.txtHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtHours, "Work_Order_Hours")
        Me.txtHours.Location = New System.Drawing.Point(600, 8)
        Me.txtHours.Multiline = True
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(52, 21)
        Me.txtHours.TabIndex = 117
        '
        'btnHourlyRate
        '
        Me.btnHourlyRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHourlyRate.ButtonImage = CType(resources.GetObject("btnHourlyRate.ButtonImage"), System.Drawing.Image)
        Me.btnHourlyRate.DropDown = False
        Me.btnHourlyRate.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnHourlyRate, "Work_Order_Hours")
        Me.btnHourlyRate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHourlyRate.Location = New System.Drawing.Point(657, 8)
        Me.btnHourlyRate.Name = "btnHourlyRate"
        Me.btnHourlyRate.Size = New System.Drawing.Size(23, 21)
        Me.btnHourlyRate.TabIndex = 118
        Me.btnHourlyRate.Text = "..."
        '
        'txtCharge
        '
        Me.txtCharge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtCharge, "Work_Order_Charge")
        Me.txtCharge.Location = New System.Drawing.Point(482, 8)
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Size = New System.Drawing.Size(62, 21)
        Me.txtCharge.TabIndex = 116
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label9, "")
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(432, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 15)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "Charge:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDateCompleted
        '
        Me.btnDateCompleted.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDateCompleted.DropDown = True
        Me.btnDateCompleted.DropDownContextMenu = Me.ctxtDate
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnDateCompleted, "Work_Order_DateCompleted")
        Me.btnDateCompleted.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDateCompleted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDateCompleted.Location = New System.Drawing.Point(395, 8)
        Me.btnDateCompleted.Name = "btnDateCompleted"
        Me.btnDateCompleted.Size = New System.Drawing.Size(23, 20)
        Me.btnDateCompleted.TabIndex = 115
        '
        'txtDateCompleted
        '
        Me.txtDateCompleted.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtDateCompleted, "Work_Order_DateCompleted")
        Me.txtDateCompleted.Location = New System.Drawing.Point(95, 8)
        Me.txtDateCompleted.Name = "txtDateCompleted"
        Me.txtDateCompleted.Size = New System.Drawing.Size(294, 21)
        Me.txtDateCompleted.TabIndex = 114
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label15, "")
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Location = New System.Drawing.Point(555, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 15)
        Me.Label15.TabIndex = 117
        Me.Label15.Text = "Hours:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label13, "")
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(7, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 15)
        Me.Label13.TabIndex = 116
        Me.Label13.Text = "Date Completed:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label20, "")
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Location = New System.Drawing.Point(7, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 15)
        Me.Label20.TabIndex = 115
        Me.Label20.Text = "Resolution:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtResolutionDescription
        '
        Me.txtResolutionDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResolutionDescription.BackColor = System.Drawing.Color.Transparent
        Me.txtResolutionDescription.DefaultFontInfo = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtResolutionDescription, "Work_Order_Resolution")
        Me.txtResolutionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResolutionDescription.Location = New System.Drawing.Point(95, 40)
        Me.txtResolutionDescription.Margin = New System.Windows.Forms.Padding(10)
        Me.txtResolutionDescription.Name = "txtResolutionDescription"
        Me.txtResolutionDescription.Padding = New System.Windows.Forms.Padding(4, 26, 2, 2)
        Me.txtResolutionDescription.Readonly = False
        Me.txtResolutionDescription.Size = New System.Drawing.Size(586, 121)
        Me.txtResolutionDescription.SpellCheck = True
        Me.txtResolutionDescription.TabIndex = 119
        Me.txtResolutionDescription.TextIncreaseOutput = False
        Me.txtResolutionDescription.TextOnly = ""
        Me.txtResolutionDescription.TextRTF = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Tahoma;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'tbNotes
        '
        Me.tbNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.tbNotes.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbNotes.Closable = False
        Me.tbNotes.Collapsible = False
        Me.tbNotes.Controls.Add(Me.lstItems)
        Me.tbNotes.Controls.Add(Me.btnItemEdit)
        Me.tbNotes.Controls.Add(Me.btnItemAdd)
        Me.tbNotes.Controls.Add(Me.btnItemRemove)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbNotes, "")
        Me.tbNotes.Guid = New System.Guid("0d6eb146-af47-4d33-9b42-66b23e20fb7d")
        Me.tbNotes.Location = New System.Drawing.Point(0, 25)
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.Size = New System.Drawing.Size(698, 173)
        Me.tbNotes.TabImage = CType(resources.GetObject("tbNotes.TabImage"), System.Drawing.Image)
        Me.tbNotes.TabIndex = 4
        Me.tbNotes.Text = "Task Notes"
        Me.tbNotes.Visible = False
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstItems, "work_orders_notes")
        Me.lstItems.Image = CType(resources.GetObject("lstItems.Image"), System.Drawing.Image)
        Me.lstItems.ListBoxType = FendeTix.MagnoListBoxType.Notes
        Me.lstItems.Location = New System.Drawing.Point(9, 9)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(595, 153)
        Me.lstItems.TabIndex = 0
        Me.lstItems.UseRendering = False
        '
        'btnItemEdit
        '
        Me.btnItemEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemEdit.DropDown = False
        Me.btnItemEdit.DropDownContextMenu = Nothing
        Me.btnItemEdit.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnItemEdit, "work_orders_notes")
        Me.btnItemEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemEdit.Location = New System.Drawing.Point(613, 40)
        Me.btnItemEdit.Name = "btnItemEdit"
        Me.btnItemEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnItemEdit.TabIndex = 2
        Me.btnItemEdit.Text = "Ed&it"
        '
        'btnItemAdd
        '
        Me.btnItemAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemAdd.DropDown = False
        Me.btnItemAdd.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnItemAdd, "work_orders_notes")
        Me.btnItemAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemAdd.Location = New System.Drawing.Point(613, 9)
        Me.btnItemAdd.Name = "btnItemAdd"
        Me.btnItemAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnItemAdd.TabIndex = 1
        Me.btnItemAdd.Text = "A&dd"
        '
        'btnItemRemove
        '
        Me.btnItemRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemRemove.DropDown = False
        Me.btnItemRemove.DropDownContextMenu = Nothing
        Me.btnItemRemove.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnItemRemove, "work_orders_notes")
        Me.btnItemRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemRemove.Location = New System.Drawing.Point(613, 71)
        Me.btnItemRemove.Name = "btnItemRemove"
        Me.btnItemRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnItemRemove.TabIndex = 3
        Me.btnItemRemove.Text = "Re&move"
        '
        'tbUserDefinedFields
        '
        Me.tbUserDefinedFields.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.tbUserDefinedFields.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbUserDefinedFields.Closable = False
        Me.tbUserDefinedFields.Collapsible = False
        Me.tbUserDefinedFields.Controls.Add(Me.FieldControlCollection)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbUserDefinedFields, "")
        Me.tbUserDefinedFields.Guid = New System.Guid("13c7ad43-5508-463e-8d35-0db37efa0b71")
        Me.tbUserDefinedFields.Location = New System.Drawing.Point(0, 25)
        Me.tbUserDefinedFields.Name = "tbUserDefinedFields"
        Me.tbUserDefinedFields.Padding = New System.Windows.Forms.Padding(10)
        Me.tbUserDefinedFields.Size = New System.Drawing.Size(698, 173)
        Me.tbUserDefinedFields.TabImage = CType(resources.GetObject("tbUserDefinedFields.TabImage"), System.Drawing.Image)
        Me.tbUserDefinedFields.TabIndex = 3
        Me.tbUserDefinedFields.Text = "User-defined Fields"
        Me.tbUserDefinedFields.Visible = False
        '
        'FieldControlCollection
        '
        Me.FieldControlCollection.AutoScroll = True
        Me.FieldControlCollection.CurrentFieldCollection = CType(resources.GetObject("FieldControlCollection.CurrentFieldCollection"), FendeTix.DranoTro.Components.Fields.FieldCollection)
        Me.FieldControlCollection.CurrentObjectType = FendeTix.TheObjectType.NONE
        Me.FieldControlCollection.CurrentShowOnlyUserDefinedFields = True
        Me.FieldControlCollection.CurrentUserDefinedFieldCollection = CType(resources.GetObject("FieldControlCollection.CurrentUserDefinedFieldCollection"), FendeTix.DranoTro.Components.UserDefinedFieldCollection)
        Me.FieldControlCollection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.FieldControlCollection, "work_orders_fields_data")
        Me.FieldControlCollection.Location = New System.Drawing.Point(11, 11)
        Me.FieldControlCollection.Name = "FieldControlCollection"
        Me.FieldControlCollection.Size = New System.Drawing.Size(676, 151)
        Me.FieldControlCollection.TabIndex = 0
        '
        'tbAttachments
        '
        Me.tbAttachments.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.tbAttachments.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbAttachments.Closable = False
        Me.tbAttachments.Collapsible = False
        Me.tbAttachments.Controls.Add(Me.AttachmentsControl)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbAttachments, "")
        Me.tbAttachments.Guid = New System.Guid("38c70c19-2472-4390-823f-ef962051aab1")
        Me.tbAttachments.Location = New System.Drawing.Point(0, 25)
        Me.tbAttachments.Name = "tbAttachments"
        Me.tbAttachments.Size = New System.Drawing.Size(698, 173)
        Me.tbAttachments.TabImage = CType(resources.GetObject("tbAttachments.TabImage"), System.Drawing.Image)
        Me.tbAttachments.TabIndex = 7
        Me.tbAttachments.Text = "Attachments"
        '
        'AttachmentsControl
        '
        Me.AttachmentsControl.AttachmentCollection = CType(resources.GetObject("AttachmentsControl.AttachmentCollection"), FendeTix.DranoTro.Components.AttachmentCollection)
        Me.AttachmentsControl.AttachmentObjectType = FendeTix.TheObjectType.NONE
        Me.AttachmentsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.AttachmentsControl, "work_orders_attachments")
        Me.AttachmentsControl.Location = New System.Drawing.Point(1, 1)
        Me.AttachmentsControl.Name = "AttachmentsControl"
        Me.AttachmentsControl.Size = New System.Drawing.Size(696, 171)
        Me.AttachmentsControl.TabIndex = 1
        '
        'tbLinks
        '
        Me.tbLinks.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.tbLinks.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbLinks.Closable = False
        Me.tbLinks.Collapsible = False
        Me.tbLinks.Controls.Add(Me.LinkedItemsControl)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbLinks, "")
        Me.tbLinks.Guid = New System.Guid("615a09c4-e3e8-4c3c-8bb9-a2e51275abaf")
        Me.tbLinks.Location = New System.Drawing.Point(0, 25)
        Me.tbLinks.Name = "tbLinks"
        Me.tbLinks.Size = New System.Drawing.Size(698, 173)
        Me.tbLinks.TabImage = CType(resources.GetObject("tbLinks.TabImage"), System.Drawing.Image)
        Me.tbLinks.TabIndex = 10
        Me.tbLinks.Text = "Links"
        '
        'LinkedItemsControl
        '
        Me.LinkedItemsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.LinkedItemsControl, "related_items")
        Me.LinkedItemsControl.LinkCollection = CType(resources.GetObject("LinkedItemsControl.LinkCollection"), FendeTix.DranoTro.Components.RelatedItemCollection)
        Me.LinkedItemsControl.Location = New System.Drawing.Point(1, 1)
        Me.LinkedItemsControl.Name = "LinkedItemsControl"
        Me.LinkedItemsControl.Size = New System.Drawing.Size(696, 171)
        Me.LinkedItemsControl.TabIndex = 0
        '
        'tbCorrespondence
        '
        Me.tbCorrespondence.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.tbCorrespondence.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbCorrespondence.Closable = False
        Me.tbCorrespondence.Collapsible = False
        Me.tbCorrespondence.Controls.Add(Me.WorkOrderCorrespondence)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbCorrespondence, "")
        Me.tbCorrespondence.Guid = New System.Guid("93217fb9-dd52-43dc-9936-9274ae19a54d")
        Me.tbCorrespondence.Location = New System.Drawing.Point(0, 25)
        Me.tbCorrespondence.Name = "tbCorrespondence"
        Me.tbCorrespondence.Size = New System.Drawing.Size(698, 173)
        Me.tbCorrespondence.TabImage = CType(resources.GetObject("tbCorrespondence.TabImage"), System.Drawing.Image)
        Me.tbCorrespondence.TabIndex = 5
        Me.tbCorrespondence.Text = "Correspondence"
        '
        'WorkOrderCorrespondence
        '
        Me.WorkOrderCorrespondence.CurrentWorkOrder = Nothing
        Me.WorkOrderCorrespondence.CurrentWorkOrderControl = Nothing
        Me.WorkOrderCorrespondence.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.WorkOrderCorrespondence, "")
        Me.WorkOrderCorrespondence.Location = New System.Drawing.Point(1, 1)
        Me.WorkOrderCorrespondence.Name = "WorkOrderCorrespondence"
        Me.WorkOrderCorrespondence.Size = New System.Drawing.Size(696, 171)
        Me.WorkOrderCorrespondence.TabIndex = 0
        '
        'tbActivityLog
        '
        Me.tbActivityLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.tbActivityLog.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbActivityLog.Closable = False
        Me.tbActivityLog.Collapsible = False
        Me.tbActivityLog.Controls.Add(Me.txtActivityLog)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbActivityLog, "")
        Me.tbActivityLog.Guid = New System.Guid("4be4919c-dab3-43f8-80bb-ef51480d06c8")
        Me.tbActivityLog.Location = New System.Drawing.Point(0, 25)
        Me.tbActivityLog.Name = "tbActivityLog"
        Me.tbActivityLog.Padding = New System.Windows.Forms.Padding(10)
        Me.tbActivityLog.Size = New System.Drawing.Size(698, 173)
        Me.tbActivityLog.TabImage = CType(resources.GetObject("tbActivityLog.TabImage"), System.Drawing.Image)
        Me.tbActivityLog.TabIndex = 9
        Me.tbActivityLog.Text = "Activity Log"
        '
        'txtActivityLog
        '
        Me.txtActivityLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtActivityLog, "")
        Me.txtActivityLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityLog.Location = New System.Drawing.Point(11, 11)
        Me.txtActivityLog.MaxLength = 0
        Me.txtActivityLog.Multiline = True
        Me.txtActivityLog.Name = "txtActivityLog"
        Me.txtActivityLog.ReadOnly = True
        Me.txtActivityLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtActivityLog.Size = New System.Drawing.Size(676, 151)
        Me.txtActivityLog.TabIndex = 917
        '
        'tbCallLog
        '
        Me.tbCallLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.tbCallLog.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbCallLog.Closable = False
        Me.tbCallLog.Collapsible = False
        Me.tbCallLog.Controls.Add(Me.WorkOrderCallLog)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbCallLog, "")
        Me.tbCallLog.Guid = New System.Guid("928bb7a0-3dd3-4f7a-8763-8bd5ab07ea9a")
        Me.tbCallLog.Location = New System.Drawing.Point(0, 25)
        Me.tbCallLog.Name = "tbCallLog"
        Me.tbCallLog.Size = New System.Drawing.Size(698, 173)
        Me.tbCallLog.TabImage = CType(resources.GetObject("tbCallLog.TabImage"), System.Drawing.Image)
        Me.tbCallLog.TabIndex = 11
        Me.tbCallLog.Text = "Call Log"
        '
        'WorkOrderCallLog
        '
        Me.WorkOrderCallLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.WorkOrderCallLog, "")
        Me.WorkOrderCallLog.Location = New System.Drawing.Point(1, 1)
        Me.WorkOrderCallLog.Name = "WorkOrderCallLog"
        Me.WorkOrderCallLog.Size = New System.Drawing.Size(696, 171)
        Me.WorkOrderCallLog.TabIndex = 0
        '
        'SandDockManager1
        '
        Me.SandDockManager1.OwnerForm = Nothing
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer()
        '
        'mnuContext
        '
        Me.mnuContext.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAttachmentAdd, Me.MenuItem4, Me.mnuAttachmentRemove, Me.MenuItem8, Me.mnuAttachmentView})
        '
        'mnuAttachmentAdd
        '
        Me.mnuAttachmentAdd.DefaultItem = True
        Me.mnuAttachmentAdd.Index = 0
        Me.mnuAttachmentAdd.Text = "Attach File"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'mnuAttachmentRemove
        '
        Me.mnuAttachmentRemove.Index = 2
        Me.mnuAttachmentRemove.Text = "Remove"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "-"
        '
        'mnuAttachmentView
        '
        Me.mnuAttachmentView.Index = 4
        Me.mnuAttachmentView.Text = "View"
        '
        'lstImages
        '
        Me.lstImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages.ImageSize = New System.Drawing.Size(32, 32)
        Me.lstImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnPrint.DropDown = False
        Me.btnPrint.DropDownContextMenu = Nothing
        Me.btnPrint.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnPrint, "")
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(12, 81)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPrint.TabIndex = 279
        Me.btnPrint.Text = "Print"
        Me.ToolTip.SetToolTip(Me.btnPrint, "Prints a report of this item.")
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnOK.DropDown = False
        Me.btnOK.DropDownContextMenu = Nothing
        Me.btnOK.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnOK, "")
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(12, 10)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 277
        Me.btnOK.Text = "C&reate"
        Me.ToolTip.SetToolTip(Me.btnOK, "Adds or modifies this item.")
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnClose.DropDown = False
        Me.btnClose.DropDownContextMenu = Nothing
        Me.btnClose.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnClose, "")
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(12, 39)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 23)
        Me.btnClose.TabIndex = 278
        Me.btnClose.Text = "&Close Tab"
        Me.ToolTip.SetToolTip(Me.btnClose, "Closes this tab page.")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.pnlJobInformation)
        Me.pnlTop.Controls.Add(Me.ctrlHeaderJobInformation)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlTop, "")
        Me.pnlTop.Location = New System.Drawing.Point(5, 5)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(721, 625)
        Me.pnlTop.TabIndex = 241
        '
        'ctrlHeaderJobInformation
        '
        Me.ctrlHeaderJobInformation.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.ctrlHeaderJobInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlHeaderJobInformation, "")
        Me.ctrlHeaderJobInformation.Inverted = True
        Me.ctrlHeaderJobInformation.Location = New System.Drawing.Point(0, 0)
        Me.ctrlHeaderJobInformation.Name = "ctrlHeaderJobInformation"
        Me.ctrlHeaderJobInformation.Padding = New System.Windows.Forms.Padding(9, 0, 0, 0)
        Me.ctrlHeaderJobInformation.ShowCloseBox = False
        Me.ctrlHeaderJobInformation.Size = New System.Drawing.Size(721, 26)
        Me.ctrlHeaderJobInformation.TabIndex = 236
        Me.ctrlHeaderJobInformation.Title = "General Information"
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlTop)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMain, "")
        Me.pnlMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlMain.PanelBottom = False
        Me.pnlMain.PanelColorMode = FendeTix.TheMagnoPanelColor.White_
        Me.pnlMain.PanelEnableGlass = False
        Me.pnlMain.PanelEnableGlassFull = False
        Me.pnlMain.PanelEnableShadow = False
        Me.pnlMain.PanelRedrawLabels = False
        Me.pnlMain.PanelTop = Nothing
        Me.pnlMain.PanelUseGradient = False
        Me.pnlMain.Size = New System.Drawing.Size(731, 635)
        Me.pnlMain.TabIndex = 284
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.pnlSide.Controls.Add(Me.MagnoPanel1)
        Me.pnlSide.Controls.Add(Me.btnPrint)
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.btnClose)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlSide, "")
        Me.pnlSide.Location = New System.Drawing.Point(731, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.PanelBottom = False
        Me.pnlSide.PanelColorMode = FendeTix.TheMagnoPanelColor.Style2000
        Me.pnlSide.PanelEnableGlass = False
        Me.pnlSide.PanelEnableGlassFull = False
        Me.pnlSide.PanelEnableShadow = False
        Me.pnlSide.PanelRedrawLabels = False
        Me.pnlSide.PanelTop = Nothing
        Me.pnlSide.PanelUseGradient = False
        Me.pnlSide.Size = New System.Drawing.Size(114, 635)
        Me.pnlSide.TabIndex = 285
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel1, "")
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelBottom = False
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.Dark
        Me.MagnoPanel1.PanelEnableGlass = False
        Me.MagnoPanel1.PanelEnableGlassFull = False
        Me.MagnoPanel1.PanelEnableShadow = False
        Me.MagnoPanel1.PanelRedrawLabels = False
        Me.MagnoPanel1.PanelTop = Nothing
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(1, 635)
        Me.MagnoPanel1.TabIndex = 280
        '
        'pnlStat
        '
        Me.pnlStat.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlStat.Controls.Add(Me.Panel1)
        Me.pnlStat.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlStat, "")
        Me.pnlStat.Location = New System.Drawing.Point(0, 0)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.PanelBottom = False
        Me.pnlStat.PanelColorMode = FendeTix.TheMagnoPanelColor.StatusColor
        Me.pnlStat.PanelEnableGlass = False
        Me.pnlStat.PanelEnableGlassFull = False
        Me.pnlStat.PanelEnableShadow = False
        Me.pnlStat.PanelRedrawLabels = False
        Me.pnlStat.PanelTop = Nothing
        Me.pnlStat.PanelUseGradient = False
        Me.pnlStat.Size = New System.Drawing.Size(12, 635)
        Me.pnlStat.TabIndex = 286
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.Controls.Add(Me.imgWarning)
        Me.Panel1.Controls.Add(Me.lblStat)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel1, "")
        Me.Panel1.Location = New System.Drawing.Point(-139, 285)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(290, 64)
        Me.Panel1.TabIndex = 7
        '
        'imgWarning
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.imgWarning, "")
        Me.imgWarning.Image = CType(resources.GetObject("imgWarning.Image"), System.Drawing.Image)
        Me.imgWarning.Location = New System.Drawing.Point(8, 20)
        Me.imgWarning.Name = "imgWarning"
        Me.imgWarning.Size = New System.Drawing.Size(32, 32)
        Me.imgWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgWarning.TabIndex = 6
        Me.imgWarning.TabStop = False
        Me.imgWarning.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblStat, "")
        Me.lblStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(50, 22)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(229, 28)
        Me.lblStat.TabIndex = 7
        Me.lblStat.Text = "Retrieving item.  Please standby..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CurrentPolicyRenderer
        '
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = CType(resources.GetObject("CurrentPolicyRenderer.CurrentSecurityPolicy"), FendeTix.DranoTro.Components.UserSecurityPolicy)
        '
        'MagnoRenderer1
        '
        Me.MagnoRenderer1.CurrentDockContainer = Me.rightSandDock2
        Me.MagnoRenderer1.CurrentRenderer = New FendeTix.MagnoRenderer.CustomRenderer()
        '
        'ctrlWorkOrder
        '
        Me.Controls.Add(Me.pnlStat)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlSide)
        Me.CurrentPolicyRenderer.SetFieldName(Me, "")
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctrlWorkOrder"
        Me.Size = New System.Drawing.Size(845, 635)
        Me.pnlJobInformation.ResumeLayout(False)
        Me.pnlJobInformation.PerformLayout()
        Me.rightSandDock2.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.pnlComments.ResumeLayout(False)
        Me.pnlComments.PerformLayout()
        Me.tbNotes.ResumeLayout(False)
        Me.tbUserDefinedFields.ResumeLayout(False)
        Me.tbAttachments.ResumeLayout(False)
        Me.tbLinks.ResumeLayout(False)
        Me.tbCorrespondence.ResumeLayout(False)
        Me.tbActivityLog.ResumeLayout(False)
        Me.tbActivityLog.PerformLayout()
        Me.tbCallLog.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlSide.ResumeLayout(False)
        Me.pnlStat.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
