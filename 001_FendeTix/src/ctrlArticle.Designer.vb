Partial Class ctrlArticle
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlSide As MagnoPanel
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pnlStat As MagnoPanel
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlJobInformation As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ctrlHeaderJobInformation As ctrlPanelHeader
    Friend WithEvents pnlMain As MagnoPanel
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents tbGeneral As TD.SandDock.DockControl
    Friend WithEvents pnlComments As System.Windows.Forms.Panel
    Friend WithEvents tbNotes As TD.SandDock.DockControl
    Friend WithEvents btnItemEdit As System.Windows.Forms.Button
    Friend WithEvents btnItemAdd As System.Windows.Forms.Button
    Friend WithEvents btnItemRemove As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lstItems As MagnoListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents btnCategory As DraderelButton
    Friend WithEvents txtKeywords As System.Windows.Forms.TextBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents txtResolution As Global.RichTextBoxControl
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon
    Friend WithEvents lstCategories As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescription As Global.RichTextBoxControl
    Friend WithEvents CurrentPolicyRenderer As DraderelPolicyRenderer
    Friend WithEvents MagnoRenderer1 As MagnoRenderer
    Friend WithEvents DockControl1 As TD.SandDock.DockControl
    Friend WithEvents DockControl2 As TD.SandDock.DockControl
    Friend WithEvents FieldControlCollection As FieldControlCollection
    Friend WithEvents AttachmentsControl As AttachmentsControl
    Friend WithEvents DockControl3 As TD.SandDock.DockControl
    Friend WithEvents txtActivityLog As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents DockControl4 As TD.SandDock.DockControl
    Friend WithEvents LinkedItemsControl As LinkedItemsControl
    Friend WithEvents ImageContainerDranoTro As ImageContainerDranoTro
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents imgWarning As System.Windows.Forms.PictureBox
    Friend WithEvents lblStat As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlArticle))
        Me.pnlSide = New MagnoPanel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.MagnoPanel1 = New MagnoPanel()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.txtKeywords = New System.Windows.Forms.TextBox()
        Me.pnlStat = New MagnoPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.imgWarning = New System.Windows.Forms.PictureBox()
        Me.lblStat = New System.Windows.Forms.Label()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.pnlJobInformation = New System.Windows.Forms.Panel()
        Me.lstCategories = New System.Windows.Forms.ComboBox()
        Me.btnCategory = New DraderelButton()
        Me.rightSandDock = New TD.SandDock.DockContainer()
        Me.tbGeneral = New TD.SandDock.DockControl()
        Me.pnlComments = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtResolution = New Global.RichTextBoxControl()
        Me.tbNotes = New TD.SandDock.DockControl()
        Me.btnItemEdit = New System.Windows.Forms.Button()
        Me.btnItemAdd = New System.Windows.Forms.Button()
        Me.btnItemRemove = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lstItems = New MagnoListBox()
        Me.DockControl1 = New TD.SandDock.DockControl()
        Me.FieldControlCollection = New FieldControlCollection()
        Me.DockControl2 = New TD.SandDock.DockControl()
        Me.AttachmentsControl = New AttachmentsControl()
        Me.DockControl3 = New TD.SandDock.DockControl()
        Me.txtActivityLog = New System.Windows.Forms.TextBox()
        Me.DockControl4 = New TD.SandDock.DockControl()
        Me.LinkedItemsControl = New LinkedItemsControl()
        Me.SandDockManager1 = New TD.SandDock.SandDockManager()
        Me.txtDescription = New Global.RichTextBoxControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ctrlHeaderJobInformation = New ctrlPanelHeader()
        Me.pnlMain = New MagnoPanel()
        Me.MagnoBalloon = New MagnoBalloon.MagnoBalloon()
        Me.CurrentPolicyRenderer = New DraderelPolicyRenderer()
        Me.MagnoRenderer1 = New MagnoRenderer(Me.components)
        Me.ImageContainerDranoTro = New ImageContainerDranoTro(Me.components)
        Me.pnlSide.SuspendLayout()
        Me.pnlStat.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        Me.pnlJobInformation.SuspendLayout()
        Me.rightSandDock.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.pnlComments.SuspendLayout()
        Me.tbNotes.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.DockControl1.SuspendLayout()
        Me.DockControl2.SuspendLayout()
        Me.DockControl3.SuspendLayout()
        Me.DockControl4.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(191, 191, 191)
        Me.pnlSide.Controls.Add(Me.btnPrint)
        Me.pnlSide.Controls.Add(Me.MagnoPanel1)
        Me.pnlSide.Controls.Add(Me.btnPreview)
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.btnClose)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlSide, "")
        Me.pnlSide.Location = New System.Drawing.Point(549, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.PanelColorMode = TheMagnoPanelColor.SidePanel
        Me.pnlSide.PanelUseGradient = False
        Me.pnlSide.Size = New System.Drawing.Size(114, 656)
        Me.pnlSide.TabIndex = 288
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnPrint.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnPrint, "")
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(12, 111)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPrint.TabIndex = 281
        Me.btnPrint.Text = "Print"
        Me.ToolTip.SetToolTip(Me.btnPrint, "Prints a report of this item.")
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel1, "")
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.Border
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(1, 656)
        Me.MagnoPanel1.TabIndex = 280
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnPreview.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnPreview, "")
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreview.Location = New System.Drawing.Point(12, 81)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(90, 23)
        Me.btnPreview.TabIndex = 279
        Me.btnPreview.Text = "Preview"
        Me.ToolTip.SetToolTip(Me.btnPreview, "Preview this item in your browser.")
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnOK.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnOK, "")
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(12, 10)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 106
        Me.btnOK.Text = "C&reate"
        Me.ToolTip.SetToolTip(Me.btnOK, "Adds or saves this item.")
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ControlLight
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
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtTitle, "Knowledge_Base_Title")
        Me.txtTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.Location = New System.Drawing.Point(96, 8)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(435, 20)
        Me.txtTitle.TabIndex = 100
        Me.ToolTip.SetToolTip(Me.txtTitle, "The summary field gives a brief description of the work order.  It's the only required field.")
        '
        'txtKeywords
        '
        Me.txtKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtKeywords, "Knowledge_Base_Keywords")
        Me.txtKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeywords.Location = New System.Drawing.Point(96, 38)
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.Size = New System.Drawing.Size(435, 20)
        Me.txtKeywords.TabIndex = 101
        Me.ToolTip.SetToolTip(Me.txtKeywords, "The summary field gives a brief description of the work order.  It's the only required field.")
        '
        'pnlStat
        '
        Me.pnlStat.BackColor = System.Drawing.Color.FromArgb(252, 252, 252)
        Me.pnlStat.Controls.Add(Me.Panel1)
        Me.pnlStat.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlStat, "")
        Me.pnlStat.Location = New System.Drawing.Point(0, 0)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.PanelColorMode = TheMagnoPanelColor.Status
        Me.pnlStat.PanelUseGradient = False
        Me.pnlStat.Size = New System.Drawing.Size(10, 656)
        Me.pnlStat.TabIndex = 289
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.Controls.Add(Me.imgWarning)
        Me.Panel1.Controls.Add(Me.lblStat)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel1, "")
        Me.Panel1.Location = New System.Drawing.Point(-140, 296)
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
        Me.lblStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblStat, "")
        Me.lblStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStat.Location = New System.Drawing.Point(50, 22)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(229, 28)
        Me.lblStat.TabIndex = 7
        Me.lblStat.Text = "Retrieving item.  Please standby..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.White
        Me.pnlTop.Controls.Add(Me.pnlJobInformation)
        Me.pnlTop.Controls.Add(Me.ctrlHeaderJobInformation)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlTop, "")
        Me.pnlTop.Location = New System.Drawing.Point(5, 5)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(539, 646)
        Me.pnlTop.TabIndex = 241
        '
        'pnlJobInformation
        '
        Me.pnlJobInformation.Controls.Add(Me.lstCategories)
        Me.pnlJobInformation.Controls.Add(Me.txtKeywords)
        Me.pnlJobInformation.Controls.Add(Me.btnCategory)
        Me.pnlJobInformation.Controls.Add(Me.rightSandDock)
        Me.pnlJobInformation.Controls.Add(Me.txtDescription)
        Me.pnlJobInformation.Controls.Add(Me.Label3)
        Me.pnlJobInformation.Controls.Add(Me.Label6)
        Me.pnlJobInformation.Controls.Add(Me.Label19)
        Me.pnlJobInformation.Controls.Add(Me.Label5)
        Me.pnlJobInformation.Controls.Add(Me.txtTitle)
        Me.pnlJobInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlJobInformation, "")
        Me.pnlJobInformation.Location = New System.Drawing.Point(0, 26)
        Me.pnlJobInformation.Name = "pnlJobInformation"
        Me.pnlJobInformation.Size = New System.Drawing.Size(539, 620)
        Me.pnlJobInformation.TabIndex = 109
        '
        'lstCategories
        '
        Me.lstCategories.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCategories.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstCategories, "Knowledge_Base_Category")
        Me.lstCategories.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCategories.Location = New System.Drawing.Point(96, 70)
        Me.lstCategories.MaxDropDownItems = 20
        Me.lstCategories.Name = "lstCategories"
        Me.lstCategories.Size = New System.Drawing.Size(405, 21)
        Me.lstCategories.Sorted = True
        Me.lstCategories.TabIndex = 102
        '
        'btnCategory
        '
        Me.btnCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCategory.DropDown = False
        Me.btnCategory.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnCategory, "Knowledge_Base_Category")
        Me.btnCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCategory.Location = New System.Drawing.Point(508, 70)
        Me.btnCategory.Name = "btnCategory"
        Me.btnCategory.Size = New System.Drawing.Size(23, 21)
        Me.btnCategory.TabIndex = 103
        Me.btnCategory.Text = "..."
        '
        'rightSandDock
        '
        Me.rightSandDock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rightSandDock.Controls.Add(Me.tbGeneral)
        Me.rightSandDock.Controls.Add(Me.tbNotes)
        Me.rightSandDock.Controls.Add(Me.DockControl1)
        Me.rightSandDock.Controls.Add(Me.DockControl2)
        Me.rightSandDock.Controls.Add(Me.DockControl3)
        Me.rightSandDock.Controls.Add(Me.DockControl4)
        Me.CurrentPolicyRenderer.SetFieldName(Me.rightSandDock, "")
        Me.rightSandDock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rightSandDock.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {CType(New TD.SandDock.ControlLayoutSystem(516, 405, New TD.SandDock.DockControl() {Me.tbGeneral, Me.tbNotes, Me.DockControl1, Me.DockControl2, Me.DockControl4, Me.DockControl3}, Me.tbNotes), TD.SandDock.LayoutSystemBase)})
        Me.rightSandDock.Location = New System.Drawing.Point(11, 203)
        Me.rightSandDock.Manager = Me.SandDockManager1
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Renderer = New MagnoRenderer.CustomRenderer()
        Me.rightSandDock.Sizable = False
        Me.rightSandDock.Size = New System.Drawing.Size(516, 405)
        Me.rightSandDock.TabIndex = 915
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.FromArgb(191, 191, 191)
        Me.tbGeneral.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.tbGeneral.Closable = False
        Me.tbGeneral.Collapsible = False
        Me.tbGeneral.Controls.Add(Me.pnlComments)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbGeneral, "")
        Me.tbGeneral.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.tbGeneral.Location = New System.Drawing.Point(0, 25)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(516, 357)
        Me.tbGeneral.TabImage = CType(resources.GetObject("tbGeneral.TabImage"), System.Drawing.Image)
        Me.tbGeneral.TabIndex = 1
        Me.tbGeneral.Text = "Resolution"
        Me.tbGeneral.Visible = False
        '
        'pnlComments
        '
        Me.pnlComments.Controls.Add(Me.Label9)
        Me.pnlComments.Controls.Add(Me.txtResolution)
        Me.pnlComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlComments, "")
        Me.pnlComments.Location = New System.Drawing.Point(1, 1)
        Me.pnlComments.Name = "pnlComments"
        Me.pnlComments.Size = New System.Drawing.Size(514, 355)
        Me.pnlComments.TabIndex = 2
        '
        'Label9
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label9, "")
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 24)
        Me.Label9.TabIndex = 915
        Me.Label9.Text = "Resolution:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtResolution
        '
        Me.txtResolution.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtResolution, "Knowledge_Base_Resolution")
        Me.txtResolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResolution.Location = New System.Drawing.Point(96, 8)
        Me.txtResolution.Name = "txtResolution"
        Me.txtResolution.Size = New System.Drawing.Size(410, 336)
        Me.txtResolution.TabIndex = 105
        '
        'tbNotes
        '
        Me.tbNotes.BackColor = System.Drawing.Color.FromArgb(191, 191, 191)
        Me.tbNotes.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.tbNotes.Closable = False
        Me.tbNotes.Collapsible = False
        Me.tbNotes.Controls.Add(Me.btnItemEdit)
        Me.tbNotes.Controls.Add(Me.btnItemAdd)
        Me.tbNotes.Controls.Add(Me.btnItemRemove)
        Me.tbNotes.Controls.Add(Me.Panel2)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbNotes, "")
        Me.tbNotes.Guid = New System.Guid("0d6eb146-af47-4d33-9b42-66b23e20fb7d")
        Me.tbNotes.Location = New System.Drawing.Point(0, 25)
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.Size = New System.Drawing.Size(516, 357)
        Me.tbNotes.TabImage = CType(resources.GetObject("tbNotes.TabImage"), System.Drawing.Image)
        Me.tbNotes.TabIndex = 4
        Me.tbNotes.Text = "FAQ"
        Me.tbNotes.Visible = False
        '
        'btnItemEdit
        '
        Me.btnItemEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemEdit.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnItemEdit, "knowledge_base_faqs")
        Me.btnItemEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemEdit.Location = New System.Drawing.Point(432, 40)
        Me.btnItemEdit.Name = "btnItemEdit"
        Me.btnItemEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnItemEdit.TabIndex = 2
        Me.btnItemEdit.Text = "Ed&it"
        '
        'btnItemAdd
        '
        Me.btnItemAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnItemAdd, "knowledge_base_faqs")
        Me.btnItemAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemAdd.Location = New System.Drawing.Point(432, 9)
        Me.btnItemAdd.Name = "btnItemAdd"
        Me.btnItemAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnItemAdd.TabIndex = 1
        Me.btnItemAdd.Text = "A&dd"
        '
        'btnItemRemove
        '
        Me.btnItemRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemRemove.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnItemRemove, "knowledge_base_faqs")
        Me.btnItemRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemRemove.Location = New System.Drawing.Point(432, 71)
        Me.btnItemRemove.Name = "btnItemRemove"
        Me.btnItemRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnItemRemove.TabIndex = 3
        Me.btnItemRemove.Text = "Re&move"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.lstItems)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel2, "")
        Me.Panel2.Location = New System.Drawing.Point(2, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(7, 7, 0, 9)
        Me.Panel2.Size = New System.Drawing.Size(422, 353)
        Me.Panel2.TabIndex = 4
        '
        'lstItems
        '
        Me.lstItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstItems.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstItems, "knowledge_base_faqs")
        Me.lstItems.Image = CType(resources.GetObject("lstItems.Image"), System.Drawing.Image)
        Me.lstItems.ListBoxType = MagnoListBoxType.Standard
        Me.lstItems.Location = New System.Drawing.Point(7, 7)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(415, 337)
        Me.lstItems.TabIndex = 0
        '
        'DockControl1
        '
        Me.DockControl1.BackColor = System.Drawing.Color.FromArgb(191, 191, 191)
        Me.DockControl1.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl1.Closable = False
        Me.DockControl1.Collapsible = False
        Me.DockControl1.Controls.Add(Me.FieldControlCollection)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl1, "")
        Me.DockControl1.Guid = New System.Guid("00ed1922-2244-4a4b-b9ae-03b0115d9f99")
        Me.DockControl1.Location = New System.Drawing.Point(0, 25)
        Me.DockControl1.Name = "DockControl1"
        Me.DockControl1.Padding = New System.Windows.Forms.Padding(10)
        Me.DockControl1.Size = New System.Drawing.Size(516, 357)
        Me.DockControl1.TabImage = CType(resources.GetObject("DockControl1.TabImage"), System.Drawing.Image)
        Me.DockControl1.TabIndex = 5
        Me.DockControl1.Text = "User-Defined Fields"
        '
        'FieldControlCollection
        '
        Me.FieldControlCollection.AutoScroll = True
        Me.FieldControlCollection.CurrentFieldCollection = CType(resources.GetObject("FieldControlCollection.CurrentFieldCollection"), FendeTix.DranoTro.Components.Fields.FieldCollection)
        Me.FieldControlCollection.CurrentObjectType = TheObjectType.KnowledgeBase
        Me.FieldControlCollection.CurrentShowOnlyUserDefinedFields = True
        Me.FieldControlCollection.CurrentUserDefinedFieldCollection = CType(resources.GetObject("FieldControlCollection.CurrentUserDefinedFieldCollection"), FendeTix.DranoTro.Components.UserDefinedFieldCollection)
        Me.FieldControlCollection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.FieldControlCollection, "knowledge_base_fields_data")
        Me.FieldControlCollection.Location = New System.Drawing.Point(11, 11)
        Me.FieldControlCollection.Name = "FieldControlCollection"
        Me.FieldControlCollection.Size = New System.Drawing.Size(494, 335)
        Me.FieldControlCollection.TabIndex = 0
        '
        'DockControl2
        '
        Me.DockControl2.BackColor = System.Drawing.Color.FromArgb(191, 191, 191)
        Me.DockControl2.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl2.Closable = False
        Me.DockControl2.Collapsible = False
        Me.DockControl2.Controls.Add(Me.AttachmentsControl)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl2, "")
        Me.DockControl2.Guid = New System.Guid("681a874e-9653-40d6-93d1-fee2d9eba4e1")
        Me.DockControl2.Location = New System.Drawing.Point(0, 25)
        Me.DockControl2.Name = "DockControl2"
        Me.DockControl2.Size = New System.Drawing.Size(516, 357)
        Me.DockControl2.TabImage = CType(resources.GetObject("DockControl2.TabImage"), System.Drawing.Image)
        Me.DockControl2.TabIndex = 6
        Me.DockControl2.Text = "Attachments"
        '
        'AttachmentsControl
        '
        Me.AttachmentsControl.AttachmentCollection = CType(resources.GetObject("AttachmentsControl.AttachmentCollection"), FendeTix.DranoTro.Components.AttachmentCollection)
        Me.AttachmentsControl.AttachmentObjectType = TheObjectType.KnowledgeBase
        Me.AttachmentsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.AttachmentsControl, "knowledge_base_attachments")
        Me.AttachmentsControl.Location = New System.Drawing.Point(1, 1)
        Me.AttachmentsControl.Name = "AttachmentsControl"
        Me.AttachmentsControl.Size = New System.Drawing.Size(514, 355)
        Me.AttachmentsControl.TabIndex = 0
        '
        'DockControl3
        '
        Me.DockControl3.BackColor = System.Drawing.Color.FromArgb(191, 191, 191)
        Me.DockControl3.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl3.Closable = False
        Me.DockControl3.Collapsible = False
        Me.DockControl3.Controls.Add(Me.txtActivityLog)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl3, "")
        Me.DockControl3.Guid = New System.Guid("56667193-51f2-4c2d-bce9-9a61f2b9d5e7")
        Me.DockControl3.Location = New System.Drawing.Point(0, 25)
        Me.DockControl3.Name = "DockControl3"
        Me.DockControl3.Padding = New System.Windows.Forms.Padding(10)
        Me.DockControl3.Size = New System.Drawing.Size(516, 357)
        Me.DockControl3.TabImage = CType(resources.GetObject("DockControl3.TabImage"), System.Drawing.Image)
        Me.DockControl3.TabIndex = 7
        Me.DockControl3.Text = "Activity Log"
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
        Me.txtActivityLog.Size = New System.Drawing.Size(494, 335)
        Me.txtActivityLog.TabIndex = 918
        '
        'DockControl4
        '
        Me.DockControl4.BackColor = System.Drawing.Color.FromArgb(191, 191, 191)
        Me.DockControl4.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl4.Closable = False
        Me.DockControl4.Collapsible = False
        Me.DockControl4.Controls.Add(Me.LinkedItemsControl)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl4, "")
        Me.DockControl4.Guid = New System.Guid("9b3e28f3-b785-4248-9d37-6d47b541e200")
        Me.DockControl4.Location = New System.Drawing.Point(0, 25)
        Me.DockControl4.Name = "DockControl4"
        Me.DockControl4.Size = New System.Drawing.Size(516, 357)
        Me.DockControl4.TabImage = CType(resources.GetObject("DockControl4.TabImage"), System.Drawing.Image)
        Me.DockControl4.TabIndex = 8
        Me.DockControl4.Text = "Links"
        '
        'LinkedItemsControl
        '
        Me.LinkedItemsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.LinkedItemsControl, "related_items")
        Me.LinkedItemsControl.LinkCollection = CType(resources.GetObject("LinkedItemsControl.LinkCollection"), FendeTix.DranoTro.Components.RelatedItemCollection)
        Me.LinkedItemsControl.Location = New System.Drawing.Point(1, 1)
        Me.LinkedItemsControl.Name = "LinkedItemsControl"
        Me.LinkedItemsControl.Size = New System.Drawing.Size(514, 355)
        Me.LinkedItemsControl.TabIndex = 1
        '
        'SandDockManager1
        '
        Me.SandDockManager1.OwnerForm = Nothing
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer()
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.BackColor = System.Drawing.Color.Transparent
        Me.txtDescription.DefaultFontInfo = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtDescription, "Knowledge_Base_Description")
        Me.txtDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(96, 100)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(10)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Padding = New System.Windows.Forms.Padding(4, 24, 2, 2)
        Me.txtDescription.Size = New System.Drawing.Size(435, 96)
        Me.txtDescription.SpellCheck = True
        Me.txtDescription.TabIndex = 104
        '
        'Label3
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label3, "")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(8, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 15)
        Me.Label3.TabIndex = 902
        Me.Label3.Text = "Category:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label6, "")
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(8, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 15)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "Title:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label19, "")
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Location = New System.Drawing.Point(8, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 15)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Description:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label5, "")
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(8, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 15)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Keywords:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlHeaderJobInformation
        '
        Me.ctrlHeaderJobInformation.BackColor = System.Drawing.Color.FromArgb(191, 191, 191)
        Me.ctrlHeaderJobInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlHeaderJobInformation, "")
        Me.ctrlHeaderJobInformation.Inverted = True
        Me.ctrlHeaderJobInformation.Location = New System.Drawing.Point(0, 0)
        Me.ctrlHeaderJobInformation.Name = "ctrlHeaderJobInformation"
        Me.ctrlHeaderJobInformation.Padding = New System.Windows.Forms.Padding(9, 0, 0, 0)
        Me.ctrlHeaderJobInformation.ShowCloseBox = False
        Me.ctrlHeaderJobInformation.Size = New System.Drawing.Size(539, 26)
        Me.ctrlHeaderJobInformation.TabIndex = 236
        Me.ctrlHeaderJobInformation.Title = "General Information"
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlTop)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMain, "")
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlMain.PanelColorMode = TheMagnoPanelColor.Content
        Me.pnlMain.PanelUseGradient = False
        Me.pnlMain.Size = New System.Drawing.Size(549, 656)
        Me.pnlMain.TabIndex = 287
        '
        'CurrentPolicyRenderer
        '
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = CType(resources.GetObject("CurrentPolicyRenderer.CurrentSecurityPolicy"), FendeTix.DranoTro.Components.UserSecurityPolicy)
        '
        'MagnoRenderer1
        '
        Me.MagnoRenderer1.CurrentDockContainer = Me.rightSandDock
        Me.MagnoRenderer1.CurrentRenderer = New MagnoRenderer.CustomRenderer()
        '
        'ctrlArticle
        '
        Me.Controls.Add(Me.pnlStat)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlSide)
        Me.CurrentPolicyRenderer.SetFieldName(Me, "")
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctrlArticle"
        Me.Size = New System.Drawing.Size(663, 656)
        Me.pnlSide.ResumeLayout(False)
        Me.pnlStat.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlJobInformation.ResumeLayout(False)
        Me.pnlJobInformation.PerformLayout()
        Me.rightSandDock.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.pnlComments.ResumeLayout(False)
        Me.pnlComments.PerformLayout()
        Me.tbNotes.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.DockControl1.ResumeLayout(False)
        Me.DockControl2.ResumeLayout(False)
        Me.DockControl3.ResumeLayout(False)
        Me.DockControl3.PerformLayout()
        Me.DockControl4.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
