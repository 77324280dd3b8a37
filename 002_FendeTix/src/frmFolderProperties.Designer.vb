<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFolderProperties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtFolderName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grpPermissions As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkStandardFolder As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents txtFolderType As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFolderDate As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFolderContains As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tbGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tbPermissions As System.Windows.Forms.TabPage
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents lstPermissions As FendeTix.MagnoListBox
    Friend WithEvents pnlRestricted As System.Windows.Forms.Panel
    Friend WithEvents chkRestrictedFolder As System.Windows.Forms.RadioButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents pnlWorkOrders As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnableFolderPermission As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblWorkOrders As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFolderProperties))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbGeneral = New System.Windows.Forms.TabPage
        Me.pnlWorkOrders = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblWorkOrders = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtFolderContains = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFolderDate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtFolderType = New System.Windows.Forms.TextBox
        Me.txtFolderPath = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtFolderName = New System.Windows.Forms.TextBox
        Me.tbPermissions = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.chkEnableFolderPermission = New System.Windows.Forms.CheckBox
        Me.grpPermissions = New System.Windows.Forms.GroupBox
        Me.pnlRestricted = New System.Windows.Forms.Panel
        Me.btnEdit = New System.Windows.Forms.Button
        Me.lstPermissions = New FendeTix.MagnoListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.chkRestrictedFolder = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkStandardFolder = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.pnlWorkOrders.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPermissions.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPermissions.SuspendLayout()
        Me.pnlRestricted.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tbGeneral)
        Me.TabControl1.Controls.Add(Me.tbPermissions)
        Me.TabControl1.Location = New System.Drawing.Point(6, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(356, 420)
        Me.TabControl1.TabIndex = 0
        '
        'tbGeneral
        '
        Me.tbGeneral.Controls.Add(Me.pnlWorkOrders)
        Me.tbGeneral.Controls.Add(Me.GroupBox4)
        Me.tbGeneral.Controls.Add(Me.GroupBox3)
        Me.tbGeneral.Controls.Add(Me.txtFolderContains)
        Me.tbGeneral.Controls.Add(Me.Label6)
        Me.tbGeneral.Controls.Add(Me.GroupBox1)
        Me.tbGeneral.Controls.Add(Me.Label2)
        Me.tbGeneral.Controls.Add(Me.txtFolderDate)
        Me.tbGeneral.Controls.Add(Me.Label5)
        Me.tbGeneral.Controls.Add(Me.txtFolderType)
        Me.tbGeneral.Controls.Add(Me.txtFolderPath)
        Me.tbGeneral.Controls.Add(Me.Label4)
        Me.tbGeneral.Controls.Add(Me.PictureBox1)
        Me.tbGeneral.Controls.Add(Me.txtFolderName)
        Me.tbGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(348, 394)
        Me.tbGeneral.TabIndex = 0
        Me.tbGeneral.Text = "General"
        '
        'pnlWorkOrders
        '
        Me.pnlWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlWorkOrders.Controls.Add(Me.Label7)
        Me.pnlWorkOrders.Controls.Add(Me.lblWorkOrders)
        Me.pnlWorkOrders.Location = New System.Drawing.Point(0, 204)
        Me.pnlWorkOrders.Name = "pnlWorkOrders"
        Me.pnlWorkOrders.Size = New System.Drawing.Size(348, 34)
        Me.pnlWorkOrders.TabIndex = 17
        Me.pnlWorkOrders.Visible = False
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(16, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Work Orders:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWorkOrders
        '
        Me.lblWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWorkOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblWorkOrders.Location = New System.Drawing.Point(98, 11)
        Me.lblWorkOrders.Name = "lblWorkOrders"
        Me.lblWorkOrders.ReadOnly = True
        Me.lblWorkOrders.Size = New System.Drawing.Size(238, 13)
        Me.lblWorkOrders.TabIndex = 13
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(328, 4)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 148)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 4)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'txtFolderContains
        '
        Me.txtFolderContains.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderContains.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolderContains.Location = New System.Drawing.Point(78, 122)
        Me.txtFolderContains.Name = "txtFolderContains"
        Me.txtFolderContains.ReadOnly = True
        Me.txtFolderContains.Size = New System.Drawing.Size(258, 13)
        Me.txtFolderContains.TabIndex = 14
        Me.txtFolderContains.Visible = False
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(16, 122)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 15)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Contains:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 4)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(16, 166)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 15)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Created:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFolderDate
        '
        Me.txtFolderDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolderDate.Location = New System.Drawing.Point(78, 166)
        Me.txtFolderDate.Name = "txtFolderDate"
        Me.txtFolderDate.ReadOnly = True
        Me.txtFolderDate.Size = New System.Drawing.Size(258, 13)
        Me.txtFolderDate.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(16, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Type:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFolderType
        '
        Me.txtFolderType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolderType.Location = New System.Drawing.Point(78, 60)
        Me.txtFolderType.Name = "txtFolderType"
        Me.txtFolderType.ReadOnly = True
        Me.txtFolderType.Size = New System.Drawing.Size(258, 13)
        Me.txtFolderType.TabIndex = 9
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolderPath.Location = New System.Drawing.Point(78, 90)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.ReadOnly = True
        Me.txtFolderPath.Size = New System.Drawing.Size(258, 13)
        Me.txtFolderPath.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(16, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Path:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'txtFolderName
        '
        Me.txtFolderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderName.Location = New System.Drawing.Point(62, 16)
        Me.txtFolderName.Name = "txtFolderName"
        Me.txtFolderName.Size = New System.Drawing.Size(274, 20)
        Me.txtFolderName.TabIndex = 5
        '
        'tbPermissions
        '
        Me.tbPermissions.Controls.Add(Me.GroupBox5)
        Me.tbPermissions.Controls.Add(Me.grpPermissions)
        Me.tbPermissions.Location = New System.Drawing.Point(4, 22)
        Me.tbPermissions.Name = "tbPermissions"
        Me.tbPermissions.Size = New System.Drawing.Size(348, 394)
        Me.tbPermissions.TabIndex = 1
        Me.tbPermissions.Text = "Permissions"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.PictureBox2)
        Me.GroupBox5.Controls.Add(Me.chkEnableFolderPermission)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(336, 79)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Permissions"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'chkEnableFolderPermission
        '
        Me.chkEnableFolderPermission.AutoSize = True
        Me.chkEnableFolderPermission.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableFolderPermission.Location = New System.Drawing.Point(52, 21)
        Me.chkEnableFolderPermission.Name = "chkEnableFolderPermission"
        Me.chkEnableFolderPermission.Size = New System.Drawing.Size(208, 18)
        Me.chkEnableFolderPermission.TabIndex = 0
        Me.chkEnableFolderPermission.Text = "Enable the folder permission system."
        Me.chkEnableFolderPermission.UseVisualStyleBackColor = True
        '
        'grpPermissions
        '
        Me.grpPermissions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPermissions.Controls.Add(Me.pnlRestricted)
        Me.grpPermissions.Controls.Add(Me.chkRestrictedFolder)
        Me.grpPermissions.Controls.Add(Me.Label1)
        Me.grpPermissions.Controls.Add(Me.chkStandardFolder)
        Me.grpPermissions.Enabled = False
        Me.grpPermissions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPermissions.Location = New System.Drawing.Point(6, 92)
        Me.grpPermissions.Name = "grpPermissions"
        Me.grpPermissions.Size = New System.Drawing.Size(336, 292)
        Me.grpPermissions.TabIndex = 2
        Me.grpPermissions.TabStop = False
        Me.grpPermissions.Text = "Folder Permissions"
        '
        'pnlRestricted
        '
        Me.pnlRestricted.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRestricted.Controls.Add(Me.btnEdit)
        Me.pnlRestricted.Controls.Add(Me.lstPermissions)
        Me.pnlRestricted.Controls.Add(Me.Label3)
        Me.pnlRestricted.Controls.Add(Me.btnRemove)
        Me.pnlRestricted.Controls.Add(Me.btnAdd)
        Me.pnlRestricted.Enabled = False
        Me.pnlRestricted.Location = New System.Drawing.Point(12, 78)
        Me.pnlRestricted.Name = "pnlRestricted"
        Me.pnlRestricted.Size = New System.Drawing.Size(316, 208)
        Me.pnlRestricted.TabIndex = 7
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(82, 184)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 25
        Me.btnEdit.Text = "&Edit"
        '
        'lstPermissions
        '
        Me.lstPermissions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPermissions.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstPermissions.Image = CType(resources.GetObject("lstPermissions.Image"), System.Drawing.Image)
        Me.lstPermissions.ListBoxType = CType(0, FendeTix.MagnoListBoxType)
        Me.lstPermissions.Location = New System.Drawing.Point(2, 25)
        Me.lstPermissions.Name = "lstPermissions"
        Me.lstPermissions.Size = New System.Drawing.Size(312, 153)
        Me.lstPermissions.TabIndex = 24
        Me.lstPermissions.UseRendering = False
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(18, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(290, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Only permit the following items access to this folder:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Enabled = False
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemove.Location = New System.Drawing.Point(162, 184)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnRemove.TabIndex = 22
        Me.btnRemove.Text = "&Remove"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(0, 184)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 23
        Me.btnAdd.Text = "A&dd"
        '
        'chkRestrictedFolder
        '
        Me.chkRestrictedFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRestrictedFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRestrictedFolder.Location = New System.Drawing.Point(12, 58)
        Me.chkRestrictedFolder.Name = "chkRestrictedFolder"
        Me.chkRestrictedFolder.Size = New System.Drawing.Size(144, 24)
        Me.chkRestrictedFolder.TabIndex = 8
        Me.chkRestrictedFolder.Text = "Restricted Folder"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(30, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(282, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Allow all users to access this folder and its contents."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkStandardFolder
        '
        Me.chkStandardFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStandardFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStandardFolder.Location = New System.Drawing.Point(12, 16)
        Me.chkStandardFolder.Name = "chkStandardFolder"
        Me.chkStandardFolder.Size = New System.Drawing.Size(146, 24)
        Me.chkStandardFolder.TabIndex = 0
        Me.chkStandardFolder.Text = "Standard Folder"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(125, 434)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(206, 434)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnApply.Enabled = False
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(287, 434)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 7
        Me.btnApply.Text = "&Apply"
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(70, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(260, 28)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Enabling this option may reduce server performance on lower-end hardware."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmFolderProperties
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(368, 466)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFolderProperties"
        Me.ShowInTaskbar = False
        Me.Text = "Folder Properties"
        Me.TabControl1.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.tbGeneral.PerformLayout()
        Me.pnlWorkOrders.ResumeLayout(False)
        Me.pnlWorkOrders.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPermissions.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPermissions.ResumeLayout(False)
        Me.pnlRestricted.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
