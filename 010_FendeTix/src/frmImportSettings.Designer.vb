Partial Class frmImportSettings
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
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstUsername As System.Windows.Forms.ComboBox
    Friend WithEvents SelectionItem1 As SelectionItem
    Friend WithEvents SelectionItem2 As SelectionItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoLabel1 As MagnoLabel
    Friend WithEvents lstDefaultUserType As System.Windows.Forms.ComboBox
    Friend WithEvents MagnoLabel3 As MagnoLabel
    Friend WithEvents txtDefaultPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblAdUsername As MagnoLabel
    Friend WithEvents pnlBack As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImportSettings))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblAdUsername = New FendeTix.MagnoLabel
        Me.lstUsername = New System.Windows.Forms.ComboBox
        Me.SelectionItem1 = New FendeTix.SelectionItem
        Me.SelectionItem2 = New FendeTix.SelectionItem
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MagnoLabel1 = New FendeTix.MagnoLabel
        Me.lstDefaultUserType = New System.Windows.Forms.ComboBox
        Me.MagnoLabel3 = New FendeTix.MagnoLabel
        Me.txtDefaultPassword = New System.Windows.Forms.TextBox
        Me.pnlBack = New System.Windows.Forms.Panel
        Me.pnlBack.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(158, 220)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(239, 220)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'lblAdUsername
        '
        Me.lblAdUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdUsername.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAdUsername.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdUsername.Location = New System.Drawing.Point(60, 13)
        Me.lblAdUsername.Name = "lblAdUsername"
        Me.lblAdUsername.PanelColorMode = FendeTix.TheMagnoPanelColor.None
        Me.lblAdUsername.Size = New System.Drawing.Size(254, 31)
        Me.lblAdUsername.TabIndex = 5
        Me.lblAdUsername.Text = "While importing, use one of the following as the username:"
        '
        'lstUsername
        '
        Me.lstUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUsername.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstUsername.Items.AddRange(New Object() {"Active Directory Windows NT Logon Name", "Active Directory Windows 9x Logon Name"})
        Me.lstUsername.Location = New System.Drawing.Point(60, 47)
        Me.lstUsername.Name = "lstUsername"
        Me.lstUsername.Size = New System.Drawing.Size(254, 21)
        Me.lstUsername.TabIndex = 6
        '
        'SelectionItem1
        '
        Me.SelectionItem1.ItemType = FendeTix.SelectionItemType.None
        '
        'SelectionItem2
        '
        Me.SelectionItem2.ItemType = FendeTix.SelectionItemType.TextBox
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(35, 31)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'MagnoLabel1
        '
        Me.MagnoLabel1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MagnoLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MagnoLabel1.Location = New System.Drawing.Point(16, 80)
        Me.MagnoLabel1.Name = "MagnoLabel1"
        Me.MagnoLabel1.PanelColorMode = FendeTix.TheMagnoPanelColor.None
        Me.MagnoLabel1.Size = New System.Drawing.Size(263, 15)
        Me.MagnoLabel1.TabIndex = 8
        Me.MagnoLabel1.Text = "By default, import users as:"
        '
        'lstDefaultUserType
        '
        Me.lstDefaultUserType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDefaultUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDefaultUserType.Items.AddRange(New Object() {"Staff Member", "Administrator", "Technician", "Customer"})
        Me.lstDefaultUserType.Location = New System.Drawing.Point(16, 101)
        Me.lstDefaultUserType.Name = "lstDefaultUserType"
        Me.lstDefaultUserType.Size = New System.Drawing.Size(300, 21)
        Me.lstDefaultUserType.TabIndex = 9
        '
        'MagnoLabel3
        '
        Me.MagnoLabel3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MagnoLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MagnoLabel3.Location = New System.Drawing.Point(16, 137)
        Me.MagnoLabel3.Name = "MagnoLabel3"
        Me.MagnoLabel3.PanelColorMode = FendeTix.TheMagnoPanelColor.None
        Me.MagnoLabel3.Size = New System.Drawing.Size(297, 40)
        Me.MagnoLabel3.TabIndex = 10
        Me.MagnoLabel3.Text = "While importing, supply the following default user account password.  This is the " & _
            "password that will be supplied to all imported users."
        '
        'txtDefaultPassword
        '
        Me.txtDefaultPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultPassword.Location = New System.Drawing.Point(16, 185)
        Me.txtDefaultPassword.Name = "txtDefaultPassword"
        Me.txtDefaultPassword.Size = New System.Drawing.Size(300, 20)
        Me.txtDefaultPassword.TabIndex = 11
        Me.txtDefaultPassword.Text = ""
        '
        'pnlBack
        '
        Me.pnlBack.Controls.Add(Me.lstUsername)
        Me.pnlBack.Controls.Add(Me.lblAdUsername)
        Me.pnlBack.Controls.Add(Me.txtDefaultPassword)
        Me.pnlBack.Controls.Add(Me.MagnoLabel3)
        Me.pnlBack.Controls.Add(Me.lstDefaultUserType)
        Me.pnlBack.Controls.Add(Me.MagnoLabel1)
        Me.pnlBack.Controls.Add(Me.PictureBox1)
        Me.pnlBack.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBack.Location = New System.Drawing.Point(0, 0)
        Me.pnlBack.Name = "pnlBack"
        Me.pnlBack.Size = New System.Drawing.Size(328, 217)
        Me.pnlBack.TabIndex = 12
        '
        'frmImportSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(328, 257)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Import Settings"
        Me.pnlBack.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
