Imports SandDock, SandDock.TabStrip, SandDock.PlugIns, SandDock.Persistence, SandDock.MDIIntegration, SandDock.Rendering, SandDock.WinControls
Imports System.Web
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFavoritesOrganize
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents MagnoPanel3 As MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents MagnoPanel6 As MagnoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoPanel4 As MagnoPanel
    Friend WithEvents btnNewFolder As System.Windows.Forms.Button
    Friend WithEvents lstFolders As System.Windows.Forms.TreeView
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnRename As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFavoritesOrganize))
        Me.MagnoPanel2 = New MagnoPanel()
        Me.MagnoPanel3 = New MagnoPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.MagnoPanel1 = New MagnoPanel()
        Me.MagnoPanel6 = New MagnoPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MagnoPanel4 = New MagnoPanel()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnRename = New System.Windows.Forms.Button()
        Me.btnNewFolder = New System.Windows.Forms.Button()
        Me.lstFolders = New System.Windows.Forms.TreeView()
        Me.MagnoPanel2.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 358)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor.Office2003Fill
        Me.MagnoPanel2.Size = New System.Drawing.Size(512, 50)
        Me.MagnoPanel2.TabIndex = 3
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(151, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = TheMagnoPanelColor.Office2003Face3
        Me.MagnoPanel3.Size = New System.Drawing.Size(512, 1)
        Me.MagnoPanel3.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(419, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "&Close"
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(151, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel6)
        Me.MagnoPanel1.Controls.Add(Me.Label1)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox1)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.Office2003Face3
        Me.MagnoPanel1.Size = New System.Drawing.Size(512, 52)
        Me.MagnoPanel1.TabIndex = 4
        '
        'MagnoPanel6
        '
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.MagnoPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel6.Location = New System.Drawing.Point(0, 51)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelColorMode = TheMagnoPanelColor.FrameBlack
        Me.MagnoPanel6.Size = New System.Drawing.Size(512, 1)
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
        Me.Label1.Text = "Organize your favorites"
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
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.MagnoPanel4.Controls.Add(Me.btnDelete)
        Me.MagnoPanel4.Controls.Add(Me.btnRename)
        Me.MagnoPanel4.Controls.Add(Me.btnNewFolder)
        Me.MagnoPanel4.Controls.Add(Me.lstFolders)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 52)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelColorMode = TheMagnoPanelColor.Office2003Fill
        Me.MagnoPanel4.Size = New System.Drawing.Size(512, 306)
        Me.MagnoPanel4.TabIndex = 5
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(213, 273)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 23)
        Me.btnDelete.TabIndex = 326
        Me.btnDelete.Text = "&Delete"
        '
        'btnRename
        '
        Me.btnRename.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRename.Enabled = False
        Me.btnRename.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRename.Location = New System.Drawing.Point(116, 273)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(90, 23)
        Me.btnRename.TabIndex = 325
        Me.btnRename.Text = "&Rename"
        '
        'btnNewFolder
        '
        Me.btnNewFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewFolder.Enabled = False
        Me.btnNewFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNewFolder.Location = New System.Drawing.Point(19, 273)
        Me.btnNewFolder.Name = "btnNewFolder"
        Me.btnNewFolder.Size = New System.Drawing.Size(90, 23)
        Me.btnNewFolder.TabIndex = 324
        Me.btnNewFolder.Text = "&New Folder"
        '
        'lstFolders
        '
        Me.lstFolders.AllowDrop = True
        Me.lstFolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFolders.FullRowSelect = True
        Me.lstFolders.HideSelection = False
        Me.lstFolders.ImageIndex = -1
        Me.lstFolders.ItemHeight = 20
        Me.lstFolders.LabelEdit = True
        Me.lstFolders.Location = New System.Drawing.Point(19, 17)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.SelectedImageIndex = -1
        Me.lstFolders.Size = New System.Drawing.Size(475, 246)
        Me.lstFolders.TabIndex = 10
        '
        'frmFavoritesOrganize
        '
        Me.AcceptButton = Me.btnCancel
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(512, 408)
        Me.Controls.Add(Me.MagnoPanel4)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(374, 307)
        Me.Name = "frmFavoritesOrganize"
        Me.Text = "Organize Favorites"
        Me.MagnoPanel2.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
