<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPermissionAddEdit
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

    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkWrite As FendeTix.DraderelDescriptionCheck
    Friend WithEvents chkListContents As FendeTix.DraderelDescriptionCheck
    Friend WithEvents chkRead As FendeTix.DraderelDescriptionCheck
    Friend WithEvents chkModify As FendeTix.DraderelDescriptionCheck
    Friend WithEvents chkDelete As FendeTix.DraderelDescriptionCheck
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkViewInHierarchy As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstType As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPermissionAddEdit))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkWrite = New FendeTix.DraderelDescriptionCheck()
        Me.chkListContents = New FendeTix.DraderelDescriptionCheck()
        Me.chkRead = New FendeTix.DraderelDescriptionCheck()
        Me.chkModify = New FendeTix.DraderelDescriptionCheck()
        Me.chkDelete = New FendeTix.DraderelDescriptionCheck()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DraderelPanel1 = New FendeTix.DraderelPanel()
        Me.lstType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkViewInHierarchy = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.DraderelPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(14, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Location = New System.Drawing.Point(372, 101)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "&Browse"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(58, 102)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(302, 21)
        Me.txtName.TabIndex = 0
        Me.txtName.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.chkWrite)
        Me.Panel1.Controls.Add(Me.chkListContents)
        Me.Panel1.Controls.Add(Me.chkRead)
        Me.Panel1.Controls.Add(Me.chkModify)
        Me.Panel1.Controls.Add(Me.chkDelete)
        Me.Panel1.Location = New System.Drawing.Point(14, 160)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(432, 234)
        Me.Panel1.TabIndex = 16
        '
        'chkWrite
        '
        Me.chkWrite.CheckDescription = "Check this option if you would like to give this user the ability to create new w" & _
            "ork orders within this folder."
        Me.chkWrite.Checked = False
        Me.chkWrite.CheckText = "Write"
        Me.chkWrite.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkWrite.Location = New System.Drawing.Point(0, 264)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(411, 66)
        Me.chkWrite.TabIndex = 24
        '
        'chkListContents
        '
        Me.chkListContents.CheckDescription = "Check this option if you would like to grant this user permission to list the con" & _
            "tents within this folder."
        Me.chkListContents.Checked = False
        Me.chkListContents.CheckText = "List Contents"
        Me.chkListContents.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkListContents.Location = New System.Drawing.Point(0, 198)
        Me.chkListContents.Name = "chkListContents"
        Me.chkListContents.Size = New System.Drawing.Size(411, 66)
        Me.chkListContents.TabIndex = 23
        '
        'chkRead
        '
        Me.chkRead.CheckDescription = "Check this option if you would like to grant this user the ability to read and op" & _
            "en this folder's contents."
        Me.chkRead.Checked = False
        Me.chkRead.CheckText = "Read"
        Me.chkRead.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkRead.Location = New System.Drawing.Point(0, 132)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(411, 66)
        Me.chkRead.TabIndex = 22
        '
        'chkModify
        '
        Me.chkModify.CheckDescription = "Check this option if you would like to grant this user permission to modify or ed" & _
            "it Work Orders within this folder."
        Me.chkModify.Checked = False
        Me.chkModify.CheckText = "Modify"
        Me.chkModify.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkModify.Location = New System.Drawing.Point(0, 66)
        Me.chkModify.Name = "chkModify"
        Me.chkModify.Size = New System.Drawing.Size(411, 66)
        Me.chkModify.TabIndex = 21
        '
        'chkDelete
        '
        Me.chkDelete.CheckDescription = "Check this option if you would like to grant this user permission to delete Work" & _
            " Orders within this folder."
        Me.chkDelete.Checked = False
        Me.chkDelete.CheckText = "Delete"
        Me.chkDelete.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkDelete.Location = New System.Drawing.Point(0, 0)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(411, 66)
        Me.chkDelete.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(14, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(432, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Select the permissions you would like to grant to this user."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(323, 485)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(404, 485)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "&Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(469, 463)
        Me.TabControl1.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DraderelPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(461, 437)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Folder Permission Entry"
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.lstType)
        Me.DraderelPanel1.Controls.Add(Me.Label4)
        Me.DraderelPanel1.Controls.Add(Me.PictureBox1)
        Me.DraderelPanel1.Controls.Add(Me.chkViewInHierarchy)
        Me.DraderelPanel1.Controls.Add(Me.Label2)
        Me.DraderelPanel1.Controls.Add(Me.Label1)
        Me.DraderelPanel1.Controls.Add(Me.btnBrowse)
        Me.DraderelPanel1.Controls.Add(Me.txtName)
        Me.DraderelPanel1.Controls.Add(Me.Panel1)
        Me.DraderelPanel1.Controls.Add(Me.Label3)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = TheDraderelPanelColor.TheOfficeStyleColor
        Me.DraderelPanel1.Size = New System.Drawing.Size(461, 437)
        Me.DraderelPanel1.TabIndex = 0
        '
        'lstType
        '
        Me.lstType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstType.Items.AddRange(New Object() {"Company", "Department", "Location", "User"})
        Me.lstType.Location = New System.Drawing.Point(58, 70)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(389, 21)
        Me.lstType.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(14, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Type:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'chkViewInHierarchy
        '
        Me.chkViewInHierarchy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkViewInHierarchy.Checked = True
        Me.chkViewInHierarchy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkViewInHierarchy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkViewInHierarchy.Location = New System.Drawing.Point(14, 403)
        Me.chkViewInHierarchy.Name = "chkViewInHierarchy"
        Me.chkViewInHierarchy.Size = New System.Drawing.Size(432, 24)
        Me.chkViewInHierarchy.TabIndex = 18
        Me.chkViewInHierarchy.Text = "Allow this company, department, location, or user to view this folder in the hiera" & _
            "rchy."
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(58, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(391, 47)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "You can specify whole companies, departments, locations, or individual users for t" & _
            "his folder permision entry.  If, for example, you specify a company for this entr" & _
            "y, these permissions will apply to all users associated with that company."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPermissionAddEdit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(487, 518)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(495, 453)
        Me.Name = "frmPermissionAddEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add/Edit Permission Entry"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.DraderelPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
