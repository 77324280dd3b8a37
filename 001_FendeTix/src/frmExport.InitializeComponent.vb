Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExport))
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.MagnoPanel6 = New FendeTix.MagnoPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlFinish = New FendeTix.MagnoPanel
        Me.lstErrors = New FendeTix.MagnoListBox
        Me.lblExportSummary = New FendeTix.MagnoLabel
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.MagnoLabel1 = New FendeTix.MagnoLabel
        Me.MagnoPanel20 = New FendeTix.MagnoPanel
        Me.MagnoPanel21 = New FendeTix.MagnoPanel
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator11 = New FendeTix.ctrlTextSeparator
        Me.pnlExportProgress = New FendeTix.MagnoPanel
        Me.progExport = New System.Windows.Forms.ProgressBar
        Me.lblExportStat = New FendeTix.MagnoLabel
        Me.MagnoPanel22 = New FendeTix.MagnoPanel
        Me.MagnoPanel23 = New FendeTix.MagnoPanel
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator9 = New FendeTix.ctrlTextSeparator
        Me.pnlExportDtServerConnection = New FendeTix.MagnoPanel
        Me.txtDtPort = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnAdTestConnection = New System.Windows.Forms.Button
        Me.CtrlTextSeparator7 = New FendeTix.ctrlTextSeparator
        Me.txtDtPassword = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDtUsername = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.MagnoPanel16 = New FendeTix.MagnoPanel
        Me.MagnoPanel17 = New FendeTix.MagnoPanel
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.txtDtServer = New System.Windows.Forms.TextBox
        Me.pnlExportSelection = New FendeTix.MagnoPanel
        Me.Label23 = New System.Windows.Forms.Label
        Me.chkExportEntireSearch = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkExportCurrentSelection = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkExportEntireFolder = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.MagnoPanel10 = New FendeTix.MagnoPanel
        Me.MagnoPanel11 = New FendeTix.MagnoPanel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.pnlExportFolder = New System.Windows.Forms.Panel
        Me.chkExportSubfolders = New System.Windows.Forms.CheckBox
        Me.btnExportFolderFrom = New FendeTix.DraderelButton
        Me.txtExportFolderPath = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.pnlExportSearch = New System.Windows.Forms.Panel
        Me.btnSearchFavorites = New FendeTix.DraderelButton
        Me.txtExportSearchFavorite = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.pnlExportOptions = New FendeTix.MagnoPanel
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkDoNothing = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkDelete = New System.Windows.Forms.RadioButton
        Me.chkMoveToFolder = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.MagnoPanel8 = New FendeTix.MagnoPanel
        Me.MagnoPanel9 = New FendeTix.MagnoPanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pnlExportMoveToFolder = New System.Windows.Forms.Panel
        Me.btnSelectFolder = New FendeTix.DraderelButton
        Me.txtExportMoveToFolder = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlArchivePass = New FendeTix.MagnoPanel
        Me.chkPassword = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator5 = New FendeTix.ctrlTextSeparator
        Me.MagnoPanel12 = New FendeTix.MagnoPanel
        Me.MagnoPanel15 = New FendeTix.MagnoPanel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.pnlPassword = New System.Windows.Forms.Panel
        Me.txtPass2 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtPass1 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.pnlExportCancelled = New FendeTix.MagnoPanel
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.MagnoLabel3 = New FendeTix.MagnoLabel
        Me.MagnoPanel24 = New FendeTix.MagnoPanel
        Me.MagnoPanel25 = New FendeTix.MagnoPanel
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator12 = New FendeTix.ctrlTextSeparator
        Me.pnlExportPath = New FendeTix.MagnoPanel
        Me.btnBrowse = New FendeTix.DraderelButton
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator
        Me.MagnoPanel13 = New FendeTix.MagnoPanel
        Me.MagnoPanel14 = New FendeTix.MagnoPanel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.pnlImportExport = New FendeTix.MagnoPanel
        Me.lstExport = New FendeTix.MagnoListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkExportToServer = New System.Windows.Forms.RadioButton
        Me.chkExportToFile = New System.Windows.Forms.RadioButton
        Me.MagnoPanel4 = New FendeTix.MagnoPanel
        Me.MagnoPanel5 = New FendeTix.MagnoPanel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.pnlExportFolderSelection = New FendeTix.MagnoPanel
        Me.pnlHide = New System.Windows.Forms.Panel
        Me.MagnoProgressCool1 = New FendeTix.DraderelProgressCool
        Me.lstFolders = New FendeTix.TreeViewThemed
        Me.Label21 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator10 = New FendeTix.ctrlTextSeparator
        Me.MagnoPanel18 = New FendeTix.MagnoPanel
        Me.MagnoPanel19 = New FendeTix.MagnoPanel
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.MagnoPanel2.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlFinish.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel20.SuspendLayout()
        Me.MagnoPanel21.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExportProgress.SuspendLayout()
        Me.MagnoPanel22.SuspendLayout()
        Me.MagnoPanel23.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExportDtServerConnection.SuspendLayout()
        Me.MagnoPanel16.SuspendLayout()
        Me.MagnoPanel17.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExportSelection.SuspendLayout()
        Me.MagnoPanel10.SuspendLayout()
        Me.MagnoPanel11.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExportFolder.SuspendLayout()
        Me.pnlExportSearch.SuspendLayout()
        Me.pnlExportOptions.SuspendLayout()
        Me.MagnoPanel8.SuspendLayout()
        Me.MagnoPanel9.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExportMoveToFolder.SuspendLayout()
        Me.pnlArchivePass.SuspendLayout()
        Me.MagnoPanel12.SuspendLayout()
        Me.MagnoPanel15.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPassword.SuspendLayout()
        Me.pnlExportCancelled.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel24.SuspendLayout()
        Me.MagnoPanel25.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExportPath.SuspendLayout()
        Me.MagnoPanel13.SuspendLayout()
        Me.MagnoPanel14.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImportExport.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        Me.MagnoPanel5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExportFolderSelection.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        Me.MagnoPanel18.SuspendLayout()
        Me.MagnoPanel19.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Controls.Add(Me.btnBack)
        Me.MagnoPanel2.Controls.Add(Me.btnNext)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 398)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor._Dockbar
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(592, 50)
        Me.MagnoPanel2.TabIndex = 2
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = TheMagnoPanelColor._Tasklist
        Me.MagnoPanel3.PanelEnableGlass = False
        Me.MagnoPanel3.PanelRedrawLabels = False
        Me.MagnoPanel3.PanelUseGradient = False
        Me.MagnoPanel3.Size = New System.Drawing.Size(592, 1)
        Me.MagnoPanel3.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(505, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Close"
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(328, 13)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 1
        Me.btnBack.Text = "&Back"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(408, 13)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 0
        Me.btnNext.Text = "&Next"
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel6)
        Me.MagnoPanel1.Controls.Add(Me.Label1)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox1)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor._Tasklist
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(592, 52)
        Me.MagnoPanel1.TabIndex = 3
        '
        'MagnoPanel6
        '
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.MagnoPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel6.Location = New System.Drawing.Point(0, 51)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelColorMode = TheMagnoPanelColor._HeaderTop
        Me.MagnoPanel6.PanelEnableGlass = False
        Me.MagnoPanel6.PanelRedrawLabels = False
        Me.MagnoPanel6.PanelUseGradient = False
        Me.MagnoPanel6.Size = New System.Drawing.Size(592, 1)
        Me.MagnoPanel6.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(52, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(452, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Export Utility"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlFinish)
        Me.Panel1.Controls.Add(Me.pnlExportProgress)
        Me.Panel1.Controls.Add(Me.pnlExportDtServerConnection)
        Me.Panel1.Controls.Add(Me.pnlExportSelection)
        Me.Panel1.Controls.Add(Me.pnlExportOptions)
        Me.Panel1.Controls.Add(Me.pnlArchivePass)
        Me.Panel1.Controls.Add(Me.pnlExportCancelled)
        Me.Panel1.Controls.Add(Me.pnlExportPath)
        Me.Panel1.Controls.Add(Me.pnlImportExport)
        Me.Panel1.Controls.Add(Me.pnlExportFolderSelection)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(592, 346)
        Me.Panel1.TabIndex = 13
        '
        'pnlFinish
        '
        Me.pnlFinish.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlFinish.Controls.Add(Me.lstErrors)
        Me.pnlFinish.Controls.Add(Me.lblExportSummary)
        Me.pnlFinish.Controls.Add(Me.PictureBox10)
        Me.pnlFinish.Controls.Add(Me.MagnoLabel1)
        Me.pnlFinish.Controls.Add(Me.MagnoPanel20)
        Me.pnlFinish.Controls.Add(Me.CtrlTextSeparator11)
        Me.pnlFinish.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFinish.Location = New System.Drawing.Point(0, 0)
        Me.pnlFinish.Name = "pnlFinish"
        Me.pnlFinish.PanelColorMode = TheMagnoPanelColor._Dockbar
        Me.pnlFinish.PanelEnableGlass = False
        Me.pnlFinish.PanelRedrawLabels = False
        Me.pnlFinish.PanelUseGradient = False
        Me.pnlFinish.Size = New System.Drawing.Size(592, 346)
        Me.pnlFinish.TabIndex = 21
        '
        'lstErrors
        '
        Me.lstErrors.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstErrors.Image = CType(resources.GetObject("lstErrors.Image"), System.Drawing.Image)
        Me.lstErrors.ListBoxType = FendeTix.MagnoListBoxType.Default
        Me.lstErrors.Location = New System.Drawing.Point(111, 58)
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.Size = New System.Drawing.Size(467, 278)
        Me.lstErrors.TabIndex = 24
        Me.lstErrors.Visible = False
        '
        'lblExportSummary
        '
        Me.lblExportSummary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblExportSummary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExportSummary.Location = New System.Drawing.Point(111, 35)
        Me.lblExportSummary.Name = "lblExportSummary"
        Me.lblExportSummary.PanelColorMode = FendeTix.TheMagnoPanelColor._DockbarText
        Me.lblExportSummary.Size = New System.Drawing.Size(467, 15)
        Me.lblExportSummary.TabIndex = 25
        Me.lblExportSummary.Text = "[Caption]"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(178, 148)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox10.TabIndex = 23
        Me.PictureBox10.TabStop = False
        '
        'MagnoLabel1
        '
        Me.MagnoLabel1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MagnoLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MagnoLabel1.Location = New System.Drawing.Point(217, 150)
        Me.MagnoLabel1.Name = "MagnoLabel1"
        Me.MagnoLabel1.PanelColorMode = FendeTix.TheMagnoPanelColor._DockbarText
        Me.MagnoLabel1.Size = New System.Drawing.Size(266, 47)
        Me.MagnoLabel1.TabIndex = 22
        Me.MagnoLabel1.Text = "The export completed successfully.  There were no issues while exporting."
        '
        'MagnoPanel20
        '
        Me.MagnoPanel20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel20.Controls.Add(Me.MagnoPanel21)
        Me.MagnoPanel20.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel20.Name = "MagnoPanel20"
        Me.MagnoPanel20.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel20.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel20.PanelEnableGlass = False
        Me.MagnoPanel20.PanelRedrawLabels = False
        Me.MagnoPanel20.PanelUseGradient = False
        Me.MagnoPanel20.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel20.TabIndex = 4
        '
        'MagnoPanel21
        '
        Me.MagnoPanel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel21.Controls.Add(Me.PictureBox9)
        Me.MagnoPanel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel21.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel21.Name = "MagnoPanel21"
        Me.MagnoPanel21.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel21.PanelEnableGlass = False
        Me.MagnoPanel21.PanelRedrawLabels = False
        Me.MagnoPanel21.PanelUseGradient = False
        Me.MagnoPanel21.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel21.TabIndex = 0
        '
        'PictureBox9
        '
        Me.PictureBox9.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox9.Enabled = False
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 1
        Me.PictureBox9.TabStop = False
        '
        'CtrlTextSeparator11
        '
        Me.CtrlTextSeparator11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator11.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator11.Name = "CtrlTextSeparator11"
        Me.CtrlTextSeparator11.SeparatorText = "Export Complete"
        Me.CtrlTextSeparator11.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator11.TabIndex = 20
        '
        'pnlExportProgress
        '
        Me.pnlExportProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlExportProgress.Controls.Add(Me.progExport)
        Me.pnlExportProgress.Controls.Add(Me.lblExportStat)
        Me.pnlExportProgress.Controls.Add(Me.MagnoPanel22)
        Me.pnlExportProgress.Controls.Add(Me.CtrlTextSeparator9)
        Me.pnlExportProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExportProgress.Location = New System.Drawing.Point(0, 0)
        Me.pnlExportProgress.Name = "pnlExportProgress"
        Me.pnlExportProgress.PanelColorMode = TheMagnoPanelColor._Dockbar
        Me.pnlExportProgress.PanelEnableGlass = False
        Me.pnlExportProgress.PanelRedrawLabels = False
        Me.pnlExportProgress.PanelUseGradient = False
        Me.pnlExportProgress.Size = New System.Drawing.Size(592, 346)
        Me.pnlExportProgress.TabIndex = 20
        '
        'progExport
        '
        Me.progExport.Location = New System.Drawing.Point(148, 107)
        Me.progExport.Name = "progExport"
        Me.progExport.Size = New System.Drawing.Size(383, 15)
        Me.progExport.TabIndex = 24
        '
        'lblExportStat
        '
        Me.lblExportStat.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblExportStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblExportStat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExportStat.Location = New System.Drawing.Point(148, 85)
        Me.lblExportStat.Name = "lblExportStat"
        Me.lblExportStat.PanelColorMode = FendeTix.TheMagnoPanelColor._DockbarText
        Me.lblExportStat.Size = New System.Drawing.Size(383, 15)
        Me.lblExportStat.TabIndex = 21
        Me.lblExportStat.Text = "Exporting items..."
        '
        'MagnoPanel22
        '
        Me.MagnoPanel22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel22.Controls.Add(Me.MagnoPanel23)
        Me.MagnoPanel22.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel22.Name = "MagnoPanel22"
        Me.MagnoPanel22.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel22.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel22.PanelEnableGlass = False
        Me.MagnoPanel22.PanelRedrawLabels = False
        Me.MagnoPanel22.PanelUseGradient = False
        Me.MagnoPanel22.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel22.TabIndex = 4
        '
        'MagnoPanel23
        '
        Me.MagnoPanel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel23.Controls.Add(Me.PictureBox11)
        Me.MagnoPanel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel23.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel23.Name = "MagnoPanel23"
        Me.MagnoPanel23.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel23.PanelEnableGlass = False
        Me.MagnoPanel23.PanelRedrawLabels = False
        Me.MagnoPanel23.PanelUseGradient = False
        Me.MagnoPanel23.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel23.TabIndex = 0
        '
        'PictureBox11
        '
        Me.PictureBox11.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox11.Enabled = False
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox11.TabIndex = 1
        Me.PictureBox11.TabStop = False
        '
        'CtrlTextSeparator9
        '
        Me.CtrlTextSeparator9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator9.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator9.Name = "CtrlTextSeparator9"
        Me.CtrlTextSeparator9.SeparatorText = "Export Status"
        Me.CtrlTextSeparator9.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator9.TabIndex = 20
        '
        'pnlExportDtServerConnection
        '
        Me.pnlExportDtServerConnection.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlExportDtServerConnection.Controls.Add(Me.txtDtPort)
        Me.pnlExportDtServerConnection.Controls.Add(Me.Label18)
        Me.pnlExportDtServerConnection.Controls.Add(Me.Label19)
        Me.pnlExportDtServerConnection.Controls.Add(Me.btnAdTestConnection)
        Me.pnlExportDtServerConnection.Controls.Add(Me.CtrlTextSeparator7)
        Me.pnlExportDtServerConnection.Controls.Add(Me.txtDtPassword)
        Me.pnlExportDtServerConnection.Controls.Add(Me.Label13)
        Me.pnlExportDtServerConnection.Controls.Add(Me.txtDtUsername)
        Me.pnlExportDtServerConnection.Controls.Add(Me.Label17)
        Me.pnlExportDtServerConnection.Controls.Add(Me.Label20)
        Me.pnlExportDtServerConnection.Controls.Add(Me.MagnoPanel16)
        Me.pnlExportDtServerConnection.Controls.Add(Me.txtDtServer)
        Me.pnlExportDtServerConnection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExportDtServerConnection.Location = New System.Drawing.Point(0, 0)
        Me.pnlExportDtServerConnection.Name = "pnlExportDtServerConnection"
        Me.pnlExportDtServerConnection.PanelColorMode = FendeTix.TheMagnoPanelColor._Dockbar
        Me.pnlExportDtServerConnection.PanelEnableGlass = False
        Me.pnlExportDtServerConnection.PanelRedrawLabels = False
        Me.pnlExportDtServerConnection.PanelUseGradient = False
        Me.pnlExportDtServerConnection.Size = New System.Drawing.Size(592, 346)
        Me.pnlExportDtServerConnection.TabIndex = 15
        '
        'txtDtPort
        '
        Me.txtDtPort.Location = New System.Drawing.Point(190, 92)
        Me.txtDtPort.Name = "txtDtPort"
        Me.txtDtPort.Size = New System.Drawing.Size(147, 20)
        Me.txtDtPort.TabIndex = 16
        Me.txtDtPort.Text = "1988"
        '
        'Label18
        '
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Location = New System.Drawing.Point(111, 95)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 15)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "Port:"
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Location = New System.Drawing.Point(111, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(67, 15)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "Server:"
        '
        'btnAdTestConnection
        '
        Me.btnAdTestConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdTestConnection.Location = New System.Drawing.Point(460, 92)
        Me.btnAdTestConnection.Name = "btnAdTestConnection"
        Me.btnAdTestConnection.Size = New System.Drawing.Size(120, 23)
        Me.btnAdTestConnection.TabIndex = 21
        Me.btnAdTestConnection.Text = "&Test Connection"
        '
        'CtrlTextSeparator7
        '
        Me.CtrlTextSeparator7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator7.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator7.Name = "CtrlTextSeparator7"
        Me.CtrlTextSeparator7.SeparatorText = "Connection and Authentication Settings"
        Me.CtrlTextSeparator7.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator7.TabIndex = 20
        '
        'txtDtPassword
        '
        Me.txtDtPassword.Location = New System.Drawing.Point(190, 154)
        Me.txtDtPassword.Name = "txtDtPassword"
        Me.txtDtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDtPassword.Size = New System.Drawing.Size(147, 20)
        Me.txtDtPassword.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(111, 157)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 15)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Password:"
        '
        'txtDtUsername
        '
        Me.txtDtUsername.Location = New System.Drawing.Point(190, 123)
        Me.txtDtUsername.Name = "txtDtUsername"
        Me.txtDtUsername.Size = New System.Drawing.Size(147, 20)
        Me.txtDtUsername.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Location = New System.Drawing.Point(111, 126)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 15)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Username:"
        '
        'Label20
        '
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Location = New System.Drawing.Point(111, 35)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(435, 15)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Specify the host name or IP address of the remote DranoTro Server."
        '
        'MagnoPanel16
        '
        Me.MagnoPanel16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel16.Controls.Add(Me.MagnoPanel17)
        Me.MagnoPanel16.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel16.Name = "MagnoPanel16"
        Me.MagnoPanel16.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel16.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel16.PanelEnableGlass = False
        Me.MagnoPanel16.PanelRedrawLabels = False
        Me.MagnoPanel16.PanelUseGradient = False
        Me.MagnoPanel16.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel16.TabIndex = 4
        '
        'MagnoPanel17
        '
        Me.MagnoPanel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel17.Controls.Add(Me.PictureBox7)
        Me.MagnoPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel17.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel17.Name = "MagnoPanel17"
        Me.MagnoPanel17.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel17.PanelEnableGlass = False
        Me.MagnoPanel17.PanelRedrawLabels = False
        Me.MagnoPanel17.PanelUseGradient = False
        Me.MagnoPanel17.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel17.TabIndex = 0
        '
        'PictureBox7
        '
        Me.PictureBox7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox7.Enabled = False
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox7.TabIndex = 1
        Me.PictureBox7.TabStop = False
        '
        'txtDtServer
        '
        Me.txtDtServer.Location = New System.Drawing.Point(190, 62)
        Me.txtDtServer.Name = "txtDtServer"
        Me.txtDtServer.Size = New System.Drawing.Size(390, 20)
        Me.txtDtServer.TabIndex = 15
        '
        'pnlExportSelection
        '
        Me.pnlExportSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlExportSelection.Controls.Add(Me.Label23)
        Me.pnlExportSelection.Controls.Add(Me.chkExportEntireSearch)
        Me.pnlExportSelection.Controls.Add(Me.Label10)
        Me.pnlExportSelection.Controls.Add(Me.chkExportCurrentSelection)
        Me.pnlExportSelection.Controls.Add(Me.Label14)
        Me.pnlExportSelection.Controls.Add(Me.chkExportEntireFolder)
        Me.pnlExportSelection.Controls.Add(Me.Label15)
        Me.pnlExportSelection.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlExportSelection.Controls.Add(Me.MagnoPanel10)
        Me.pnlExportSelection.Controls.Add(Me.pnlExportFolder)
        Me.pnlExportSelection.Controls.Add(Me.pnlExportSearch)
        Me.pnlExportSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExportSelection.Location = New System.Drawing.Point(0, 0)
        Me.pnlExportSelection.Name = "pnlExportSelection"
        Me.pnlExportSelection.PanelColorMode = FendeTix.TheMagnoPanelColor._Dockbar
        Me.pnlExportSelection.PanelEnableGlass = False
        Me.pnlExportSelection.PanelRedrawLabels = False
        Me.pnlExportSelection.PanelUseGradient = False
        Me.pnlExportSelection.Size = New System.Drawing.Size(592, 346)
        Me.pnlExportSelection.TabIndex = 14
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label23.Location = New System.Drawing.Point(129, 257)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(452, 15)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "All search results generated from the following search favorite will be exported." & _
            ""
        '
        'chkExportEntireSearch
        '
        Me.chkExportEntireSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExportEntireSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExportEntireSearch.Location = New System.Drawing.Point(111, 234)
        Me.chkExportEntireSearch.Name = "chkExportEntireSearch"
        Me.chkExportEntireSearch.Size = New System.Drawing.Size(459, 24)
        Me.chkExportEntireSearch.TabIndex = 25
        Me.chkExportEntireSearch.Text = "Export search results from a search favorite."
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(129, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(452, 25)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Items currently selected in the folder listing will be exported."
        '
        'chkExportCurrentSelection
        '
        Me.chkExportCurrentSelection.Checked = True
        Me.chkExportCurrentSelection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExportCurrentSelection.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExportCurrentSelection.Location = New System.Drawing.Point(111, 54)
        Me.chkExportCurrentSelection.Name = "chkExportCurrentSelection"
        Me.chkExportCurrentSelection.Size = New System.Drawing.Size(459, 24)
        Me.chkExportCurrentSelection.TabIndex = 23
        Me.chkExportCurrentSelection.TabStop = True
        Me.chkExportCurrentSelection.Text = "Export the current list selection."
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(129, 136)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(452, 15)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "All items held within the following folder will be exported."
        '
        'chkExportEntireFolder
        '
        Me.chkExportEntireFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExportEntireFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExportEntireFolder.Location = New System.Drawing.Point(111, 113)
        Me.chkExportEntireFolder.Name = "chkExportEntireFolder"
        Me.chkExportEntireFolder.Size = New System.Drawing.Size(459, 24)
        Me.chkExportEntireFolder.TabIndex = 11
        Me.chkExportEntireFolder.Text = "Export an entire folder's contents."
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Location = New System.Drawing.Point(111, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(469, 23)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Specify what items you would like to have exported, and then click Next."
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Export Item Selection"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator3.TabIndex = 9
        '
        'MagnoPanel10
        '
        Me.MagnoPanel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel10.Controls.Add(Me.MagnoPanel11)
        Me.MagnoPanel10.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel10.Name = "MagnoPanel10"
        Me.MagnoPanel10.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel10.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel10.PanelEnableGlass = False
        Me.MagnoPanel10.PanelRedrawLabels = False
        Me.MagnoPanel10.PanelUseGradient = False
        Me.MagnoPanel10.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel10.TabIndex = 4
        '
        'MagnoPanel11
        '
        Me.MagnoPanel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel11.Controls.Add(Me.PictureBox3)
        Me.MagnoPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel11.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel11.Name = "MagnoPanel11"
        Me.MagnoPanel11.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel11.PanelEnableGlass = False
        Me.MagnoPanel11.PanelRedrawLabels = False
        Me.MagnoPanel11.PanelUseGradient = False
        Me.MagnoPanel11.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel11.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Enabled = False
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'pnlExportFolder
        '
        Me.pnlExportFolder.Controls.Add(Me.chkExportSubfolders)
        Me.pnlExportFolder.Controls.Add(Me.btnExportFolderFrom)
        Me.pnlExportFolder.Controls.Add(Me.txtExportFolderPath)
        Me.pnlExportFolder.Controls.Add(Me.Label16)
        Me.pnlExportFolder.Enabled = False
        Me.pnlExportFolder.Location = New System.Drawing.Point(0, 152)
        Me.pnlExportFolder.Name = "pnlExportFolder"
        Me.pnlExportFolder.Size = New System.Drawing.Size(591, 66)
        Me.pnlExportFolder.TabIndex = 21
        '
        'chkExportSubfolders
        '
        Me.chkExportSubfolders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExportSubfolders.Location = New System.Drawing.Point(179, 37)
        Me.chkExportSubfolders.Name = "chkExportSubfolders"
        Me.chkExportSubfolders.Size = New System.Drawing.Size(397, 24)
        Me.chkExportSubfolders.TabIndex = 21
        Me.chkExportSubfolders.Text = "Export all items in all subfolders as well."
        '
        'btnExportFolderFrom
        '
        Me.btnExportFolderFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportFolderFrom.ButtonImage = CType(resources.GetObject("btnExportFolderFrom.ButtonImage"), System.Drawing.Image)
        Me.btnExportFolderFrom.DropDown = False
        Me.btnExportFolderFrom.DropDownContextMenu = Nothing
        Me.btnExportFolderFrom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExportFolderFrom.Location = New System.Drawing.Point(505, 10)
        Me.btnExportFolderFrom.Name = "btnExportFolderFrom"
        Me.btnExportFolderFrom.Size = New System.Drawing.Size(75, 23)
        Me.btnExportFolderFrom.TabIndex = 20
        Me.btnExportFolderFrom.Text = "&Select"
        '
        'txtExportFolderPath
        '
        Me.txtExportFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExportFolderPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExportFolderPath.Location = New System.Drawing.Point(179, 11)
        Me.txtExportFolderPath.Name = "txtExportFolderPath"
        Me.txtExportFolderPath.ReadOnly = True
        Me.txtExportFolderPath.Size = New System.Drawing.Size(320, 21)
        Me.txtExportFolderPath.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Location = New System.Drawing.Point(129, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 15)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Folder:"
        '
        'pnlExportSearch
        '
        Me.pnlExportSearch.Controls.Add(Me.btnSearchFavorites)
        Me.pnlExportSearch.Controls.Add(Me.txtExportSearchFavorite)
        Me.pnlExportSearch.Controls.Add(Me.Label22)
        Me.pnlExportSearch.Enabled = False
        Me.pnlExportSearch.Location = New System.Drawing.Point(0, 274)
        Me.pnlExportSearch.Name = "pnlExportSearch"
        Me.pnlExportSearch.Size = New System.Drawing.Size(591, 42)
        Me.pnlExportSearch.TabIndex = 26
        '
        'btnSearchFavorites
        '
        Me.btnSearchFavorites.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearchFavorites.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnSearchFavorites.DropDown = True
        Me.btnSearchFavorites.DropDownContextMenu = Nothing
        Me.btnSearchFavorites.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearchFavorites.Location = New System.Drawing.Point(505, 10)
        Me.btnSearchFavorites.Name = "btnSearchFavorites"
        Me.btnSearchFavorites.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchFavorites.TabIndex = 20
        Me.btnSearchFavorites.Text = "&Select"
        Me.btnSearchFavorites.UseVisualStyleBackColor = False
        '
        'txtExportSearchFavorite
        '
        Me.txtExportSearchFavorite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExportSearchFavorite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExportSearchFavorite.Location = New System.Drawing.Point(179, 11)
        Me.txtExportSearchFavorite.Name = "txtExportSearchFavorite"
        Me.txtExportSearchFavorite.ReadOnly = True
        Me.txtExportSearchFavorite.Size = New System.Drawing.Size(320, 21)
        Me.txtExportSearchFavorite.TabIndex = 19
        '
        'Label22
        '
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Location = New System.Drawing.Point(129, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 15)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Search:"
        '
        'pnlExportOptions
        '
        Me.pnlExportOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlExportOptions.Controls.Add(Me.Label9)
        Me.pnlExportOptions.Controls.Add(Me.chkDoNothing)
        Me.pnlExportOptions.Controls.Add(Me.Label8)
        Me.pnlExportOptions.Controls.Add(Me.Label5)
        Me.pnlExportOptions.Controls.Add(Me.chkDelete)
        Me.pnlExportOptions.Controls.Add(Me.chkMoveToFolder)
        Me.pnlExportOptions.Controls.Add(Me.Label6)
        Me.pnlExportOptions.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlExportOptions.Controls.Add(Me.MagnoPanel8)
        Me.pnlExportOptions.Controls.Add(Me.pnlExportMoveToFolder)
        Me.pnlExportOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExportOptions.Location = New System.Drawing.Point(0, 0)
        Me.pnlExportOptions.Name = "pnlExportOptions"
        Me.pnlExportOptions.PanelColorMode = FendeTix.TheMagnoPanelColor._Dockbar
        Me.pnlExportOptions.PanelEnableGlass = False
        Me.pnlExportOptions.PanelRedrawLabels = False
        Me.pnlExportOptions.PanelUseGradient = False
        Me.pnlExportOptions.Size = New System.Drawing.Size(592, 346)
        Me.pnlExportOptions.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(129, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(452, 25)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "After being exported, leave the items on this server will remain as they are. "
        '
        'chkDoNothing
        '
        Me.chkDoNothing.Checked = True
        Me.chkDoNothing.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDoNothing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoNothing.Location = New System.Drawing.Point(111, 54)
        Me.chkDoNothing.Name = "chkDoNothing"
        Me.chkDoNothing.Size = New System.Drawing.Size(459, 24)
        Me.chkDoNothing.TabIndex = 23
        Me.chkDoNothing.TabStop = True
        Me.chkDoNothing.Text = "Once exported, leave the items where they are."
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(129, 230)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(452, 45)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "After being exported, the items will be removed permanently.  Note: items can eas" & _
            "ily be re-imported using the import utility."
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(129, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(452, 15)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Select this option if you would like to move the exported items to another folder" & _
            " on this server."
        '
        'chkDelete
        '
        Me.chkDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDelete.Location = New System.Drawing.Point(111, 206)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(459, 24)
        Me.chkDelete.TabIndex = 12
        Me.chkDelete.Text = "Once exported, permanently remove the items from this server."
        '
        'chkMoveToFolder
        '
        Me.chkMoveToFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMoveToFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMoveToFolder.Location = New System.Drawing.Point(111, 113)
        Me.chkMoveToFolder.Name = "chkMoveToFolder"
        Me.chkMoveToFolder.Size = New System.Drawing.Size(459, 24)
        Me.chkMoveToFolder.TabIndex = 11
        Me.chkMoveToFolder.Text = "Once exported, move the items to another folder on this server."
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(111, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(469, 23)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Select what you would like to have done to the items once they have been exported" & _
            "."
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Export Options"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator2.TabIndex = 9
        '
        'MagnoPanel8
        '
        Me.MagnoPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel8.Controls.Add(Me.MagnoPanel9)
        Me.MagnoPanel8.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel8.Name = "MagnoPanel8"
        Me.MagnoPanel8.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel8.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel8.PanelEnableGlass = False
        Me.MagnoPanel8.PanelRedrawLabels = False
        Me.MagnoPanel8.PanelUseGradient = False
        Me.MagnoPanel8.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel8.TabIndex = 4
        '
        'MagnoPanel9
        '
        Me.MagnoPanel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel9.Controls.Add(Me.PictureBox2)
        Me.MagnoPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel9.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel9.Name = "MagnoPanel9"
        Me.MagnoPanel9.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel9.PanelEnableGlass = False
        Me.MagnoPanel9.PanelRedrawLabels = False
        Me.MagnoPanel9.PanelUseGradient = False
        Me.MagnoPanel9.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel9.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Enabled = False
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'pnlExportMoveToFolder
        '
        Me.pnlExportMoveToFolder.Controls.Add(Me.btnSelectFolder)
        Me.pnlExportMoveToFolder.Controls.Add(Me.txtExportMoveToFolder)
        Me.pnlExportMoveToFolder.Controls.Add(Me.Label7)
        Me.pnlExportMoveToFolder.Enabled = False
        Me.pnlExportMoveToFolder.Location = New System.Drawing.Point(0, 152)
        Me.pnlExportMoveToFolder.Name = "pnlExportMoveToFolder"
        Me.pnlExportMoveToFolder.Size = New System.Drawing.Size(591, 45)
        Me.pnlExportMoveToFolder.TabIndex = 21
        '
        'btnSelectFolder
        '
        Me.btnSelectFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectFolder.ButtonImage = CType(resources.GetObject("btnSelectFolder.ButtonImage"), System.Drawing.Image)
        Me.btnSelectFolder.DropDown = False
        Me.btnSelectFolder.DropDownContextMenu = Nothing
        Me.btnSelectFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectFolder.Location = New System.Drawing.Point(505, 10)
        Me.btnSelectFolder.Name = "btnSelectFolder"
        Me.btnSelectFolder.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectFolder.TabIndex = 20
        Me.btnSelectFolder.Text = "&Select"
        '
        'txtExportMoveToFolder
        '
        Me.txtExportMoveToFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExportMoveToFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExportMoveToFolder.Location = New System.Drawing.Point(179, 11)
        Me.txtExportMoveToFolder.Name = "txtExportMoveToFolder"
        Me.txtExportMoveToFolder.ReadOnly = True
        Me.txtExportMoveToFolder.Size = New System.Drawing.Size(320, 21)
        Me.txtExportMoveToFolder.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(129, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 15)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Folder:"
        '
        'pnlArchivePass
        '
        Me.pnlArchivePass.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlArchivePass.Controls.Add(Me.chkPassword)
        Me.pnlArchivePass.Controls.Add(Me.CtrlTextSeparator5)
        Me.pnlArchivePass.Controls.Add(Me.MagnoPanel12)
        Me.pnlArchivePass.Controls.Add(Me.pnlPassword)
        Me.pnlArchivePass.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlArchivePass.Location = New System.Drawing.Point(0, 0)
        Me.pnlArchivePass.Name = "pnlArchivePass"
        Me.pnlArchivePass.PanelColorMode = FendeTix.TheMagnoPanelColor._Dockbar
        Me.pnlArchivePass.PanelEnableGlass = False
        Me.pnlArchivePass.PanelRedrawLabels = False
        Me.pnlArchivePass.PanelUseGradient = False
        Me.pnlArchivePass.Size = New System.Drawing.Size(592, 346)
        Me.pnlArchivePass.TabIndex = 22
        '
        'chkPassword
        '
        Me.chkPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPassword.Location = New System.Drawing.Point(111, 30)
        Me.chkPassword.Name = "chkPassword"
        Me.chkPassword.Size = New System.Drawing.Size(458, 24)
        Me.chkPassword.TabIndex = 17
        Me.chkPassword.Text = "Password protect this archive."
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.SeparatorText = "Archive Preferences"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator5.TabIndex = 9
        '
        'MagnoPanel12
        '
        Me.MagnoPanel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel12.Controls.Add(Me.MagnoPanel15)
        Me.MagnoPanel12.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel12.Name = "MagnoPanel12"
        Me.MagnoPanel12.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel12.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel12.PanelEnableGlass = False
        Me.MagnoPanel12.PanelRedrawLabels = False
        Me.MagnoPanel12.PanelUseGradient = False
        Me.MagnoPanel12.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel12.TabIndex = 4
        '
        'MagnoPanel15
        '
        Me.MagnoPanel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel15.Controls.Add(Me.PictureBox6)
        Me.MagnoPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel15.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel15.Name = "MagnoPanel15"
        Me.MagnoPanel15.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel15.PanelEnableGlass = False
        Me.MagnoPanel15.PanelRedrawLabels = False
        Me.MagnoPanel15.PanelUseGradient = False
        Me.MagnoPanel15.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel15.TabIndex = 0
        '
        'PictureBox6
        '
        Me.PictureBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox6.Enabled = False
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox6.TabIndex = 1
        Me.PictureBox6.TabStop = False
        '
        'pnlPassword
        '
        Me.pnlPassword.Controls.Add(Me.txtPass2)
        Me.pnlPassword.Controls.Add(Me.Label26)
        Me.pnlPassword.Controls.Add(Me.txtPass1)
        Me.pnlPassword.Controls.Add(Me.Label27)
        Me.pnlPassword.Enabled = False
        Me.pnlPassword.Location = New System.Drawing.Point(0, 57)
        Me.pnlPassword.Name = "pnlPassword"
        Me.pnlPassword.Size = New System.Drawing.Size(591, 67)
        Me.pnlPassword.TabIndex = 22
        '
        'txtPass2
        '
        Me.txtPass2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPass2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass2.Location = New System.Drawing.Point(178, 35)
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(402, 21)
        Me.txtPass2.TabIndex = 21
        '
        'Label26
        '
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Location = New System.Drawing.Point(111, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 15)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "Password:"
        '
        'txtPass1
        '
        Me.txtPass1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPass1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass1.Location = New System.Drawing.Point(178, 5)
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(402, 21)
        Me.txtPass1.TabIndex = 19
        '
        'Label27
        '
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label27.Location = New System.Drawing.Point(111, 36)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 15)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Retype:"
        '
        'pnlExportCancelled
        '
        Me.pnlExportCancelled.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlExportCancelled.Controls.Add(Me.PictureBox12)
        Me.pnlExportCancelled.Controls.Add(Me.MagnoLabel3)
        Me.pnlExportCancelled.Controls.Add(Me.MagnoPanel24)
        Me.pnlExportCancelled.Controls.Add(Me.CtrlTextSeparator12)
        Me.pnlExportCancelled.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExportCancelled.Location = New System.Drawing.Point(0, 0)
        Me.pnlExportCancelled.Name = "pnlExportCancelled"
        Me.pnlExportCancelled.PanelColorMode = FendeTix.TheMagnoPanelColor._Dockbar
        Me.pnlExportCancelled.PanelEnableGlass = False
        Me.pnlExportCancelled.PanelRedrawLabels = False
        Me.pnlExportCancelled.PanelUseGradient = False
        Me.pnlExportCancelled.Size = New System.Drawing.Size(592, 346)
        Me.pnlExportCancelled.TabIndex = 28
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(178, 148)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox12.TabIndex = 23
        Me.PictureBox12.TabStop = False
        '
        'MagnoLabel3
        '
        Me.MagnoLabel3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MagnoLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MagnoLabel3.Location = New System.Drawing.Point(217, 150)
        Me.MagnoLabel3.Name = "MagnoLabel3"
        Me.MagnoLabel3.PanelColorMode = FendeTix.TheMagnoPanelColor._DockbarText
        Me.MagnoLabel3.Size = New System.Drawing.Size(266, 47)
        Me.MagnoLabel3.TabIndex = 22
        Me.MagnoLabel3.Text = "The export process was cancelled at your request.  Please click Close to exit thi" & _
            "s utility."
        '
        'MagnoPanel24
        '
        Me.MagnoPanel24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel24.Controls.Add(Me.MagnoPanel25)
        Me.MagnoPanel24.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel24.Name = "MagnoPanel24"
        Me.MagnoPanel24.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel24.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel24.PanelEnableGlass = False
        Me.MagnoPanel24.PanelRedrawLabels = False
        Me.MagnoPanel24.PanelUseGradient = False
        Me.MagnoPanel24.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel24.TabIndex = 4
        '
        'MagnoPanel25
        '
        Me.MagnoPanel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel25.Controls.Add(Me.PictureBox13)
        Me.MagnoPanel25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel25.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel25.Name = "MagnoPanel25"
        Me.MagnoPanel25.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel25.PanelEnableGlass = False
        Me.MagnoPanel25.PanelRedrawLabels = False
        Me.MagnoPanel25.PanelUseGradient = False
        Me.MagnoPanel25.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel25.TabIndex = 0
        '
        'PictureBox13
        '
        Me.PictureBox13.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox13.Enabled = False
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox13.TabIndex = 1
        Me.PictureBox13.TabStop = False
        '
        'CtrlTextSeparator12
        '
        Me.CtrlTextSeparator12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator12.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator12.Name = "CtrlTextSeparator12"
        Me.CtrlTextSeparator12.SeparatorText = "Export Cancelled"
        Me.CtrlTextSeparator12.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator12.TabIndex = 20
        '
        'pnlExportPath
        '
        Me.pnlExportPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlExportPath.Controls.Add(Me.btnBrowse)
        Me.pnlExportPath.Controls.Add(Me.txtPath)
        Me.pnlExportPath.Controls.Add(Me.Label11)
        Me.pnlExportPath.Controls.Add(Me.Label12)
        Me.pnlExportPath.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlExportPath.Controls.Add(Me.MagnoPanel13)
        Me.pnlExportPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExportPath.Location = New System.Drawing.Point(0, 0)
        Me.pnlExportPath.Name = "pnlExportPath"
        Me.pnlExportPath.PanelColorMode = FendeTix.TheMagnoPanelColor._Dockbar
        Me.pnlExportPath.PanelEnableGlass = False
        Me.pnlExportPath.PanelRedrawLabels = False
        Me.pnlExportPath.PanelUseGradient = False
        Me.pnlExportPath.Size = New System.Drawing.Size(592, 346)
        Me.pnlExportPath.TabIndex = 11
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.ButtonImage = CType(resources.GetObject("btnBrowse.ButtonImage"), System.Drawing.Image)
        Me.btnBrowse.DropDown = False
        Me.btnBrowse.DropDownContextMenu = Nothing
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Location = New System.Drawing.Point(503, 66)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 17
        Me.btnBrowse.Text = "&Browse..."
        '
        'txtPath
        '
        Me.txtPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPath.Location = New System.Drawing.Point(178, 67)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(320, 21)
        Me.txtPath.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(111, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 15)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "File Path:"
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Location = New System.Drawing.Point(111, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(469, 23)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Specify the file path where you would like to save the exported file(s)."
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Export File"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator4.TabIndex = 9
        '
        'MagnoPanel13
        '
        Me.MagnoPanel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel13.Controls.Add(Me.MagnoPanel14)
        Me.MagnoPanel13.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel13.Name = "MagnoPanel13"
        Me.MagnoPanel13.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel13.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel13.PanelEnableGlass = False
        Me.MagnoPanel13.PanelRedrawLabels = False
        Me.MagnoPanel13.PanelUseGradient = False
        Me.MagnoPanel13.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel13.TabIndex = 4
        '
        'MagnoPanel14
        '
        Me.MagnoPanel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel14.Controls.Add(Me.PictureBox4)
        Me.MagnoPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel14.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel14.Name = "MagnoPanel14"
        Me.MagnoPanel14.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel14.PanelEnableGlass = False
        Me.MagnoPanel14.PanelRedrawLabels = False
        Me.MagnoPanel14.PanelUseGradient = False
        Me.MagnoPanel14.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel14.TabIndex = 0
        '
        'PictureBox4
        '
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Enabled = False
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        '
        'pnlImportExport
        '
        Me.pnlImportExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlImportExport.Controls.Add(Me.lstExport)
        Me.pnlImportExport.Controls.Add(Me.Label4)
        Me.pnlImportExport.Controls.Add(Me.Label2)
        Me.pnlImportExport.Controls.Add(Me.chkExportToServer)
        Me.pnlImportExport.Controls.Add(Me.chkExportToFile)
        Me.pnlImportExport.Controls.Add(Me.MagnoPanel4)
        Me.pnlImportExport.Controls.Add(Me.Label3)
        Me.pnlImportExport.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlImportExport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImportExport.Location = New System.Drawing.Point(0, 0)
        Me.pnlImportExport.Name = "pnlImportExport"
        Me.pnlImportExport.PanelColorMode = FendeTix.TheMagnoPanelColor._Dockbar
        Me.pnlImportExport.PanelEnableGlass = False
        Me.pnlImportExport.PanelRedrawLabels = False
        Me.pnlImportExport.PanelUseGradient = False
        Me.pnlImportExport.Size = New System.Drawing.Size(592, 346)
        Me.pnlImportExport.TabIndex = 9
        '
        'lstExport
        '
        Me.lstExport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstExport.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstExport.Image = CType(resources.GetObject("lstExport.Image"), System.Drawing.Image)
        Me.lstExport.Items.AddRange(New Object() {"Export items to CSV|Select this option to export items into comma separated value f" & _
                    "ile", "Export items to XML|Select this option to export individual items as XML f" & _
                    "iles", "Export items as work order archive|Select this option to export items to " & _
                    "a work order archive"})
        Me.lstExport.ListBoxType = FendeTix.MagnoListBoxType.Default
        Me.lstExport.Location = New System.Drawing.Point(129, 99)
        Me.lstExport.Name = "lstExport"
        Me.lstExport.Size = New System.Drawing.Size(453, 118)
        Me.lstExport.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(129, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(453, 33)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Export to a file located on this computer or a network share."
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(129, 257)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(453, 33)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Select this option to export items to a seperate DranoTro Server System."
        '
        'chkExportToServer
        '
        Me.chkExportToServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExportToServer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExportToServer.Location = New System.Drawing.Point(111, 234)
        Me.chkExportToServer.Name = "chkExportToServer"
        Me.chkExportToServer.Size = New System.Drawing.Size(463, 24)
        Me.chkExportToServer.TabIndex = 13
        Me.chkExportToServer.Text = "Export to a server"
        '
        'chkExportToFile
        '
        Me.chkExportToFile.Checked = True
        Me.chkExportToFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExportToFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExportToFile.Location = New System.Drawing.Point(111, 54)
        Me.chkExportToFile.Name = "chkExportToFile"
        Me.chkExportToFile.Size = New System.Drawing.Size(463, 24)
        Me.chkExportToFile.TabIndex = 12
        Me.chkExportToFile.TabStop = True
        Me.chkExportToFile.Text = "Export to a file"
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel4.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel4.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel4.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel4.TabIndex = 4
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel5.Controls.Add(Me.PictureBox5)
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel5.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel5.TabIndex = 0
        '
        'PictureBox5
        '
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox5.Enabled = False
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 1
        Me.PictureBox5.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(111, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(469, 23)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Select the export format, and then click Next"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Export Options"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator1.TabIndex = 9
        '
        'pnlExportFolderSelection
        '
        Me.pnlExportFolderSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlExportFolderSelection.Controls.Add(Me.pnlHide)
        Me.pnlExportFolderSelection.Controls.Add(Me.lstFolders)
        Me.pnlExportFolderSelection.Controls.Add(Me.Label21)
        Me.pnlExportFolderSelection.Controls.Add(Me.CtrlTextSeparator10)
        Me.pnlExportFolderSelection.Controls.Add(Me.MagnoPanel18)
        Me.pnlExportFolderSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlExportFolderSelection.Location = New System.Drawing.Point(0, 0)
        Me.pnlExportFolderSelection.Name = "pnlExportFolderSelection"
        Me.pnlExportFolderSelection.PanelColorMode = FendeTix.TheMagnoPanelColor._Dockbar
        Me.pnlExportFolderSelection.PanelEnableGlass = False
        Me.pnlExportFolderSelection.PanelRedrawLabels = False
        Me.pnlExportFolderSelection.PanelUseGradient = False
        Me.pnlExportFolderSelection.Size = New System.Drawing.Size(592, 346)
        Me.pnlExportFolderSelection.TabIndex = 19
        '
        'pnlHide
        '
        Me.pnlHide.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHide.Controls.Add(Me.MagnoProgressCool1)
        Me.pnlHide.Location = New System.Drawing.Point(108, 55)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(475, 283)
        Me.pnlHide.TabIndex = 306
        '
        'MagnoProgressCool1
        '
        Me.MagnoProgressCool1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MagnoProgressCool1.CurrentlyEnabled = True
        Me.MagnoProgressCool1.CurrentStep = 8
        Me.MagnoProgressCool1.Location = New System.Drawing.Point(163, 119)
        Me.MagnoProgressCool1.Name = "MagnoProgressCool1"
        Me.MagnoProgressCool1.Size = New System.Drawing.Size(149, 45)
        Me.MagnoProgressCool1.TabIndex = 2
        '
        'lstFolders
        '
        Me.lstFolders.AllowDrop = True
        Me.lstFolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFolders.Enabled = False
        Me.lstFolders.FullRowSelect = True
        Me.lstFolders.HideSelection = False
        Me.lstFolders.ItemHeight = 22
        Me.lstFolders.Location = New System.Drawing.Point(113, 57)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.ShowLines = False
        Me.lstFolders.ShowRootLines = False
        Me.lstFolders.Size = New System.Drawing.Size(464, 278)
        Me.lstFolders.TabIndex = 305
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Location = New System.Drawing.Point(111, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(469, 23)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Specify the folder on the remote server to export to."
        '
        'CtrlTextSeparator10
        '
        Me.CtrlTextSeparator10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator10.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator10.Name = "CtrlTextSeparator10"
        Me.CtrlTextSeparator10.SeparatorText = "Export Path"
        Me.CtrlTextSeparator10.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator10.TabIndex = 9
        '
        'MagnoPanel18
        '
        Me.MagnoPanel18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel18.Controls.Add(Me.MagnoPanel19)
        Me.MagnoPanel18.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel18.Name = "MagnoPanel18"
        Me.MagnoPanel18.Padding = New System.Windows.Forms.Padding(1)
        Me.MagnoPanel18.PanelColorMode = FendeTix.TheMagnoPanelColor._Tasklist
        Me.MagnoPanel18.PanelEnableGlass = False
        Me.MagnoPanel18.PanelRedrawLabels = False
        Me.MagnoPanel18.PanelUseGradient = False
        Me.MagnoPanel18.Size = New System.Drawing.Size(88, 324)
        Me.MagnoPanel18.TabIndex = 4
        '
        'MagnoPanel19
        '
        Me.MagnoPanel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel19.Controls.Add(Me.PictureBox8)
        Me.MagnoPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel19.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel19.Name = "MagnoPanel19"
        Me.MagnoPanel19.PanelColorMode = FendeTix.TheMagnoPanelColor._ItemPane
        Me.MagnoPanel19.PanelEnableGlass = False
        Me.MagnoPanel19.PanelRedrawLabels = False
        Me.MagnoPanel19.PanelUseGradient = False
        Me.MagnoPanel19.Size = New System.Drawing.Size(86, 322)
        Me.MagnoPanel19.TabIndex = 0
        '
        'PictureBox8
        '
        Me.PictureBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox8.Enabled = False
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox8.TabIndex = 1
        Me.PictureBox8.TabStop = False
        '
        'frmExport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(592, 448)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExport"
        Me.Text = "DranoTro Item Export Utility"
        Me.MagnoPanel2.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlFinish.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel20.ResumeLayout(False)
        Me.MagnoPanel21.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExportProgress.ResumeLayout(False)
        Me.MagnoPanel22.ResumeLayout(False)
        Me.MagnoPanel23.ResumeLayout(False)
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExportDtServerConnection.ResumeLayout(False)
        Me.pnlExportDtServerConnection.PerformLayout()
        Me.MagnoPanel16.ResumeLayout(False)
        Me.MagnoPanel17.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExportSelection.ResumeLayout(False)
        Me.MagnoPanel10.ResumeLayout(False)
        Me.MagnoPanel11.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExportFolder.ResumeLayout(False)
        Me.pnlExportFolder.PerformLayout()
        Me.pnlExportSearch.ResumeLayout(False)
        Me.pnlExportSearch.PerformLayout()
        Me.pnlExportOptions.ResumeLayout(False)
        Me.MagnoPanel8.ResumeLayout(False)
        Me.MagnoPanel9.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExportMoveToFolder.ResumeLayout(False)
        Me.pnlExportMoveToFolder.PerformLayout()
        Me.pnlArchivePass.ResumeLayout(False)
        Me.MagnoPanel12.ResumeLayout(False)
        Me.MagnoPanel15.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPassword.ResumeLayout(False)
        Me.pnlPassword.PerformLayout()
        Me.pnlExportCancelled.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel24.ResumeLayout(False)
        Me.MagnoPanel25.ResumeLayout(False)
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExportPath.ResumeLayout(False)
        Me.pnlExportPath.PerformLayout()
        Me.MagnoPanel13.ResumeLayout(False)
        Me.MagnoPanel14.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImportExport.ResumeLayout(False)
        Me.MagnoPanel4.ResumeLayout(False)
        Me.MagnoPanel5.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExportFolderSelection.ResumeLayout(False)
        Me.pnlHide.ResumeLayout(False)
        Me.MagnoPanel18.ResumeLayout(False)
        Me.MagnoPanel19.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
