<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlUser
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctrlUser))
        Me.btnPrint = New DraderelButton
        Me.btnOK = New DraderelButton
        Me.btnClose = New DraderelButton
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.pnlDetailedInformation = New MagnoPanel
        Me.rightSandDock = New TD.SandDock.DockContainer
        Me.DockControl3 = New TD.SandDock.DockControl
        Me.FieldControlCollection = New FendeTix.FieldControlCollection
        Me.tbGeneral = New TD.SandDock.DockControl
        Me.pnlNotes = New System.Windows.Forms.Panel
        Me.pnlNotesSub = New System.Windows.Forms.Panel
        Me.btnNoteRemove = New DraderelButton
        Me.btnNoteEdit = New DraderelButton
        Me.btnNoteAdd = New DraderelButton
        Me.lstNotes = New MagnoListBox
        Me.DockControl2 = New TD.SandDock.DockControl
        Me.AttachmentsControl = New FendeTix.AttachmentsControl
        Me.DockControl4 = New TD.SandDock.DockControl
        Me.txtActivityLog = New System.Windows.Forms.TextBox
        Me.DockControl1 = New TD.SandDock.DockControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chkAdAuthenticate = New System.Windows.Forms.CheckBox
        Me.pnlAdNeeded = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblAd = New MagnoWebLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.DockControl5 = New TD.SandDock.DockControl
        Me.LinkedItemsControl = New FendeTix.LinkedItemsControl
        Me.pnlUserInformation = New System.Windows.Forms.Panel
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.btnGetCompany = New DraderelButton
        Me.MagnoUpDown = New MagnoUp
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPassword = New DraderelButton
        Me.txtUserPassword = New System.Windows.Forms.TextBox
        Me.lblComments = New System.Windows.Forms.Label
        Me.txtNotes = New Global.RichTextBoxControl
        Me.lstLocation = New System.Windows.Forms.ComboBox
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lstDepartment = New System.Windows.Forms.ComboBox
        Me.lblDept = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtLast = New System.Windows.Forms.TextBox
        Me.lblLast = New System.Windows.Forms.Label
        Me.txtFirst = New System.Windows.Forms.TextBox
        Me.lblFirst = New System.Windows.Forms.Label
        Me.lblUsername = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.ctrlHeaderJobInformation = New FendeTix.ctrlPanelHeader
        Me.MagnoBalloon = New MagnoBalloon.MagnoBalloon
        Me.MagnoPanel1 = New MagnoPanel
        Me.MagnoPanel2 = New MagnoPanel
        Me.MagnoPanel3 = New MagnoPanel
        Me.MagnoPanel4 = New MagnoPanel
        Me.CurrentPolicyRenderer = New DraderelPolicyRenderer
        Me.pnlStatus = New MagnoPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.imgWarning = New System.Windows.Forms.PictureBox
        Me.lblStat = New System.Windows.Forms.Label
        Me.MagnoRenderer1 = New MagnoRenderer(Me.components)
        Me.ImageContainerDranoTro = New FendeTix.ImageContainerDranoTro(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlTop.SuspendLayout()
        Me.pnlDetailedInformation.SuspendLayout()
        Me.rightSandDock.SuspendLayout()
        Me.DockControl3.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.pnlNotes.SuspendLayout()
        Me.pnlNotesSub.SuspendLayout()
        Me.DockControl2.SuspendLayout()
        Me.DockControl4.SuspendLayout()
        Me.DockControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlAdNeeded.SuspendLayout()
        Me.DockControl5.SuspendLayout()
        Me.pnlUserInformation.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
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
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnClose.DropDown = False
        Me.btnClose.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnClose, "")
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(12, 39)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 23)
        Me.btnClose.TabIndex = 278
        Me.btnClose.Text = "C&lose Tab"
        Me.ToolTip.SetToolTip(Me.btnClose, "Closes this tab page.")
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.pnlDetailedInformation)
        Me.pnlTop.Controls.Add(Me.pnlUserInformation)
        Me.pnlTop.Controls.Add(Me.ctrlHeaderJobInformation)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlTop, "")
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(662, 569)
        Me.pnlTop.TabIndex = 241
        '
        'pnlDetailedInformation
        '
        Me.pnlDetailedInformation.BackColor = System.Drawing.Color.White
        Me.pnlDetailedInformation.Controls.Add(Me.rightSandDock)
        Me.pnlDetailedInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlDetailedInformation, "")
        Me.pnlDetailedInformation.Location = New System.Drawing.Point(0, 320)
        Me.pnlDetailedInformation.Name = "pnlDetailedInformation"
        Me.pnlDetailedInformation.PanelColorMode = TheMagnoPanelColor.White
        Me.pnlDetailedInformation.Size = New System.Drawing.Size(662, 249)
        Me.pnlDetailedInformation.TabIndex = 237
        '
        'rightSandDock
        '
        Me.rightSandDock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rightSandDock.Controls.Add(Me.DockControl3)
        Me.rightSandDock.Controls.Add(Me.tbGeneral)
        Me.rightSandDock.Controls.Add(Me.DockControl2)
        Me.rightSandDock.Controls.Add(Me.DockControl4)
        Me.rightSandDock.Controls.Add(Me.DockControl1)
        Me.rightSandDock.Controls.Add(Me.DockControl5)
        Me.CurrentPolicyRenderer.SetFieldName(Me.rightSandDock, "")
        Me.rightSandDock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rightSandDock.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {CType(New TD.SandDock.ControlLayoutSystem(643, 230, New TD.SandDock.DockControl() {Me.tbGeneral, Me.DockControl3, Me.DockControl2, Me.DockControl5, Me.DockControl4, Me.DockControl1}, Me.tbGeneral), TD.SandDock.LayoutSystemBase)})
        Me.rightSandDock.Location = New System.Drawing.Point(9, 9)
        Me.rightSandDock.Manager = Nothing
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Renderer = New MagnoRenderer.CustomRenderer
        Me.rightSandDock.Sizable = False
        Me.rightSandDock.Size = New System.Drawing.Size(643, 230)
        Me.rightSandDock.TabIndex = 917
        '
        'DockControl3
        '
        Me.DockControl3.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.DockControl3.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl3.Closable = False
        Me.DockControl3.Collapsible = False
        Me.DockControl3.Controls.Add(Me.FieldControlCollection)
        Me.DockControl3.DockPadding.All = 10
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl3, "")
        Me.DockControl3.Guid = New System.Guid("993c99eb-bda8-4fb2-9007-c1adb00bce5b")
        Me.DockControl3.Location = New System.Drawing.Point(0, 25)
        Me.DockControl3.Name = "DockControl3"
        Me.DockControl3.Size = New System.Drawing.Size(643, 182)
        Me.DockControl3.TabImage = CType(resources.GetObject("DockControl3.TabImage"), System.Drawing.Image)
        Me.DockControl3.TabIndex = 2
        Me.DockControl3.Text = "User-defined Fields"
        Me.DockControl3.Visible = False
        '
        'FieldControlCollection
        '
        Me.FieldControlCollection.AutoScroll = True
        Me.FieldControlCollection.CurrentObjectType = TheObjectType.User
        Me.FieldControlCollection.CurrentShowOnlyUserDefinedFields = True
        Me.FieldControlCollection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.FieldControlCollection, "users_fields_data")
        Me.FieldControlCollection.Location = New System.Drawing.Point(11, 11)
        Me.FieldControlCollection.Name = "FieldControlCollection"
        Me.FieldControlCollection.Size = New System.Drawing.Size(621, 160)
        Me.FieldControlCollection.TabIndex = 0
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.tbGeneral.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.tbGeneral.Closable = False
        Me.tbGeneral.Collapsible = False
        Me.tbGeneral.Controls.Add(Me.pnlNotes)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbGeneral, "")
        Me.tbGeneral.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.tbGeneral.Location = New System.Drawing.Point(0, 25)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(643, 182)
        Me.tbGeneral.TabImage = CType(resources.GetObject("tbGeneral.TabImage"), System.Drawing.Image)
        Me.tbGeneral.TabIndex = 1
        Me.tbGeneral.Text = "Notes"
        '
        'pnlNotes
        '
        Me.pnlNotes.Controls.Add(Me.pnlNotesSub)
        Me.pnlNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlNotes, "")
        Me.pnlNotes.Location = New System.Drawing.Point(1, 1)
        Me.pnlNotes.Name = "pnlNotes"
        Me.pnlNotes.Size = New System.Drawing.Size(641, 180)
        Me.pnlNotes.TabIndex = 2
        '
        'pnlNotesSub
        '
        Me.pnlNotesSub.Controls.Add(Me.btnNoteRemove)
        Me.pnlNotesSub.Controls.Add(Me.btnNoteEdit)
        Me.pnlNotesSub.Controls.Add(Me.btnNoteAdd)
        Me.pnlNotesSub.Controls.Add(Me.lstNotes)
        Me.pnlNotesSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlNotesSub, "")
        Me.pnlNotesSub.Location = New System.Drawing.Point(0, 0)
        Me.pnlNotesSub.Name = "pnlNotesSub"
        Me.pnlNotesSub.Size = New System.Drawing.Size(641, 180)
        Me.pnlNotesSub.TabIndex = 1
        '
        'btnNoteRemove
        '
        Me.btnNoteRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNoteRemove.DropDown = False
        Me.btnNoteRemove.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnNoteRemove, "users_notes")
        Me.btnNoteRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNoteRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoteRemove.Location = New System.Drawing.Point(558, 70)
        Me.btnNoteRemove.Name = "btnNoteRemove"
        Me.btnNoteRemove.TabIndex = 3
        Me.btnNoteRemove.Text = "&Remove"
        '
        'btnNoteEdit
        '
        Me.btnNoteEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNoteEdit.DropDown = False
        Me.btnNoteEdit.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnNoteEdit, "users_notes")
        Me.btnNoteEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNoteEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoteEdit.Location = New System.Drawing.Point(558, 39)
        Me.btnNoteEdit.Name = "btnNoteEdit"
        Me.btnNoteEdit.TabIndex = 2
        Me.btnNoteEdit.Text = "&Edit"
        '
        'btnNoteAdd
        '
        Me.btnNoteAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNoteAdd.ButtonImage = CType(resources.GetObject("btnNoteAdd.ButtonImage"), System.Drawing.Image)
        Me.btnNoteAdd.DropDown = False
        Me.btnNoteAdd.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnNoteAdd, "")
        Me.btnNoteAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNoteAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoteAdd.Location = New System.Drawing.Point(558, 8)
        Me.btnNoteAdd.Name = "btnNoteAdd"
        Me.btnNoteAdd.TabIndex = 1
        Me.btnNoteAdd.Text = "C&reate"
        '
        'lstNotes
        '
        Me.lstNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstNotes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstNotes, "users_notes")
        Me.lstNotes.Image = CType(resources.GetObject("lstNotes.Image"), System.Drawing.Image)
        Me.lstNotes.ListBoxType = MagnoListBoxType.Normal
        Me.lstNotes.Location = New System.Drawing.Point(8, 8)
        Me.lstNotes.Name = "lstNotes"
        Me.lstNotes.Size = New System.Drawing.Size(542, 164)
        Me.lstNotes.TabIndex = 0
        '
        'DockControl2
        '
        Me.DockControl2.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.DockControl2.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl2.Closable = False
        Me.DockControl2.Collapsible = False
        Me.DockControl2.Controls.Add(Me.AttachmentsControl)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl2, "")
        Me.DockControl2.Guid = New System.Guid("44ca4fb8-51fa-429a-ac99-bdc42b64c5cf")
        Me.DockControl2.Location = New System.Drawing.Point(0, 25)
        Me.DockControl2.Name = "DockControl2"
        Me.DockControl2.Size = New System.Drawing.Size(643, 182)
        Me.DockControl2.TabImage = CType(resources.GetObject("DockControl2.TabImage"), System.Drawing.Image)
        Me.DockControl2.TabIndex = 3
        Me.DockControl2.Text = "Attachments"
        '
        'AttachmentsControl
        '
        Me.AttachmentsControl.AttachmentObjectType = TheObjectType.User
        Me.AttachmentsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.AttachmentsControl, "users_attachments")
        Me.AttachmentsControl.Location = New System.Drawing.Point(1, 1)
        Me.AttachmentsControl.Name = "AttachmentsControl"
        Me.AttachmentsControl.Size = New System.Drawing.Size(641, 180)
        Me.AttachmentsControl.TabIndex = 1
        '
        'DockControl4
        '
        Me.DockControl4.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.DockControl4.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl4.Closable = False
        Me.DockControl4.Collapsible = False
        Me.DockControl4.Controls.Add(Me.txtActivityLog)
        Me.DockControl4.DockPadding.All = 10
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl4, "")
        Me.DockControl4.Guid = New System.Guid("76dc9b8e-6709-43d3-85be-1c9710810d8b")
        Me.DockControl4.Location = New System.Drawing.Point(0, 25)
        Me.DockControl4.Name = "DockControl4"
        Me.DockControl4.Size = New System.Drawing.Size(643, 182)
        Me.DockControl4.TabImage = CType(resources.GetObject("DockControl4.TabImage"), System.Drawing.Image)
        Me.DockControl4.TabIndex = 4
        Me.DockControl4.Text = "Activity Log"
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
        Me.txtActivityLog.Size = New System.Drawing.Size(621, 160)
        Me.txtActivityLog.TabIndex = 917
        Me.txtActivityLog.Text = ""
        '
        'DockControl1
        '
        Me.DockControl1.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.DockControl1.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl1.Closable = False
        Me.DockControl1.Collapsible = False
        Me.DockControl1.Controls.Add(Me.Panel1)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl1, "")
        Me.DockControl1.Guid = New System.Guid("e6bc8e55-8de5-404d-9dfb-8c08e3d90048")
        Me.DockControl1.Location = New System.Drawing.Point(0, 25)
        Me.DockControl1.Name = "DockControl1"
        Me.DockControl1.Size = New System.Drawing.Size(643, 182)
        Me.DockControl1.TabImage = CType(resources.GetObject("DockControl1.TabImage"), System.Drawing.Image)
        Me.DockControl1.TabIndex = 2
        Me.DockControl1.Text = "Active Directory Authentication"
        Me.DockControl1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel1, "")
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(641, 180)
        Me.Panel1.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkAdAuthenticate)
        Me.Panel2.Controls.Add(Me.pnlAdNeeded)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel2, "User_AuthenticateActiveDirectory")
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(641, 180)
        Me.Panel2.TabIndex = 1
        '
        'chkAdAuthenticate
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.chkAdAuthenticate, "User_AuthenticateActiveDirectory")
        Me.chkAdAuthenticate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdAuthenticate.Location = New System.Drawing.Point(25, 11)
        Me.chkAdAuthenticate.Name = "chkAdAuthenticate"
        Me.chkAdAuthenticate.Size = New System.Drawing.Size(282, 24)
        Me.chkAdAuthenticate.TabIndex = 81
        Me.chkAdAuthenticate.Text = "Authenticate against Active Directory"
        '
        'pnlAdNeeded
        '
        Me.pnlAdNeeded.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAdNeeded.Controls.Add(Me.PictureBox2)
        Me.pnlAdNeeded.Controls.Add(Me.lblAd)
        Me.pnlAdNeeded.Controls.Add(Me.Label3)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlAdNeeded, "")
        Me.pnlAdNeeded.Location = New System.Drawing.Point(10, 32)
        Me.pnlAdNeeded.Name = "pnlAdNeeded"
        Me.pnlAdNeeded.Size = New System.Drawing.Size(617, 53)
        Me.pnlAdNeeded.TabIndex = 83
        '
        'PictureBox2
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.PictureBox2, "")
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(9, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'lblAd
        '
        Me.lblAd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAd.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblAd, "")
        Me.lblAd.LinkColor = System.Drawing.Color.FromArgb(33, 93, 198)
        Me.lblAd.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAd.LinkText = "Click here to find out more..."
        Me.lblAd.Location = New System.Drawing.Point(455, 31)
        Me.lblAd.Name = "lblAd"
        Me.lblAd.Size = New System.Drawing.Size(157, 25)
        Me.lblAd.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label3, "")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(42, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(569, 43)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "The Active Directory Integration and Sync plugin must be installed and running on the DranoTro Server before you can enabled Active Directory authentication."
        '
        'DockControl5
        '
        Me.DockControl5.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.DockControl5.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl5.Closable = False
        Me.DockControl5.Collapsible = False
        Me.DockControl5.Controls.Add(Me.LinkedItemsControl)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl5, "")
        Me.DockControl5.Guid = New System.Guid("9563f7b5-3707-45c1-90fe-9f399cd7bff9")
        Me.DockControl5.Location = New System.Drawing.Point(0, 25)
        Me.DockControl5.Name = "DockControl5"
        Me.DockControl5.Size = New System.Drawing.Size(643, 182)
        Me.DockControl5.TabImage = CType(resources.GetObject("DockControl5.TabImage"), System.Drawing.Image)
        Me.DockControl5.TabIndex = 5
        Me.DockControl5.Text = "Links"
        '
        'LinkedItemsControl
        '
        Me.LinkedItemsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.LinkedItemsControl, "related_items")
        Me.LinkedItemsControl.Location = New System.Drawing.Point(1, 1)
        Me.LinkedItemsControl.Name = "LinkedItemsControl"
        Me.LinkedItemsControl.Size = New System.Drawing.Size(641, 180)
        Me.LinkedItemsControl.TabIndex = 3
        '
        'pnlUserInformation
        '
        Me.pnlUserInformation.Controls.Add(Me.txtCompany)
        Me.pnlUserInformation.Controls.Add(Me.btnGetCompany)
        Me.pnlUserInformation.Controls.Add(Me.MagnoUpDown)
        Me.pnlUserInformation.Controls.Add(Me.txtHours)
        Me.pnlUserInformation.Controls.Add(Me.Label2)
        Me.pnlUserInformation.Controls.Add(Me.Label1)
        Me.pnlUserInformation.Controls.Add(Me.btnPassword)
        Me.pnlUserInformation.Controls.Add(Me.txtUserPassword)
        Me.pnlUserInformation.Controls.Add(Me.lblComments)
        Me.pnlUserInformation.Controls.Add(Me.txtNotes)
        Me.pnlUserInformation.Controls.Add(Me.lstLocation)
        Me.pnlUserInformation.Controls.Add(Me.lblLocation)
        Me.pnlUserInformation.Controls.Add(Me.lstDepartment)
        Me.pnlUserInformation.Controls.Add(Me.lblDept)
        Me.pnlUserInformation.Controls.Add(Me.txtEmail)
        Me.pnlUserInformation.Controls.Add(Me.lblEmail)
        Me.pnlUserInformation.Controls.Add(Me.txtPhone)
        Me.pnlUserInformation.Controls.Add(Me.lblPhone)
        Me.pnlUserInformation.Controls.Add(Me.txtLast)
        Me.pnlUserInformation.Controls.Add(Me.lblLast)
        Me.pnlUserInformation.Controls.Add(Me.txtFirst)
        Me.pnlUserInformation.Controls.Add(Me.lblFirst)
        Me.pnlUserInformation.Controls.Add(Me.lblUsername)
        Me.pnlUserInformation.Controls.Add(Me.txtUsername)
        Me.pnlUserInformation.Controls.Add(Me.lblPassword)
        Me.pnlUserInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlUserInformation, "")
        Me.pnlUserInformation.Location = New System.Drawing.Point(0, 26)
        Me.pnlUserInformation.Name = "pnlUserInformation"
        Me.pnlUserInformation.Size = New System.Drawing.Size(662, 294)
        Me.pnlUserInformation.TabIndex = 109
        '
        'txtCompany
        '
        Me.txtCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtCompany, "User_Company")
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(96, 132)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(271, 20)
        Me.txtCompany.TabIndex = 923
        Me.txtCompany.Text = ""
        '
        'btnGetCompany
        '
        Me.btnGetCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetCompany.ButtonImage = CType(resources.GetObject("btnGetCompany.ButtonImage"), System.Drawing.Image)
        Me.btnGetCompany.DropDown = False
        Me.btnGetCompany.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnGetCompany, "User_Company")
        Me.btnGetCompany.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetCompany.Location = New System.Drawing.Point(375, 132)
        Me.btnGetCompany.Name = "btnGetCompany"
        Me.btnGetCompany.Size = New System.Drawing.Size(23, 21)
        Me.btnGetCompany.TabIndex = 922
        Me.btnGetCompany.Text = "..."
        '
        'MagnoUpDown
        '
        Me.MagnoUpDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoUpDown, "")
        Me.MagnoUpDown.Location = New System.Drawing.Point(635, 135)
        Me.MagnoUpDown.Name = "MagnoUpDown"
        Me.MagnoUpDown.Size = New System.Drawing.Size(17, 16)
        Me.MagnoUpDown.TabIndex = 917
        '
        'txtHours
        '
        Me.txtHours.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtHours, "User_HourlyRate")
        Me.txtHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHours.Location = New System.Drawing.Point(480, 132)
        Me.txtHours.Multiline = True
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(174, 21)
        Me.txtHours.TabIndex = 918
        Me.txtHours.Text = ""
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label2, "")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(410, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 904
        Me.Label2.Text = "Hr. Rate:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label1, "")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(8, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "Company:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPassword
        '
        Me.btnPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPassword.DropDown = False
        Me.btnPassword.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnPassword, "User_Password")
        Me.btnPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPassword.Location = New System.Drawing.Point(579, 7)
        Me.btnPassword.Name = "btnPassword"
        Me.btnPassword.TabIndex = 120
        Me.btnPassword.Text = "C&hange"
        '
        'txtUserPassword
        '
        Me.txtUserPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtUserPassword, "Users_Fields_Password")
        Me.txtUserPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserPassword.Location = New System.Drawing.Point(480, 8)
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.PasswordChar = "*"c
        Me.txtUserPassword.ReadOnly = True
        Me.txtUserPassword.Size = New System.Drawing.Size(91, 20)
        Me.txtUserPassword.TabIndex = 101
        Me.txtUserPassword.Text = ""
        '
        'lblComments
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblComments, "")
        Me.lblComments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblComments.Location = New System.Drawing.Point(8, 164)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(72, 15)
        Me.lblComments.TabIndex = 117
        Me.lblComments.Text = "Comments:"
        Me.lblComments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtNotes, "User_Comments")
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(96, 164)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(558, 116)
        Me.txtNotes.TabIndex = 108
        Me.txtNotes.Text = ""
        '
        'lstLocation
        '
        Me.lstLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstLocation, "User_Location")
        Me.lstLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLocation.Location = New System.Drawing.Point(480, 101)
        Me.lstLocation.MaxDropDownItems = 20
        Me.lstLocation.Name = "lstLocation"
        Me.lstLocation.Size = New System.Drawing.Size(174, 21)
        Me.lstLocation.Sorted = True
        Me.lstLocation.TabIndex = 107
        '
        'lblLocation
        '
        Me.lblLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblLocation, "")
        Me.lblLocation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLocation.Location = New System.Drawing.Point(410, 104)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(72, 15)
        Me.lblLocation.TabIndex = 114
        Me.lblLocation.Text = "L&ocation:"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstDepartment
        '
        Me.lstDepartment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstDepartment, "User_Department")
        Me.lstDepartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDepartment.Location = New System.Drawing.Point(96, 101)
        Me.lstDepartment.MaxDropDownItems = 20
        Me.lstDepartment.Name = "lstDepartment"
        Me.lstDepartment.Size = New System.Drawing.Size(302, 21)
        Me.lstDepartment.Sorted = True
        Me.lstDepartment.TabIndex = 106
        '
        'lblDept
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblDept, "")
        Me.lblDept.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDept.Location = New System.Drawing.Point(8, 104)
        Me.lblDept.Name = "lblDept"
        Me.lblDept.Size = New System.Drawing.Size(72, 15)
        Me.lblDept.TabIndex = 112
        Me.lblDept.Text = "Depart&ment:"
        Me.lblDept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtEmail, "User_Email")
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(480, 70)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(174, 20)
        Me.txtEmail.TabIndex = 105
        Me.txtEmail.Text = ""
        '
        'lblEmail
        '
        Me.lblEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblEmail, "")
        Me.lblEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEmail.Location = New System.Drawing.Point(410, 73)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(72, 15)
        Me.lblEmail.TabIndex = 110
        Me.lblEmail.Text = "Em&ail:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtPhone, "User_Phone")
        Me.txtPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(96, 70)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(302, 20)
        Me.txtPhone.TabIndex = 104
        Me.txtPhone.Text = ""
        '
        'lblPhone
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblPhone, "")
        Me.lblPhone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPhone.Location = New System.Drawing.Point(8, 73)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(72, 15)
        Me.lblPhone.TabIndex = 108
        Me.lblPhone.Text = "&Phone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLast
        '
        Me.txtLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtLast, "User_LastName")
        Me.txtLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLast.Location = New System.Drawing.Point(480, 39)
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Size = New System.Drawing.Size(174, 20)
        Me.txtLast.TabIndex = 103
        Me.txtLast.Text = ""
        '
        'lblLast
        '
        Me.lblLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblLast, "")
        Me.lblLast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLast.Location = New System.Drawing.Point(410, 42)
        Me.lblLast.Name = "lblLast"
        Me.lblLast.Size = New System.Drawing.Size(72, 15)
        Me.lblLast.TabIndex = 106
        Me.lblLast.Text = "Last Name:"
        Me.lblLast.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFirst
        '
        Me.txtFirst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtFirst, "User_FirstName")
        Me.txtFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirst.Location = New System.Drawing.Point(96, 39)
        Me.txtFirst.Name = "txtFirst"
        Me.txtFirst.Size = New System.Drawing.Size(302, 20)
        Me.txtFirst.TabIndex = 102
        Me.txtFirst.Text = ""
        '
        'lblFirst
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblFirst, "")
        Me.lblFirst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFirst.Location = New System.Drawing.Point(8, 42)
        Me.lblFirst.Name = "lblFirst"
        Me.lblFirst.Size = New System.Drawing.Size(72, 15)
        Me.lblFirst.TabIndex = 104
        Me.lblFirst.Text = "F&irst Name:"
        Me.lblFirst.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUsername
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblUsername, "")
        Me.lblUsername.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUsername.Location = New System.Drawing.Point(8, 11)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(72, 15)
        Me.lblUsername.TabIndex = 87
        Me.lblUsername.Text = "&Username:"
        Me.lblUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUsername
        '
        Me.txtUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtUsername, "User_Name")
        Me.txtUsername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsername.Location = New System.Drawing.Point(96, 8)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(302, 20)
        Me.txtUsername.TabIndex = 100
        Me.txtUsername.Text = ""
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblPassword, "")
        Me.lblPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPassword.Location = New System.Drawing.Point(410, 11)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(72, 15)
        Me.lblPassword.TabIndex = 119
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlHeaderJobInformation
        '
        Me.ctrlHeaderJobInformation.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.ctrlHeaderJobInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderJobInformation.DockPadding.Left = 9
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlHeaderJobInformation, "")
        Me.ctrlHeaderJobInformation.Inverted = True
        Me.ctrlHeaderJobInformation.Location = New System.Drawing.Point(0, 0)
        Me.ctrlHeaderJobInformation.Name = "ctrlHeaderJobInformation"
        Me.ctrlHeaderJobInformation.ShowCloseBox = False
        Me.ctrlHeaderJobInformation.Size = New System.Drawing.Size(662, 26)
        Me.ctrlHeaderJobInformation.TabIndex = 236
        Me.ctrlHeaderJobInformation.Title = "General Information"
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.White
        Me.MagnoPanel1.Controls.Add(Me.pnlTop)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel1, "")
        Me.MagnoPanel1.Location = New System.Drawing.Point(5, 5)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.White
        Me.MagnoPanel1.Size = New System.Drawing.Size(662, 569)
        Me.MagnoPanel1.TabIndex = 283
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.Controls.Add(Me.btnOK)
        Me.MagnoPanel2.Controls.Add(Me.btnClose)
        Me.MagnoPanel2.Controls.Add(Me.btnPrint)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel2, "")
        Me.MagnoPanel2.Location = New System.Drawing.Point(672, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor.Sidebar
        Me.MagnoPanel2.Size = New System.Drawing.Size(114, 579)
        Me.MagnoPanel2.TabIndex = 286
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(177, 200, 241)
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel3, "")
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = TheMagnoPanelColor.Border
        Me.MagnoPanel3.Size = New System.Drawing.Size(1, 579)
        Me.MagnoPanel3.TabIndex = 280
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.White
        Me.MagnoPanel4.Controls.Add(Me.MagnoPanel1)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel4.DockPadding.All = 5
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel4, "")
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelColorMode = TheMagnoPanelColor.White
        Me.MagnoPanel4.Size = New System.Drawing.Size(672, 579)
        Me.MagnoPanel4.TabIndex = 287
        '
        'CurrentPolicyRenderer
        '
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = Nothing
        '
        'pnlStatus
        '
        Me.pnlStatus.BackColor = System.Drawing.Color.White
        Me.pnlStatus.Controls.Add(Me.Panel3)
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlStatus, "")
        Me.pnlStatus.Location = New System.Drawing.Point(0, 0)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.PanelColorMode = TheMagnoPanelColor.White
        Me.pnlStatus.Size = New System.Drawing.Size(14, 579)
        Me.pnlStatus.TabIndex = 288
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel3.Controls.Add(Me.imgWarning)
        Me.Panel3.Controls.Add(Me.lblStat)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel3, "")
        Me.Panel3.Location = New System.Drawing.Point(-138, 257)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(290, 64)
        Me.Panel3.TabIndex = 7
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
        Me.lblStat.Location = New System.Drawing.Point(50, 22)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(229, 28)
        Me.lblStat.TabIndex = 7
        Me.lblStat.Text = "Retrieving item.  Please standby..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MagnoRenderer1
        '
        Me.MagnoRenderer1.CurrentDockContainer = Me.rightSandDock
        Me.MagnoRenderer1.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'ctrlUser
        '
        Me.Controls.Add(Me.pnlStatus)
        Me.Controls.Add(Me.MagnoPanel4)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.CurrentPolicyRenderer.SetFieldName(Me, "")
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctrlUser"
        Me.Size = New System.Drawing.Size(786, 579)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlDetailedInformation.ResumeLayout(False)
        Me.rightSandDock.ResumeLayout(False)
        Me.DockControl3.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.pnlNotes.ResumeLayout(False)
        Me.pnlNotesSub.ResumeLayout(False)
        Me.DockControl2.ResumeLayout(False)
        Me.DockControl4.ResumeLayout(False)
        Me.DockControl1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlAdNeeded.ResumeLayout(False)
        Me.DockControl5.ResumeLayout(False)
        Me.pnlUserInformation.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.MagnoPanel4.ResumeLayout(False)
        Me.pnlStatus.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrint As DraderelButton
    Friend WithEvents btnClose As DraderelButton
    Friend WithEvents btnOK As DraderelButton
    Friend WithEvents ctrlHeaderJobInformation As FendeTix.ctrlPanelHeader
    Friend WithEvents txtNotes As Global.RichTextBoxControl
    Friend WithEvents lstLocation As System.Windows.Forms.ComboBox
    Friend WithEvents lstDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtLast As System.Windows.Forms.TextBox
    Friend WithEvents txtFirst As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents btnPassword As DraderelButton
    Friend WithEvents pnlUserInformation As System.Windows.Forms.Panel
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblDept As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblLast As System.Windows.Forms.Label
    Friend WithEvents lblFirst As System.Windows.Forms.Label
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon
    Friend WithEvents txtUserPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MagnoUpDown As MagnoUp
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents MagnoPanel3 As MagnoPanel
    Friend WithEvents MagnoPanel4 As MagnoPanel
    Friend WithEvents CurrentPolicyRenderer As DraderelPolicyRenderer
    Friend WithEvents pnlStatus As MagnoPanel
    Friend WithEvents pnlDetailedInformation As MagnoPanel
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents tbGeneral As TD.SandDock.DockControl
    Friend WithEvents pnlNotes As System.Windows.Forms.Panel
    Friend WithEvents pnlNotesSub As System.Windows.Forms.Panel
    Friend WithEvents btnNoteRemove As DraderelButton
    Friend WithEvents btnNoteEdit As DraderelButton
    Friend WithEvents btnNoteAdd As DraderelButton
    Friend WithEvents lstNotes As MagnoListBox
    Friend WithEvents DockControl3 As TD.SandDock.DockControl
    Friend WithEvents FieldControlCollection As FendeTix.FieldControlCollection
    Friend WithEvents DockControl1 As TD.SandDock.DockControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkAdAuthenticate As System.Windows.Forms.CheckBox
    Friend WithEvents pnlAdNeeded As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAd As MagnoWebLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DockControl2 As TD.SandDock.DockControl
    Friend WithEvents AttachmentsControl As FendeTix.AttachmentsControl
    Friend WithEvents MagnoRenderer1 As MagnoRenderer
    Friend WithEvents DockControl4 As TD.SandDock.DockControl
    Friend WithEvents txtActivityLog As System.Windows.Forms.TextBox
    Friend WithEvents DockControl5 As TD.SandDock.DockControl
    Friend WithEvents LinkedItemsControl As FendeTix.LinkedItemsControl
    Friend WithEvents ImageContainerDranoTro As FendeTix.ImageContainerDranoTro
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents imgWarning As System.Windows.Forms.PictureBox
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents btnGetCompany As DraderelButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
End Class
